'   項目名:      SARA: 郵便番号
'   処必名:      SARA: 郵便番号
'   ファイル名:  clsPostalCode.vb
'   概要:        SARA 郵便番号関連32年仕様
'   覚書:      　郵便番号を登録出来る様にする(住所検索を追加した時に使用)
'   履歴:        2011.02.25  新規作成.
'　　　　　　    2015.09.01　郵便番号対応
Imports PostalcodeDictionary

Public Class clsPostalcode

    ''' <summary>
    ''' Drops the four postal-code and address lookup references held in modData; returns False, as
    ''' no value is ever assigned.
    ''' </summary>
    Public Shared  Function modClear() As Boolean
        modData.cmdPostalCode = Nothing
        modData.cmdAddress = Nothing
        modData.PostalCodeAcquisition = Nothing
        modData.AddressAcquisition = Nothing
    End Function

End Class
