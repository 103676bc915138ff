Imports System.IO
Imports System.Reflection
Imports WindowsApplication1

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program as My.Application does and answers the message boxes a step shows.
''' </summary>
Public Module TestSupport

    ''' <summary>The texts of the message boxes answered during the last Answer call.</summary>
    Public Shown As New List(Of String)

    ''' <summary>
    ''' Makes the main form through the program's own start (My.MyApplication.OnCreateMainForm)
    ''' and shows it; Form1_Load's message is answered. Each start runs with Module1's state as at
    ''' a new start, in a new current folder that holds copies of the data files shipped beside
    ''' the exe (*.txt and the Work Folder), as a user starts it from there.
    ''' </summary>
    Public Function StartProgram() As Form1
        Dim shipped As String = Path.GetDirectoryName(GetType(TestSupport).Assembly.Location)
        Dim folder As String = Path.Combine(Path.GetTempPath(), "app-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        For Each file As String In Directory.GetFiles(shipped, "*.txt")
            IO.File.Copy(file, Path.Combine(folder, Path.GetFileName(file)))
        Next
        If Directory.Exists(Path.Combine(shipped, "Work Folder")) Then
            FileIO.FileSystem.CopyDirectory(Path.Combine(shipped, "Work Folder"), Path.Combine(folder, "Work Folder"))
        End If
        Directory.SetCurrentDirectory(folder)
        GetType(Module1).TypeInitializer.Invoke(Nothing, Nothing)

        Dim app As New My.MyApplication()
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(My.MyApplication).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim main As Form1 = CType(GetType(My.MyApplication).GetProperty("MainForm", flags).GetValue(app), Form1)
        Answer(Sub() main.Show())
        Return main
    End Function

    ''' <summary>
    ''' Closes the program as the user does; its closing questions get the answers. The Notepad
    ''' windows it opened are closed too.
    ''' </summary>
    Public Sub CloseProgram(ByVal main As Form1, ByVal ParamArray answers() As DialogResult)
        Answer(Sub() main.Close(), answers)
        For Each notepad As Process In Process.GetProcesses().Where(Function(p) CommandLine(p.Id).Contains("Notepad.exe "))
            notepad.Kill()
        Next
    End Sub

    ''' <summary>The command line a process was started with ("" once it is gone).</summary>
    Public Function CommandLine(ByVal id As Integer) As String
        Try
            Return File.ReadAllText("/proc/" & id & "/cmdline").Replace(ChrW(0), " ").Trim()
        Catch ex As IOException
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Runs the step; the file dialog it shows gets the file name typed and Open clicked, as a user
    ''' does; message boxes get the answers.
    ''' </summary>
    Public Sub PickFile(ByVal stepToRun As Action, ByVal fileName As String, ByVal ParamArray answers() As DialogResult)
        Dim timer As New Timer With {.Interval = 30}
        Dim tries As Integer = 0
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If dialog.Visible AndAlso dialog.GetType().FullName.EndsWith("+DialogForm") Then
                        tries += 1
                        ' A name the dialog does not take is cancelled, so the test fails instead of waiting.
                        If tries > 10 Then dialog.DialogResult = DialogResult.Cancel : Exit Sub
                        dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = fileName
                        dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                    End If
                Next
            End Sub
        timer.Start()
        Try
            Answer(stepToRun, answers)
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the step and answers each message box it shows with the next of the answers (OK once
    ''' they run out). Their texts land in Shown.
    ''' </summary>
    Public Sub Answer(ByVal stepToRun As Action, ByVal ParamArray answers() As DialogResult)
        Dim queue As New Queue(Of DialogResult)(answers)
        Shown.Clear()
        Dim timer As New Timer With {.Interval = 30}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If box.Visible AndAlso box.GetType().FullName.Contains("MessageBox") Then
                        Shown.Add(MessageText(box))
                        box.DialogResult = If(queue.Count > 0, queue.Dequeue(), DialogResult.OK)
                    End If
                Next
            End Sub
        timer.Start()
        Try
            stepToRun()
            Application.DoEvents()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
    End Sub

    Private Function MessageText(ByVal box As Form) As String
        For Each field As FieldInfo In box.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
            If field.FieldType Is GetType(String) AndAlso field.Name.Contains("text") Then Return CStr(field.GetValue(box))
        Next
        Return box.Text
    End Function

    ''' <summary>Lets the form run (its timers, answers from threads) until the condition holds.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 10000) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddMilliseconds(ms)
        Do Until condition()
            If DateTime.Now > deadline Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>Calls one of the form's own handlers by name.</summary>
    Public Sub Handle(ByVal target As Object, ByVal handler As String, ByVal e As EventArgs)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, New Object() {target, e})
    End Sub

End Module
