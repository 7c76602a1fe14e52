''' <summary>
''' Checks that a saved .dat file opens back to the same ReadData rows, that File_Open refuses bad
''' files without touching ReadData, that the last folder survives in LRT.log and Setting.ini, and
''' that ReadToLoad selects the band holding a channel.
''' </summary>
Public Class FileTests
    <Fact>
    Sub SaveThenOpen_GivesTheSameRows()
        Run(Sub()
                Dim F As String = Path.Combine(Path.GetTempPath(), "analog1-test.dat")
                Forms.A.DGV.Item(2, 0).Value = Nothing
                Forms.A.ComboBox2.SelectedIndex = 9
                ' The snapshot is taken before saving, and DataLoad.dat is opened in between, so
                ' the second open must really restore the saved rows.
                Dim Saved = CType(ReadData.Clone(), Byte(,))
                File_Save(F)
                File_Open(Path.Combine(Application.StartupPath, "DataLoad.dat"))
                ReadToLoad()

                Assert.True(File_Open(F))
                ReadToLoad()
                For R = 5 To 130
                    For J = 0 To 11
                        Assert.Equal(Saved(R, J), ReadData(R, J))
                    Next
                Next
                ' The channel emptied before saving shows empty, and the channel list is not doubled.
                Assert.Equal("", Forms.A.DGV.Item(3, 0).Value)
                ' Channel 0 was emptied, so 15 of the 16 channels remain in ComboBox14.
                Assert.Equal(15, Forms.A.ComboBox14.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Sub Open_RefusesAnotherHeaderAnEmptyOrAnOverlongFile_AndKeepsReadData()
        Run(Sub()
                Dim F As String = Path.Combine(Path.GetTempPath(), "analog1-other.dat")
                Dim Row As String = "57 00 10 08 00 00 00 00 00 00 00 00"
                Dim Before = CType(ReadData.Clone(), Byte(,))
                ' A wrong header and an empty file both give message 1219; the right header
                ' followed by 2000 rows gives 1220.
                For Each T In {({"[OTHER]", Row}, 1219), (New String() {}, 1219), ({"[" & DatFirstName & "]"}.Concat(Enumerable.Repeat(Row, 2000)).ToArray(), 1220)}
                    File.WriteAllLines(F, T.Item1)
                    Shown.Clear()
                    Assert.False(File_Open(F))
                    Assert.Equal(Before, ReadData)
                    Assert.Equal({LangStr(T.Item2)}, Shown)
                Next
            End Sub)
    End Sub

    <Fact>
    Sub TheLastFolder_IsKeptWithItsSpaces_InLRTlogAndSettingIni()
        Run(Sub()
                Dim Ini() As String = File.ReadAllLines(SettingPath)
                Try
                    ' The folder is written and read back through LRT.log with its space intact.
                    PathLoad = "/tmp/a b" : LOADPATHL1()
                    PathLoad = "" : LOADPATHL()
                    Assert.Equal("/tmp/a b", PathLoad)
                    ' Setting.ini's Path line, the 16th, is written also when no Setting.ini was loaded.
                    FileLong = 0 : Setting_Resave()
                    Assert.Equal("Path = /tmp/a b", File.ReadAllLines(SettingPath)(15))
                Finally
                    File.WriteAllLines(SettingPath, Ini)
                    SettingINI_set()
                    File.Delete(Path.Combine(Application.StartupPath, "LRT.log"))
                End Try
            End Sub)
    End Sub

    <Fact>
    Sub Load_SelectsTheBandThatHoldsAChannel()
        Run(Sub()
                With Forms.A.ComboBox1
                    Try
                        ' Bands 1 and 2 are set up and band 2 is selected, so a switch to band 1
                        ' can only come from ReadToLoad.
                        SetRXFQ_Get("[136-174MHz]", 1)
                        SetRXFQ_Get("[200-260MHz]", 2)
                        .SelectedIndex = 2
                        ' The last channel on 150.000 MHz: 8 BCD digits, low byte first.
                        ReadData(37, 4) = 0 : ReadData(37, 5) = 0 : ReadData(37, 6) = 0 : ReadData(37, 7) = &H15
                        ' Row 37 is channel 15's frequency row, 2 × 15 + 7, and 150 lies inside
                        ' 136 to 174.
                        ReadToLoad()
                        Assert.Equal(1, .SelectedIndex)
                    Finally
                        ' A is disposed because its band list was changed.
                        Forms.A.Dispose()
                    End Try
                End With
            End Sub)
    End Sub
End Class
