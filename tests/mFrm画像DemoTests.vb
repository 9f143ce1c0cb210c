''' <summary>
''' 画像作成デモのテスト。呼び出し元と同じく mFrm画像Demo にプロパティを設定して表示し、機能キーは
''' フォームのキー処理からパネル経由で渡す。設定ファイル、データ、画像はテストが作成する。
''' ダイアログ（パスワード、メッセージ）にはアイドル時に応答する。
''' </summary>
Public Class mFrm画像DemoTests
    Implements IDisposable

    ''' <summary>
    ''' Rooted path with no drive letter, so it resolves to the root of the current drive. The
    ''' shared constructor and 画像作成 write the input images here, and the expected output paths in
    ''' the F12 tests sit beside it under \MATE\画像\Out\.
    ''' </summary>
    Private Const IN_PATH As String = "\MATE\画像\IN\"
    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so every test starts
    ''' from freshly written settings and data files. This name matches the file that
    ''' mclsCommDB.pfc共通開始 reads from its path.
    ''' </summary>
    Private ReadOnly mstr設定 As String = IO.Path.Combine(Application.StartupPath, "初期設定.xml")
    Private ReadOnly mstrDB As String = IO.Path.Combine(Application.StartupPath, "テストDB.xml")
    ''' <summary>
    ''' The yyyyMMdd stamp that the F12 tests expect inside each output file name.
    ''' </summary>
    Private ReadOnly mstrDate As String = Format(Now, "yyyyMMdd")

    ''' <summary>
    ''' Typed into the password dialog by 応答. Left empty, TryParse in mFrmPassWord leaves 0.
    ''' </summary>
    Private mstrPassWord As String = ""
    ''' <summary>
    ''' 応答 resets this to whether the settings screen is still visible after it clicks F1 there, so
    ''' False proves that F1 closed it.
    ''' </summary>
    Private mblnF1 As Boolean                               '設定画面で F1 をクリックする
    ''' <summary>
    ''' Type names of the other forms that 応答 closed. The tests count these to check how many
    ''' messages appeared.
    ''' </summary>
    Private mlstダイアログ As New List(Of String)            '閉じたメッセージ等
    ''' <summary>
    ''' One entry per output file. 応答 skips a repeat of the last output path, because Idle fires
    ''' many times while the same image is shown.
    ''' </summary>
    Private mlst画像 As New List(Of String())                '背景幅、商品画像幅、名前、金額、出力先

    Public Sub New()
        ' Only company 7, shop 3, the data file name and super password 4321 are set; every other
        ' field keeps its default after deserializing. The Xmlオラクル value is the file name mstrDB
        ' writes.
        IO.File.WriteAllText(mstr設定, "<cls初期設定><Xml会社>7</Xml会社><Xml店舗>3</Xml店舗><Xml名称>テスト店</Xml名称>" &
            "<Xmlオラクル>テストDB.xml</Xmlオラクル><XmlSuperPassWord>4321</XmlSuperPassWord></cls初期設定>")
        ' DataSet.ReadXml turns each repeated child of MATE into a row of table M_SYOHN or
        ' M_BUMON. Product 99001 is in department 5, which has a row. 99003 is in department 6,
        ' which has none, and 99002 is not present at all.
        IO.File.WriteAllText(mstrDB, "<MATE>" &
            "<M_SYOHN><KAISYA>7</KAISYA><TENPO>3</TENPO><SYOHN_CD>99001</SYOHN_CD><SYOHN_NM>いちご団子</SYOHN_NM><UKINS>12000</UKINS><BUMON_CD>5</BUMON_CD></M_SYOHN>" &
            "<M_SYOHN><KAISYA>7</KAISYA><TENPO>3</TENPO><SYOHN_CD>99003</SYOHN_CD><SYOHN_NM>大福</SYOHN_NM><UKINS>150</UKINS><BUMON_CD>6</BUMON_CD></M_SYOHN>" &
            "<M_BUMON><KAISYA>7</KAISYA><BUMON_CD>5</BUMON_CD><BUMON_NM>和菓子</BUMON_NM></M_BUMON></MATE>")
    End Sub

    '画像は幅で見分ける。No_2～No_5 と 99002.jpg、99003.jpg は無い。画像は一度だけ作る
    Shared Sub New()
        ' The directory must exist before the deletes: File.Delete ignores a missing file but
        ' throws for a missing directory. Deleting the named files keeps them absent even if an
        ' earlier run left them behind.
        IO.Directory.CreateDirectory(IN_PATH)
        For Each strName As String In {"No_2", "No_3", "No_4", "No_5", "99002", "99003"}
            IO.File.Delete(IN_PATH & strName & ".jpg")
        Next
        画像作成("No_0", 100)
        画像作成("No_1", 101)
        画像作成("osusume", 102)
        画像作成("NON", 50)
        画像作成("99001", 60)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(mstr設定)
        IO.File.Delete(mstrDB)
    End Sub

    ''' <summary>
    ''' The tests pass {0L}, so intSYOHN_Max is 0. For that case the test expects the settings
    ''' globals, a list of 10 entries and mode 1.
    ''' </summary>
    <Fact>
    Public Sub 起動_設定を読み見本一覧と題名を表示する()
        UI実行(Sub()
                 Dim frm As mFrm画像Demo = 表示(0, {0}, {0L}, Nothing)
                 Assert.Equal(7, gintIni会社)
                 Assert.Equal(3, gintIni店舗)
                 Assert.Equal("テストDB.xml", gstrIniオラクル)
                 Assert.Equal(4321, gintIniSuperPassWord)
                 Assert.Equal(10, gintSYOHN_Max)
                 Assert.Equal(2005L, glngSYOHN(10))
                 Assert.Equal(1, gintMode)
                 Assert.Equal("おすすめ商品画像作成", frm.lblTitle.Text)
                 frm.Close()
             End Sub)
    End Sub

    ''' <summary>
    ''' First pass: the settings load but the data file is missing, so the test expects gbln強制終了 to
    ''' be set. Second pass: the settings file is missing too, and the flag stays False. Each pass
    ''' closes one message, which gives the count of 2.
    ''' </summary>
    <Fact>
    Public Sub 起動_設定もデータベースも無ければメッセージを出して閉じる()
        IO.File.Delete(mstrDB)
        gbln強制終了 = False
        UI実行(Sub() Assert.False(表示(0, {0}, {0L}, Nothing).Visible))
        Assert.True(gbln強制終了)
        IO.File.Delete(mstr設定)
        gbln強制終了 = False
        UI実行(Sub() Assert.False(表示(0, {0}, {0L}, Nothing).Visible))
        Assert.False(gbln強制終了)
        Assert.Equal(2, mlstダイアログ.Count)
    End Sub

    <Fact>
    Public Sub F1_戻るでキャンセルとして閉じる()
        UI実行(Sub()
                 Dim frm As mFrm画像Demo = 表示(0, {0}, {0L}, Nothing)
                 キー(frm, Keys.F1)
                 Assert.Equal(DialogResult.Cancel, frm.DialogResult)
                 Assert.False(frm.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub 透明設定_見本と背景色が透明になり背景色ダイアログを出さない()
        UI実行(Sub()
                 Dim frm As mFrm画像Demo = 表示(0, {0}, {0L}, Nothing)
                 frm.chkName.Checked = False
                 gNameBColor = Color.Red
                 frm.chkName.Checked = True
                 Assert.Equal(Color.Transparent, frm.lblName.BackColor)
                 Assert.Equal(Color.Transparent, gNameBColor)
                 frm.chkUkin.Checked = False
                 gUkinBColor = Color.Red
                 frm.chkUkin.Checked = True
                 Assert.Equal(Color.Transparent, frm.lblUKIN.BackColor)
                 Assert.Equal(Color.Transparent, gUkinBColor)
                 frm.btnNameBColor.PerformClick()
                 frm.btnUkinBColor.PerformClick()
                 frm.Close()
             End Sub)
        Assert.Empty(mlstダイアログ)
    End Sub

    <Fact>
    Public Sub F12_売れ筋は5枚まで背景と商品画像の代わりを使い無い商品は空欄()
        UI実行(Sub()
                 Dim frm As mFrm画像Demo = 表示(0, {0, 3, 3, 3, 3, 3, 3}, {0L, 99001, 99002, 99003, 99001, 99001, 99001}, Nothing)
                 Assert.Equal("売れ筋商品画像作成", frm.lblTitle.Text)
                 キー(frm, Keys.F12)
                 Assert.Equal("画像作成終了しました。", frm.CntFP.mcntFPstrMsg)
                 Assert.Equal(5, frm.CntFP.mcntFPintPbar(1))
                 frm.Close()
             End Sub)
        Assert.Equal(5, mlst画像.Count)
        Assert.Equal({"101", "60", "いちご団子", "\12,000", "\MATE\画像\Out\" & mstrDate & "_1.jpg"}, mlst画像(0))
        Assert.Equal({"100", "50", "", "\0", "\MATE\画像\Out\" & mstrDate & "_2.jpg"}, mlst画像(1))
        Assert.Equal({"100", "50", "大福", "\150", "\MATE\画像\Out\" & mstrDate & "_3.jpg"}, mlst画像(2))
    End Sub

    <Fact>
    Public Sub F12_おすすめは全商品を部門名付きで作り見つからなければ部門()
        UI実行(Sub()
                 Dim frm As mFrm画像Demo = 表示(1, {0, 3, 3, 3}, {0L, 99001, 99003, 99002}, Nothing)
                 キー(frm, Keys.F12)
                 frm.Close()
             End Sub)
        Assert.Equal(3, mlst画像.Count)
        Assert.Equal({"102", "60", "いちご団子", "\12,000", "\MATE\画像\Out\osusume_" & mstrDate & "_和菓子_1.jpg"}, mlst画像(0))
        Assert.Equal({"102", "50", "大福", "\150", "\MATE\画像\Out\osusume_" & mstrDate & "_部門_2.jpg"}, mlst画像(1))
        Assert.Equal({"102", "50", "", "\0", "\MATE\画像\Out\osusume_" & mstrDate & "_部門_3.jpg"}, mlst画像(2))
    End Sub

    <Fact>
    Public Sub 題名_呼び出し元の題名を優先する()
        UI実行(Sub()
                 Dim frm As mFrm画像Demo = 表示(0, {0, 3}, {0L, 99001}, "本日の売れ筋")
                 Assert.Equal("本日の売れ筋", frm.lblTitle.Text)
                 frm.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub F17_設定画面はパスワード違いで閉じ正しければF1で閉じる()
        UI実行(Sub()
                 Dim frm As mFrm画像Demo = 表示(0, {0}, {0L}, Nothing)
                 'Shift で 13～24 を表示し、F5 が F17 になる
                 mstrPassWord = "1234"
                 キー(frm, Keys.ShiftKey Or Keys.Shift)
                 キー(frm, Keys.F5 Or Keys.Shift)
                 ' The wrong password 1234 is parsed to 1234, not 4321, so exactly one message is
                 ' expected. After that, 応答 clicks F1 on the settings screen that the right
                 ' password opened.
                 Assert.Equal(1, mlstダイアログ.Count)
                 mstrPassWord = "4321"
                 mblnF1 = True
                 キー(frm, Keys.F5 Or Keys.Shift)
                 Assert.False(mblnF1)
                 frm.Close()
             End Sub)
        Assert.Equal(1, mlstダイアログ.Count)
    End Sub

    '*** 画像ファイル作成（幅で見分ける） ***
    Private Shared Sub 画像作成(ByVal strName As String, ByVal intWidth As Integer)
        ' Each image is only width by 10 pixels. The width is the only thing 応答 reads back to tell
        ' the images apart.
        Using bmp As New Bitmap(intWidth, 10), fs As New IO.FileStream(IN_PATH & strName & ".jpg", IO.FileMode.Create)
            bmp.Save(fs, Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    '*** 呼び出し元と同じくプロパティを設定して表示（商品数 0 は単独起動） ***
    Private Shared Function 表示(ByVal intMode As Integer, ByVal intTenpo() As Integer, ByVal lngSyohn() As Long, ByVal strTitle As String) As mFrm画像Demo
        Dim frm As New mFrm画像Demo
        frm.MODE = intMode
        ' Index 0 of the arrays is unused, so Length - 1 is the product count. With {0L} it is 0.
        frm.intSYOHN_Max = lngSyohn.Length - 1
        frm.intTENPO = intTenpo
        frm.lngSYOHN = lngSyohn
        frm.HeaderTitle = strTitle
        frm.Show()
        ' Show is not modal. DoEvents lets Load, and any dialogs it opens, run before the test
        ' continues.
        Application.DoEvents()
        Return frm
    End Function

    '*** キー押下（フォームの KeyDown へ） ***
    Private Shared Sub キー(ByVal frm As Form, ByVal key As Keys)
        ' Calls the protected Control.OnKeyDown through reflection. This raises the form's KeyDown
        ' handlers synchronously, without real keyboard input.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(frm, {New KeyEventArgs(key)})
    End Sub

    '*** STA スレッドでダイアログに応答しながら実行 ***
    Private Sub UI実行(ByVal body As Action)
        Dim exErr As Exception = Nothing
        ' Application.Idle is per thread. The handler therefore fires whenever this thread's
        ' message loop (DoEvents or a modal ShowDialog) goes idle.
        Dim th As New Threading.Thread(Sub()
                                           AddHandler Application.Idle, AddressOf 応答
                                           Try
                                               body()
                                           Catch ex As Exception
                                               exErr = ex
                                           End Try
                                           RemoveHandler Application.Idle, AddressOf 応答
                                       End Sub)
        ' WinForms forms and dialogs need an STA thread.
        th.SetApartmentState(Threading.ApartmentState.STA)
        th.Start()
        th.Join()
        If exErr IsNot Nothing Then
            ' Rethrows on the test thread with the original stack trace, so assertion failures
            ' inside body fail the test.
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(exErr).Throw()
        End If
    End Sub

    '*** アイドル時: パスワード入力、作成中の画像の記録、設定画面の F1、その他のダイアログを閉じる ***
    Private Sub 応答(ByVal sender As Object, ByVal e As EventArgs)
        ' ToList takes a snapshot, because closing forms changes OpenForms while the loop runs.
        ' Hidden forms and the form under test are left alone.
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not frm.Visible OrElse TypeOf frm Is mFrm画像Demo Then
            ElseIf TypeOf frm Is cls共通.mFrmPassWord Then
                ' mFrmPassWord has one TextBox and one Button (OK). Clicking OK parses the text
                ' and ends the dialog.
                frm.Controls.OfType(Of TextBox).First().Text = mstrPassWord
                frm.Controls.OfType(Of Button).First().PerformClick()
            ElseIf TypeOf frm Is Frm画像Demo_Image Then
                Dim img As Frm画像Demo_Image = frm
                If mlst画像.Count = 0 OrElse mlst画像.Last()(4) <> gstrOutFile Then
                    mlst画像.Add({CStr(img.BackgroundImage.Width), CStr(img.PicFront.Image.Width), img.lblName.Text, img.lblUKIN.Text, gstrOutFile})
                End If
            ElseIf TypeOf frm Is Frm画像Demo_設定 Then
                ' The settings screen waits until the password dialog is hidden. Its panel's first
                ' Button is the first key added by the cntFkeyPanel86 constructor: slot 1 on page
                ' 1.
                If mblnF1 AndAlso Not gobjPassWord.Visible Then
                    CType(frm, Frm画像Demo_設定).CntFP.Controls.OfType(Of Button).First().PerformClick()
                    mblnF1 = frm.Visible
                    frm.Close()
                End If
            Else
                ' Any other visible form, such as a message, is recorded by type name and closed
                ' so that the modal call returns.
                mlstダイアログ.Add(frm.GetType().Name)
                frm.Close()
            End If
        Next
    End Sub
End Class
