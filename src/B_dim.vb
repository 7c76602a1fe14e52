''' <summary>
''' Holds module-wide state shared by the forms: program constants, serial read/write timing,
''' channel limits, and the buffers and result codes that dialogs such as AFmsg write and callers
''' read back.
''' </summary>
Module B_dim

    Public ProgName As String = "RB669"

    Public SettingPath As String = Application.StartupPath & "\Setting.ini"

    Public SuperKey As String = "374655"

    Public Forminit As Boolean
    Public Runcode As Boolean

    Public Const Plen As Integer = 12      '起始最大位数
    ''' <summary>
    ''' Starts at CHMax0, which is 16 channels, and FormLoad copies it into CHnum.
    ''' </summary>
    Public CHMax As Integer = CHMax0
    Public Const CHMax0 As Integer = 16
    Public Const CH1p As Integer = 7    'register start addr

    Public Const RDstartline As Integer = 5  '64x128
    Public Const RDstopline As Integer = 130    '64x128

    Public Const Pnonuse As Integer = 48

    Public Const MimaLen As Integer = 8
    Public Const MimaAddr As Integer = 123

    Public MimaAddrV As Integer = 1968
    Public RDPV As Integer = 1984
    Public Const RDP As Integer = 125       'RDP 1984

    Public Debug As Boolean = False

    Public RWLatency As Integer = 20 '20
    Public RWCycles As Integer = 500 '500
    Public RWSave As Integer = 0 '0
    Public DGVn As Integer

    ''' <summary>
    ''' VB array bounds are upper indices, so each of these buffers holds 213 rows of 12 bytes.
    ''' </summary>
    Public ReadData(212, 11) As Byte
    Public CopyReadData(212, 11) As Byte
    Public WriteBuf(212, 11) As Byte
    Public ComD(212) As Byte
    Public DAT1(1000) As String
    Public RWCount As Integer
    Public MsgKey, FormMsgBoxbuttoncode, FormMsgBoxStyle As Integer
    Public PassWordFlag, MIMACLEAR As Boolean
    Public LangFlag As Boolean
    Public LSid As Integer
End Module
