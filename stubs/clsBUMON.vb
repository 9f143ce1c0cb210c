'*** 代替: 部門マスタークラス clsBUMON ***
' Stands in for the maker's department-master library, which can't be had. It reads the
' department master M_BUMON from the database stand-in of clsCommDB.
Namespace clsBUMON

    Public Class mclsBUMON
        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKaisya As Integer
        Public mintCd As Integer
        Public mstrBumon_Name As String

        '*** 部門チェック: 会社・部門コードで検索し、部門名をセット ***
        Public Function fncBumon_Check() As Boolean
            For Each dr As DataRow In mobjcommDB.mdsMate.Tables("M_BUMON").Rows
                If CInt(dr("KAISYA")) = mintKaisya AndAlso CInt(dr("BUMON_CD")) = mintCd Then
                    mstrBumon_Name = dr("BUMON_NM")
                    Return True
                End If
            Next
            Return False
        End Function
    End Class

End Namespace
