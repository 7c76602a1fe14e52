Module C_Lang
    ''' <summary>
    ''' LangText(N, id) is text id in language N (0 English, 1 Chinese).
    ''' </summary>
    Dim LangText(1, 2000) As String

    ''' <summary>
    ''' Loads language N's texts from the resource "Lang" &amp; N, one "number=text" line each.
    ''' </summary>
    Public Sub Lang_Load(ByVal N As Integer)
        For Each ST As String In Split(My.Resources.ResourceManager.GetString("Lang" & N), vbLf)
            Dim L As Integer = InStr(ST, "=")
            If L > 0 Then LangText(N, Val(Left(ST, L - 1))) = Trim(Replace(Mid(ST, L + 1), vbCr, ""))
        Next
    End Sub

    ''' <summary>
    ''' Text N in the language in use, LSid.
    ''' </summary>
    Public Function LangStr(ByVal N As Integer) As String
        Return LangText(LSid, N)
    End Function

    ''' <summary>
    ''' Applies the language in use to A and the dialogs, and reloads the tone lists.
    ''' </summary>
    Public Sub LangChanged()
        Dim i As Integer
        With A
            .Text = ProgName & " " & LangStr(1000)
            For i = 1 To 17
                .Controls("Label" & i).Text = LangStr(1000 + i)
            Next
            For i = 0 To 6
                .MenuStrip1.Items(i).Text = LangStr(1020 + i)
            Next
            For i = 0 To 12
                .DGV.Columns(i).HeaderText = LangStr(1030 + i)
            Next
            CTCIndexLoad()
            For Each C As DataGridViewComboBoxColumn In {.RXTone, .TXTone}
                C.Items.Clear()
                C.Items.AddRange(CTCIndex)
            Next
        End With
        AFRW.Text = LangStr(1050)
        AFRW.Button1.Text = LangStr(1051)
        Acom.Text = LangStr(1052)
        Acom.Button1.Text = LangStr(1053)
        AFLang.Text = LangStr(1054)
    End Sub
End Module
