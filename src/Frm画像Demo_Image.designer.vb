<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm画像Demo_Image
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PicFront = New System.Windows.Forms.PictureBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblUKIN = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PicFront, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicFront
        '
        Me.PicFront.BackColor = System.Drawing.Color.Transparent
        Me.PicFront.Location = New System.Drawing.Point(44, 20)
        Me.PicFront.Name = "PicFront"
        Me.PicFront.Size = New System.Drawing.Size(440, 330)
        Me.PicFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicFront.TabIndex = 1
        Me.PicFront.TabStop = False
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("HG行書体", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.Location = New System.Drawing.Point(64, 380)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(420, 52)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "いちご団子"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblUKIN
        '
        Me.lblUKIN.BackColor = System.Drawing.Color.Transparent
        Me.lblUKIN.Font = New System.Drawing.Font("HG行書体", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKIN.ForeColor = System.Drawing.Color.White
        Me.lblUKIN.Location = New System.Drawing.Point(560, 380)
        Me.lblUKIN.Name = "lblUKIN"
        Me.lblUKIN.Size = New System.Drawing.Size(172, 52)
        Me.lblUKIN.TabIndex = 3
        Me.lblUKIN.Text = "12,000"
        Me.lblUKIN.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Frm画像Demo_Image
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(792, 472)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblUKIN)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.PicFront)
        Me.ForeColor = System.Drawing.Color.Transparent
        Me.KeyPreview = True
        Me.Name = "Frm画像Demo_Image"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PicFront, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicFront As System.Windows.Forms.PictureBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblUKIN As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
