''' <summary>
''' The port and language dialogs, and what they keep in Setting.ini, which each test puts back.
''' </summary>
Public Class DialogTests
    <Fact>
    Sub Port_OK_KeepsTheCheckedPort()
        Run(Sub()
                ' Setting.ini is read first and written back in Finally, so the test leaves the
                ' file as it found it.
                Dim Ini() As String = File.ReadAllLines(SettingPath)
                Try
                    SettingINI_set()
                    Forms.Acom.Show()
                    Forms.Acom.COMSet5.Checked = True
                    Forms.Acom.Button1.PerformClick()
                    Dim Lines() As String = File.ReadAllLines(SettingPath)
                    ' Acom keeps the text after "COM", so "COM5" becomes "Comport = 5" on the
                    ' second line, and the next assertion checks that no other line changed.
                    Assert.Equal("Comport = 5", Lines(1))
                    Assert.Equal(Ini.Where(Function(L, I) I <> 1), Lines.Where(Function(L, I) I <> 1))
                    Assert.Equal("COM5", Forms.A.SerialPort1.PortName)
                Finally
                    File.WriteAllLines(SettingPath, Ini)
                    SettingINI_set()
                End Try
            End Sub)
    End Sub

    <Fact>
    Sub Language_Chinese_SwitchesTheTexts_AndIsKept()
        Run(Sub()
                Dim Ini() As String = File.ReadAllLines(SettingPath)
                Try
                    ' Setting the index runs the dialog's handler, which switches LSid, redraws
                    ' the texts, rewrites Setting.ini and closes the dialog.
                    Forms.AFLang.ListBox1.SelectedIndex = 1
                    Assert.Equal("关闭", LangStr(1414))
                    Assert.Equal("频段", Forms.A.Label1.Text)
                    Assert.Equal("关闭", Forms.A.DGV.Item(3, 0).Value)
                    Assert.Equal("Language = Chinese", File.ReadAllLines(SettingPath)(0))
                    ' Resetting LSid and rereading Setting.ini shows that the choice is kept,
                    ' since LSid comes back as 1.
                    LSid = 0
                    SettingINI_set()
                    Assert.Equal(1, LSid)
                Finally
                    Forms.AFLang.ListBox1.SelectedIndex = 0
                    File.WriteAllLines(SettingPath, Ini)
                End Try
            End Sub)
    End Sub
End Class
