'*** 代替: 担当者クラス clsTANTO ***
' Stands in for the maker's staff library, which can't be had. The program only creates it.
Namespace clsTANTO

    Public Class mclsTANTO
    End Class

End Namespace
