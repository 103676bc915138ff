Imports WindowsApplication1

Public Class StartTests

    <Fact>
    Public Sub TheStartOpensTheMainFormWithItsControls()
        ' StartProgram has already answered Form1_Load's opening message box, so its text is in
        ' Shown when the first assert reads it.
        Dim main As Form1 = StartProgram()
        Try
            Assert.Contains("When the Program is opening Click the [ OPEN ] Button.", Shown)
            Assert.True(main.Visible)
            ' Find with searchAll True also looks inside nested containers. Each name must match
            ' exactly one control, and that control must be visible once the form has shown.
            For Each name As String In {"Button1", "Button7", "Button10", "Button13", "Button17", "Button26", "Button27", "Button23", "Button28", "Button32", "Button33", "TextBox13", "Label32", "Label58", "Label151", "Label35", "datapanel", "ListBox1"}
                Dim found() As Control = main.Controls.Find(name, True)
                Assert.True(found.Length = 1, name)
                Assert.True(found(0).Visible, name & " visible")
            Next
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub TheUtcBoxShowsTheTimeAndMovesOnEachSecond()
        Dim main As Form1 = StartProgram()
        Try
            ' Both sides are compared on each poll, so a second that ticks over while the form
            ' fills the box only delays the match.
            Assert.True(WaitFor(Function() main.TextBox52.Text = Date.UtcNow.ToString("HH:mm:ss")))
            Dim first As String = main.TextBox52.Text
            ' The box must take a new text that again equals UTC within two seconds, so a box that
            ' was set once and then stopped would fail here.
            Assert.True(WaitFor(Function() main.TextBox52.Text <> first And main.TextBox52.Text = Date.UtcNow.ToString("HH:mm:ss"), 2000))
        Finally
            CloseProgram(main)
        End Try
    End Sub

End Class
