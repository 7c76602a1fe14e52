' Fills the channel grid and the settings controls of form A from the ReadData byte table. Each
' grid row takes its frequency text from FreqSS and a flag byte from the next table row, and bit 1
' of that flag byte picks the layout. When the bit is set, two frequencies and two CTCss-decoded
' codes are shown. When it is clear, one frequency is copied to both columns. The RDP row and row
' 126 then set the combo boxes and check boxes, and ReadDataCheckB and the Try blocks write
' corrected bytes back into ReadData. Forminit stays True while this runs.
Option Strict Off
Option Explicit On

Module G_ReadToLoad

    ''' <summary>
    ''' Set to False after the channel loop; nothing in this module sets it to True.
    ''' </summary>
    Public ReadBeginL As Boolean = False
    Public Sub ReadToLoad()
        Dim i As Integer
        Dim If2, If4 As Integer
        Dim F2ss, F4ss As String
        Dim Lie As Integer
        Dim iCTCSS As Byte
        Dim ifq As Single
        Dim J As Integer

        Lie = A.DGV.Columns.Count

        Forminit = True
        With A
            ' ComboBox14 is rebuilt from scratch, and each non-empty channel adds its 1-based
            ' number i + 1.
            .ComboBox14.Items.Clear()

            For i = 0 To A.DGV.Rows.Count - 1

                ' Grid row i maps to two table rows starting at CH1p; for example, i = 3 uses rows
                ' CH1p + 6 and CH1p + 7.
                If2 = 2 * i + CH1p
                If4 = If2 + 1
                ' Both frequencies come from the first row: bytes 4–7 for column 2 and bytes 8–11
                ' for column 4.
                F2ss = FreqSS(If2, 4)
                F4ss = FreqSS(If2, 8)
                ' Bit 1 (value 2) of byte 8 in the second row, reduced to 0 or 1, selects the
                ' two-frequency layout.
                iCTCSS = (ReadData(If4, 8) And 2) \ 2

                If iCTCSS Then
                    ' All-F and all-zero texts mark an unused channel, which leaves column 2
                    ' empty.
                    If F2ss = "FFFFFFFF" Or F2ss = "00000000" Then
                        .DGV.Item(2, i).Value = Nothing
                    Else
                        .ComboBox14.Items.Add(i + 1)

                        ' Val reads the hex text as decimal digits, so the text "14550000" gives
                        ' 14550000 / 100000 = 145.5.
                        ifq = Val(F2ss) / 100000.0#
                        If RXFQMin < ifq And ifq < RXFQMax Then
                        Else
                            ' Out-of-range values step ComboBox1 through its first Com1Max
                            ' entries. The check can only pass if selecting an entry changes
                            ' RXFQMin or RXFQMax, and the value is stored even when no entry fits.
                            For J = 0 To Com1Max - 1
                                .ComboBox1.SelectedIndex = J
                                If RXFQMin < ifq And ifq < RXFQMax Then
                                    Exit For
                                End If
                            Next J
                        End If

                        .DGV.Item(2, i).Value = Val(F2ss) / 100000.0#

                    End If

                    If F4ss = "FFFFFFFF" Or F4ss = "00000000" Then
                        .DGV.Item(4, i).Value = Nothing
                    Else
                        .DGV.Item(4, i).Value = Val(F4ss) / 100000.0#
                    End If
                Else

                    If F2ss = "FFFFFFFF" Or F2ss = "00000000" Then
                        A.DGV.Item(2, i).Value = Nothing
                    Else
                        A.ComboBox14.Items.Add(i + 1)
                        Try
                            ' Here the text is parsed as a hexadecimal number. Text that is not
                            ' valid hex throws, bytes 4–7 are set to 255, and the rest of the row
                            ' is skipped.
                            .DGV.Item(2, i).Value = CInt("&H" & F2ss) / 100000.0#
                        Catch
                            A.DGV.Item(2, i).Value = ""
                            ReadData(If2, 7) = 255
                            ReadData(If2, 4) = 255
                            ReadData(If2, 5) = 255
                            ReadData(If2, 6) = 255
                            GoTo Def
                        End Try

                    End If
                    .DGV.Item(4, i).Value = .DGV.Item(2, i).Value
                End If

                ' Empty channels show empty, with no gray read-only styling, and take a new frequency.
                If .DGV.Item(2, i).Value = Nothing Then
                    For J = 3 To Lie - 1
                        .DGV.Item(J, i).Value = ""
                        .DGV.Item(J, i).Style.BackColor = Color.Empty
                    Next
                    .DGV.Item(2, i).ReadOnly = False
                    .DGV.Item(2, i).Style.BackColor = Color.Empty
                    GoTo Def
                End If

                If iCTCSS Then


                    ' Columns 3 and 5 come from bytes 4–5 and 6–7 of the second row.
                    .DGV.Item(3, i).Value = CTCss(If4, 4)
                    .DGV.Item(5, i).Value = CTCss(If4, 6)

                Else

                    .DGV.Item(3, i).Value = LangStr(1429)
                    .DGV.Item(5, i).Value = LangStr(1429)

                End If
                Dim ires As Byte
                ires = ReadData(If4, 8)
                ' Each flag bit of byte 8 picks entry 0 or 1 of its column's list. For example,
                ' ires = &H14 selects entry 1 for columns 6 and 7 and entry 0 for column 8.
                .DGV.Item(6, i).Value = .Column5.Items((ires And &H10) \ &H10)
                .DGV.Item(7, i).Value = .Column6.Items((ires And &H4) \ &H4)
                .DGV.Item(8, i).Value = .Column7.Items((ires And &H8) \ &H8)
                .DGV.Item(9, i).Value = .Column8.Items((ires And &H1) \ &H1)
                .DGV.Item(10, i).Value = .Column9.Items((ires And &H20) \ &H20)
                .DGV.Item(11, i).Value = .Column10.Items((ires And &H40) \ &H40)
                .DGV.Item(12, i).Value = .Column11.Items((ires And &H80) \ &H80)

                ' A filled channel has cells 2, 4, 7 and 8 locked and grayed; the empty-channel
                ' branch above undoes this for column 2 only.
                .DGV.Item(2, i).ReadOnly = True
                .DGV.Rows(i).Cells(2).Style.BackColor = Color.Gray
                .DGV.Item(4, i).ReadOnly = True
                .DGV.Rows(i).Cells(4).Style.BackColor = Color.Gray
                .DGV.Item(7, i).ReadOnly = True
                .DGV.Rows(i).Cells(7).Style.BackColor = Color.Gray
                .DGV.Item(8, i).ReadOnly = True
                .DGV.Rows(i).Cells(8).Style.BackColor = Color.Gray
Def:
            Next

        End With

        ReadBeginL = False
        With A

            ' ReadDataCheckB writes 0 back when the byte exceeds the given maximum, so a later
            ' write sends the corrected value.
            .ComboBox2.SelectedIndex = ReadDataCheckB(RDP, 5, 9)
            .ComboBox3.SelectedIndex = ReadDataCheckB(RDP, 7, 10)
            Try
                ' Bits 2–3 give an index from 0 to 3. An index the list cannot hold throws, and
                ' those bits are then cleared with &HF3.
                .ComboBox8.SelectedIndex = (ReadData(RDP, 4) And 12) \ 4
            Catch ex As Exception
                .ComboBox8.SelectedIndex = 0
                ReadData(RDP, 4) = ReadData(RDP, 4) And &HF3
            End Try

            .ComboBox4.SelectedIndex = ReadDataCheckB(RDP, 8, 9)
            .ComboBox5.SelectedIndex = ReadDataCheckB(RDP, 11, 5)

            ' A nonzero masked result converts to True.
            .CheckBox1.Checked = ReadData(RDP, 4) And &H2
            .CheckBox2.Checked = ReadData(RDP, 4) And &H1
            .CheckBox4.Checked = ReadData(126, 9) And &H1

            Try
                .ComboBox7.SelectedIndex = (ReadData(RDP, 4) And 64) \ 64
            Catch
                .ComboBox7.SelectedIndex = 0
                ReadData(RDP, 4) = ReadData(RDP, 4) And &HBF
            End Try

            Try
                ' If this selection or the ComboBox15 selection fails, ReadData is left as it is.
                .ComboBox13.SelectedIndex = ReadData(126, 4)
            Catch ex As Exception
                .ComboBox13.SelectedIndex = 0
            End Try
            Try
                .ComboBox15.SelectedIndex = (ReadData(RDP, 4) And 32) \ 32
            Catch
                .ComboBox15.SelectedIndex = 0
            End Try

            Try
                ' An index outside the list throws, which resets both the selection and byte 6 to
                ' 0.
                .ComboBox10.SelectedIndex = ReadData(RDP, 6)
            Catch ex As Exception
                .ComboBox10.SelectedIndex = 0
                ReadData(RDP, 6) = 0
            End Try
            Dim TXFQ As Byte

            TXFQ = ReadData(RDP, 10)
            ' Values above 15 are stored as 255 and the first list entry, if any, is shown. Otherwise
            ' the entry equal to the stored value + 1 is selected; for example, stored 3 selects
            ' channel "4". If that channel is empty, nothing matches and the selection is left
            ' unchanged.
            If TXFQ > 15 Then
                ReadData(RDP, 10) = 255
                If .ComboBox14.Items.Count > 0 Then .ComboBox14.SelectedIndex = 0

            Else
                For i = 0 To .ComboBox14.Items.Count - 1
                    If Val(.ComboBox14.Items(i)) = ReadData(RDP, 10) + 1 Then
                        .ComboBox14.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If


        End With
        Forminit = False
    End Sub
    ''' <summary>
    ''' Joins bytes P to P + 3 of row L as hex text, highest byte first. If any step throws, the
    ''' empty string is returned.
    ''' </summary>
    Public Function FreqSS(ByVal L As Integer, ByVal P As Integer) As String
        Dim fs As String
        fs = ""

        Try
            fs = NUMtoHEX(ReadData(L, P + 3)) & NUMtoHEX(ReadData(L, P + 2)) & NUMtoHEX(ReadData(L, P + 1)) & NUMtoHEX(ReadData(L, P))

        Catch ex As Exception
        End Try

        Return fs
    End Function
    ''' <summary>
    ''' Builds hex text from byte P + 1 and then byte P, and decodes it by its first character. "F"
    ''' gives an off text chosen by LangFlag. "8" and "C" give "D", the next three characters, then
    ''' "N" or "I". Any other text is read as a number divided by ten, so "0885" becomes "88.5".
    ''' </summary>
    Public Function CTCss(ByVal L As Integer, ByVal P As Integer) As String
        Dim B As String
        Dim Bs As String

        B = NUMtoHEX(ReadData(L, P + 1)) & NUMtoHEX(ReadData(L, P))

        Bs = Microsoft.VisualBasic.Left(B, 1)
        Select Case Bs
            Case "F"
                If LangFlag Then
                    B = "关闭"
                Else
                    B = "OFF"
                End If

            Case "8"
                B = "D" & Mid(B, 2, 3) & "N"
            Case "C"
                B = "D" & Mid(B, 2, 3) & "I"
            Case Else
                B = Format(Val(B) / 10, "0.0")
        End Select
        Return B
    End Function
    ''' <summary>
    ''' Returns byte P of row L, first replacing any value above MX with 0 in the table; for
    ''' example, 12 with MX 9 is stored and returned as 0.
    ''' </summary>
    Public Function ReadDataCheckB(ByVal L As Integer, ByVal P As Integer, ByVal MX As Byte) As Byte
        If ReadData(L, P) > MX Then ReadData(L, P) = 0
        Return ReadData(L, P)
    End Function

End Module
