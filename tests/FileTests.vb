Public Class FileTests
    <Fact>
    Sub SaveThenOpen_GivesTheSameRows()
        Run(Sub()
                Dim F As String = Path.Combine(Path.GetTempPath(), "analog1-test.dat")
                Forms.A.DGV.Item(2, 0).Value = Nothing
                Forms.A.ComboBox2.SelectedIndex = 9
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
                Assert.Equal(15, Forms.A.ComboBox14.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Sub Open_RefusesAnotherHeader_AndKeepsReadData()
        Run(Sub()
                Dim F As String = Path.Combine(Path.GetTempPath(), "analog1-other.dat")
                File.WriteAllLines(F, {"[OTHER]", "57 00 10 08 00 00 00 00 00 00 00 00"})
                Dim Before = CType(ReadData.Clone(), Byte(,))
                Assert.False(File_Open(F))
                Assert.Equal(Before, ReadData)
                Assert.Equal({LangStr(1219)}, Shown)
            End Sub)
    End Sub
End Class
