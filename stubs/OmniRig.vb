' Stand-in for the Omni-Rig COM server, a host program that controls the radios and is not
' available here. CreateObject("OmniRig.OmniRigX") finds this class by its ProgId. It keeps each
' rig's frequency and mode as they are set and reports both rigs on-line; it drives no radio.
Imports System.Runtime.InteropServices

Namespace OmniRig

    Public Enum RigParamX
        PM_UNKNOWN = &H1
        PM_FREQ = &H2
        PM_FREQA = &H4
        PM_FREQB = &H8
        PM_PITCH = &H10
        PM_RITOFFSET = &H20
        PM_RIT0 = &H40
        PM_VFOAA = &H80
        PM_VFOAB = &H100
        PM_VFOBA = &H200
        PM_VFOBB = &H400
        PM_VFOA = &H800
        PM_VFOB = &H1000
        PM_VFOEQUAL = &H2000
        PM_VFOSWAP = &H4000
        PM_SPLITON = &H8000
        PM_SPLITOFF = &H10000
        PM_RITON = &H20000
        PM_RITOFF = &H40000
        PM_XITON = &H80000
        PM_XITOFF = &H100000
        PM_RX = &H200000
        PM_TX = &H400000
        PM_CW_U = &H800000
        PM_CW_L = &H1000000
        PM_SSB_U = &H2000000
        PM_SSB_L = &H4000000
        PM_DIG_U = &H8000000
        PM_DIG_L = &H10000000
        PM_AM = &H20000000
        PM_FM = &H40000000
    End Enum

    <ProgId("OmniRig.OmniRigX")>
    Public Class OmniRigX

        ''' <summary>
        ''' This stub never raises StatusChange, because its rigs' status never changes; Omni-Rig
        ''' raises it whenever a rig's status changes.
        ''' </summary>
        Public Event StatusChange(ByVal RigNumber As Long)
        Public Event ParamsChange(ByVal RigNumber As Long, ByVal Params As Long)

        Public ReadOnly Property InterfaceVersion As Integer = &H101
        Public ReadOnly Property Rig1 As New RigX(Me, 1)
        Public ReadOnly Property Rig2 As New RigX(Me, 2)

        ''' <summary>
        ''' Setting True shows the rigs' state in place of the host program's settings dialog.
        ''' </summary>
        Public Property DialogVisible As Boolean
            Get
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    MessageBox.Show("Rig 1: " & Rig1.StatusStr & ", " & Rig1.Freq & " Hz, " & Rig1.Mode.ToString() & vbNewLine &
                                    "Rig 2: " & Rig2.StatusStr & ", " & Rig2.Freq & " Hz, " & Rig2.Mode.ToString(), "Omni-Rig")
                End If
            End Set
        End Property

        Friend Sub OnParamsChange(ByVal rigNumber As Integer, ByVal params As RigParamX)
            RaiseEvent ParamsChange(rigNumber, params)
        End Sub

    End Class

    Public Class RigX

        Private ReadOnly engine As OmniRigX
        Private ReadOnly number As Integer
        Private rigFreq As Integer
        Private rigMode As RigParamX = RigParamX.PM_AM

        Friend Sub New(ByVal engine As OmniRigX, ByVal number As Integer)
            Me.engine = engine
            Me.number = number
        End Sub

        Public ReadOnly Property StatusStr As String = "On-line"

        Public ReadOnly Property Freq As Integer
            Get
                Return rigFreq
            End Get
        End Property

        Public Property Mode As RigParamX
            Get
                Return rigMode
            End Get
            Set(ByVal value As RigParamX)
                rigMode = value
                engine.OnParamsChange(number, RigParamX.PM_UNKNOWN Or value)
            End Set
        End Property

        Public Sub SetSimplexMode(ByVal freq As Integer)
            rigFreq = freq
            engine.OnParamsChange(number, RigParamX.PM_FREQ)
        End Sub

    End Class

End Namespace
