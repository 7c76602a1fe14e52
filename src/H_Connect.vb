''' <summary>
''' Sends the eight bytes of WriteBuf row 1 through SCsend1, expecting the reply "06", and records a
''' failure message; the result follows the shared Runcode flag.
''' </summary>
Module H_Connect

    Public Function Connect1() As Boolean

        Dim i As Integer

        ' A latency above 400 falls back to 20 before the first exchange.
        If RWLatency > 400 Then RWLatency = 20

        For i = 0 To 7

            TX1(i) = WriteBuf(1, i)

        Next
        If Not SCsend1(TX1, 8, RWLatency, RWCycles, 1, "06") Then
            SC.Runss = "握手命令失败 <" & RRss
            GoTo Def
        End If

Def:
        If Not Runcode Then

            Exit Function

        End If
        Return Runcode
    End Function
End Module
