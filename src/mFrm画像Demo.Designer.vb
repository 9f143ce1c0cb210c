<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mFrm画像Demo
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CntFP = New cntFkeyPanel86.cntFkeyPanel86
        Me.lblTitle = New System.Windows.Forms.Label
        Me.chkName = New System.Windows.Forms.CheckBox
        Me.lblName = New System.Windows.Forms.Label
        Me.btnNameFont = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnNameBColor = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnNameFCOLOR = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkUkin = New System.Windows.Forms.CheckBox
        Me.lblUKIN = New System.Windows.Forms.Label
        Me.btnUkinFont = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnUkinBColor = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnUkinFColor = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(0, 622)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(803, 91)
        Me.CntFP.TabIndex = 253
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Blue
        Me.lblTitle.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(60, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(656, 44)
        Me.lblTitle.TabIndex = 256
        Me.lblTitle.Text = "Label1"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkName
        '
        Me.chkName.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkName.Location = New System.Drawing.Point(224, 176)
        Me.chkName.Name = "chkName"
        Me.chkName.Size = New System.Drawing.Size(120, 24)
        Me.chkName.TabIndex = 264
        Me.chkName.Text = " 透明設定"
        Me.chkName.UseVisualStyleBackColor = True
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.Location = New System.Drawing.Point(8, 28)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(680, 60)
        Me.lblName.TabIndex = 263
        Me.lblName.Text = "名前サンプル"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnNameFont
        '
        Me.btnNameFont.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnNameFont.Location = New System.Drawing.Point(608, 96)
        Me.btnNameFont.Name = "btnNameFont"
        Me.btnNameFont.Size = New System.Drawing.Size(80, 40)
        Me.btnNameFont.TabIndex = 262
        Me.btnNameFont.Text = "フォント"
        Me.btnNameFont.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(436, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 36)
        Me.Label3.TabIndex = 261
        Me.Label3.Text = "名前フォント"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNameBColor
        '
        Me.btnNameBColor.BackColor = System.Drawing.Color.Transparent
        Me.btnNameBColor.Location = New System.Drawing.Point(344, 140)
        Me.btnNameBColor.Name = "btnNameBColor"
        Me.btnNameBColor.Size = New System.Drawing.Size(80, 40)
        Me.btnNameBColor.TabIndex = 260
        Me.btnNameBColor.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(172, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 36)
        Me.Label2.TabIndex = 259
        Me.Label2.Text = "名前BackColor"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNameFCOLOR
        '
        Me.btnNameFCOLOR.Location = New System.Drawing.Point(344, 96)
        Me.btnNameFCOLOR.Name = "btnNameFCOLOR"
        Me.btnNameFCOLOR.Size = New System.Drawing.Size(80, 40)
        Me.btnNameFCOLOR.TabIndex = 258
        Me.btnNameFCOLOR.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(172, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 36)
        Me.Label1.TabIndex = 257
        Me.Label1.Text = "名前ForeColor"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkUkin
        '
        Me.chkUkin.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUkin.Location = New System.Drawing.Point(220, 180)
        Me.chkUkin.Name = "chkUkin"
        Me.chkUkin.Size = New System.Drawing.Size(120, 24)
        Me.chkUkin.TabIndex = 272
        Me.chkUkin.Text = " 透明設定"
        Me.chkUkin.UseVisualStyleBackColor = True
        '
        'lblUKIN
        '
        Me.lblUKIN.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKIN.Location = New System.Drawing.Point(8, 28)
        Me.lblUKIN.Name = "lblUKIN"
        Me.lblUKIN.Size = New System.Drawing.Size(668, 60)
        Me.lblUKIN.TabIndex = 271
        Me.lblUKIN.Text = "123,456"
        Me.lblUKIN.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnUkinFont
        '
        Me.btnUkinFont.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnUkinFont.Location = New System.Drawing.Point(604, 96)
        Me.btnUkinFont.Name = "btnUkinFont"
        Me.btnUkinFont.Size = New System.Drawing.Size(80, 40)
        Me.btnUkinFont.TabIndex = 270
        Me.btnUkinFont.Text = "フォント"
        Me.btnUkinFont.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(432, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 36)
        Me.Label5.TabIndex = 269
        Me.Label5.Text = "金額フォント"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUkinBColor
        '
        Me.btnUkinBColor.BackColor = System.Drawing.Color.Transparent
        Me.btnUkinBColor.Location = New System.Drawing.Point(340, 140)
        Me.btnUkinBColor.Name = "btnUkinBColor"
        Me.btnUkinBColor.Size = New System.Drawing.Size(80, 40)
        Me.btnUkinBColor.TabIndex = 268
        Me.btnUkinBColor.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(168, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(168, 36)
        Me.Label6.TabIndex = 267
        Me.Label6.Text = "金額BackColor"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUkinFColor
        '
        Me.btnUkinFColor.Location = New System.Drawing.Point(340, 96)
        Me.btnUkinFColor.Name = "btnUkinFColor"
        Me.btnUkinFColor.Size = New System.Drawing.Size(80, 40)
        Me.btnUkinFColor.TabIndex = 266
        Me.btnUkinFColor.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(168, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(168, 36)
        Me.Label7.TabIndex = 265
        Me.Label7.Text = "金額ForeColor"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnNameFont)
        Me.GroupBox1.Controls.Add(Me.btnNameBColor)
        Me.GroupBox1.Controls.Add(Me.btnNameFCOLOR)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkName)
        Me.GroupBox1.Controls.Add(Me.lblName)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(36, 76)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(752, 212)
        Me.GroupBox1.TabIndex = 273
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "名前項目設定"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnUkinFont)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.chkUkin)
        Me.GroupBox2.Controls.Add(Me.lblUKIN)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.btnUkinBColor)
        Me.GroupBox2.Controls.Add(Me.btnUkinFColor)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(36, 304)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(752, 232)
        Me.GroupBox2.TabIndex = 274
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "金額項目設定"
        '
        'mFrm画像Demo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 713)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.CntFP)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "mFrm画像Demo"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "画像作成"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CntFP As cntFkeyPanel86.cntFkeyPanel86
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents chkName As System.Windows.Forms.CheckBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnNameFont As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnNameBColor As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnNameFCOLOR As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkUkin As System.Windows.Forms.CheckBox
    Friend WithEvents lblUKIN As System.Windows.Forms.Label
    Friend WithEvents btnUkinFont As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnUkinBColor As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnUkinFColor As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
