' Fills and resets the option lists and grid on A. A_Asetup must run before NewLoad or NewLoad1,
' because those select fixed indexes in the lists it builds. Both reset routines clear the grid
' and restore the same default selections; NewLoad also picks the first ComboBox1 entry.
Imports System.IO.Ports
Module Module1_Setting

    Public CHnum As Integer
    Public RXFQMax, RXFQMin As Double
    Public Com1Max As Integer
    Public ReadOrWrite As String
    Public CB1Flag As Boolean = False

    Public Sub A_Asetup()
        With A
            .ComboBox3.Items.Clear()
            .ComboBox3.Items.Add("OFF")
            ' ComboBox3 ends with seven items, OFF and then 30 to 180, so the index 6 chosen by
            ' the reset routines is 180.
            For i = 1 To 6
                .ComboBox3.Items.Add(i * 30)
            Next
            .ComboBox4.Items.Clear()
            .ComboBox4.Items.Add("OFF")
            For i = 1 To 9
                .ComboBox4.Items.Add(i)
            Next
            .ComboBox5.Items.Clear()
            For i = 1 To 6
                .ComboBox5.Items.Add(Format(i * 0.5, "0.0"))
            Next
        End With
    End Sub

    Public Sub NewLoad()
        With A
            ' The Try keeps an empty ComboBox1 from stopping the rest of the reset.
            Try
                .ComboBox1.SelectedIndex = 0
            Catch
            End Try

            For j = 0 To .DGV.Rows.Count - 1
                ' The loop starts at column 2, so the first two grid columns keep their values.
                For i = 2 To .DGV.Columns.Count - 1
                    .DGV.Item(i, j).Value = Nothing
                Next
            Next
            .ComboBox2.SelectedIndex = 5
            .ComboBox3.SelectedIndex = 6
            .ComboBox4.SelectedIndex = 0
            .ComboBox5.SelectedIndex = 0
            .ComboBox7.SelectedIndex = 0
            .ComboBox8.SelectedIndex = 1
        End With
    End Sub
    Public Sub NewLoad1()
        With A
            For j = 0 To .DGV.Rows.Count - 1
                For i = 2 To .DGV.Columns.Count - 1
                    .DGV.Item(i, j).Value = Nothing
                Next
            Next
            .ComboBox2.SelectedIndex = 5
            .ComboBox3.SelectedIndex = 6
            .ComboBox4.SelectedIndex = 0
            .ComboBox5.SelectedIndex = 0
            .ComboBox7.SelectedIndex = 0
            .ComboBox8.SelectedIndex = 1
        End With
    End Sub

End Module
