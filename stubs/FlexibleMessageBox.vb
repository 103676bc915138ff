' Stand-in for FlexibleMessageBox, an outside message box class that no package registry serves.
' It hands every call on to the Windows Forms MessageBox.
Public Class FlexibleMessageBox

    Public Shared Function Show(ByVal text As String) As DialogResult
        Return MessageBox.Show(text)
    End Function

    Public Shared Function Show(ByVal text As String, ByVal caption As String) As DialogResult
        Return MessageBox.Show(text, caption)
    End Function

    Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons) As DialogResult
        Return MessageBox.Show(text, caption, buttons)
    End Function

    Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
        Return MessageBox.Show(text, caption, buttons, icon)
    End Function

    Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
        Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
    End Function

End Class
