''' <summary>
''' Resets the shared screen-transition state: the soft-name number goes to 0, the reference texts,
''' form names, schedule screen name and every SortSave value go to empty strings, and
''' UpdateKB_Believer goes to False.
''' </summary>
Public Class Clear_Variable
    '現在の帳票処理用の変数などを消去する関数群
    '-----------------------------------
    'その時点の帳票処理用の変数を全て消去
    '-----------------------------------
    Public Shared Function ClearScreenTransitionVariable() As Boolean
        SARASoftName = 0
        ReferenceText = ""
        ReferenceText2 = ""
        FormName = ""
        FormName2 = ""
        FormName3 = ""
        FormName4 = ""
        Schedule_ScreenName = ""
        ' The shared connection is reinitialised only while its DataSource is empty; a connection
        ' that already names a data source keeps its settings.
        If objOleDbconnection.DataSource = "" Then
            SetOleDbconnection.ConnectionText("")                               'OleDbConnection初期化
        End If
        SortSaveBel = ""
        SortSaveBiboroku = ""
        SortSaveGakki = ""
        SortSaveGenzai = ""
        SortSaveHoshi = ""
        SortSaveKeiri = ""
        SortSaveNenki = ""
        SortSaveOld = ""
        SortSaveOldCheck = ""
        SortSaveSchedule = ""
        UpdateKB_Believer = False
    End Function

End Class
