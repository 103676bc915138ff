' Provides a small window that can click the mouse or press a dialog button from code. SendClick
' shows the form, moves the cursor to an offset from the form's top-left corner, and has
' SendMouseInput inject a left or right press and release through SendInput, so the click lands at
' that spot. FindHelpWindowPos works without the cursor: it finds the RadioFrequency dialog and
' its OK button by class and text, then clicks the button with window messages. The structures
' mirror native user32 records so they can be marshalled to SendInput.
Imports System.Runtime.InteropServices

Namespace WindowsApplication1
Public Class Form2
    ''' <summary>
    ''' These are the standard Win32 values for the button-click message, the activation message and
    ''' its active state.
    ''' </summary>
    Private Const BM_CLICK As Integer = &HF5, WM_ACTIVATE As Integer = 6, WA_ACTIVE As Integer = 1

    ''' <summary>
    ''' Each element stands for a whole mouse INPUT record, with type first and then the mouse
    ''' fields. Its marshalled size is what SendInput receives as cbSize. type is pointer-sized,
    ''' as the native record pads it, so the record is 28 bytes in a 32-bit process and 40 in a
    ''' 64-bit one.
    ''' </summary>
    Private Structure MOUSEINPUT
        Dim type As IntPtr
        Dim dx, dy, mouseData, dwFlags, time As Integer
        Dim dwExtraInfo As IntPtr
    End Structure

    Public Structure KEYBDINPUT
        Dim wVk As Short
        Dim wScan As Short
        Dim dwFlags As Integer
        Dim time As Integer
        Dim dwExtraInfo As IntPtr
    End Structure

    Public Structure HARDWAREINPUT
        Dim uMsg As Integer
        Dim wParamL As Short
        Dim wParamH As Short
    End Structure

    <StructLayout(LayoutKind.Explicit)> _
    Private Structure INPUT
        <FieldOffset(0)> Dim type As Integer
        <FieldOffset(8)> Dim mi As MOUSEINPUT
    End Structure

    ''' <summary>
    ''' The overloads differ only in their array element type. SendMouseInput uses the MOUSEINPUT
    ''' one and passes the marshalled size of one element as cbSize.
    ''' </summary>
    Private Declare Function SendInput Lib "user32" (ByVal nInputs As Integer, ByVal pInputs() As MOUSEINPUT, ByVal cbSize As Integer) As Integer
    Private Declare Function SendInput Lib "user32" (ByVal nInputs As Integer, ByVal pInputs() As KEYBDINPUT, ByVal cbSize As Integer) As Integer
    Private Declare Function SendInput Lib "user32" (ByVal nInputs As Integer, ByVal pInputs() As HARDWAREINPUT, ByVal cbSize As Integer) As Integer
    ''' <summary>
    ''' Takes screen coordinates, which is why SendClick adds the form's screen location to its
    ''' offsets.
    ''' </summary>
    Private Declare Function SetCursorPos Lib "user32" (ByVal x As Integer, ByVal y As Integer) As Boolean

    ''' <summary>
    ''' 1 sends a left press and release, 2 sends a right press and release, and any other value
    ''' sends nothing. dx and dy stay 0 with no move flag, so the click happens where the cursor
    ''' already is.
    ''' </summary>
    Private Sub SendMouseInput(ByVal LRWclick As Integer)
        Dim MouseDn As New MOUSEINPUT, MouseUp As New MOUSEINPUT
        Dim Mouse2Dn As New MOUSEINPUT, Mouse2Up As New MOUSEINPUT
        Dim SendMouseInputs() As MOUSEINPUT

        If LRWclick = 1 Then
            ReDim SendMouseInputs(1)

            MouseDn.type = 0 ' INPUT_MOUSE
            MouseDn.dwFlags = 2 ' MOUSEEVENTF_LEFTDOWN
            SendMouseInputs(0) = MouseDn

            MouseUp.type = 0 ' INPUT_MOUSE
            MouseUp.dwFlags = 4 ' MOUSEEVENTF_LEFTUP
            SendMouseInputs(1) = MouseUp

            ' Both records go in one SendInput call, so the press and release are queued together.
            SendInput(2, SendMouseInputs, Runtime.InteropServices.Marshal.SizeOf(MouseDn))

        ElseIf LRWclick = 2 Then
            ReDim SendMouseInputs(1)

            Mouse2Dn.type = 0 ' INPUT_MOUSE
            Mouse2Dn.dwFlags = 8 ' MOUSEEVENTF_RIGHTDOWN
            SendMouseInputs(0) = Mouse2Dn

            Mouse2Up.type = 0 ' INPUT_MOUSE
            Mouse2Up.dwFlags = 16 ' MOUSEEVENTF_RIGHTUP
            SendMouseInputs(1) = Mouse2Up

            SendInput(2, SendMouseInputs, Runtime.InteropServices.Marshal.SizeOf(Mouse2Dn))

        End If
    End Sub

    Private locate As New Point
    ''' <summary>
    ''' Me.Show comes first so the form is visible and its Location is current. For example, a form
    ''' at 100,200 with x 30 and y 40 puts the cursor at 130,240 before clicking.
    ''' </summary>
    Public Sub SendClick(ByVal x As Integer, ByVal y As Integer, ByVal clicknr As Integer)
        Me.Show()
        locate = Me.Location
        SetCursorPos(locate.X + x, locate.Y + y)
        SendMouseInput(clicknr)
    End Sub

    Private Sub ButtonX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX.Click
        Me.Close()

    End Sub

    Private Sub Panel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' While the left button is held, the form moves by how far the pointer is from locate.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Me.Location = Me.Location + (e.Location - locate)
    End Sub

    ''' <summary>
    ''' Clicks the OK button of the RadioFrequency dialog (window class #32770) by messages,
    ''' without moving the cursor. SendMessage waits until each message is handled, so the click
    ''' has run when this returns.
    ''' </summary>
    Public Sub FindHelpWindowPos()
        Dim hw As IntPtr = FindWindow("#32770", "RadioFrequency")
        If hw <> IntPtr.Zero Then
            ' With IntPtr.Zero as the child to start after, the search starts at the first child.
            ' Only direct children of the dialog with class Button and text OK can match.
            Dim button As IntPtr = FindWindowEx(hw, IntPtr.Zero, "Button", "OK")
            If button <> IntPtr.Zero Then
                ' The button is activated first, then BM_CLICK makes it raise its click as if
                ' pressed.
                SendMessage(button, WM_ACTIVATE, WA_ACTIVE, 0)
                SendMessage(button, BM_CLICK, 0, 0)
            Else : MsgBox("button not found!") : End If
        Else : MsgBox("window not found!") : End If
    End Sub

    <DllImport("user32.dll", EntryPoint:="FindWindow", CharSet:=CharSet.Auto)> _
    Private Shared Function FindWindow(ByVal lpClassName As String, _
         ByVal lpWindowName As String) As IntPtr
    End Function

    <DllImport("user32.dll", EntryPoint:="FindWindowEx", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function FindWindowEx(ByVal parentHandle As IntPtr, _
         ByVal childAfter As IntPtr, _
         ByVal lclassName As String, _
         ByVal windowTitle As String) As IntPtr
    End Function

    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Private Shared Function SendMessage(ByVal hwnd As IntPtr, _
        ByVal wMsg As Integer, ByVal wParam As Integer, _
        ByVal lParam As Integer) As IntPtr
    End Function
End Class
End Namespace
