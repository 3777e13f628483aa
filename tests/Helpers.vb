Imports System.IO
Imports System.Reflection
Imports System.Text

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A temporary working folder as the program expects it: config.ini, a replay folder "rep", an
''' output folder "out" and, where a test writes them, style/*.rts. It becomes the working
''' directory while the test runs.
''' </summary>
Friend Class Workplace
    Implements IDisposable

    Friend Shared ReadOnly ShiftJis As Encoding = Encoding.GetEncoding(932)
    Friend ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "rtm-" & Guid.NewGuid().ToString("N"))
    Friend ReadOnly Replays As String = Path.Combine(Root, "rep")
    Friend ReadOnly Out As String = Path.Combine(Root, "out")
    Private ReadOnly _previous As String = Environment.CurrentDirectory
    Private ReadOnly _forms As New List(Of Form1)

    Friend Sub New(Optional withConfig As Boolean = True)
        Directory.CreateDirectory(Replays)
        Directory.CreateDirectory(Out)
        Environment.CurrentDirectory = Root
        If withConfig Then WriteConfig()
    End Sub

    ''' <summary>Writes config.ini the way the program itself writes it.</summary>
    Friend Sub WriteConfig(Optional outName As String = "Sample.txt", Optional head As String = "True",
                           Optional footKey As String = "True", Optional midKey As String = "True",
                           Optional mode As Integer = 1, Optional autoExtension As Integer = 1,
                           Optional replayFolder As String = Nothing)
        File.WriteAllText(Path.Combine(Root, "config.ini"),
            "[RepFolderPath  ]`" & If(replayFolder, Replays) & vbCrLf &
            "[OutFolderPath  ]`" & Out & vbCrLf &
            "[OutFileName    ]`" & outName & vbCrLf &
            "[OutCode_Head_YN]`" & head & vbCrLf &
            "[OutCode_Foot_YN]`" & footKey & vbCrLf &
            "[OutCode_Mid_YN ]`" & midKey & vbCrLf &
            "[OutRepMode     ]`" & mode & vbCrLf &
            "[AutoExtension  ]`" & autoExtension & vbCrLf, ShiftJis)
    End Sub

    ''' <summary>A replay file of key TAB value lines in Shift-JIS, in the replay folder.</summary>
    Friend Function WriteReplayLines(name As String, ParamArray lines() As String) As String
        Dim file = Path.Combine(Replays, name)
        IO.File.WriteAllText(file, String.Join(vbCrLf, lines) & vbCrLf, ShiftJis)
        Return file
    End Function

    ''' <summary>A complete replay with the usual keys.</summary>
    Friend Function WriteReplay(name As String, time As String, player As String, mode As String,
                                chara As String, Optional strength As String = "5 vs 5") As String
        Return WriteReplayLines(name, "ゲームのバージョン" & vbTab & "東方 ver1.50a", "プレイヤー名" & vbTab & player,
                           "プレイ時刻" & vbTab & time, "難易度" & vbTab & "Normal", "モード" & vbTab & mode,
                           "使用キャラ" & vbTab & chara, "初期体力" & vbTab & strength)
    End Function

    Friend Sub WriteStyle(name As String, ParamArray lines() As String)
        Directory.CreateDirectory(Path.Combine(Root, "style"))
        File.WriteAllText(Path.Combine(Root, "style", name), String.Join(vbCrLf, lines) & vbCrLf, ShiftJis)
    End Sub

    ''' <summary>Creates and shows the main window, as the program's start does.</summary>
    Friend Function Start() As Form1
        Dim form As New Form1()
        _forms.Add(form)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Friend Sub Dispose() Implements IDisposable.Dispose
        For Each form In _forms
            If Not form.IsDisposed Then
                Using New Dialogs()
                    form.Close()
                End Using
                form.Dispose()
            End If
        Next
        Environment.CurrentDirectory = _previous
        For Each file In Directory.GetFiles(Root, "*", SearchOption.AllDirectories)
            IO.File.SetAttributes(file, FileAttributes.Normal)
        Next
        Directory.Delete(Root, True)
    End Sub
End Class

''' <summary>
''' Answers the modal dialogs that a job opens, as a user would: each one that appears gets the
''' button named next in the queue clicked (OK once the queue is empty), and its message is kept.
''' A folder dialog's folder is the one its SelectedPath names before the job opens it.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Friend ReadOnly Messages As New List(Of String)
    Private ReadOnly _answers As Queue(Of String)
    Private ReadOnly _timer As New Timer() With {.Interval = 50}

    Friend Sub New(ParamArray buttons() As String)
        _answers = New Queue(Of String)(buttons)
        AddHandler _timer.Tick, AddressOf Answer
        _timer.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToArray()
            Dim message = dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            Messages.Add(If(message Is Nothing, dialog.Text, CStr(message.GetValue(dialog))))
            Dim wanted = If(_answers.Count > 0, _answers.Dequeue(), "OK")
            Dim buttons = dialog.Controls.OfType(Of Button)()
            Dim button = If(buttons.FirstOrDefault(Function(b) b.Text = wanted), buttons.First())
            button.PerformClick()
        Next
    End Sub

    Friend Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub
End Class
