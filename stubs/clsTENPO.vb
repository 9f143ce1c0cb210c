'*** 代替: 店舗クラス clsTENPO ***
' Stands in for the maker's shop library, which can't be had. The program only hands it the
' common connection.
Namespace clsTENPO

    Public Class mclsTENPO
        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
    End Class

End Namespace
