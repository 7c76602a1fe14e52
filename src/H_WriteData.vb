''' <summary>
''' Writes ReadData rows L1 to L2 to the radio, skipping rows 73 to 120. After WRITEMIMA and a TX6
''' command acknowledged with "06", each row goes out as a 12-byte frame: &amp;H57, a two-byte
''' offset, &amp;H8, then bytes 4–11 of the row. TX62 is sent after the last row.
''' </summary>
Module H_WriteData


    Public Function WriteData(ByVal L1 As Integer, ByVal L2 As Integer) As Boolean
        Dim BUF(11) As Byte, i, J As Integer
        Dim L As Integer

        WRITEMIMA()

        '写数据  
        AFRW.PG.Maximum = L2 - L1 + 1 - Pnonuse
        L = 0
        If Not SCsend1(TX6, 1, RWLatency, RWCycles, 1, "06") Then
            Runss = "命令失败 " & RRss
            GoTo errEXC
        End If
        BUF(0) = &H57
        BUF(3) = &H8

        For i = L1 To L2

            If i > 72 And i < 121 Then

            Else

                For J = 4 To 11
                    BUF(J) = ReadData(i, J)
                Next

                ' The offset is measured from RDstartline, not from L1, and matches the offsets
                ' used when reading.
                L = (i - RDstartline) * 8
                BUF(1) = L \ 256
                BUF(2) = L Mod 256

                Runcode = SCsend1(BUF, 12, RWLatency + 10, RWCycles, 1, "06")

                If Not Runcode Then
                    ' A failed send whose first reply byte is &H86 still counts as sent and the
                    ' loop goes on; any other failure stops at errEXC.
                    If RR(0) = &H86 Then GoTo sendding
                    GoTo errEXC
                End If

sendding:
                AFRW.PG.Value += 1
            End If


        Next

        SCsend1(TX62, 1, RWLatency, RWCycles, 1, "")

        If RWSave Then RWTime_Resave()

        RWCount = 0
        Return True

errEXC:
        If RWSave Then RWTime_Resave()

        RWCount = 0
        Return False
    End Function
End Module
