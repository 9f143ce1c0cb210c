'*** 代替: ファンクションキーパネル cntFkeyPanel86 ***
' Stands in for the maker's function-key panel control, which can't be had: slots 1 to 24 shown
' twelve at a time as buttons, a message and a progress bar. Only the members the program calls.
Namespace cntFkeyPanel86

    Public Class cntFkeyPanel86
        Inherits UserControl

        Public mcntFPintF_FUNC(24) As Boolean      '機能の有効化
        Public mcntFPstrL_NAME(24) As String       '機能名
        Public mcntFPstrB_NAME(24) As String       '機能の説明
        Public mcntFPcolBColor(24) As Color        'ボタンの色
        Public mcntFPcolFColor(24) As Color        '文字の色
        Public mcntFPstrMsg As String              'メッセージ
        Public mcntFPintPbar(1) As Integer         '0: 最大値 1: 現在値

        Public Event cntFkey_Down(ByVal e As Integer)

        Private mbtnKey(12) As Button
        Private mlblMsg As New Label
        Private mpgbBar As New ProgressBar
        '表示中のページ 1: 1～12 2: 13～24
        Private mintPage As Integer = 1

        Public Sub New()
            SuspendLayout()
            For intI As Integer = 1 To 12
                mbtnKey(intI) = New Button
                mbtnKey(intI).Tag = intI
                AddHandler mbtnKey(intI).Click, AddressOf btnKey_Click
                Controls.Add(mbtnKey(intI))
            Next
            Controls.Add(mlblMsg)
            Controls.Add(mpgbBar)
            ResumeLayout()
            mcntFP_Init()
        End Sub

        '*** 初期化 ***
        Public Sub mcntFP_Init()
            For intI As Integer = 0 To 24
                mcntFPintF_FUNC(intI) = False
                mcntFPstrL_NAME(intI) = ""
                mcntFPstrB_NAME(intI) = ""
                mcntFPcolBColor(intI) = SystemColors.Control
                mcntFPcolFColor(intI) = SystemColors.ControlText
            Next
            mcntFPstrMsg = ""
            mcntFPintPbar(0) = 0
            mcntFPintPbar(1) = 0
            mlblMsg.Text = ""
            mpgbBar.Visible = False
        End Sub

        '*** 表示 1: F1～F12 2: F13～F24 5: メッセージ 6: プログレスバー ***
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
            Select Case intMode
                Case 1, 2
                    mintPage = intMode
                    For intI As Integer = 1 To 12
                        Dim intSlot As Integer = (mintPage - 1) * 12 + intI
                        mbtnKey(intI).Text = mcntFPstrL_NAME(intSlot) & vbCrLf & mcntFPstrB_NAME(intSlot)
                        mbtnKey(intI).BackColor = mcntFPcolBColor(intSlot)
                        mbtnKey(intI).ForeColor = mcntFPcolFColor(intSlot)
                        mbtnKey(intI).Enabled = mcntFPintF_FUNC(intSlot)
                    Next
                Case 5
                    mlblMsg.Text = mcntFPstrMsg
                Case 6
                    mpgbBar.Maximum = mcntFPintPbar(0)
                    mpgbBar.Value = mcntFPintPbar(1)
                    mpgbBar.Visible = True
            End Select
        End Sub

        '*** キー押下: 有効な機能のみ通知。13～24 表示中は 1～12 が 13～24 になる ***
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            If mintPage = 2 AndAlso intKey <= 12 Then
                intKey += 12
            End If
            If intKey >= 1 AndAlso intKey <= 24 AndAlso mcntFPintF_FUNC(intKey) Then
                RaiseEvent cntFkey_Down(intKey)
            End If
        End Sub

        Private Sub btnKey_Click(ByVal sender As Object, ByVal e As EventArgs)
            cntFkey_Down_Chk(CInt(CType(sender, Button).Tag))
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim intW As Integer = Width \ 12
            Dim intH As Integer = Height * 2 \ 3
            For intI As Integer = 1 To 12
                mbtnKey(intI).SetBounds((intI - 1) * intW, 0, intW, intH)
            Next
            mlblMsg.SetBounds(0, intH, Width \ 2, Height - intH)
            mpgbBar.SetBounds(Width \ 2, intH, Width \ 2, Height - intH)
        End Sub
    End Class

End Namespace
