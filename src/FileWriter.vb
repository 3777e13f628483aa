''' <summary>
''' Writes text to files in two ways. FileWrite goes through a StreamWriter in a given code page,
''' either overwriting or appending. Ini_Writer appends one line through the VB file-number API.
''' Both show a failure in a message box instead of throwing it.
''' </summary>
Public Class FileWriter
    Public Sub FileWrite(ByVal FileNameData As String, ByVal Data As String, ByVal AppendMode As Boolean, ByVal CodeSet As Integer)
        Try
            Using writer As New System.IO.StreamWriter(FileNameData, AppendMode, System.Text.Encoding.GetEncoding(CodeSet))
                writer.Write(Data)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub Ini_Writer(ByVal Data As String, ByVal FileName As String)
        Dim fileNumber As Integer
        Dim fileOpened As Boolean
        Try
            fileNumber = FreeFile()
            FileOpen(fileNumber, FileName, OpenMode.Append)
            fileOpened = True
            PrintLine(fileNumber, Data)
        Catch ex As Exception
            MsgBox(FileName + "が正常生成されませんでした" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The file is closed only when FileOpen succeeded, so a failure in FreeFile or
            ' FileOpen never closes a number that was not opened.
            If fileOpened = True Then FileClose(fileNumber)
        End Try
    End Sub

End Class
