Imports System.IO
Imports System.Reflection
Imports WindowsApplication1

''' <summary>The volume window, the service buttons on the left, [ dB ] and the help labels.</summary>
Public Class ServiceTests

    <Fact>
    Public Sub VolShowsAndHidesTheVolumeWindowWhoseControlsRun()
        Dim main As Form1 = StartProgram()
        Try
            ' Button17 toggles F8's visibility. Label2 hides it as well, after which Button17
            ' shows it again.
            main.Button17.PerformClick()
            Assert.True(F8.Visible)
            F8.Button1.PerformClick()
            Assert.Equal("Volume", F8.Button1.Text)
            ' Setting Value does not raise Scroll, so OnScroll is raised for each value, as the
            ' end of a drag would raise it.
            For Each value As Integer In {10, 20, 5}
                F8.HScrollBar3.Value = value
                Raise(F8.HScrollBar3, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, value))
            Next
            Answer(Sub() Raise(F8.Label1, "OnClick", EventArgs.Empty))
            Assert.Equal({"Could be of help when using speakers without volume control."}, Shown)
            Raise(F8.Label2, "OnClick", EventArgs.Empty)
            Assert.False(F8.Visible)
            main.Button17.PerformClick()
            Assert.True(F8.Visible)
            main.Button17.PerformClick()
            Assert.False(F8.Visible)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub PropQrzAndEqslOpenTheirPagesInTheBrowserSetByRightClick()
        Dim main As Form1 = StartProgram()
        Try
            ' A right click on Button10, answered Yes, opens Panel5 for the browser path. Button24
            ' confirms the path and hides the panel.
            Answer(Sub() MouseUp(main.Button10, MouseButtons.Right), DialogResult.Yes)
            Assert.True(main.Panel5.Visible)
            ' The recorder script acts as the browser, so each page it is asked to open lands as
            ' one line in browser.log.
            main.TextBox54.Text = Recorder("browser")
            main.Button24.PerformClick()
            Assert.False(main.Panel5.Visible)
            ' [ Cancel ] keeps the browser confirmed before.
            Answer(Sub() MouseUp(main.Button10, MouseButtons.Right), DialogResult.Yes)
            main.TextBox54.Text = "/bin/false"
            ' Button25 cancels, so the recorder stays the browser. Button10's left click and
            ' Buttons 26 and 27 each open one page.
            main.Button25.PerformClick()
            MouseUp(main.Button10, MouseButtons.Left)
            main.Button26.PerformClick()
            main.Button27.PerformClick()
            ' The lines are sorted because the three runs start side by side and their lines can
            ' land in any order.
            Assert.Equal({"http://www.hamqsl.com/solar.html", "https://www.eqsl.cc/QSLCard/Home4G.cfm", "https://www.qrzcq.com/"}, Started("browser", 3).OrderBy(Function(line) line))

            ' A browser that cannot be started gets the hint.
            Answer(Sub() MouseUp(main.Button10, MouseButtons.Right), DialogResult.Yes)
            ' A path to no program makes the start fail, so Button10's left click shows the hint
            ' instead of a page.
            main.TextBox54.Text = "/no/such/browser"
            main.Button24.PerformClick()
            Answer(Sub() MouseUp(main.Button10, MouseButtons.Left))
            Assert.Equal({"Confirm your Browser. R-Click on the [ Prop ]-Button and input your Browser > [confirm]."}, Shown)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub ExecButtonsStartTheProgramPickedByRightClick()
        Dim main As Form1 = StartProgram()
        Try
            ' Before any program is picked, the left click only tells how to pick one.
            Answer(Sub() MouseUp(main.Button23, MouseButtons.Left))
            Assert.Equal({"Executable not existing/not selected. Pls. R-click on same Button and select your Program."}, Shown)
            For Each exec As Button In {main.Button23, main.Button28}
                ' Each exec button gets its own recorder named after it, so the two logs stay
                ' apart.
                Dim program As String = Recorder(exec.Name)
                PickFile(Sub() MouseUp(exec, MouseButtons.Right), program)
                MouseUp(exec, MouseButtons.Left)
                ' Started once on picking, once by the left click.
                Assert.Equal(2, Started(exec.Name, 2).Count)
            Next
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub DbAndHelpFilesOpenInNotepad()
        Dim main As Form1 = StartProgram()
        Try
            ' Without the file, Label58 shows only the missing-file message.
            File.Delete("FieldDescription.txt")
            Answer(Sub() Raise(main.Label58, "OnClick", EventArgs.Empty))
            Assert.Equal({"The dB description file ""FieldDescription.txt"" is missing."}, Shown)
            For Each help As KeyValuePair(Of Label, String) In {New KeyValuePair(Of Label, String)(main.Label58, "FieldDescription.txt"),
                                                                 New KeyValuePair(Of Label, String)(main.Label134, "Help_Connection.txt"),
                                                                 New KeyValuePair(Of Label, String)(main.Label65, "Import_dB.txt")}
                ' Each help file is written with its own name as its text, and then its label is
                ' clicked; no message means the label went on to open the file.
                File.WriteAllText(help.Value, help.Value)
                Answer(Sub() Raise(help.Key, "OnClick", EventArgs.Empty))
                Assert.Empty(Shown)
                Dim notepad As Process = Nothing
                ' The loop polls up to 100 times, 50 ms apart (about 5 s), for a process whose
                ' command line holds Notepad.exe with the current folder and ends in the file
                ' name. A found process is killed so it does not outlive the run.
                For wait As Integer = 1 To 100
                    notepad = Process.GetProcesses().FirstOrDefault(Function(p) CommandLine(p.Id).Contains("Notepad.exe " & Path.GetFullPath(".")) AndAlso CommandLine(p.Id).EndsWith(help.Value))
                    If notepad IsNot Nothing Then Exit For
                    Threading.Thread.Sleep(50)
                Next
                Assert.True(notepad IsNot Nothing, help.Value)
                notepad.Kill()
            Next
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub HelpLabelsShowTheirTexts()
        Dim main As Form1 = StartProgram()
        Try
            ' Seventeen labels are clicked, and each must show at least one message with none
            ' blank. Controls.Find searches nested containers, and Single requires the name to
            ' match exactly one control.
            For Each n As Integer In {11, 12, 14, 16, 18, 27, 30, 32, 49, 54, 59, 109, 112, 119, 136, 146, 208}
                Answer(Sub() Raise(main.Controls.Find("Label" & n, True).Single(), "OnClick", EventArgs.Empty))
                Assert.True(Shown.Count > 0 AndAlso Shown.All(Function(text) text.Trim() <> ""), "Label" & n)
            Next
        Finally
            CloseProgram(main)
        End Try
    End Sub

End Class

''' <summary>What the user does beyond PerformClick, and what started programs leave behind.</summary>
Friend Module UserActions

    ''' <summary>Raises a control's event through its protected On... method, as a click does.</summary>
    Public Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        ' GetMethod looks for a non-public instance method by name that takes e's runtime type,
        ' such as MouseEventArgs for OnMouseUp. A method that is not found comes back as Nothing,
        ' and Invoke then throws.
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Public Sub MouseUp(ByVal target As Control, ByVal button As MouseButtons)
        ' This sends one press of the given button at point (5, 5).
        Raise(target, "OnMouseUp", New MouseEventArgs(button, 1, 5, 5, 0))
    End Sub

    ''' <summary>A program of this machine: a script in the current folder that logs its arguments to name.log.</summary>
    Public Function Recorder(ByVal name As String) As String
        ' The script is written at the full path and appends all its arguments as one line to that
        ' path plus ".log". chmod runs to completion, so the file is executable before the path is
        ' returned.
        Dim program As String = Path.GetFullPath(name)
        File.WriteAllText(program, "#!/bin/sh" & vbLf & "echo ""$@"" >> """ & program & ".log""" & vbLf)
        Process.Start("chmod", "+x " & program).WaitForExit()
        Return program
    End Function

    ''' <summary>The argument lines of the recorder's runs, once there are count of them (5 s at most).</summary>
    Public Function Started(ByVal name As String, ByVal count As Integer) As String()
        ' The function polls up to 100 times, 50 ms apart. If fewer lines than count are there by
        ' then, it returns whatever was read, or an empty array when the log never appeared, so
        ' callers check the count themselves.
        Dim lines() As String = {}
        For wait As Integer = 1 To 100
            If File.Exists(name & ".log") Then lines = File.ReadAllLines(name & ".log")
            If lines.Length >= count Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Return lines
    End Function


End Module
