''' <summary>
''' Reads rows from the radio into CopyReadData, with one SCsend1 exchange per row. After a TX6
''' command acknowledged with "06", each row sends TX52 with an offset and keeps the 12 reply bytes
''' from RR. Rows RDstartline to 72 and 121 to RDstopline are read, and the progress bar advances
''' once per row.
''' </summary>
Module H_ReadFQData
    Public Function ReadFQData(ByVal L1 As Integer, ByVal L2 As Integer) As Boolean
        If Not SCsend1(TX6, 1, RWLatency, RWCycles, 1, "06") Then
            Runss = "命令失败 " & RRss
            GoTo errEXC

        End If

        AFRW.PG.Maximum = L2 - L1 + 1 - Pnonuse
        Dim L As Integer
        Dim i As Integer
        Dim J As Integer

        For i = RDstartline To 72
            ' The offset counts 8 bytes per row from RDstartline and is split into a high and a
            ' low byte; for example, row RDstartline + 40 gives 320, sent as 1 and 64.
            L = (i - RDstartline) * 8
            TX52(1) = L \ 256
            TX52(2) = L Mod 256
            Runss = "52 " & HEXss(TX52(1)) & " " & HEXss(TX52(2)) & " 08"
            Runcode = SCsend1(TX52, 4, RWLatency + 25, RWCycles, 12, "")

            If Not Runcode Then GoTo errEXC

            For J = 0 To 11
                CopyReadData(i, J) = RR(J)

            Next
            AFRW.PG.Value += 1
        Next

        For i = 121 To RDstopline
            L = (i - RDstartline) * 8
            TX52(1) = L \ 256
            TX52(2) = L Mod 256
            Runcode = SCsend1(TX52, 4, RWLatency + 25, RWCycles, 12, "")

            ' A failure in this range returns at once, bypassing the RWSave and RWCount steps at
            ' errEXC.
            If Not Runcode Then
                Runss = "52 " & HEXss(TX52(1)) & " " & HEXss(TX52(2)) & " 08"
                Return False
            End If

            For J = 0 To 11
                CopyReadData(i, J) = RR(J)

            Next
            AFRW.PG.Value += 1
        Next i
        If RWSave Then RWTime_Resave()

        RWCount = 0
        Return True

errEXC:
        If RWSave Then RWTime_Resave()

        RWCount = 0
        Return False

    End Function

End Module
