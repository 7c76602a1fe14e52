''' <summary>
''' Edits through A's own handlers. Channel i uses ReadData rows 2i+7 and 2i+8.
''' </summary>
Public Class EditTests
    <Fact>
    Sub Edits_LandInReadData()
        Run(Sub()
                With Forms.A
                    Assert.False(.DGV.Item(3, 0).ReadOnly Or .DGV.Item(10, 0).ReadOnly)
                    .DGV.Item(3, 0).Value = "D023N"
                    .DGV.Item(10, 0).Value = "ON"
                    .ComboBox2.SelectedIndex = 8
                End With
                ' Channel 0's tone row is row 8, and "D023N" is stored as 8023, low byte first, in
                ' bytes 4 and 5.
                Assert.Equal(New Byte() {&H23, &H80}, {ReadData(8, 4), ReadData(8, 5)})
                ' Column 10 owns bit &H20 of byte 8.
                Assert.Equal(&H20, ReadData(8, 8) And &H20)
                ' ComboBox2 writes byte 5 of row 125.
                Assert.Equal(8, ReadData(125, 5))
            End Sub)
    End Sub

    <Fact>
    Sub ToneKindsAndOptionBits_MapToTheirBytes()
        Run(Sub()
                For Each T In {("OFF", &HFF, &HFF), ("D023N", &H23, &H80), ("D023I", &H23, &HC0), ("88.5", &H85, &H8)}
                    ' Channel 1's tone row is row 10, and column 5 writes its bytes 6 and 7.
                    Forms.A.DGV.Item(5, 1).Value = T.Item1
                    Assert.Equal(New Byte() {T.Item2, T.Item3}, {ReadData(10, 6), ReadData(10, 7)})
                Next
                For Each T In {(6, &H10), (9, &H1), (10, &H20), (11, &H40), (12, &H80)}
                    Forms.A.DGV.Item(T.Item1, 1).Value = "ON"
                    ' Each option is set and then cleared, and each time only its own bit is
                    ' checked.
                    Assert.Equal(T.Item2, ReadData(10, 8) And T.Item2)
                    Forms.A.DGV.Item(T.Item1, 1).Value = "OFF"
                    Assert.Equal(0, ReadData(10, 8) And T.Item2)
                Next
            End Sub)
    End Sub

    <Fact>
    Sub Settings_MapToTheirBytes()
        Run(Sub()
                ' Both bits the mask keeps are set first, so the five controls must fill the rest
                ' for the byte to reach &HFF.
                ReadData(125, 4) = &H90
                With Forms.A
                    .CheckBox2.Checked = True
                    .CheckBox1.Checked = True
                    .ComboBox8.SelectedIndex = 3
                    .ComboBox15.SelectedIndex = 1
                    .ComboBox7.SelectedIndex = 1
                    Assert.Equal(&HFF, CInt(ReadData(125, 4)))
                    For Each T In {(.ComboBox10, 6), (.ComboBox3, 7), (.ComboBox4, 8), (.ComboBox5, 11)}
                        T.Item1.SelectedIndex = 2
                        Assert.Equal(2, ReadData(125, T.Item2))
                    Next
                    ' Index 4 is stored as the number in its text less one.
                    .ComboBox14.SelectedIndex = 4
                    Assert.Equal(4, ReadData(125, 10))
                    .ComboBox13.SelectedIndex = 2
                    Assert.Equal(2, ReadData(126, 4))
                    .CheckBox4.Checked = True
                    Assert.Equal(1, ReadData(126, 9))
                End With
            End Sub)
    End Sub

    <Fact>
    Sub Frequency_OutsideTheBandIsRefused_AndOneInsideIsStored()
        Run(Sub()
                With Forms.A.DGV
                    ' Clearing the cell empties channel 2's rows 11 and 12, and the cell stays
                    ' editable.
                    .Item(2, 2).Value = Nothing
                    Assert.Equal("FFFFFFFFFFFFFFFF", FreqSS(11, 4) & FreqSS(12, 4))
                    Assert.False(.Item(2, 2).ReadOnly)

                    ' 480 is outside the band: the message is shown once, the row stays FF and the
                    ' cell is cleared.
                    .Item(2, 2).Value = "480"
                    Assert.Equal({LangStr(1430)}, Shown)
                    Assert.Equal("FFFFFFFF", FreqSS(11, 4))
                    Assert.Null(.Item(2, 2).Value)

                    .Item(2, 2).Value = "445.5"
                    ' RX bytes 4 to 7 and TX bytes 8 to 11 hold the same BCD digits, which FreqSS
                    ' shows with the high byte first.
                    Assert.Equal("4455000044550000", FreqSS(11, 8) & FreqSS(11, 4))
                    Assert.Equal(2, ReadData(12, 8) And 2)
                    Assert.Equal(445.5, .Item(2, 2).Value)
                    ' After the redraw the tone cell shows text 1414, and the filled frequency
                    ' cell is read-only.
                    Assert.Equal(LangStr(1414), .Item(3, 2).Value)
                    Assert.True(.Item(2, 2).ReadOnly)
                End With
            End Sub)
    End Sub

    <Fact>
    Sub SaveAndWrite_EndTheGridsOpenEdit()
        Run(Sub()
                With Forms.A
                    .DGV.CurrentCell = .DGV.Item(9, 1)
                    .DGV.BeginEdit(True)
                    ' Index 0 of column 9 clears bit &H1, but only Save's EndEdit commits it,
                    ' leaving byte 8 at 2.
                    CType(.DGV.EditingControl, ComboBox).SelectedIndex = 0
                    .MenuSave.PerformClick()
                    Assert.Equal(2, ReadData(10, 8))

                    .DGV.Item(2, 2).Value = Nothing
                    .DGV.CurrentCell = .DGV.Item(2, 2)
                    .DGV.BeginEdit(True)
                    ' The typed frequency is uncommitted when Write is clicked, yet it reaches
                    ' ReadData before the write starts.
                    .DGV.EditingControl.Text = "445.5"
                    .MenuWrite.PerformClick()
                    Assert.Equal("44550000", FreqSS(11, 4))
                End With
            End Sub)
    End Sub

    <Fact>
    Sub New_EmptiesEveryChannel_AndSetsTheDefaults()
        Run(Sub()
                Forms.A.ComboBox2.SelectedIndex = 0
                ' A power-on channel byte above 15, as a blank radio holds, with no channel left.
                ReadData(125, 10) = &HFF
                ' New is expected to empty all 16 channels, set byte 5 of row 125 to 5 and leave
                ' ComboBox14 with no items.
                Forms.A.MenuNew.PerformClick()
                For i = 0 To 15
                    Assert.Equal("FFFFFFFF", FreqSS(2 * i + 7, 4))
                Next
                Assert.Equal(5, ReadData(125, 5))
                Assert.Empty(Forms.A.ComboBox14.Items)
            End Sub)
    End Sub
End Class
