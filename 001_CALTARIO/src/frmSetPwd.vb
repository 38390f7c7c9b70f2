''' <summary>
''' Collects a password typed twice and passes it to SetPasswd, with the integer parsed from
''' lblPasswordType as the second argument. Enter in txtPass1 moves focus to txtPass2, and Enter
''' there moves it to Button1. Button1 saves only when both entries match. Button2 asks for
''' confirmation, then passes an empty string. Either save closes the form.
''' </summary>
Public Class frmSetPwd

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        '    この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        '    InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

#End Region

    Private Sub txtPass1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass1.KeyPress

        ' Chr(13) is the Enter key; setting Handled stops the text box from processing it further.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            txtPass2.Focus()
        End If

    End Sub
    Private Sub txtPass2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass2.KeyPress

        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Button1.Focus()
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If MsgBox("パスワードを設定しません(現在のパスワードは削除されます。)。よろしいですか？", MsgBoxStyle.OkCancel, "沙羅.NET 起動パスワード") <> MsgBoxResult.Ok Then
            Exit Sub
        End If
        ' Integer.Parse throws unless lblPasswordType already holds an integer, so the caller must
        ' set that label before this runs.
        SetPasswd("", Integer.Parse(lblPasswordType.Text))
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Two empty boxes count as a match, so an empty password can also be saved here.
        If txtPass1.Text = txtPass2.Text Then
            SetPasswd(txtPass1.Text, Integer.Parse(lblPasswordType.Text))
            Me.Close()
        Else
            MsgBox("パスワード入力が一致しません。入力し直して下さい。")
            ' Neither box is cleared after a mismatch; only focus returns to the first.
            txtPass1.Focus()
        End If
    End Sub

    Private Sub frmSetPwd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPass1.Focus()
    End Sub

End Class
