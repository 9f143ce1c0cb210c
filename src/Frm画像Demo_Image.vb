Imports System.IO
Imports System.Threading.Thread
Imports System.Drawing.Imaging

Public Class Frm画像Demo_Image
    Private Sub Frm画像Demo_Image_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The files are read into memory, so they are not kept open. The memory streams stay with
        ' the images because an image read with Image.FromStream needs its stream while in use.
        Dim msBack As New MemoryStream(File.ReadAllBytes(gstrBackImage))
        Dim msFront As New MemoryStream(File.ReadAllBytes(gstrFrontImage))

        lblName.BackColor = gNameBColor
        lblName.ForeColor = gNameFColor
        lblName.Font = gNameFont
        lblUKIN.BackColor = gUkinBColor
        lblUKIN.ForeColor = gUkinFColor
        lblUKIN.Font = gUkinFont

        Me.BackgroundImage = Image.FromStream(msBack)
        PicFront.Image = Image.FromStream(msFront)

        lblName.Text = gstrSyohnName
        ' The doubled backslash gives a literal leading backslash, so 12000 shows as \12,000.
        lblUKIN.Text = Format(gintSyohnUkin, "\\#,##0")
    End Sub


    Private Sub Frm画像Demo_Image_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Starting the timer on Shown gives the window one second to paint before the capture.
        Timer1.Start()
    End Sub


    '*** 描画イメージの取得 ***
    '  機能  : 描画イメージの取得 
    '  機能説明:  指定フォームのイメージの取得
    Private Sub subScreenImage_Get()

        ' クリップボードに取り込み
        SendKeys.SendWait("%{PRTSC}")

        ' クリップボードから貼り付ける
        Dim idata As IDataObject = Clipboard.GetDataObject()
        ' With no bitmap on the clipboard nothing is saved, yet the form still closes.
        If idata IsNot Nothing AndAlso idata.GetDataPresent(DataFormats.Bitmap) = True Then
            '取得したデータをイメージファイルへ
            Dim b As Bitmap = CType(idata.GetData(DataFormats.Bitmap), Bitmap)

            b.Save(gstrOutFile, ImageFormat.Jpeg)
            b.Dispose()
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        subScreenImage_Get()

        Timer1.Stop()
        Me.Close()
    End Sub
End Class
