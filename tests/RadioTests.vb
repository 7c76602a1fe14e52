''' <summary>
''' Read and Write through Read_Comport, as AFRW's button calls it, with the radio stand-in on COM3.
''' Row r of ReadData is line r - 4 of the stand-in's image file.
''' </summary>
Public Class RadioTests
    <Fact>
    Sub Read_ShowsTheRadiosChannelsAndSettings()
        Run(Sub()
                Try
                    Start_Radio(New Dictionary(Of Integer, String) From {
                        {3, "57 00 10 08 00 25 01 45 00 25 01 45"},
                        {4, "57 00 18 08 23 80 23 80 03 FF FF FF"},
                        {121, "57 03 C0 08 04 03 00 06 00 FF 00 00"}})
                    ' With RWSave set, the test expects the frames in RWTime.txt; "52 03 E8 08"
                    ' reads address 1000, which is row 1000 / 8 + 5 = 130, the last row.
                    RWSave = 1
                    Read_Comport(True)
                    With Forms.A
                        Assert.Equal(450.125, .DGV.Item(2, 0).Value)
                        ' Row 8's bytes 23 80 form 8023, shown as D023N, and byte 5 of row 125 is
                        ' 3.
                        Assert.Equal("D023N", .DGV.Item(3, 0).Value)
                        Assert.Equal(3, .ComboBox2.SelectedIndex)
                        Assert.Equal(16, .ComboBox14.Items.Count)
                    End With
                    Assert.Equal({LangStr(1418)}, Shown)
                    Assert.Contains("52 03 E8 08", File.ReadAllText(Path.Combine(Application.StartupPath, "RWTime.txt")))
                Finally
                    RWSave = 0
                    Stop_Radio()
                End Try
            End Sub)
    End Sub

    <Fact>
    Sub Write_ReachesTheRadio_AndItsNewPasswordIsThenRequired()
        Run(Sub()
                Try
                    Dim Image As String = Start_Radio(New Dictionary(Of Integer, String))
                    ReadData(125, 5) = 7
                    Forms.A.TextBox2.Text = "4321"
                    Read_Comport(False)
                    Dim Lines() As String = File.ReadAllLines(Image)
                    Assert.StartsWith("57 03 C0 08 04 07 ", Lines(121))
                    Assert.StartsWith("57 03 B0 08 04 03 02 01 FF FF FF FF", Lines(119))
                    ' A password was written, so MIMACLEAR empties TextBox2.
                    Assert.Equal("", Forms.A.TextBox2.Text)

                    ' A wrong password is refused, and ReadData keeps what it held.
                    ReadData(125, 5) = 2
                    Dim Before = CType(ReadData.Clone(), Byte(,))
                    ' 1234 does not match the stored 4321, so the read stops before any row is
                    ' copied.
                    Forms.A.TextBox1.Text = "1234"
                    Read_Comport(True)
                    Assert.False(PassWordFlag)
                    Assert.Equal(Before, ReadData)
                    Assert.Contains("MessageBox", Shown)

                    Forms.A.TextBox1.Text = "4321"
                    ' With the right password the read returns byte 5 of row 125 to 7.
                    Read_Comport(True)
                    Assert.Equal(7, ReadData(125, 5))
                Finally
                    Forms.A.TextBox1.Text = ""
                    Stop_Radio()
                End Try
            End Sub)
    End Sub

    <Fact>
    Sub Read_WithNoRadioOnThePort_Says1417()
        Run(Sub()
                Try
                    Start_Radio(Nothing)
                    ' No handshake succeeds, so no port counts as opened and 1417 is the only
                    ' message.
                    Read_Comport(True)
                    Assert.Equal({LangStr(1417)}, Shown)
                Finally
                    Stop_Radio()
                End Try
            End Sub)
    End Sub

    <Fact>
    Sub Read_WhenTheRadioFallsSilentAfterTheHandshake_Says1417()
        Run(Sub()
                Dim Radio As New IO.Ports.SerialPort(Application.StartupPath & "/radio.pty")
                Try
                    Start_Radio(Nothing)
                    Radio.Open()
                    ' The other end of the port answers the eight handshake bytes with one 06 and
                    ' then says nothing more.
                    Threading.Tasks.Task.Run(Sub()
                                                 Radio.Read(New Byte(7) {}, 0, 8)
                                                 Radio.Write({6}, 0, 1)
                                             End Sub)
                    ' As an earlier read leaves it; this read must not pass on it.
                    PassWordFlag = True
                    Read_Comport(True)
                    Assert.Equal({LangStr(1417)}, Shown)
                Finally
                    Radio.Close()
                    Stop_Radio()
                End Try
            End Sub)
    End Sub

    <Fact>
    Sub Start_WithNoPortFile_OpensThePortDialog_AndCanBePressedAgain()
        Run(Sub()
                ReadOrWrite = "Read"
                Forms.AFRW.Show()
                ' No port can be opened, so Read_Comport shows the port dialog and returns, and
                ' the click handler enables the button again.
                Forms.AFRW.Button1.PerformClick()
                Assert.Equal({"Acom"}, Shown)
                Assert.True(Forms.AFRW.Button1.Enabled)
                Forms.AFRW.Close()
            End Sub)
    End Sub
End Class
