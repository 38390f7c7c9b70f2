'処理名:      重複処理(もしくは他の名前にするか)
'ファイル名:  dupdatProcesing.vb;
'概要:        住所録において重複があった場合、どのように処理するか
'　　　　　　　
'履歴:        マルチユーザー対応　2020.10.19
Imports System.Data.OleDb
Imports GrapeCity.Win.Input


Public Class clsDuplicateDataProcessing

End Class
