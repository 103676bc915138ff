' Connects to the OmniRig COM engine and reads or sets one rig's frequency and mode through it.
' StartOmniRig creates the engine once and rejects it unless its interface version is in the
' accepted range. It then calls SelectRig with the module's OmnirigRig number, which picks Rig and
' reports status through ShowRigStatus and ShowRigParams. The outcome is published in the module
' fields omnirigstatus and omnirigstatusOK, and frequency and mode are exchanged through omnifreq
' and omnirigmode. The frequency and mode methods use Rig directly, so StartOmniRig must have
' selected a rig first; only SetFreq checks omnirigstatusOK.
Imports System
Imports WindowsApplication1.Module1
Imports OmniRig


Namespace WindowsApplication1
Public Class Omni_Rig


    WithEvents OmniRigEngine As OmniRigX
    Dim Rig As RigX
    Dim OurRigNo As Integer
    'Constants that define the current OmniRig state
    Const PM_UNKNOWN As Integer = &H1
    Const PM_FREQ As Integer = &H2
    Const PM_FREQA As Integer = &H4
    Const PM_FREQB As Integer = &H8
    Const PM_PITCH As Integer = &H10
    Const PM_RITOFFSET As Integer = &H20
    Const PM_RIT0 As Integer = &H40
    Const PM_VFOAA As Integer = &H80
    Const PM_VFOAB As Integer = &H100
    Const PM_VFOBA As Integer = &H200
    Const PM_VFOBB As Integer = &H400
    Const PM_VFOA As Integer = &H800
    Const PM_VFOB As Integer = &H1000
    Const PM_VFOEQUAL As Integer = &H2000
    Const PM_VFOSWAP As Integer = &H4000
    Const PM_SPLITON As Integer = &H8000
    Const PM_SPLITOFF As Integer = &H10000
    Const PM_RITON As Integer = &H20000
    Const PM_RITOFF As Integer = &H40000
    Const PM_XITON As Integer = &H80000
    Const PM_XITOFF As Integer = &H100000
    Const PM_RX As Integer = &H200000
    Const PM_TX As Integer = &H400000
    Const PM_CW_U As Integer = &H800000
    Const PM_CW_L As Integer = &H1000000
    Const PM_SSB_U As Integer = &H2000000
    Const PM_SSB_L As Integer = &H4000000
    Const PM_DIG_U As Integer = &H8000000
    Const PM_DIG_L As Integer = &H10000000
    Const PM_AM As Integer = &H20000000
    Const PM_FM As Integer = &H40000000

    'constants that define the OmniRig status
    Const ST_NOTCONFIGURED As Integer = 0
    Const ST_DISABLED As Integer = 1
    Const ST_PORTBUSY As Integer = 2
    Const ST_NOTRESPONDING As Integer = 3
    Const ST_ONLINE As Integer = 4


    Delegate Sub ShowRigStatusDelegate()
    Delegate Sub ShowRigParamsDelegate()

    Sub OmniRigEngine_StatusChange(ByVal RigNumber As Long) Handles OmniRigEngine.StatusChange

    End Sub

    Sub OmniRigEngine_ParamsChange(ByVal RigNumber As Long, ByVal Params As Long) Handles OmniRigEngine.ParamsChange

    End Sub
    ''' <summary>
    ''' Starts from the off state so a missing rig leaves the flag false; only the exact status text
    ''' "On-line" sets omnirigstatusOK, and any other text shows a message.
    ''' </summary>
    Private Sub ShowRigStatus()
        omnirigstatus = "Rig is OFF"
        omnirigstatusOK = False
        If Rig Is Nothing Then Exit Sub


        omnirigstatus = Rig.StatusStr
        If omnirigstatus = "On-line" Then
            omnirigstatusOK = True
        Else
            MsgBox("Rig Status not passed.")
        End If
    End Sub


    ''' <summary>
    ''' Besides the message boxes, its only effect is clearing omnirigstatusOK when no rig has been
    ''' selected.
    ''' </summary>
    Private Sub ShowRigParams()

        MsgBox("Rig Parameters")


        If Rig Is Nothing Then
            MsgBox("not passed.")
            omnirigstatusOK = False
            Exit Sub
        End If

        MsgBox("passed")


    End Sub

    Sub StartOmniRig()
        ' Returns at once if an engine already exists, so repeated calls keep the first
        ' connection.
        If Not (OmniRigEngine Is Nothing) Then Exit Sub

        ' A failed COM creation is swallowed, leaving the engine Nothing so the check below
        ' reports it.
        Try
            Me.OmniRigEngine = CType(CreateObject("OmniRig.OmniRigX"), OmniRigX)
        Catch ex As Exception

        End Try

        ' A version outside the range discards the engine, so later calls that test OmniRigEngine
        ' exit early.
        If Not (OmniRigEngine Is Nothing) AndAlso OmniRigEngine.InterfaceVersion >= 257 AndAlso OmniRigEngine.InterfaceVersion <= 665 Then
            SelectRig(OmnirigRig)
        Else
            OmniRigEngine = Nothing
            MsgBox("OmniRig Is Not installed Or has a wrong version number")
        End If

    End Sub

    Sub StopOmniRig()
        Rig = Nothing
        OmniRigEngine = Nothing
        omnirigstatus = "Off Line"
        omnirigstatusOK = False


    End Sub

    Sub SelectRig(ByVal NewRigNo As Integer)
        If OmniRigEngine Is Nothing Then Exit Sub

        OurRigNo = NewRigNo

        ' Numbers other than 1 or 2 still update OurRigNo but leave Rig as it was.
        Select Case NewRigNo
            Case 1
                Rig = OmniRigEngine.Rig1
            Case 2
                Rig = OmniRigEngine.Rig2
        End Select

        ShowRigStatus()
        ShowRigParams()

    End Sub

    Sub OmnirigOpenDialog()
        If OmniRigEngine Is Nothing Then Exit Sub

        OmniRigEngine.DialogVisible = True

    End Sub

    Sub getrigfreq()
        omnifreq = CType(Rig.Freq, String)
    End Sub

    Sub SetFreq(ByVal ifreq)
        If omnirigstatusOK = False Then Exit Sub

        Dim ifrequency As Integer = CType(ifreq, Integer)
        ifrequency = CType((ifrequency / 1000) * 1000, Integer)
        Rig.SetSimplexMode(ifrequency)
    End Sub

    Sub ReadOmnirigMode()
        Dim mode As String

        omnirigmode = "-"
        ' The mode is compared by its name text; digital and any other modes leave omnirigmode as
        ' "-".
        mode = Rig.Mode.ToString
        If mode = "PM_AM" Then
            omnirigmode = "AM"
        ElseIf mode = "PM_CW_U" Then
            omnirigmode = "CW"
        ElseIf mode = "PM_CW_L" Then
            omnirigmode = "CW"
        ElseIf mode = "PM_SSB_L" Then
            omnirigmode = "LSB"
        ElseIf mode = "PM_SSB_U" Then
            omnirigmode = "USB"
        ElseIf mode = "PM_FM" Then
            omnirigmode = "FM"
        End If
    End Sub

    Sub SetOmniRigMode(ByVal smode)
        ' Narrow and wide variants collapse onto the base OmniRig mode, CW always uses the upper
        ' sideband flag, and any unlisted name leaves the rig mode unchanged.
        Select Case smode
            Case "AM"
                Rig.Mode = PM_AM
            Case "AM Narrow"
                Rig.Mode = PM_AM
            Case "AM Wide"
                Rig.Mode = PM_AM
            Case "CW"
                Rig.Mode = PM_CW_U
            Case "CW Narrow"
                Rig.Mode = PM_CW_U
            Case "FM"
                Rig.Mode = PM_FM
            Case "FM Narrow"
                Rig.Mode = PM_FM
            Case "WFM"
                Rig.Mode = PM_FM
            Case "USB"
                Rig.Mode = PM_SSB_U
            Case "LSB"
                Rig.Mode = PM_SSB_L
        End Select
    End Sub

End Class
End Namespace
