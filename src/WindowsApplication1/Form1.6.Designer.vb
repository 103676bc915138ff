Namespace WindowsApplication1
Partial Class Form1
    Private Sub InitializeComponentPart2()
    End Sub
End Class
End Namespace
