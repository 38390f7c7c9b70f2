Option Explicit On 

Imports C1.Win.C1TrueDBGrid

Public Class frmSaveRef
    Inherits System.Windows.Forms.Form

#Region " 領域 [ Windows フォーム デザイナで生成されたコード ] "

    Public Sub New()
        MyBase.New()

        '    この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        '    InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

#End Region

    '#Region "FormInit（初期処理）"

    Private Sub FormInit()

        ' Clears the name box each time the form loads, so an earlier name is not offered again.
        Me.txtSqlName.Text = ""

    End Sub

    '#End Region

    '#Region "FormInitMaxID（ＩＤナンバーの最大値への参照）"

    Private Function FormInitMaxID() As String

        Try
            ' If this query fails, the message box appears and the function returns Nothing.
            ' CLng(Nothing) then gives 0, so RegisterSqldata stops without inserting.
            FormInitMaxID = FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM SqlList;", "SqlList", "Sql").ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    '#End Region

    '#Region "RegisterSqldata（登録前処理）"

    Private Sub RegisterSqldata()

        Dim RegistSql As String
        Dim RegistSelect As String
        Dim MaxID As Long

        Try
            MaxID = CLng(FormInitMaxID())
            ' A zero ID, from an empty result or a failed lookup, means nothing is inserted.
            If MaxID = 0 Then Exit Sub
            RegistSelect = "SELECT * FROM SqlList"

            ' FormName chooses the stored text: ReferenceText2 for frmKeiriGeographicDeposit, and
            ' ReferenceText for any other form.
            Select Case FormName
                Case "frmKeiriGeographicDeposit"
                    ' The name is single-quoted with its quotes doubled, so O'Brien becomes
                    ' 'O''Brien'. The text has its double quotes doubled and is wrapped as
                    ' "'...'", so a"b becomes "'a""b'". An empty lblFormID is stored as 0.
                    RegistSql = "INSERT INTO SqlList(ID, SqlName, SqlText, FormID) " & _
                                "VALUES (" & MaxID & ", '" & Replace(Me.txtSqlName.Text, "'", "''") & "', " & """" & "'" & Replace(ReferenceText2, """", """""") & "'" & """" & ", " & _
                                IIf(Me.lblFormID.Text = "", 0, Me.lblFormID.Text) & ");"
                Case Else
                    RegistSql = "INSERT INTO SqlList(ID, SqlName, SqlText, FormID) " & _
                                "VALUES (" & MaxID & ", '" & Replace(Me.txtSqlName.Text, "'", "''") & "', " & """" & "'" & Replace(ReferenceText, """", """""") & "'" & """" & ", " & _
                                IIf(Me.lblFormID.Text = "", 0, Me.lblFormID.Text) & ");"
            End Select

            If RegisterSearchCreate(RegistSql, RegistSelect, "SqlList", "Sql") = True Then
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "新規登録", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    '#End Region

    '#Region "フォームロード"

    Private Sub frmSaveRef_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FormInit()

        Me.txtSqlName.Focus()    '初期フォーカス位置

    End Sub

    '#End Region

    '#Region "[保存]ボタンクリック"

    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click

        RegisterSqldata()

        ' The form closes whether the insert succeeded, was skipped or failed.
        Me.Close()

    End Sub

    '#End Region


End Class
