''' <summary>
''' Provides a wait that keeps the window responsive, conversions from numbers and bytes to
''' two-digit hex text, and a modal message box on AFmsg.
''' </summary>
Module Z_SUB

    Public Sub Sleep(ByVal Interval)
        Dim OldTime As Date = Date.Now
        ' One tick is 100 ns, so Interval milliseconds is Interval * 10000 ticks. DoEvents lets
        ' other window events run during the wait.
        Dim TT As Long = Interval * 10000

        While Date.Now.Ticks - OldTime.Ticks < TT
            Application.DoEvents()
        End While
    End Sub

#Region "二、数据变换"

    Function NUMtoHEX(ByVal num As Integer) As String
        If num < 16 Then
            NUMtoHEX = Replace("0" & Hex(num), " ", "")
        Else
            NUMtoHEX = Replace(Hex(num), " ", "")
        End If
    End Function

    Function HEXss(ByVal n As Byte) As String
        HEXss = Hex(n)
        If n < 16 Then HEXss = "0" & HEXss
    End Function

#End Region

    ''' <summary>
    ''' Joins b(p1) through b(p2) as two-digit hex separated by spaces; {2, 82} gives "02 52". If p2
    ''' is below p1, the result is an empty string.
    ''' </summary>
    Function Array_string(ByVal b() As Byte, ByVal p1 As Integer, ByVal p2 As Integer) As String
        Dim i As Integer
        Array_string = ""
        For i = p1 To p2
            Array_string = Array_string & " " & HEXss(b(i))
        Next
        Array_string = Trim(Array_string)
    End Function

    ''' <summary>
    ''' Shows AFmsg modally, W by H, with the title, the text and only its OK button. Style is kept
    ''' in FormMsgBoxStyle for AFmsg's keys.
    ''' </summary>
    Public Sub FormMsgBox(ByVal Title As String, ByVal Style As Integer, ByVal Text As String, ByVal W As Integer, ByVal H As Integer)
        FormMsgBoxStyle = Style
        With AFmsg
            .Text = Title
            .Label1.Text = Text
            .Size = New Size(W, H)
            .Label1.Width = W - 30
            ' Centres Button1 across the width and places it 85 pixels above the bottom edge.
            .Button1.Location = New Point((W - .Button1.Width) \ 2, H - 85)
            .BNyes.Visible = False : .BNno.Visible = False : .BNcancel.Visible = False
            .BNcancel4.Visible = False : .BNReTry.Visible = False
            .Button1.Visible = True
            .ShowDialog()
        End With
    End Sub

End Module
