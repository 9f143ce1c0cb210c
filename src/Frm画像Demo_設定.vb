' Sets up a function-key panel with three active keys (F1, F3, F12) when the form is shown, copies
' each key's enabled flag into Fkey, shows the panel, and then asks for the password. Pressed F1
' to F12 keys are turned into key numbers and passed to the panel, and the panel's cntFkey_Down
' event is handled here, where only the F1 case acts, by closing the form.
Imports cntFkeyPanel86.cntFkeyPanel86

Public Class Frm画像Demo_設定
    Private Fkey(24) As Boolean
    Private Const F終了 As Integer = 1
    Private Const F中止 As Integer = 3
    Private Const F実行 As Integer = 12

    Private Sub Frm画像demo_設定_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        CntFP.mcntFP_Init()
        CntFP.mcntFPintF_FUNC(0) = True
        CntFP.mcntFPintF_FUNC(F終了) = True
        CntFP.mcntFPstrL_NAME(F終了) = "F1"
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = Color.Black
        CntFP.mcntFPintF_FUNC(F中止) = True
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = Color.Red
        CntFP.mcntFPintF_FUNC(F実行) = True
        CntFP.mcntFPstrL_NAME(F実行) = "F12"
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen
        For I As Integer = 1 To 24
            Fkey(I) = CntFP.mcntFPintF_FUNC(I)
        Next
        CntFP.cntsubFP_Disp(F終了)

        sub処理開始()
    End Sub

    Private Sub Frm画像demo_設定_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode >= Windows.Forms.Keys.F1 And e.KeyCode <= Windows.Forms.Keys.F12 Then
            ' Function key codes are consecutive, so F5 gives Keys.F5 - Keys.F1 + 1 = 5, which
            ' matches the slot numbers set up for the panel.
            CntFP.cntFkey_Down_Chk(e.KeyCode - Windows.Forms.Keys.F1 + 1)
        End If

    End Sub


    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down

        Select Case e
            Case F終了
                Me.Close()
            Case F中止
            Case F実行
            Case Else
        End Select

    End Sub

    Private Sub sub処理開始()
        'パスワード入力
        gobjPassWord.ShowDialog()
        ' Any value other than the super password closes the form right after the message. A match
        ' leaves the form open for key input.
        If gobjPassWord.mintPassWord <> gintIniSuperPassWord Then
            MsgBox("パスワードが違います。処理を終了します。")
            Me.Close()
        End If

    End Sub
End Class
