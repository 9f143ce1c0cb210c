'*** 代替: 共通DBクラス clsCommDB ***
' Stands in for the maker's common start-up library, which can't be had: it reads the settings
' file 初期設定.xml, "opens" the database and gives the date. The Oracle server can't be had
' either: the database is the XML data file (DataSet format) that the settings' Oracle entry names,
' and mcnnMate stays a closed OracleConnection.
Namespace clsCommDB

    Public Class mclsCommDB
        Public mstrPATH As String
        Public mcnnMate As New OracleConnection
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer
        Public Xml初期設定 As New cls初期設定
        'データベースの代替（商品マスター M_SYOHN、部門マスター M_BUMON）
        Public mdsMate As New DataSet

        '*** プログラム開始: 初期設定の読込 ***
        Public Function pfc共通開始() As Boolean
            Try
                Using sr As New IO.StreamReader(IO.Path.Combine(mstrPATH, "初期設定.xml"))
                    Xml初期設定 = New Xml.Serialization.XmlSerializer(GetType(cls初期設定)).Deserialize(sr)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        '*** データベースオープン: データファイルの読込 ***
        Public Function pfcDBOpen() As Boolean
            Dim strFile As String = IO.Path.Combine(mstrPATH, Xml初期設定.Xmlオラクル)
            If Not IO.File.Exists(strFile) Then
                Return False
            End If
            mdsMate = New DataSet
            mdsMate.ReadXml(strFile)
            Return True
        End Function

        '*** システム日付・時刻の取得 ***
        Public Sub pfcGetSysdate()
            Dim dtmNow As Date = Now
            mintSYSDATE = CInt(dtmNow.ToString("yyyyMMdd"))
            mintSYSDATE_Time = CInt(dtmNow.ToString("HHmmss"))
        End Sub
    End Class

    '*** 初期設定 ***
    Public Class cls初期設定
        Public Xml会社 As Integer
        Public Xml店舗 As Integer
        Public Xml名称 As String
        Public Xml端末 As Integer
        Public Xml端末名称 As String
        Public Xml担当者 As Long
        Public Xml複数起動 As Integer
        Public Xmlオラクル As String
        Public XmlCSV_READ_PATH As String
        Public XmlCSV_READ_PATHLast As String
        Public XmlCSV_READ_Last As Integer
        Public XmlCSV_WRITE_PATH As String
        Public XmlCSV_WRITE_PATHLast As String
        Public XmlCSV_WRITE_Last As Integer
        Public XmlEXCEL_PATH As String
        Public XmlPDF_PATH As String
        Public XmlLOG_PATH As String
        Public XmlLOG As String
        Public Xml端末Level As Integer
        Public Xml担当Level As Integer
        Public XmlメンテMode As Integer
        Public Xml実行チェック As Boolean
        Public XmlSuperPassWord As Integer
        Public XmlPrintNo As Integer
        Public Xml検索 As Integer
        Public Xml処理店舗 As Integer
        Public XmlTotalPage As Integer
        Public XmlDMType As Integer
        Public XmlLABELType As Integer
    End Class

End Namespace
