' Holds the state of a Windows Forms form that works through a CommManager: flags, strings,
' nine-slot TextBox arrays and a send buffer. The constructor builds the controls, and Dispose
' frees the component container before the base form.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Diagnostics
Imports System.IO.Ports
Imports System.Runtime.InteropServices


Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Private passwordok As Boolean = False 
    Private comm As CommManager = New CommManager() 
    Private RepeatError As Boolean = False
    Private transType As String = String.Empty
    Private shex5(4) As String
    Private H2N(4) As String
    Private fielddivisor As String = ""

    ''' <summary>
    ''' VB array bounds are inclusive, so each of these four arrays has nine slots, indexes 0 to 8,
    ''' all Nothing until filled.
    ''' </summary>
    Private byposfields(8) As TextBox 
    Private byDelimiter(8) As TextBox
    Private yourrecfields(8) As TextBox 
    Private localrecfields(8) As TextBox 

    Private HScroll4, Count As Integer
    Private locatexy, form1sizexy, form1lastxy As Point
    Private strMessage As String = ""
    ''' <summary>
    ''' 1024 * 64 is 65536, and the inclusive upper bound gives 65537 bytes.
    ''' </summary>
    Private bteSend(1024 * 64) As Byte
    Private strIPAddress As String = ""
    Private strHostName As String = ""
    Private byteread As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is still disposed even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
