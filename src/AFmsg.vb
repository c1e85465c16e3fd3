' A message box form whose buttons and keys record the user's choice in the shared
' FormMsgBoxbuttoncode and MsgKey values and then close the form. The caller reads those values
' once the form returns. When the form is activated, the FormMsgBoxStyle value picks which button
' starts with focus.
Imports System.ComponentModel

Public Class AFmsg

    Private Sub AFmsg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub AFmsg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Style 2 focuses Button1, 3 focuses BNno and 21 focuses BNReTry; any other style leaves
        ' focus where the form put it.
        Select Case FormMsgBoxStyle
            Case 2
                Button1.Focus()
            Case 3
                BNno.Focus()
            Case 21
                BNReTry.Focus()
        End Select
    End Sub

    Private Sub AFmsg_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub

#Region "Click"
    Private Sub BNyes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BNyes.KeyDown
        Select Case e.KeyCode
            Case Keys.Space
                ' Space only sets MsgKey to 8 and leaves the form open; Y and N act as if the
                ' matching button were clicked.
                MsgKey = 8
            Case Keys.Y
                BNyes_Click(sender, e)
            Case Keys.N
                BNno_Click(sender, e)
        End Select
    End Sub
    Private Sub BNno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BNno.KeyDown
        Select Case e.KeyCode
            ' Only N is handled here, so pressing Y on the No button does nothing.
            Case Keys.N
                BNno_Click(sender, e)
        End Select
    End Sub

    Private Sub BNyes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNyes.Click
        ' Both values are set before closing, so a caller reading either one sees the same choice.
        FormMsgBoxbuttoncode = MFormMsgBoxbuttoncodeNames.YesKey
        MsgKey = MFormMsgBoxbuttoncodeNames.YesKey
        Me.Close()
    End Sub

    Private Sub BNno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNno.Click
        FormMsgBoxbuttoncode = MFormMsgBoxbuttoncodeNames.NoKey
        MsgKey = MFormMsgBoxbuttoncodeNames.NoKey
        Me.Close()
    End Sub


    Private Sub BNcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNcancel.Click
        FormMsgBoxbuttoncode = MFormMsgBoxbuttoncodeNames.CancelKey
        MsgKey = MFormMsgBoxbuttoncodeNames.CancelKey
        Me.Close()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub BNReTry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNReTry.Click
        FormMsgBoxbuttoncode = MFormMsgBoxbuttoncodeNames.ReTryKey
        MsgKey = MFormMsgBoxbuttoncodeNames.ReTryKey
        Me.Close()
    End Sub

    Private Sub BNcancel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNcancel4.Click
        FormMsgBoxbuttoncode = MFormMsgBoxbuttoncodeNames.Cancel4Key
        MsgKey = MFormMsgBoxbuttoncodeNames.Cancel4Key
        Me.Close()
    End Sub

#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Unlike the other buttons, this one sets only MsgKey, so FormMsgBoxbuttoncode keeps
        ' whatever value it had before.
        MsgKey = MFormMsgBoxbuttoncodeNames.YesKey
        Me.Close()
    End Sub
End Class
