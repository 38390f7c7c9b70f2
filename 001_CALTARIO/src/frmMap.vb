''' <summary>
''' The picture of one photo/map slot: the table FormName4 (Believer, Kako, Genzai), slot CameraNo
''' and house PicId, kept where InitialValues_Picture.Picture_Save looks for it. 写真登録 stores
''' a chosen picture there as JPEG, 削除 removes it.
''' </summary>
Public Class frmMap

    Private Sub frmMap_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Me.Text & " " & CameraNo
        FormInitPicture()
    End Sub

    Private Sub FormInitPicture()
        If Not picMap.Image Is Nothing Then picMap.Image.Dispose()
        picMap.Image = Nothing
        If System.IO.File.Exists(PictureFile()) Then
            ' Read through a stream so that the file is not held open while it is shown.
            Using objStream As New System.IO.MemoryStream(System.IO.File.ReadAllBytes(PictureFile()))
                picMap.Image = New Bitmap(Image.FromStream(objStream))
            End Using
        End If
        btnDelete.Enabled = Not picMap.Image Is Nothing
    End Sub

    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "画像ファイル|*.jpg;*.jpeg;*.png;*.bmp;*.gif|すべてのファイル|*.*"
        If ofd.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            RegistPicture(ofd.FileName)
        End If
        ofd.Dispose()
    End Sub

    ''' <summary>Stores the picture file as this slot's JPEG.</summary>
    Friend Sub RegistPicture(ByVal strFileName As String)
        Try
            System.IO.Directory.CreateDirectory(PictureFolder())
            Using objStream As New System.IO.MemoryStream(System.IO.File.ReadAllBytes(strFileName)), objJpeg As New System.IO.MemoryStream
                Image.FromStream(objStream).Save(objJpeg, System.Drawing.Imaging.ImageFormat.Jpeg)
                System.IO.File.WriteAllBytes(PictureFile(), objJpeg.ToArray)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "写真登録", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        FormInitPicture()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MessageBox.Show("写真を削除しますか？", "削除", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            picMap.Image.Dispose()
            picMap.Image = Nothing
            System.IO.File.Delete(PictureFile())
            FormInitPicture()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>The slot's file, in the folder InitialValues_Picture.Picture_Save checks.</summary>
    Private Function PictureFile() As String
        Return PictureFolder() & "\" & IIf(PicId = "", "0", PicId) & ".jpg"
    End Function

    Private Function PictureFolder() As String
        Dim strFullPath As String
        Dim DriveStr As String = StrConv(Microsoft.VisualBasic.Left(InitialValues.IniMDB_InitialValues("DataDir").ToString, 1), VbStrConv.UpperCase)
        If DriveStr = "C" Then
            strFullPath = picFilePath & "\" & FormName4
        Else
            strFullPath = DriveStr & ":" & "\" & "CALTARIO" & "\" & "pic" & "\" & FormName4
        End If
        Return strFullPath & "\" & CameraNo
    End Function

End Class
