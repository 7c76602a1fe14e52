''' <summary>
''' Resets the first N channel rows of the grid to numbered blank rows, UHF for the first 16 and VHF
''' after, and marks their bytes in ReadData with &amp;HFF.
''' </summary>
Module DDGV
    Public Sub DGV_clear(ByVal N As Integer)
        With A
            Forminit = True
            Dim chc1 = .DGV.Rows.Count
            If chc1 < CHMax Then .DGV.Rows.Add(CHMax - chc1)
            For I = 0 To N - 1
                .DGV.Rows(I).Height = 21
                .DGV(0, I).Value = I + 1
                If I < 16 Then
                    .DGV(1, I).Value = "UHF"
                Else
                    .DGV(1, I).Value = "VHF"
                End If
                For j = 3 To .DGV.Columns.Count - 1
                    .DGV(j, I).Value = ""
                    .DGV(j, I).ReadOnly = False
                Next
                For II = 4 To 11
                    ReadData(I * 2 + CH1p, II) = &HFF
                Next
            Next
            Forminit = False
        End With
    End Sub
End Module
