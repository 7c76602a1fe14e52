' Sends one command on SerialPort1 and waits for the reply, updating the exchange log, RWLatency
' and Runcode.
Imports System.Drawing
Imports System.IO.Ports

Module SC__Send
#Region "一、通讯处理"
    Function SCsend1(ByVal b() As Byte, ByVal N As Integer, ByVal DT As Long, ByVal TTN As Integer, ByVal RN As Integer, ByVal Checkss As String) As Boolean
        Dim serialPort As SerialPort = A.SerialPort1
        Runss = ""
        Tnow9 = My.Computer.Clock.TickCount
        Try
            WWss = Array_string(b, 0, N - 1)
            serialPort.DiscardOutBuffer()
            serialPort.DiscardInBuffer()
            Sleep(2)
            serialPort.Write(b, 0, N)
            Sleep(DT)
            TT1 = 0
            ' After the DT delay, polls about once per millisecond. It stops when RN bytes are
            ' waiting or after TTN + 1 polls.
            Do
                TT1 = TT1 + 1
                Sleep(1)
                RRn = serialPort.BytesToRead
            Loop Until (TT1 > TTN) Or (RRn >= RN)
        Catch ex As Exception
            Runss = WWss & " 异常 [" & TT1 & "]"
            GoTo SC_1
        End Try
        Try
            DAT1(RWCount) = WWss & " ----》》  Time = " & DT & " Cycles = " & TT1
            RWCount = RWCount + 1
        Catch
            ' When RWCount runs past the end of DAT1, that entry is dropped and logging restarts
            ' at index 0.
            RWCount = 0
        End Try

        If TT1 > TTN Then
            Runss = WWss & " 超时 [" & TT1 & "]"
            ' A timeout raises RWLatency by a tenth of TTN, which is 10 for TTN = 100, except for
            ' commands starting with 62. A reply on the first poll lowers it by 10, never below 5.
            ' A reply that needs over 50 polls raises it by 20.
            If b(0) <> &H62 Then RWLatency = RWLatency + TTN \ 10
            GoTo SC_1
        Else
            If TT1 = 1 Then
                RWLatency = RWLatency - 10
                If RWLatency < 5 Then RWLatency = 5
            Else
                If TT1 > 50 Then RWLatency = RWLatency + 20
            End If
        End If
        RRss = "" : RRn = serialPort.BytesToRead
        If RRn > 0 Then
            Try
                ReDim RR(RRn - 1)
                serialPort.Read(RR, 0, RRn)
                RRss = Array_string(RR, 0, RRn - 1)
            Catch ex As Exception
            End Try
        End If
        ' With an empty Checkss the call succeeds whether or not a reply came. Otherwise at least
        ' RN bytes must arrive, and their hex text must begin with Checkss, for example "06".
        If Checkss = "" Then Runcode = True : Return True
        If RRn < RN Then GoTo SC_1
        If Mid(RRss, 1, Checkss.Length) = Checkss Then Runcode = True : Return True
SC_1:
        Runcode = False : Return False
    End Function
#End Region

End Module
