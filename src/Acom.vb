''' <summary>
''' The port dialog: OK takes the checked COMn, shows it, and keeps it in Setting.ini.
''' </summary>
Public Class Acom
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        For Each RB As RadioButton In GroupBox1.Controls
            If RB.Checked Then
                SaveCompotr = Mid(RB.Text, 4)
                A.SerialPort1.PortName = RB.Text
                A.COMStatus.Text = RB.Text
            End If
        Next
        Setting_Resave()
        Close()
    End Sub
End Class
