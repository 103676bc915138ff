' Holds the program-wide state shared by its forms and classes: connection and scan flags, radio
' command texts, option lists, and the single shared SetVolume and Omni_Rig instances. Three
' helper functions convert text between binary, hexadecimal and decimal forms. BinToHex and b2h
' both read a string of 0 and 1 characters, while DecimalToBinary produces one.
Namespace WindowsApplication1
Module Module1


    ' Form1Location
    Public Form1Location As Point

    Public htobyte As String = ""
    Public btohex As String = ""
    Public htoint As String = ""
    Public comhex As String = "FE FE 4A E0 05"
    Public stophex As String = "FD"
    Public portcom As String = ""
    ''' <summary>
    ''' One shared instance of each, so every caller works on the same volume window and the same
    ''' OmniRig connection; SetVolume hides F8 itself instead of closing it.
    ''' </summary>
    Public F8 As New SetVolume()
    Public F9 As New Omni_Rig()


    ''' <summary>
    ''' Comma-separated option lists, kept as single strings rather than arrays.
    ''' </summary>
    Public ammodes As String = "AM,AM Narrow,AM Wide"
    Public cwmodes As String = "CW,CW Narrow,USB,LSB"
    Public fmmodes As String = "FM,FM Narrow,WFM"
    Public usbmodes As String = "USB,LSB,"
    Public apfmodes As String = "APF on,APF off"
    Public attmodes As String = "ATT 10 dB,ATT 20 dB,ATT 30 dB,ATT Off"
    Public stepmodes As String = "Step 10Hz,Step 50Hz,Step 100Hz,Step 1 KHz,Step 2,5 KHz"
    Public radiomodes As String = "Radio on,Radio off"
    Public transmode As String = "AM,AM Narrow,AM Wide,CW,CW Narrow,FM,FM Narrow,WFM,USB,LSB"



    Public IcomHexID As String = ""
    Public IcomID As String = "IC-703,IC-706,IC-718,IC-725,IC-726,IC-728,IC-729,IC-735,IC-736,IC-746,IC-746Pro,IC-751,IC-756Pro,IC-756PROII,IC-756ProIII,IC-761,IC-765,IC-775,IC-781,IC-970,IC-7000,IC-7200,IC-7600,IC-7700,IC-7800,IC-R71,IC-R72,IC-R75,IC-R7000,IC-R7100,IC-R8500,IC-R8600,IC-9000"


    Public modifyinput As Boolean = False
    Public modifyindex As String = ""
    Public incfreq As Double = 0.01
    Public fromscan As Double = 2000
    Public toscan As Double = 29999
    Public repeatscan As Boolean = False
    Public freqstr As String = ""

    Public smetervalue As Integer = 0

    Public savefrequencyfile As Boolean = False


    Public inputviewopen As Boolean = False
    Public reccounter As Integer = 0
    Public translateerror As Boolean = False

    Public yourdbfilepath As String = ""
    Public StartLoad As Boolean = False


    Public delayscan As Integer = 1000

    Public stopscanning As Boolean = False
    Public scanrunning As Boolean = False

    Public globalstr As String = ""

    Public ddouble As Double = 0

    Public comstrfreq As String = "1000"
    Public comstrmode As String = "0"
    Public timerspeed As Integer = 50
    Public webbrowser As String = ""
    Public omnirigport As String = ""
    Public execute1 As String = ""
    Public execute2 As String = ""
    Public comlockstr As String = ""
    Public portopen As String = "-"
    Public omnifreq As String = ""
    Public omnirigmode As String = ""
    Public omnihldfreq As String = ""
    Public omnirigstatus As String = ""
    Public icomhldfreq As String = ""
    Public eladsd2 As Boolean = False
    Public tcprunning As Boolean = False
    Public RadioConnected As Boolean = False
    Public omnirigstatusOK As Boolean = False
    Public connectionstatus As Integer = 0
    Public comportconnected As Boolean = False
    Public virtualportconnected As Boolean = False
    Public eladscanning As Boolean = False
    Public geteladmode As Boolean = False
    Public serialportconnected As String = ""
    Public eladmodetosend As Boolean = False
    Public sendeladmode As String = ""
    Public hldeladmode As String = ""
    Public sendfinetunedfreqtosw2 As Boolean = False
    Public hldtcpfreq As String = ""
    Public GetStepValueRX2 As Boolean = False
    Public SendSW2FreqToIcom As Boolean = False
    Public StopTcp As Boolean = False
    Public OmnirigRig As Integer = 1

    ''' <summary>
    ''' The request texts end with a semicolon and the Set forms leave it off, while RXActiveSet,
    ''' RXLock and RXUnLock already carry a trailing digit and semicolon.
    ''' </summary>
    Public RXFreqRequest As String = "CF01;"
    Public RXFreqSet As String = "CF01"
    Public RXModeRequest As String = "MD01;"
    Public RXModeSet As String = "MD01"
    Public RXActiveRequest = "SR01;"
    Public RXActiveSet As String = "SR011;"
    Public RXLock As String = "LF011;"
    Public RXUnLock As String = "LF010;"
    Public RXLockRequest As String = "LF01;"
    Public RXStepRequest As String = "FS01;"
    Public RXStep As String = "FS01"



    ''' <summary>
    ''' Four-bit patterns in ascending order, so the index of a pattern equals its value from 0 to
    ''' 15; b2h looks each group up here.
    ''' </summary>
    Private cnvarr As Object() = New Object() {"0000", "0001", "0010", "0011", "0100", "0101", "0110", "0111", "1000", "1001", "1010", "1011", "1100", "1101", "1110", "1111"}

    ''' <summary>
    ''' Reads the string right to left, doubling the weight each step and adding it only for a "1",
    ''' so any other character counts as zero; for example "1010" gives 8 + 2 = 10 and returns "A".
    ''' An empty string returns "0".
    ''' </summary>
    Public Function BinToHex(ByVal Binary As String)
        Dim Count As Long
        Dim Value As Long
        Dim Fact As Double
        Fact = 1
        For Count = Len(Binary) To 1 Step -1
            Value = Value + IIf(Mid$(Binary, Count, 1) = "1", Fact, 0)
            Fact = Fact * 2
        Next
        BinToHex = Hex$(Value)
    End Function

    ''' <summary>
    ''' Converts four characters at a time by matching each group against cnvarr and appending that
    ''' index as one hex digit, so "00011111" gives "1" then "F" and returns "1F". A length that is
    ''' not a multiple of 4 shows a message and returns an empty string.
    ''' </summary>
    Public Function b2h(ByVal bstr)
        Dim L As Integer = 0
        Dim i As Double
        Dim j As Integer
        Dim index As Integer
        Dim t As Double = 0
        Dim conv As String = ""
        index = 0
        Dim ass As String = ""

        L = Len(bstr)
        t = L / 4

        If L Mod 4 > 0 Then
            MsgBox("must be integer multiple of 4Bits")
            Return ""
        Else
            conv = ""
            For i = 1 To t
                ass = Mid(bstr, (i * 4) - 3, 4)
                For j = 0 To 15
                    If ass = cnvarr(j) Then index = j
                Next
                conv = conv + Hex(index)
            Next
            Return conv
        End If
    End Function

    ''' <summary>
    ''' Builds the bits by taking the remainder of division by 2, inserting it at the front, then
    ''' halving; for 6 the remainders are 0, 1, 1, giving "110". The loop runs once before testing,
    ''' so 0 returns "0".
    ''' </summary>
    Public Function DecimalToBinary(ByVal num As ULong) As String

        Dim BinResult As New System.Text.StringBuilder
        Dim i As Decimal

        Do
            i = num Mod 2
            BinResult.Insert(0, i)
            num = (num - i) / 2
        Loop While (num <> 0)

        DecimalToBinary = BinResult.ToString

    End Function


End Module
End Namespace
