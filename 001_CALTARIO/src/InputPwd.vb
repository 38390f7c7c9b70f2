''' <summary>
''' Start-up password dialog. CheckRegist opens it when a password is set, with lblPasswordType
''' holding the password type; only the password stored for that type lets the start go on, and
''' giving up ends the program.
''' </summary>
Public Class InputPwd

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckPasswd(txtPass.Text, Integer.Parse(lblPasswordType.Text)) = True Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            lblMessage.Text = "パスワードが違います。入力し直して下さい。"
            txtPass.Text = ""
            txtPass.Focus()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub InputPwd_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then
            End
        End If
    End Sub

End Class
