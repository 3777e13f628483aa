' Stand-in for three members of the Visual Basic runtime: FileOpen, PrintLine and FileClose, in
' the forms that FileWriter.Ini_Writer calls. On Windows they write in the current culture's ANSI
' code page (932 on Japanese Windows), the encoding in which ReadFile reads config.ini and the
' style files back; Mono's runtime writes UTF-8 whatever the culture. Being a module of the root
' namespace, it binds ahead of the imported runtime. FreeFile stays the runtime's.
Imports System.Globalization
Imports System.IO
Imports System.Text

Module FileSystem
    Private ReadOnly Writers As New Dictionary(Of Integer, StreamWriter)

    Public Sub FileOpen(ByVal FileNumber As Integer, ByVal FileName As String, ByVal Mode As OpenMode)
        Writers(FileNumber) = New StreamWriter(FileName, Mode = OpenMode.Append, Encoding.GetEncoding(CultureInfo.CurrentCulture.TextInfo.ANSICodePage))
    End Sub

    Public Sub PrintLine(ByVal FileNumber As Integer, ByVal Output As String)
        Writers(FileNumber).Write(Output & vbCrLf)
    End Sub

    Public Sub FileClose(ByVal FileNumber As Integer)
        Writers(FileNumber).Close()
        Writers.Remove(FileNumber)
    End Sub
End Module
