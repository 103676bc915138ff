Imports WindowsApplication1

''' <summary>
''' [ OMNI-Rig ] (Button32) with the Omni-Rig stand-in: opening and closing it for the rig picked
''' in ComboBox8, its dialog, and tuning it from a station pick and from the mode box.
''' </summary>
Public Class OmniRigTests

    Private Shared ReadOnly LeftClick As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
    Private Shared ReadOnly RightClick As New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)

    <Fact>
    Public Sub OmniRigOpensForThePickedRigTunesFromAStationAndTheModeBoxAndCloses()
        Dim main As Form1 = ListTests.StartAndOpen()
        Try
            Answer(Sub() Handle(main, "Button32_MouseUp", RightClick))
            Assert.Equal({"The OMNI-Rig Data-Dialog is opening with the Omni-Rig [ on-line ] only."}, Shown)

            main.ComboBox8.SelectedItem = "2"
            Answer(Sub() Handle(main, "Button32_MouseUp", LeftClick), DialogResult.Yes)
            Assert.Equal({"Open the Omni-Rig (2) ?", "Rig Parameters", "passed"}, Shown)
            Assert.True(omnirigstatusOK)
            Assert.Equal("On-line", main.Label133.Text)
            Assert.Equal("9", main.Label151.Text)

            ' A station pick sends its frequency and its <mode> to the rig.
            main.ListBox1.SelectedIndex = main.ListBox1.FindString("  3330.00")
            Answer(Sub() Handle(main, "ListBox1_MouseUp", LeftClick))
            Assert.Empty(Shown)
            Assert.Equal((3330.0).ToString("N2"), main.TextBox51.Text)
            Assert.Equal("USB", main.TextBox53.Text)
            Answer(Sub() Handle(main, "Button32_MouseUp", RightClick))
            Assert.Equal({"Rig 1: On-line, 0 Hz, PM_AM" & vbNewLine & "Rig 2: On-line, 3330000 Hz, PM_SSB_U"}, Shown)

            ' The mode box sends its pick as well.
            Dim cwmode As RadioButton = CType(main.Controls.Find("cwmode", True)(0), RadioButton)
            cwmode.Checked = True
            main.ComboBox1.SelectedItem = "LSB"
            Assert.Equal("LSB", main.TextBox53.Text)
            F9.ReadOmnirigMode()
            Assert.Equal("LSB", omnirigmode)

            Answer(Sub() Handle(main, "Button32_MouseUp", LeftClick), DialogResult.Yes)
            Assert.Equal({"Close the Omni-Rig ? "}, Shown)
            Assert.False(omnirigstatusOK)
            Assert.Equal("Off Line", main.Label133.Text)
        Finally
            CloseProgram(main)
        End Try
    End Sub

End Class
