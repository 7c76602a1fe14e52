Module H_Mima
    ''' <summary>
    ''' A stored password byte 0 to 9 is its digit; any other byte is a blank.
    ''' </summary>
    Public Function MCodeREAD(ByVal B As Byte) As String
        If B < 10 Then Return CStr(B)
        Return " "
    End Function

    ''' <summary>
    ''' Puts the digits of TextBox2, if it holds any, into the password row, one byte per digit,
    ''' with FF after the last one. MIMACLEAR then tells Read_Comport to clear both boxes.
    ''' </summary>
    Public Sub WRITEMIMA()
        Dim S As String = ""
        For Each C As Char In A.TextBox2.Text
            If C Like "#" Then S &= C
        Next
        MIMACLEAR = S <> ""
        If Not MIMACLEAR Then Exit Sub
        For i = 0 To MimaLen - 1
            If i < S.Length Then
                ReadData(MimaAddr, 4 + i) = Val(S(i))
            Else
                ReadData(MimaAddr, 4 + i) = &HFF
            End If
        Next
    End Sub
End Module
