''' <summary>
''' The language dialog: item 0 is English and item 1 Chinese, the value of LSid.
''' </summary>
Public Class AFLang
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        If Forminit Then Exit Sub
        LSid = ListBox1.SelectedIndex
        LangFlag = LSid = 1
        LangChanged()
        ReadToLoad()
        Setting_Resave()
        Close()
    End Sub
End Class
