Public Class InitialValues_Picture

    '建物に写真がある場合、写真格納用のファイルに格納されているかを確認する
    Public Shared Function Picture_Save(ByVal strPicId As String, ByVal intCameraNo As Integer, ByVal strFileName As String) As Boolean

        Dim strFullPath As String
        'フォルダの存在チェック
        Dim blnFolCheck As Boolean
        blnFolCheck = False

        Dim DriveStr As String
        ' Upper-casing the drive letter lets "c:" and "C:" take the same branch.
        DriveStr = StrConv(Left(InitialValues.IniMDB_InitialValues("DataDir").ToString, 1), VbStrConv.UpperCase)
        If DriveStr = "C" Then
            ' On drive C the shared folder comes from picFilePath; any other drive uses the fixed
            ' \CALTARIO\pic folder on that drive.
            strFullPath = picFilePath & "\" & strFileName ''全員が共通で使っている写真ファイルの格納場所
        Else
            strFullPath = DriveStr & ":" & "\" & "CALTARIO" & "\" & "pic" & "\" & strFileName ''全員が共通で使っている写真ファイルの格納場所
        End If
        '-----------------------------------------------------------------------------------
        '登録する写真は複数あるので、カメラ番号ごとのフォルダを確認する
        '-----------------------------------------------------------------------------------
        If System.IO.File.Exists(strFullPath & "\" & intCameraNo.ToString & "\" & strPicId & ".jpg") Then
            blnFolCheck = True

        Else
            blnFolCheck = False

        End If

        Return blnFolCheck

    End Function

End Class
