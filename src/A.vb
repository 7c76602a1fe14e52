''' <summary>
''' The main window. Each change handler writes the user's change back into ReadData, the reverse of
''' ReadToLoad, and returns at once while Forminit is True, except the band handler.
''' </summary>
Public Class A
    Private Sub A_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormLoad()
    End Sub

    ''' <summary>
    ''' Only this handler runs while Forminit is True, so the bounds follow the band even when the
    ''' form selects it; a frequency is accepted only strictly between RXFQMin and RXFQMax.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        RXFQMin = SetRXFQMin(ComboBox1.SelectedIndex)
        RXFQMax = SetRXFQMax(ComboBox1.SelectedIndex)
        Com1Max = ComboBox1.Items.Count
    End Sub

    ''' <summary>
    ''' Row 125 byte 4 packs CheckBox2 (bit 0), CheckBox1 (bit 1), ComboBox8 (bits 2-3), ComboBox15
    ''' (bit 5) and ComboBox7 (bit 6); its other bits stay.
    ''' </summary>
    Private Sub Setting_Changed(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged,
            ComboBox4.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox8.SelectedIndexChanged,
            ComboBox10.SelectedIndexChanged, ComboBox13.SelectedIndexChanged, ComboBox14.SelectedIndexChanged, ComboBox15.SelectedIndexChanged,
            CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox4.CheckedChanged
        If Forminit Then Exit Sub
        ' sender.Name is read late bound; the five controls under Case Else share byte 4, so a
        ' change to any one rebuilds the whole byte.
        Select Case sender.Name
            Case "ComboBox2" : ReadData(RDP, 5) = ComboBox2.SelectedIndex
            Case "ComboBox10" : ReadData(RDP, 6) = ComboBox10.SelectedIndex
            Case "ComboBox3" : ReadData(RDP, 7) = ComboBox3.SelectedIndex
            Case "ComboBox4" : ReadData(RDP, 8) = ComboBox4.SelectedIndex
            ' The byte is the number in the item's text less one, so the text "5" stores 4.
            Case "ComboBox14" : ReadData(RDP, 10) = Val(ComboBox14.Text) - 1
            Case "ComboBox5" : ReadData(RDP, 11) = ComboBox5.SelectedIndex
            Case "ComboBox13" : ReadData(126, 4) = ComboBox13.SelectedIndex
            ' A checked box is True, which is -1, and -1 And 1 is 1; the mask &HFE keeps the other
            ' seven bits.
            Case "CheckBox4" : ReadData(126, 9) = (ReadData(126, 9) And &HFE) Or (CheckBox4.Checked And 1)
            Case Else
                ' &H90 keeps bits 4 and 7. Example: &H90 with both boxes checked and indexes 3, 1,
                ' 1 gives &H90 Or 1 Or 2 Or 12 Or 32 Or 64, which is &HFF.
                ReadData(RDP, 4) = (ReadData(RDP, 4) And &H90) Or (CheckBox2.Checked And 1) Or (CheckBox1.Checked And 2) Or
                    ComboBox8.SelectedIndex * 4 Or ComboBox15.SelectedIndex * 32 Or ComboBox7.SelectedIndex * 64
        End Select
    End Sub

    ''' <summary>
    ''' Channel i uses rows 2i+7 (frequencies) and 2i+8 (tones and the option bits of byte 8).
    ''' </summary>
    Private Sub DGV_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellValueChanged
        If Forminit Or e.RowIndex < 0 Then Exit Sub
        Dim R1 As Integer = 2 * e.RowIndex + CH1p, R2 As Integer = R1 + 1, J As Integer
        ' Concatenating with "" turns a cleared cell, Nothing, into "".
        Dim V As String = "" & DGV.Item(e.ColumnIndex, e.RowIndex).Value
        Select Case e.ColumnIndex
            Case 2
                If V = "" Then
                    ' An emptied frequency erases the channel: bytes 4 to 11 of both rows become
                    ' FF, tones and option bits included.
                    For J = 4 To 11
                        ReadData(R1, J) = &HFF : ReadData(R2, J) = &HFF
                    Next
                ElseIf IsNumeric(V) AndAlso RXFQMin < Val(V) AndAlso Val(V) < RXFQMax Then
                    ' 8 BCD digits of f * 100000, low byte first, for RX and again for TX; tones off.
                    Dim FS As String = Format(CLng(Val(V) * 100000), "00000000")
                    ' Example: 445.5 gives "44550000"; J = 0 takes "00" from position 7 and J = 3
                    ' takes "44" from position 1, so bytes 4 to 7 are 00 00 55 44.
                    For J = 0 To 3
                        ReadData(R1, 4 + J) = Val("&H" & Mid(FS, 7 - 2 * J, 2))
                        ReadData(R1, 8 + J) = ReadData(R1, 4 + J)
                        ReadData(R2, 4 + J) = &HFF
                    Next
                    ' Bit 1 of byte 8 is set; the other option bits keep what the row held.
                    ReadData(R2, 8) = ReadData(R2, 8) Or 2
                Else
                    ' Clearing the cell raises this handler again with an empty value, which
                    ' erases the rows and runs ReadToLoad; Exit Sub skips a second redraw.
                    FormMsgBox(ProgName, 2, LangStr(1430), 300, 160)
                    DGV.Item(2, e.RowIndex).Value = Nothing
                    Exit Sub
                End If
                ReadToLoad()
            Case 3, 5
                ' The reverse of CTCss: OFF is FFFF, D023N 8023, D023I C023 and 88.5 0885, low byte first.
                Dim K As Integer = Array.IndexOf(CTCIndex, V)
                If K < 0 Then Exit Sub
                Dim HX As String = "FFFF"
                If K > 155 Then
                    HX = "C" & Mid(V, 2, 3)
                ElseIf K > 50 Then
                    HX = "8" & Mid(V, 2, 3)
                ElseIf K > 0 Then
                    HX = Microsoft.VisualBasic.Right("000" & Replace(V, ".", ""), 4)
                End If
                ' Column 3 writes bytes 4 and 5, column 5 writes bytes 6 and 7, low byte first.
                ReadData(R2, e.ColumnIndex + 1) = Val("&H" & Mid(HX, 3, 2))
                ReadData(R2, e.ColumnIndex + 2) = Val("&H" & Mid(HX, 1, 2))
            Case Is > 5
                ' Columns 6 to 12 each own one bit of byte 8 in the tone row, e.g. column 10 is
                ' &H20.
                Dim BIT As Integer = {&H10, &H4, &H8, &H1, &H20, &H40, &H80}(e.ColumnIndex - 6)
                ' Item 0 clears the bit and item 1 sets it; any other index, such as -1, leaves
                ' the byte as it was.
                Select Case CType(DGV.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.IndexOf(V)
                    Case 0 : ReadData(R2, 8) = ReadData(R2, 8) And Not BIT
                    Case 1 : ReadData(R2, 8) = ReadData(R2, 8) Or BIT
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Open and Save start in the last folder used, read from LRT.log, and keep the chosen one.
    ''' </summary>
    Private Sub MenuOpen_Click(sender As Object, e As EventArgs) Handles MenuOpen.Click
        Dim D As New OpenFileDialog With {.Filter = "*.dat|*.dat"}
        If Not DatDialog(D) Then Exit Sub
        If File_Open(D.FileName) Then ReadToLoad()
    End Sub

    Private Sub MenuSave_Click(sender As Object, e As EventArgs) Handles MenuSave.Click
        ' EndEdit commits a cell still being edited, so its CellValueChanged writes into ReadData
        ' before File_Save writes the file.
        DGV.EndEdit()
        Dim D As New SaveFileDialog With {.Filter = "*.dat|*.dat"}
        If DatDialog(D) Then File_Save(D.FileName)
    End Sub

    ''' <summary>
    ''' Cancel returns False and leaves the stored folder alone; OK keeps the chosen folder in
    ''' PathLoad and stores it.
    ''' </summary>
    Private Function DatDialog(ByVal D As FileDialog) As Boolean
        LOADPATHL()
        D.InitialDirectory = PathLoad
        If D.ShowDialog() <> DialogResult.OK Then Return False
        PathLoad = IO.Path.GetDirectoryName(D.FileName)
        LOADPATHL1()
        Return True
    End Function

    Private Sub MenuNew_Click(sender As Object, e As EventArgs) Handles MenuNew.Click
        NewLoad()
    End Sub

    Private Sub MenuRead_Click(sender As Object, e As EventArgs) Handles MenuRead.Click
        ReadOrWrite = "Read"
        AFRW.ShowDialog()
    End Sub

    Private Sub MenuWrite_Click(sender As Object, e As EventArgs) Handles MenuWrite.Click
        DGV.EndEdit()
        ReadOrWrite = "Write"
        AFRW.ShowDialog()
    End Sub

    Private Sub MenuPort_Click(sender As Object, e As EventArgs) Handles MenuPort.Click
        Acom.ShowDialog()
    End Sub

    Private Sub MenuLang_Click(sender As Object, e As EventArgs) Handles MenuLang.Click
        AFLang.ShowDialog()
    End Sub
End Class
