' A choice box whose buttons and keys report the user's answer only through the module-wide
' integers MsgKey and FormMsgBoxbuttoncode, then close the form. A caller reads those values once
' the form has closed. Yes, No, Cancel, Retry and the fourth cancel button give 1, 2, 3, 5 and 0,
' and Space gives 8.
Imports System.ComponentModel
Public Class AFmsg
    Private Sub AFmsg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Focus()
    End Sub
    Private Sub AFmsg_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    End Sub
    Private Sub AFmsg_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Label1.Focus()
    End Sub

    '-------------------------------------------------------------
    Private Sub BNyes_KeyDown(sender As Object, e As KeyEventArgs) Handles BNyes.KeyDown
        Select Case e.KeyCode
            Case Keys.Space
                MsgKey = 8
            Case Keys.Y 'yes
                BNyes_Click(sender, e)
            Case Keys.N 'no
                BNno_Click(sender, e)
        End Select
    End Sub
    Private Sub BNno_KeyDown(sender As Object, e As KeyEventArgs) Handles BNno.KeyDown
        Select Case e.KeyCode
            Case Keys.N 'no
                BNno_Click(sender, e)
        End Select
    End Sub

    Private Sub BNyes_Click(sender As Object, e As EventArgs) Handles BNyes.Click
        FormMsgBoxbuttoncode = 1
        MsgKey = 1
        Me.Close()
    End Sub
    Private Sub BNno_Click(sender As Object, e As EventArgs) Handles BNno.Click
        FormMsgBoxbuttoncode = 2
        MsgKey = 2
        Me.Close()
    End Sub
    Private Sub BNcancel_Click(sender As Object, e As EventArgs) Handles BNcancel.Click
        FormMsgBoxbuttoncode = 3
        MsgKey = 3
        Me.Close()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub BNReTry_Click(sender As Object, e As EventArgs) Handles BNReTry.Click
        FormMsgBoxbuttoncode = 5
        MsgKey = 5
        Me.Close()
    End Sub

    Private Sub BNcancel4_Click(sender As Object, e As EventArgs) Handles BNcancel4.Click
        FormMsgBoxbuttoncode = 0
        MsgKey = 0
        Me.Close()
    End Sub


    ''' <summary>
    ''' Space closes the form with MsgKey 8 only when FormMsgBoxStyle is 2. In any other style this
    ''' handler ignores the key.
    ''' </summary>
    Private Sub AFMsg_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        Dim key As Char = e.KeyChar
        Select Case key
            Case " "c  'Retry
                If (FormMsgBoxStyle = 2) Then
                    MsgKey = 8
                    Me.Close()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets only MsgKey, so FormMsgBoxbuttoncode keeps whatever value it held before.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MsgKey = 1
        Me.Close()

    End Sub
End Class
