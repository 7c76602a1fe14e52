' Sets up and probes the serial port and builds the table of command bytes. Get_PortName enables
' only the port buttons whose port exists and can be opened, and it leaves SerialPort1 closed.
' CommandLoad writes each command as hex text and passes it to StrData, which fills one WriteBuf
' row per slot and records that row's last index in ComD.
Imports System.IO.Ports
Imports Microsoft.Win32
Module Module1_UartAgreememt

    Public TIMEREAD As Long
    Public MSCOMMFlag As Boolean
    Public passwork As String
    Public APt As RadioButton

    ''' <summary>
    ''' Sets 9600 baud, 8 data bits, no parity and one stop bit. PortName is not set here;
    ''' Get_PortName assigns it while probing.
    ''' </summary>
    Public Sub UART_Init()
        With A.SerialPort1
            .BaudRate = 9600
            .Parity = Parity.None
            .DataBits = 8
            .StopBits = StopBits.One
            .DtrEnable = True
            .RtsEnable = True
        End With
    End Sub

    Public Sub Get_PortName()
        Dim PortNames() As String
        For Each Pt As RadioButton In Acom.GroupBox1.Controls
            Pt.Enabled = False
        Next
        PortNames = SerialPort.GetPortNames()
        For Each PortSS As String In PortNames
            For Each Pt As RadioButton In Acom.GroupBox1.Controls
                If Pt.Text = PortSS Then
                    With A
                        Try
                            If A.SerialPort1.IsOpen = True Then
                                A.SerialPort1.Close()
                            End If
                            A.SerialPort1.PortName = PortSS
                            Pt.Enabled = True
                            ' Opening and then closing at once tests the port. On failure the
                            ' catch disables the button again, and the port stays closed either
                            ' way with PortName left at the last name assigned.
                            A.SerialPort1.Open()
                            A.SerialPort1.Close()
                        Catch ex As Exception
                            Pt.Enabled = False
                        End Try

                    End With
                End If
            Next
        Next
    End Sub
  
    Public Sub CommandLoad()
        Dim s1, s2, s3, s4, s5, s6, s7 As String
        Dim i As Integer
        Dim P As Integer
        Dim ss, ss1 As String

        TIMEREAD = 50
        Dim digmmss(6) As String
        Dim DigitalContrils As String = "H32GRAM"
        For i = 0 To 6
            digmmss(i) = Mid(DigitalContrils, i + 1, 1)
        Next
        ' Each character becomes its ASCII code in hex; for example "H" is 72, which gives "48".
        s1 = Hex(Asc(digmmss(0)))
        s2 = Hex(Asc(digmmss(1)))
        s3 = Hex(Asc(digmmss(2)))
        s4 = Hex(Asc(digmmss(3)))
        s5 = Hex(Asc(digmmss(4)))
        s6 = Hex(Asc(digmmss(5)))
        s7 = Hex(Asc(digmmss(6)))
        ss1 = Trim("02" & Space(1) & s1 & Space(1) & s2 & Space(1) & s3 & Space(1) & s4 & Space(1) & s5 & Space(1) & s6 & Space(1) & s7)
        StrData(1, ss1)
        StrData(2, "02")
        StrData(3, "06")
        StrData(4, "05")
        ' Fills slots 5 to 203, each with 52, a two-byte address and 08. For i = 264 the address
        ' bytes are 01 and 08, and the slot is 264 \ 8 + 5 = 38.
        For i = 0 To 1584 Step 8
            ss = "52 " & HEXss(i \ 256) & Space(1) & HEXss(i Mod 256) & Space(1) & "08"
            P = i \ (8) + 5
            StrData(P, ss)
        Next
        ' Slot 204 is left untouched; slots 205 to 212 cover addresses 07B0 to 07E8.
        StrData(205, "52 07 B0 08")
        StrData(206, "52 07 B8 08")
        StrData(207, "52 07 C0 08")
        StrData(208, "52 07 C8 08")
        StrData(209, "52 07 D0 08")
        StrData(210, "52 07 D8 08")
        StrData(211, "52 07 E0 08")
        StrData(212, "52 07 E8 08")
    End Sub

    ''' <summary>
    ''' Parses space-separated two-character hex tokens into WriteBuf(P, 0), WriteBuf(P, 1) and so
    ''' on. "52 07 B0 08" stores 82, 7, 176 and 8 and sets ComD(P) to 3, which is the last index and
    ''' not the count.
    ''' </summary>
    Sub StrData(ByVal P As Integer, ByVal S As String)
        Dim ss As String
        Dim ii, P1 As Integer
        Dim s1 As String
        Dim ReadBuftemp As Integer
        ss = Trim(S)
        P1 = -1
        Do
          
            ii = InStr(ss, " ")
            Select Case ii
                Case Is = 0
                    If Len(ss) = 2 Then
                        ReadBuftemp = Val("&H" + ss)
                        P1 = P1 + 1
                        WriteBuf(P, P1) = ReadBuftemp
                    Else
                        ' An empty string, or a final token that is not two characters long,
                        ' leaves without setting ComD(P).
                        Exit Sub
                    End If
                Case Is = 3
                    s1 = Mid(ss, 1, 2)
                    ReadBuftemp = Val("&H" + s1)
                    P1 = P1 + 1
                    WriteBuf(P, P1) = ReadBuftemp
                    ss = Trim(Mid(ss, ii + 1, Len(ss) - ii))
            End Select

        Loop Until ii = 0
        ComD(P) = P1
    End Sub

End Module
