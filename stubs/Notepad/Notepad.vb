' Stand-in for Notepad.exe, the host program's text editor that this machine lacks. The program
' starts "Notepad.exe" with the path of a help file; this shows that file, read-only, in a window
' of its own. Its folder goes on the PATH (see the README's start command).
Imports System.IO
Imports System.Windows.Forms

Module Notepad

    Sub Main(ByVal args() As String)
        Dim file As String = String.Join(" ", args)
        Dim folder As String = Environment.CurrentDirectory
        ' Mono splits the arguments as a shell does and so drops the "\" the program puts between
        ' its current folder and the file name. This starts in that folder: a path that begins
        ' with it and names no file names the rest of it there.
        If Not IO.File.Exists(file) AndAlso file.StartsWith(folder) Then file = Path.Combine(folder, file.Substring(folder.Length))
        If Not IO.File.Exists(file) Then
            MessageBox.Show("Cannot find the file " & file & ".", "Notepad")
            Return
        End If
        Dim window As New Form With {.Text = Path.GetFileName(file) & " - Notepad", .Width = 760, .Height = 560}
        window.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False,
                                              .Dock = DockStyle.Fill, .Font = New Drawing.Font(Drawing.FontFamily.GenericMonospace, 9),
                                              .Text = IO.File.ReadAllText(file), .SelectionStart = 0})
        Application.Run(window)
    End Sub

End Module
