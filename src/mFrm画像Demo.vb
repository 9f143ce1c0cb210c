''' <summary>
''' Builds product promotion images from a list of store and product codes, letting the user adjust
''' the name and price label styles first. On load it opens the shared database connection unless
''' the caller already supplied an open one, copies the XML initial settings into globals, and sets
''' up the function-key panel. It also takes the default label colours and fonts from a throwaway
''' image form. The Shown handler hands the connection to the product, store and department lookup
''' objects, and fills in sample data when no product count was set. The run key loops over the
''' product arrays, sets the image globals for each item and shows the image form modally once per
''' item. Callers configure the run through write-only properties that must be set before the form
''' is shown.
''' </summary>
Public Class mFrm画像Demo

    ''' <summary>
    ''' Indices run from 0 to 24; after panel setup only 1 to 24 are copied from the panel's enable
    ''' flags, matching the function-key numbers that KeyDown produces.
    ''' </summary>
    Public mFkey(24) As Boolean

    ''' <summary>
    ''' Becomes True only after the Shown handler has wired the lookup objects and set the title.
    ''' </summary>
    Dim blnShownFlag As Boolean = False

    Private Sub mFrm画像Demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A closed connection means this form must open the database itself, and it then sets
        ' gblnDBOpen so that back and FormClosed close it again. When the caller passed an already
        ' open connection through CommDB, gblnDBOpen stays False and the connection is left to the
        ' caller.
        If gcnnMate.State = ConnectionState.Closed Then
            'スタートアップパス格納
            gstrAPL_PATH = Application.StartupPath
            'スタートアップパスセット
            gobjCommDB.mstrPATH = gstrAPL_PATH
            'プログラム開始
            If Not gobjCommDB.pfc共通開始() Then
                MsgBox("プログラム開始できませんでした。強制終了いたします。")
                ' Close inside Load still lets Load run on, so Exit Sub is what stops the settings
                ' copy and panel setup below.
                Me.Close()
                Exit Sub
            End If

            'データベースオープン
            If Not gobjCommDB.pfcDBOpen Then
                MsgBox("データベースに接続できませんでした。強制終了いたします。")
                ' Only a database failure sets the forced-exit flag; a failed common start closes
                ' without it.
                gbln強制終了 = True
                Me.Close()
                Exit Sub
            End If

            '*** データベース接続 ***
            gcnnMate = gobjCommDB.mcnnMate
            gblnDBOpen = True

        Else
            'スタートアップパス格納
            gstrAPL_PATH = gobjCommDB.mstrPATH
            ' With a caller-supplied connection the path comes from the caller's helper instead of
            ' this executable's startup folder.
            gblnDBOpen = False
        End If

        '開始時間取得

        gobjCommDB.pfcGetSysdate()
        ' pfcGetSysdate must run first; it fills mintSYSDATE and mintSYSDATE_Time, which are read
        ' straight after.
        gintSTART_Date = gobjCommDB.mintSYSDATE '開始時：システム日付
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time '開始時：システム時刻

        '初期設定値の格納
        gintIni会社 = gobjCommDB.Xml初期設定.Xml会社
        gintIni店舗 = gobjCommDB.Xml初期設定.Xml店舗
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = gobjCommDB.Xml初期設定.Xml端末
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = gobjCommDB.Xml初期設定.Xml担当者
        gintIni複数起動 = gobjCommDB.Xml初期設定.Xml複数起動
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = gobjCommDB.Xml初期設定.XmlCSV_READ_Last
        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last
        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG
        gintIni端末Level = gobjCommDB.Xml初期設定.Xml端末Level
        gintIni担当Level = gobjCommDB.Xml初期設定.Xml担当Level
        gintIniメンテMode = gobjCommDB.Xml初期設定.XmlメンテMode
        gblnIni実行chk = gobjCommDB.Xml初期設定.Xml実行チェック
        gintIniSuperPassWord = gobjCommDB.Xml初期設定.XmlSuperPassWord
        gintIniPrintNo = gobjCommDB.Xml初期設定.XmlPrintNo
        gintIni検索 = gobjCommDB.Xml初期設定.Xml検索
        gintIni処理店舗 = gobjCommDB.Xml初期設定.Xml処理店舗
        gintIniTotalPage = gobjCommDB.Xml初期設定.XmlTotalPage
        gintIniDMType = gobjCommDB.Xml初期設定.XmlDMType
        gintIniLabelType = gobjCommDB.Xml初期設定.XmlLABELType

        '20170906
        mFrm画像Demo_load_sub()
        Sub画像demo_Image_Get()
    End Sub
    ''' <summary>
    ''' KeyPreview lets the form's KeyDown see function keys even when a child control has focus;
    ''' the fixed border and missing min/max boxes keep the layout at its designed size.
    ''' </summary>
    Private Sub mFrm画像Demo_load_sub()

        With Me
            'フォームのプロパティを設定
            .KeyPreview = True
            .StartPosition = FormStartPosition.CenterScreen
            .MaximizeBox = False
            .MinimizeBox = False
            .FormBorderStyle = FormBorderStyle.Fixed3D

        End With

        ' The panel is reset first, so only slot 0 and the four functions configured below end up
        ' enabled.
        CntFP.mcntFP_Init()
        CntFP.mcntFPintF_FUNC(0) = True
        CntFP.mcntFPintF_FUNC(F戻る) = True '機能の有効化()
        CntFP.mcntFPstrL_NAME(F戻る) = "F" & 1 '機能名()
        CntFP.mcntFPstrB_NAME(F戻る) = "戻る" '機能の説明()
        CntFP.mcntFPcolBColor(F戻る) = Color.LightCoral 'ボタンの色()
        CntFP.mcntFPcolFColor(F戻る) = Color.Black 'ボタンの色()
        CntFP.mcntFPintF_FUNC(F実行) = True '機能の有効化()
        CntFP.mcntFPstrL_NAME(F実行) = "F" & 12 '機能名()
        CntFP.mcntFPstrB_NAME(F実行) = "実行" '機能の説明()
        CntFP.mcntFPcolBColor(F実行) = Color.White 'ボタンの色()
        CntFP.mcntFPcolFColor(F実行) = Color.Green 'ボタンの色()
        CntFP.mcntFPintF_FUNC(F担当) = True '機能の有効化()
        CntFP.mcntFPstrL_NAME(F担当) = "F" & 1 '機能名()
        CntFP.mcntFPstrB_NAME(F担当) = "担当者" '機能の説明()
        CntFP.mcntFPcolBColor(F担当) = Color.LightGray 'ボタンの色()
        CntFP.mcntFPcolFColor(F担当) = Color.Black 'ボタンの色()
        CntFP.mcntFPintF_FUNC(F設定) = True '機能の有効化()
        CntFP.mcntFPstrL_NAME(F設定) = "F" & 17 '機能名()
        CntFP.mcntFPstrB_NAME(F設定) = "設定" '機能の説明()
        CntFP.mcntFPcolBColor(F設定) = Color.LightGray 'ボタンの色()
        CntFP.mcntFPcolFColor(F設定) = Color.Black 'ボタンの色()

        ' mFkey receives a snapshot of the enable flags taken after configuration, so it reflects
        ' exactly the functions set above.
        For intI As Integer = 1 To 24
            mFkey(intI) = CntFP.mcntFPintF_FUNC(intI)
        Next

        ' Display state 1 is the normal panel; KeyDown switches to 2 while Shift is held and KeyUp
        ' restores 1.
        CntFP.cntsubFP_Disp(1)

        ' Publishing the panel in a global gives other code access to this form's function bar.
        gcntFP = CntFP

        '位置調整
        Top = 0

        AddHandler Shown, AddressOf SubFROM_Shown_GO
    End Sub
    ''' <summary>
    ''' A new image form is created only to read its label designer defaults, which become the
    ''' starting styles in the globals and in this form's preview labels and colour buttons. A
    ''' Transparent background ticks the matching box, and the CheckedChanged handler then also sets
    ''' the label and global to Transparent. Color equality compares the known-colour identity as
    ''' well as ARGB, so only a colour stored as Color.Transparent ticks the box.
    ''' </summary>
    Private Sub Sub画像demo_Image_Get()
        Dim mobjImage As New Frm画像Demo_Image

        gNameFColor = mobjImage.lblName.ForeColor
        gNameBColor = mobjImage.lblName.BackColor
        gNameFont = mobjImage.lblName.Font
        gUkinFColor = mobjImage.lblUKIN.ForeColor
        gUkinBColor = mobjImage.lblUKIN.BackColor
        gUkinFont = mobjImage.lblUKIN.Font

        mobjImage = Nothing

        btnNameFCOLOR.BackColor = gNameFColor
        btnNameBColor.BackColor = gNameBColor
        If gNameBColor = Color.Transparent Then
            chkName.Checked = True
        End If
        lblName.ForeColor = gNameFColor
        lblName.BackColor = gNameBColor
        lblName.Font = gNameFont

        lblUKIN.ForeColor = gUkinFColor
        lblUKIN.BackColor = gUkinBColor
        lblUKIN.Font = gUkinFont

        btnUkinFColor.BackColor = gUkinFColor
        btnUkinBColor.BackColor = gUkinBColor
        If gUkinBColor = Color.Transparent Then
            chkUkin.Checked = True
        End If

        lblUKIN.ForeColor = gUkinFColor
        lblUKIN.BackColor = gUkinBColor
        lblUKIN.Font = gUkinFont
    End Sub
    ''' <summary>
    ''' Fallback data used when no caller set a product count: mode 1, the recommended run, with ten
    ''' items. Arrays are resized to 0..10 and slot 0 is a zero placeholder because both loops start
    ''' at 1. For example, item 1 is store 101 and product 17.
    ''' </summary>
    Private Sub SubSample_data()
        gintMode = 1
        gintSYOHN_Max = 10
        ReDim glngSYOHN(gintSYOHN_Max)
        ReDim gintTenpo(gintSYOHN_Max)

        gintTenpo(0) = 0
        glngSYOHN(0) = 0

        gintTenpo(1) = 101
        glngSYOHN(1) = 17

        gintTenpo(2) = 1
        glngSYOHN(2) = 1114

        gintTenpo(3) = 101
        glngSYOHN(3) = 31

        gintTenpo(4) = 1
        glngSYOHN(4) = 1052

        gintTenpo(5) = 101
        glngSYOHN(5) = 24

        gintTenpo(6) = 1
        glngSYOHN(6) = 2001

        gintTenpo(7) = 1
        glngSYOHN(7) = 2002

        gintTenpo(8) = 1
        glngSYOHN(8) = 2003

        gintTenpo(9) = 1
        glngSYOHN(9) = 2004

        gintTenpo(10) = 1
        glngSYOHN(10) = 2005

    End Sub

    ''' <summary>
    ''' Every lookup object gets the same connection and helper before any run, so they all use the
    ''' connection chosen in Load.
    ''' </summary>
    Private Sub mFrm画像Demo_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        gobjTenpo.mcnnMate = gobjCommDB.mcnnMate
        gobjTenpo.mobjcommDB = gobjCommDB
        gobjSYOHN.mcnnMate = gobjCommDB.mcnnMate
        gobjSYOHN.mobjcommDB = gobjCommDB

        gobjBUMON.mcnnMate = gobjCommDB.mcnnMate
        gobjBUMON.mobjcommDB = gobjCommDB

        ' A zero count means intSYOHN_Max was never set; the sample data then also forces mode 1,
        ' overriding any MODE the caller set.
        If gintSYOHN_Max = 0 Then
            SubSample_data()
        End If
        ' In VB, comparing a string with Nothing also matches an empty string, so an empty caller
        ' title is replaced by the default for the mode.
        If gHeaderTitle = Nothing Then
            If gintMode = 0 Then
                gHeaderTitle = "売れ筋商品画像作成"
            Else
                gHeaderTitle = "おすすめ商品画像作成"
            End If

        End If

        lblTitle.Text = gHeaderTitle

        blnShownFlag = True
    End Sub

    Private Sub SubFROM_Shown_GO(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Focus moves to the panel before the key is passed on. F1 to F24 are contiguous key codes, so
    ''' subtracting F1 and adding 1 gives 1 to 24; F12, for example, becomes 12.
    ''' </summary>
    Private Sub mFrm画像Demo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.ShiftKey Then
            CntFP.cntsubFP_Disp(2)
        ElseIf e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
            'ファンクションキー
            CntFP.Focus()
            '押されたファンクションキーをセット
            CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)
        End If
    End Sub

    Private Sub mFrm画像Demo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        '======================================================================
        '機能      : キー離し処理（ファンクションキーを押す）
        '戻り値    : なし
        '======================================================================
        If e.KeyCode = Keys.ShiftKey Then
            CntFP.cntsubFP_Disp(1)
        End If

        e.Handled = True        'イベントの発生をアプリケーションに伝えない
    End Sub


    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Key 1 closes, key 12 creates and key 17 opens the settings screen. Other key numbers are
    ''' ignored.
    ''' </summary>
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down

        ' The connection is closed only when this form opened it; a caller-supplied connection
        ' stays open.
        If e = F戻る Then
            '戻るボタン
            If gblnDBOpen Then
                gobjCommDB.mcnnMate.Close()
            End If
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        ElseIf (e = F実行) Then
            '実行ボタン
            Call sub画像作成処理()
        ElseIf (e = F設定) Then
            '設定画面
            Dim objSettei As New Frm画像Demo_設定
            objSettei.ShowDialog()
        Else

        End If

        e = 0

    End Sub

    Private Sub mFrm画像Demo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The window's close button also closes the connection that this form opened itself.
        If gblnDBOpen Then
            gobjCommDB.mcnnMate.Close()
        End If
    End Sub
    ''' <summary>
    ''' Mode 0 runs the best-seller images; any other value, including the sample data's 1, runs the
    ''' recommended images.
    ''' </summary>
    Private Sub sub画像作成処理()

        If gintMode = 0 Then
            sub画像作成_売れ筋()
        Else
            sub画像作成_おすすめ()
        End If


    End Sub

    ''' <summary>
    ''' At most five items are used, with the count capped: a count of 10 gives 5, and a count of 3
    ''' gives 3. Each item's background is IN\No_n.jpg, falling back to No_0.jpg, and its front
    ''' image is the product-code photo, falling back to NON.jpg. The paths start with a backslash,
    ''' so they resolve from the root of the current drive.
    ''' </summary>
    Private Sub sub画像作成_売れ筋()
        Dim objImage As New Frm画像Demo_Image
        Dim intFlag As Integer = 1
        Dim Bar As Integer

        If gintSYOHN_Max > 5 Then
            Bar = 5
        Else
            Bar = gintSYOHN_Max
        End If

        ' The progress maximum and zero position are set before display states 5 and 6 are shown.
        ' Refresh paints the panel before the loop starts blocking on modal dialogs.
        CntFP.mcntFPintPbar(0) = Bar
        CntFP.mcntFPintPbar(1) = 0
        CntFP.mcntFPstrMsg = "画像作成中です。"
        CntFP.cntsubFP_Disp(5)
        CntFP.cntsubFP_Disp(6)
        CntFP.Refresh()

        For intFlag = 1 To Bar Step 1

            CntFP.mcntFPintPbar(1) = intFlag
            CntFP.cntsubFP_Disp(6)

            Dim intTenpo As Integer
            Dim lngSyohn As Long
            Dim PicFN As String
            Dim strSYOHN As String
            Dim strDate As String
            Dim strImage As String

            ' Items are 1-based, so both arrays need at least Bar + 1 elements.
            intTenpo = gintTenpo(intFlag)
            lngSyohn = glngSYOHN(intFlag)
            strSYOHN = Format(intFlag, "0")
            ' The date is formatted again for every item, and the item number goes into the output
            ' name; item 3, for example, writes Out\yyyyMMdd_3.jpg.
            strDate = Format(Now, "yyyyMMdd")
            PicFN = "\MATE\画像\IN\No_" & Format(intFlag, "0") & ".jpg"

            If System.IO.File.Exists(PicFN) Then

            Else
                PicFN = "\MATE\画像\IN\No_0.jpg"
            End If

            ' The photo is named by the plain product code, so product 1114 uses IN\1114.jpg.
            strImage = "\MATE\画像\IN\" & Format(lngSyohn, "0") & ".jpg"


            If System.IO.File.Exists(strImage) Then

            Else
                strImage = "\MATE\画像\IN\NON.jpg"
            End If


            gstrBackImage = PicFN
            gstrFrontImage = strImage

            ' Clearing first means a failed lookup leaves a blank name and zero price rather than
            ' the previous item's values.
            gstrSyohnName = ""
            gintSyohnUkin = 0

            ' The product helper is cleared and its slot 0 gets the company, store and code key;
            ' on success fnc商品_get leaves the found record in that slot.
            With gobjSYOHN
                .mintKaisya = gintIni会社
                .sub商品_Clear_All()
                With .mudtSYOHN(0)
                    .mintKAISYA = gintIni会社
                    .mintTENPO = intTenpo
                    .mlngCD = lngSyohn
                End With
                If gobjSYOHN.fnc商品_get Then
                    gstrSyohnName = .mudtSYOHN(0).mstrNM
                    gintSyohnUkin = .mudtSYOHN(0).mdecUKINS
                End If
            End With

            gstrOutFile = "\MATE\画像\Out\" & strDate & "_" & strSYOHN & ".jpg"

            ' The loop waits for this modal dialog before moving on. The same form instance is
            ' shown again for each product, with the globals above set fresh each time, and is
            ' disposed after the last one.
            objImage.ShowDialog()


        Next
        CntFP.mcntFPstrMsg = "画像作成終了しました。"
        CntFP.cntsubFP_Disp(5)
        CntFP.Refresh()

        objImage.Dispose()
        objImage = Nothing
    End Sub

    ''' <summary>
    ''' Every item up to gintSYOHN_Max is used, unlike the five-item cap for best-sellers. All items
    ''' share the fixed background osusume.jpg, and the output name includes the product's
    ''' department name.
    ''' </summary>
    Private Sub sub画像作成_おすすめ()

        Dim objImage As New Frm画像Demo_Image
        Dim intFlag As Integer = 1
        Dim Bar As Integer

        Bar = gintSYOHN_Max

        CntFP.mcntFPintPbar(0) = Bar
        CntFP.mcntFPintPbar(1) = 0
        CntFP.mcntFPstrMsg = "画像作成中です。"
        CntFP.cntsubFP_Disp(5)
        CntFP.cntsubFP_Disp(6)
        CntFP.Refresh()

        For intFlag = 1 To Bar Step 1

            CntFP.mcntFPintPbar(1) = intFlag
            CntFP.cntsubFP_Disp(6)

            Dim intBumon As Integer
            Dim intTenpo As Integer
            Dim lngSyohn As Long
            Dim PicFN As String
            Dim strSYOHN As String
            Dim strDate As String
            Dim strBumon As String
            Dim strImage As String

            intTenpo = gintTenpo(intFlag)
            lngSyohn = glngSYOHN(intFlag)
            strSYOHN = Format(intFlag, "0")
            strDate = Format(Now, "yyyyMMdd")
            ' The placeholder department text is reset for each item and stays in the file name
            ' when either lookup fails.
            strBumon = "部門"
            PicFN = "\MATE\画像\IN\osusume.jpg"

            strImage = "\MATE\画像\IN\" & Format(lngSyohn, "0") & ".jpg"
            If System.IO.File.Exists(strImage) Then

            Else
                strImage = "\MATE\画像\IN\NON.jpg"
            End If


            gstrBackImage = PicFN
            gstrFrontImage = strImage

            gstrSyohnName = ""
            gintSyohnUkin = 0


            With gobjSYOHN
                .mintKaisya = gintIni会社
                .sub商品_Clear_All()
                With .mudtSYOHN(0)
                    .mintKAISYA = gintIni会社
                    .mintTENPO = intTenpo
                    .mlngCD = lngSyohn
                End With
                If gobjSYOHN.fnc商品_get Then
                    gstrSyohnName = .mudtSYOHN(0).mstrNM
                    gintSyohnUkin = .mudtSYOHN(0).mdecUKINS
                    intBumon = .mudtSYOHN(0).mintBUMON

                    ' The department lookup runs only after a successful product lookup, keyed by
                    ' company and the product's department code. A found name is trimmed, giving,
                    ' for example, osusume_yyyyMMdd_<name>_4.jpg for item 4.
                    With gobjBUMON
                        .mintKaisya = gintIni会社
                        .mintCd = intBumon

                        If .fncBumon_Check() Then
                            strBumon = .mstrBumon_Name.Trim
                        End If

                    End With

                End If
            End With

            gstrOutFile = "\MATE\画像\Out\osusume_" & strDate & "_" & strBumon & "_" & strSYOHN & ".jpg"

            Call objImage.ShowDialog()

        Next
        CntFP.mcntFPstrMsg = "画像作成終了しました。"
        CntFP.cntsubFP_Disp(5)
        CntFP.Refresh()
        objImage.Dispose()
        objImage = Nothing

    End Sub

    ''' <summary>
    ''' The button's background mirrors the chosen colour; cancelling the dialog changes nothing.
    ''' </summary>
    Private Sub btnNameFCOLOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNameFCOLOR.Click
        Dim ColorDL As New ColorDialog
        ColorDL.AnyColor = True

        If (ColorDL.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            gNameFColor = ColorDL.Color
            btnNameFCOLOR.BackColor = gNameFColor
            lblName.ForeColor = gNameFColor
        Else

        End If
    End Sub

    ''' <summary>
    ''' No dialog opens while the transparent box is ticked. Because the button keeps the last real
    ''' colour, unticking can restore it.
    ''' </summary>
    Private Sub btnNameBColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNameBColor.Click
        Dim ColorDL As New ColorDialog


        If chkName.Checked Then
        Else
            ColorDL.AnyColor = True

            If (ColorDL.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                gNameBColor = ColorDL.Color
                btnNameBColor.BackColor = gNameBColor
                lblName.BackColor = gNameBColor
            Else

            End If
        End If

    End Sub

    ''' <summary>
    ''' The dialog opens on the current font and colour, but only the font is read back; text colour
    ''' stays under the colour button.
    ''' </summary>
    Private Sub btnNameFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNameFont.Click

        Dim FontDialog1 As New FontDialog

        FontDialog1.Font = gNameFont
        FontDialog1.Color = gNameFColor

        If FontDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            gNameFont = FontDialog1.Font
            lblName.Font = gNameFont

        End If


    End Sub

    Private Sub chkName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkName.CheckedChanged
        ' Ticking clears the label and the global background to Transparent but leaves the button
        ' colour as it was.
        If chkName.Checked Then
            lblName.BackColor = Color.Transparent
            gNameBColor = Color.Transparent
        Else
            ' Checking the box overwrote gNameBColor with Transparent, so unchecking it takes back
            ' the colour that the button still shows.
            gNameBColor = btnNameBColor.BackColor
            lblName.BackColor = gNameBColor
        End If
    End Sub

    ''' <summary>
    ''' Same as the name colour button, but for the price label.
    ''' </summary>
    Private Sub btnUkinFCOLOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUkinFColor.Click
        Dim ColorDL As New ColorDialog
        ColorDL.AnyColor = True

        If (ColorDL.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            gUkinFColor = ColorDL.Color
            btnUkinFColor.BackColor = gUkinFColor
            lblUKIN.ForeColor = gUkinFColor
        Else

        End If
    End Sub

    ''' <summary>
    ''' Same as the name background button: no dialog while the price transparent box is ticked.
    ''' </summary>
    Private Sub btnUkinBColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUkinBColor.Click
        Dim ColorDL As New ColorDialog

        If chkUkin.Checked Then
        Else
            ColorDL.AnyColor = True

            If (ColorDL.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                gUkinBColor = ColorDL.Color
                btnUkinBColor.BackColor = gUkinBColor
                lblUKIN.BackColor = gUkinBColor
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the font is taken from the dialog; the price text colour stays with its colour button.
    ''' </summary>
    Private Sub btnUkinFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUkinFont.Click
        Dim FontDialog1 As New FontDialog

        FontDialog1.Font = gUkinFont
        FontDialog1.Color = gUkinFColor

        If FontDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            gUkinFont = FontDialog1.Font
            lblUKIN.Font = gUkinFont

        End If
    End Sub

    Private Sub chkUkin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUkin.CheckedChanged

        If chkUkin.Checked Then
            lblUKIN.BackColor = Color.Transparent
            gUkinBColor = Color.Transparent
        Else
            ' Like the name item, unchecking takes back the colour that the button still shows,
            ' because checking overwrote gUkinBColor.
            gUkinBColor = btnUkinBColor.BackColor
            lblUKIN.BackColor = gUkinBColor
        End If

    End Sub


    '参照用プロパティ
    '共通DB
    WriteOnly Property CommDB() As clsCommDB.mclsCommDB
        Set(Value As clsCommDB.mclsCommDB)
            ' Setting this before the form loads puts an open connection into gcnnMate, so Load
            ' skips opening one and leaves gblnDBOpen False.
            gcnnMate = Value.mcnnMate
            gobjCommDB = Value
            gobjCommDB.mcnnMate = Value.mcnnMate
        End Set
    End Property

    '処理モード
    WriteOnly Property MODE() As Integer
        Set(Value As Integer)
            ' 0 selects the best-seller run, and any other value the recommended run. A zero
            ' product count makes the sample data override this with 1.
            gintMode = Value
        End Set
    End Property

    '商品マスターMax
    WriteOnly Property intSYOHN_Max() As Integer
        Set(Value As Integer)
            ' The count is the loop bound, so both arrays must have indices up to this value.
            gintSYOHN_Max = Value
        End Set
    End Property

    '商品配列_店舗
    Property intTENPO() As Integer()
        Set(value As Integer())
            ' Array assignment stores the caller's own array rather than a copy, so later changes
            ' on either side are shared.
            gintTenpo = value
        End Set
        Get
            Return gintTenpo
        End Get
    End Property

    '商品配列_商品
    Property lngSYOHN() As Long()
        Set(value As Long())
            glngSYOHN = value
        End Set
        Get
            Return glngSYOHN
        End Get
    End Property

    WriteOnly Property HeaderTitle As String
        Set(value As String)
            ' Leaving this empty lets Shown pick the title from the mode.
            gHeaderTitle = value
        End Set
    End Property


    WriteOnly Property lng担当者 As Long
        Set(value As Long)
            glng担当者 = value
        End Set
    End Property

    WriteOnly Property SyohnTenpoLock As Integer
        Set(value As Integer)
            gintSyohnTenpoLock = value
        End Set
    End Property


End Class
