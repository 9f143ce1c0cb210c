''' <summary>
''' Holds program-wide shared state: constants, global database and helper objects, function-key
''' numbers and colors, setting values, and the inputs and output of the image form. Other code
''' assigns these fields before the forms that read them are shown. The image form reads the image
''' paths, the name and amount, and two color and font sets, and saves its capture to the output
''' path. The settings form checks the password dialog's value against the super password.
''' </summary>
Module Mod画像Demo_Main

#Region "共通定数定義"
    Public Const gstrPGMID As String = "画像作成"

#End Region

    '強制終了処理
    Public gbln強制終了 As Boolean
    Public gblnDBOpen As Boolean

    Public gstrName As String = "WELVOLOR_MATE"
    Public gstrVER As String = "Ver 1.00"

    Public gcnnMate As New System.Data.OracleClient.OracleConnection
    Public gcmdMate As New System.Data.OracleClient.OracleCommand
    Public gobjCommDB As New clsCommDB.mclsCommDB

    Public gcntFP As New cntFkeyPanel86.cntFkeyPanel86

    Public gobjTanto As New clsTANTO.mclsTANTO
    Public gobjTenpo As New clsTENPO.mclsTENPO
    Public gobjPassWord As New cls共通.mFrmPassWord
    Public gobjSYOHN As New clsSYOHN.mclsSYOHN
    Public gobjBUMON As New clsBUMON.mclsBUMON
    'Fkey用
    Public Const F戻る As Integer = 1
    Public Const F中止 As Integer = 3
    Public Const F印刷 As Integer = 5
    Public Const F即印刷 As Integer = 6
    Public Const FＰＤＦ As Integer = 7
    Public Const FＣＳＶ As Integer = 8
    Public Const FLABEL印刷 As Integer = 9
    Public Const F全対象 As Integer = 10
    Public Const F全対外 As Integer = 11
    Public Const F実行 As Integer = 12
    Public Const F担当 As Integer = 13
    Public Const F設定 As Integer = 17

    Public gcolF表示 As Color = Color.FromArgb(40, 255, 40)
    Public gcolF即印字 As Color = Color.FromArgb(255, 130, 0)
    Public gcolFＰＤＦ As Color = Color.FromArgb(255, 0, 130)
    Public gcolFＣＳＶ As Color = Color.FromArgb(0, 130, 255)
    Public gcolF全対象 As Color = Color.FromArgb(0, 130, 255)
    Public gcolF全対外 As Color = Color.FromArgb(255, 0, 130)

    Public gcolB表示 As Color = Color.FromArgb(190, 255, 190)
    Public gcolB即印字 As Color = Color.FromArgb(255, 255, 190)
    Public gcolBＰＤＦ As Color = Color.FromArgb(255, 190, 255)
    Public gcolBＣＳＶ As Color = Color.FromArgb(190, 255, 255)
    Public gcolB全対象 As Color = Color.FromArgb(255, 255, 190)
    Public gcolB全対外 As Color = Color.FromArgb(255, 255, 190)

    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintIni複数起動 As Integer

    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String

    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean

    ''' <summary>
    ''' Compared with gobjPassWord.mintPassWord after the password dialog closes. Any other value
    ''' makes the settings form show a message and close.
    ''' </summary>
    Public gintIniSuperPassWord As Integer

    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    Public gintIni処理店舗 As Integer
    Public gstrIniプリンター As String
    Public gintIniTotalPage As Integer
    Public gintIniDMType As Integer
    Public gintIniLabelType As Integer

    Public gstrAPL_PATH As String

    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer
    Public gDBTable As DataTable       'DB抽出データテーブル
    Public gPrintDBTable As DataTable  'プリントテーブル
    Public gDMTable As DataTable       'CSv抽出データテーブル
    Public gintPrintType As Integer
    Public gintRbnFlag As Integer      'ラジオボタンフラグ クエリ用
    Public gHeaderTitle As String

    Public glng担当者 As Long
    Public gintMode As Integer

    ''' <summary>
    ''' These arrays are declared without bounds, so they are Nothing until they are sized with
    ''' ReDim.
    ''' </summary>
    Public gintTenpo() As Integer
    Public glngSYOHN() As Long
    Public gintSYOHN_Max As Integer
    Public gintSyohnTenpoLock As Integer

    Public gintLank As Integer
    Public gdtbTanto As New DataTable
    ''' <summary>
    ''' Both files are read when the image form loads, so a missing file throws there.
    ''' </summary>
    Public gstrBackImage As String
    ''' <summary>
    ''' Read fully into a MemoryStream and shown in PicFront. gstrBackImage becomes the form's
    ''' background image.
    ''' </summary>
    Public gstrFrontImage As String
    Public gstrSyohnName As String
    ''' <summary>
    ''' Shown with the format "\\#,##0", where the doubled backslash yields one literal backslash
    ''' before the grouped digits, so 1234500 appears as \1,234,500.
    ''' </summary>
    Public gintSyohnUkin As Integer
    ''' <summary>
    ''' The image form saves the clipboard capture of its own window here as JPEG. It writes nothing
    ''' if the clipboard holds no bitmap.
    ''' </summary>
    Public gstrOutFile As String


    ''' <summary>
    ''' Applied as the ForeColor, BackColor and Font of lblName when the image form loads. The gUkin
    ''' set below styles lblUKIN the same way.
    ''' </summary>
    Public gNameFColor As System.Drawing.Color
    Public gNameBColor As System.Drawing.Color
    Public gNameFont As System.Drawing.Font

    Public gUkinFColor As System.Drawing.Color
    Public gUkinBColor As System.Drawing.Color
    Public gUkinFont As System.Drawing.Font

End Module
