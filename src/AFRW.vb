''' <summary>
''' The read and write dialog: Button1 starts what ReadOrWrite names, and PG counts the blocks.
''' </summary>
Public Class AFRW
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Button1.Enabled = False
        PG.Value = 0
        Read_Comport(ReadOrWrite = "Read")
        Button1.Enabled = True
    End Sub
End Class
