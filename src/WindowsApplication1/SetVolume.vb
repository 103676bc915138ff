' A small always-on-top window that changes the system volume by sending WM_APPCOMMAND volume
' messages to its own window handle. The scroll bar sends one step up or down per scroll event,
' depending on direction. The button toggles mute and its caption, and a label hides the shared F8
' instance instead of closing it.
Imports System
Imports System.Runtime.InteropServices
Imports WindowsApplication1.Module1

Namespace WindowsApplication1
Public Class SetVolume
    Public Const SWP_NOSIZE As Integer = 1
    Public Const SWP_NOMOVE As Integer = 2
    Public Const HWND_TOPMOST As Integer = -1
    Public Const HWND_NOTOPMOST As Integer = -2
    Const APPCOMMAND_VOLUME_MUTE As Integer = &H80000
    Const APPCOMMAND_VOLUME_UP As Integer = &HA0000
    Const APPCOMMAND_VOLUME_DOWN As Integer = &H90000
    Const WM_APPCOMMAND As Integer = &H319

    Public Declare Function SetWindowPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Boolean

    <DllImport("user32.dll")> _
    Public Shared Function SendMessageW(ByVal hWnd As IntPtr, ByVal Msg As Integer, _
                                        ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function


    Private HScroll3 As Integer = 0
    Private Count As Integer = 0

    Private Sub SetVolume_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Placed at a fixed offset from the main form's saved position.
        Me.Location = New Point(Form1Location.X + 780, Form1Location.Y + 380)
        ' The window stays on top without losing the size and position set above.
        SetWindowPos(Me.Handle, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE)
    End Sub


    Private Sub HScrollBar3_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar3.Scroll


        ' The first event only records a baseline, since Count is still 0; after that each event
        ' sends a single step in the direction of change, whatever its size, so moving from 10 to
        ' 15 sends one volume-up.
        If Count = 1 Then
            If HScrollBar3.Value > HScroll3 Then
                SendMessageW(Me.Handle, WM_APPCOMMAND, Me.Handle, New IntPtr(APPCOMMAND_VOLUME_UP))
            End If
            If HScrollBar3.Value < HScroll3 Then
                SendMessageW(Me.Handle, WM_APPCOMMAND, Me.Handle, New IntPtr(APPCOMMAND_VOLUME_DOWN))
            End If
        End If
        HScroll3 = HScrollBar3.Value
        Count = 1
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        MsgBox("Could be of help when using speakers without volume control.")
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        ' Hides rather than closes, so the shared F8 instance stays usable; Tag is reset to 0.
        F8.Tag = 0
        F8.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The same message toggles mute both ways, so the caption is flipped on each press to
        ' follow it.
        SendMessageW(Me.Handle, WM_APPCOMMAND, Me.Handle, New IntPtr(APPCOMMAND_VOLUME_MUTE))
        If Button1.Text = "Mute" Then
            Button1.Text = "Volume"
        Else
            Button1.Text = "Mute"
        End If

    End Sub
End Class
End Namespace
