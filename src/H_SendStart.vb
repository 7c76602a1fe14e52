''' <summary>
''' Runs a start sequence of three SCsend1 exchanges (TX2 expecting "53", TX6 expecting "06", then
''' TX5). It builds a string from the reply bytes through MCodeREAD, stores it in passwork and
''' compares it with the text in A.TextBox1. PassWordFlag starts False and becomes True only when
''' that text equals SuperKey or the built string.
''' </summary>
Module H_SendStart
    Public Function SendStart1() As Boolean

        PassWordFlag = False
        Try
            If Not SCsend1(TX2, 1, RWLatency, RWCycles, 8, "53") Then
                Runss = "02 返回失败" & RRss & " ,[" & TT1 & "]"
                GoTo Def0
            End If
            If Not SCsend1(TX6, 1, RWLatency, RWCycles, 1, "06") Then
                Runss = "命令失败 " & RRss
                GoTo Def0
            End If
            If Not SCsend1(TX5, 1, RWLatency, RWCycles, 6, "") Then
                Runss = "05 返回失败 " & RRss
                GoTo Def0
            End If
            Dim A1, A2 As String
            A1 = "" : A2 = A.TextBox1.Text
            ' Every byte of RR is mapped and its spaces are removed before the texts are compared.
            For i As Integer = 0 To UBound(RR)
                A1 += Replace(MCodeREAD(RR(i)), " ", "")
            Next
            passwork = A1
            Select Case A2
                Case SuperKey
                    PassWordFlag = True
                Case A1
                    PassWordFlag = True
                Case Else
                    PassWordFlag = False
            End Select
            Runcode = True
        Catch ex As Exception
            Runcode = False
        End Try
Def0:
        Return Runcode
    End Function
End Module
