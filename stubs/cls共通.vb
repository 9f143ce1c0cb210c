'*** 代替: 共通クラス cls共通（パスワード入力画面） ***
' Stands in for the maker's common library, which can't be had: the password dialog, a masked
' entry and OK. mintPassWord holds the number entered (0 when it is not a number).
Namespace cls共通

    Public Class mFrmPassWord
        Inherits Form

        Public mintPassWord As Integer

        Private txtPassWord As New TextBox
        Private WithEvents btnOK As New Button

        Public Sub New()
            Text = "パスワード"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(240, 80)
            txtPassWord.PasswordChar = "*"c
            txtPassWord.SetBounds(12, 12, 216, 24)
            btnOK.Text = "OK"
            btnOK.SetBounds(148, 44, 80, 28)
            Controls.Add(txtPassWord)
            Controls.Add(btnOK)
            AcceptButton = btnOK
        End Sub

        '表示のたびに入力をクリア
        Public Shadows Function ShowDialog() As DialogResult
            txtPassWord.Text = ""
            mintPassWord = 0
            Return MyBase.ShowDialog()
        End Function

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
            Integer.TryParse(txtPassWord.Text, mintPassWord)
            DialogResult = DialogResult.OK
        End Sub
    End Class

End Namespace
