'*** 代替: 商品マスタークラス clsSYOHN ***
' Stands in for the maker's product-master library, which can't be had. It reads the product
' master M_SYOHN from the database stand-in of clsCommDB.
Namespace clsSYOHN

    Public Class mclsSYOHN
        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKaisya As Integer
        Public mudtSYOHN(0) As udtSYOHN

        Public Structure udtSYOHN
            Public mintKAISYA As Integer
            Public mintTENPO As Integer
            Public mlngCD As Long
            Public mstrNM As String
            Public mdecUKINS As Decimal
            Public mintBUMON As Integer
        End Structure

        '*** 商品情報クリア ***
        Public Sub sub商品_Clear_All()
            ReDim mudtSYOHN(0)
        End Sub

        '*** 商品取得: 会社・店舗・商品コード(mudtSYOHN(0))で検索 ***
        Public Function fnc商品_get() As Boolean
            For Each dr As DataRow In mobjcommDB.mdsMate.Tables("M_SYOHN").Rows
                If CInt(dr("KAISYA")) = mudtSYOHN(0).mintKAISYA AndAlso CInt(dr("TENPO")) = mudtSYOHN(0).mintTENPO _
                        AndAlso CLng(dr("SYOHN_CD")) = mudtSYOHN(0).mlngCD Then
                    mudtSYOHN(0).mstrNM = dr("SYOHN_NM")
                    mudtSYOHN(0).mdecUKINS = CDec(dr("UKINS"))
                    mudtSYOHN(0).mintBUMON = CInt(dr("BUMON_CD"))
                    Return True
                End If
            Next
            Return False
        End Function
    End Class

End Namespace
