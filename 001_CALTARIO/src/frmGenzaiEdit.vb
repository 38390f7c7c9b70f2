' Edits one person's row in the Genzai table: name and kana readings, birth date with derived
' fortune fields, address, memos, Buddhist name and pictures. On load, FormName2 and a matching
' Shared flag pick the mode. UpdateKB is used when FormName2 is frmBelcho2 and KB otherwise; False
' gives new-entry setup through FormInit and True gives edit setup through FormInitEdit. Helper
' dialogs open modally and exchange data through shared module variables such as FormName,
' SearchMstNo, ReferenceText and the PostalcodeDictionary.modData fields, so those must be set
' before each ShowDialog and read after it. Register, end and a confirmed delete set the Shared
' EditLineFlg to True before closing, and load resets it to False.
Option Strict Off
Option Explicit On

Partial Public Class frmGenzaiEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in frmGenzaiEdit_Load: the one with suffix 2 watches txtName, suffix 1 watches
    ''' txtFamilyName and the one without a suffix watches txtSeizenKaimyou. WithEvents lets the
    ''' Converted handlers below receive their readings.
    ''' </summary>
    Private WithEvents clsTextBox1Furi2 As IMEComp.Furigana
    Private WithEvents clsTextBox1Furi1 As IMEComp.Furigana
    Private WithEvents clsTextBox1Furi As IMEComp.Furigana

    ' The reading typed into the name boxes and the Buddhist name given in life is added to
    ' the matching kana box.
    Private Sub clsTextBox1Furi_Converted(ByVal sender As System.Object, ByVal e As IMEComp.ConvertedEventArgs) Handles clsTextBox1Furi.Converted
        ' The reading is appended, not assigned, so successive conversions build up: two
        ' conversions yielding A and then B leave AB in the kana box.
        Me.txtSeizenKaimyouKana.Text = Me.txtSeizenKaimyouKana.Text & e.FuriganaString
    End Sub

    Private Sub clsTextBox1Furi1_Converted(ByVal sender As System.Object, ByVal e As IMEComp.ConvertedEventArgs) Handles clsTextBox1Furi1.Converted
        Me.txtFamilyNameKana.Text = Me.txtFamilyNameKana.Text & e.FuriganaString
    End Sub

    Private Sub clsTextBox1Furi2_Converted(ByVal sender As System.Object, ByVal e As IMEComp.ConvertedEventArgs) Handles clsTextBox1Furi2.Converted
        Me.txtNameKana.Text = Me.txtNameKana.Text & e.FuriganaString
    End Sub
    ''' <summary>
    ''' Shared string passed as the second argument of CommandDataSet.DeleteSearchCreate in
    ''' btnDelete_Click.
    ''' </summary>
    Private Shared SelectText As String 'Delete文用の文字列変数
    'ジャーナルコメント対応
    Public Declare Function InternetGetConnectedState Lib "wininet.dll" (ByRef lpdwFlags As Integer, ByVal dwReserved As Integer) As Boolean

    ''' <summary>
    ''' Shared, so the value outlives the form instance. frmGenzaiEdit_Load sets it False;
    ''' btnEnd_Click, btnRegister_Click and a confirmed delete set it True just before Close.
    ''' btnNextRegister_Click leaves it unchanged.
    ''' </summary>
    Private Shared EditLineFlg As Boolean '新規・追加フォームへ渡す行フラグ

    ''' <summary>
    ''' The Koumoku labels, Bikou1 and Bikou2 get their captions from InitialValues during load, so
    ''' their designer text is always replaced.
    ''' </summary>
    Friend WithEvents Koumoku5 As System.Windows.Forms.Label
    Friend WithEvents Koumoku6 As System.Windows.Forms.Label
    Friend WithEvents Koumoku4 As System.Windows.Forms.Label
    Friend WithEvents Koumoku3 As System.Windows.Forms.Label
    Friend WithEvents Koumoku2 As System.Windows.Forms.Label
    Friend WithEvents Koumoku1 As System.Windows.Forms.Label
    Friend WithEvents cmbJapanYear As System.Windows.Forms.ComboBox
    Friend WithEvents txtBDay As System.Windows.Forms.TextBox
    Friend WithEvents txtBMonth As System.Windows.Forms.TextBox
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents txtBYear As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents btnBuddhist As System.Windows.Forms.Button
    Friend WithEvents txtBikou1 As System.Windows.Forms.TextBox
    Friend WithEvents txtZokugara As System.Windows.Forms.TextBox
    Friend WithEvents lstZokugara As System.Windows.Forms.ListBox
    Friend WithEvents txtID As System.Windows.Forms.Label
    Friend WithEvents txtHouseNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSeizenKaimyou As System.Windows.Forms.TextBox
    Friend WithEvents Koumoku8 As System.Windows.Forms.Label
    Friend WithEvents Koumoku9 As System.Windows.Forms.Label
    Friend WithEvents Koumoku7 As System.Windows.Forms.Label
    Friend WithEvents txtNenrei As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtFamilyName As System.Windows.Forms.TextBox
    Friend WithEvents btnNextRegister As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents txtEto As System.Windows.Forms.TextBox
    Friend WithEvents txtTounenSei As System.Windows.Forms.TextBox
    Friend WithEvents lblDankaNo As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Bikou1 As System.Windows.Forms.Label
    Friend WithEvents Bikou2 As System.Windows.Forms.Label
    Friend WithEvents lblHoumyou As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtKuyou2 As System.Windows.Forms.TextBox
    Friend WithEvents txtKuyou1 As System.Windows.Forms.TextBox
    Friend WithEvents txtKyuuSei As System.Windows.Forms.TextBox
    Friend WithEvents txtShichiSei As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents txtHholderName As System.Windows.Forms.TextBox
    Friend WithEvents chklstSex As System.Windows.Forms.CheckedListBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents lblSeizenKaimyouDate As System.Windows.Forms.Label
    Friend WithEvents btnPrintAwardCertificate As System.Windows.Forms.Button

    '******************************************************
    '　概要：家族登録検索フォームを起動する
    '　備考：家族登録フォームへ排他処理のメソッドを追加
    '******************************************************
    Private Sub btnSetaiEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetaiEdit.Click

        ' An empty house number means no household is chosen: SearchMstNo becomes 0 and
        ' UpdateKB_Believer False. Non-numeric text such as 12a makes CType raise an exception.
        If Me.txtHouseNo.Text = "" Then
            SearchMstNo = 0
            UpdateKB_Believer = False
        Else
            SearchMstNo = CType(txtHouseNo.Text, Long)
            UpdateKB_Believer = True
        End If

        ' After this, FormName2 holds frmGenzaiEdit unless the dialog changes it. That means
        ' btnNextRegister_Click and btnPrintAwardCertificate_Click will work on KB rather than
        ' UpdateKB from then on.
        FormName = "frmGenzaiEdit"
        FormName2 = "frmGenzaiEdit"

        With New frmBelcho3
            .ShowDialog(Me)
            .Dispose()
        End With
        ' An empty DataSource on the shared connection is treated as the dialog having left it
        ' unset, so the Genzai connection is set again before this form runs more queries.
        If Module1.GOleDbconnection.DataSource = "" Then
            SetOleDbconnection.ConnectionText("Genzai")
        End If
    End Sub

    '******************************************************
    '　概要：郵便番号検索ボタン押下後処理
    '******************************************************
    Private Sub btnPostalCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPostalCode.Click

        ' Without a postal code there is nothing to look up, so the dictionary is never opened.
        If Me.txtPostalCode.Text = "" Then
            MessageBox.Show("郵便番号を入力して下さい。", "郵便番号辞書", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtPostalCode.Focus()
            Exit Sub
        End If

        '取得クリア
        Call clsPostalcode.modClear()
        ' modClear runs first so results left from an earlier lookup cannot be read as results of
        ' this one. The search form is opened with the postal code as its input.
        PostalcodeDictionary.modData.cmdPostalCode = txtPostalCode.Text

        '郵便番号辞書を使う
        With New PostalcodeDictionary.frmPostalCodeSearch
            .ShowDialog(Me)
            .Dispose()
        End With

        '住所・郵便番号を取得できるか？
        If PostalcodeDictionary.modData.PostalCodeAcquisition <> "" Then
            ' Each result replaces its box only when it is non-empty, so a search that returns
            ' nothing keeps what the user typed.
            txtPostalCode.Text = PostalcodeDictionary.modData.PostalCodeAcquisition
        End If
        If PostalcodeDictionary.modData.AddressAcquisition <> "" Then
            txtAddress1.Text = PostalcodeDictionary.modData.AddressAcquisition
        End If
        ' The dictionary fills only the first address line, so focus moves to the second line for
        ' the rest of the address.
        txtAddress2.Focus()

        '取得クリア
        Call clsPostalcode.modClear()
    End Sub

    '******************************************************
    '　概要：住所検索ボタン押下後処理
    '******************************************************
    Private Sub btnAddressCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddressCode.Click

        If Me.txtAddress1.Text = "" Then
            MessageBox.Show("住所を入力して下さい。", "郵便番号辞書", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtAddress1.Focus()
            Exit Sub
        End If

        '取得クリア
        Call clsPostalcode.modClear()
        ' The address is trimmed before use as the query, unlike the postal code, which is passed
        ' as typed.
        PostalcodeDictionary.modData.cmdAddress = Trim(Me.txtAddress1.Text)

        '郵便番号辞書を使う
        With New PostalcodeDictionary.frmPostalCodeSearch
            .ShowDialog(Me)
            .Dispose()
        End With

        '住所・郵便番号を取得できるか？
        If PostalcodeDictionary.modData.PostalCodeAcquisition <> "" Then
            ' Only the postal code is taken back here; txtAddress1 keeps the user's text even if
            ' AddressAcquisition was filled.
            txtPostalCode.Text = PostalcodeDictionary.modData.PostalCodeAcquisition
        End If
        txtAddress1.Focus()

        '取得クリア
        Call clsPostalcode.modClear()
    End Sub

    ''' <summary>
    ''' Opens the master search on the Summary table for memo 1. btnBikou2_Click differs only in
    ''' putting 2 into SearchMstNo and BikouNo, so those two values are all that tell the search
    ''' form which memo it serves.
    ''' </summary>
    Private Sub btnBikou1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou1.Click

        'マスターの参照先テーブル名を代入
        SearchMstName = "Summary"

        'マスターの参照先レコードの位置を代入
        SearchMstNo = 1

        '呼び出し元フォーム名を代入
        FormName = "frmGenzaiEdit"

        '備考とりこみフォーム表示
        BikouFormID = 3
        'btnBikou1_Click呼出
        BikouNo = 1
        ' Modal, so every shared value set above is read by the search form before this handler
        ' ends.
        With New frmSearchMaster
            .ShowDialog(Me)
            .Dispose()
        End With

    End Sub

    Private Sub btnBikou2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou2.Click

        'マスターの参照先テーブル名を代入
        SearchMstName = "Summary"

        'マスターの参照先レコードの位置を代入
        SearchMstNo = 2

        '呼び出し元フォーム名を代入
        FormName = "frmGenzaiEdit"

        '備考とりこみフォーム表示
        BikouFormID = 3
        'btnBikou2_Click呼出
        BikouNo = 2
        With New frmSearchMaster
            .ShowDialog(Me)
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Only the day box triggers the recalculation of age, zodiac and star fields from era, year,
    ''' month, day and sex. Changing those other inputs after the day leaves the derived boxes as
    ''' they were until the day text changes again.
    ''' </summary>
    Private Sub txtBDay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBDay.TextChanged
        clsHoshi.ComputeHoshiData(Me.txtNenrei, Me.txtEto, Me.txtKyuuSei, Me.txtKuyou1, Me.txtKuyou2, Me.txtTounenSei, Me.txtShichiSei, Me.txtBYear, Me.txtBMonth, Me.txtBDay, Me.cmbJapanYear, Me.chklstSex)
    End Sub

    Private Sub btnSelectHuman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectHuman.Click

        ' Marks the selection as coming from this form before the household search opens.
        OldNewBelieverNew = False
        FormName = "frmGenzaiEdit"

        FormName3 = "frmGenzaiEdit"
        ' ReferenceText is saved before the search dialog and restored after it, so any value the
        ' dialog puts there does not outlive it.
        Dim RsNameS As String
        RsNameS = ReferenceText
        With New frmSearchHome
            .ShowDialog(Me)
            .Dispose()
        End With
        If Module1.GOleDbconnection.DataSource = "" Then
            SetOleDbconnection.ConnectionText("Genzai")
        End If
        ReferenceText = RsNameS
        ' FormName3 is cleared once the dialog returns, so later dialogs do not see this form as
        ' their opener.
        FormName3 = ""
        Me.txtFamilyName.Focus()
    End Sub

    Private Sub btnBuddhist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuddhist.Click
        ' The Houdic connection is opened only for the Buddhist name dialog and closed as soon as
        ' it returns.
        SetOleDbconnection.ConnectionText("Houdic")
        Dim frm As New frmKmake
        FormName = "frmGenzaiEdit"

        frm.ShowDialog(Me)
        frm.Dispose()
        SetOleDbconnection.ConnectionClose("Houdic")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Pre-fills the relationship box with the householder's name followed by の, then shows the
        ' list so the user can pick the rest. For a householder X, the box starts as Xの.
        Me.txtZokugara.Text = Me.txtHholderName.Text & "の"
        Me.lstZokugara.Visible = True
        Me.lstZokugara.Focus()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click, btnDelete.Click

        ' Cleared first, so answering No leaves it False and the form stays open.
        EditLineFlg = False

        If MessageBox.Show(Me.txtFamilyName.Text & " " & Me.txtName.Text & " さんの情報を削除しますか？", "削除", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            '削除処理実行
            Try
                '現住所レコード削除
                CommandDataSet.DeleteSearchCreate("DELETE FROM Genzai WHERE ID = " & Me.txtID.Text & "", SelectText, "Genzai", "Genzai")
            Catch ex As Exception
                ' A failed delete only shows the message. Execution then continues, so the flag is
                ' set and the form closes either way.
                MessageBox.Show(ex.Message, "削除", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
            EditLineFlg = True
            Me.Close()
        End If

    End Sub
    '******************************************************
    '　概要：生年月日クリアボタン押下後処理：生年月日のクリア
    '******************************************************
    Private Sub btnBirthClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBirthClear.Click
        'クリア
        Me.cmbJapanYear.SelectedIndex = 0               '元号クリア
        ' Setting the era index to 0 and blanking year, month and day empties the birth date.
        Me.txtBYear.Text = ""                           '生年クリア
        Me.txtBMonth.Text = ""                          '生月クリア
        ' Clearing a day box that held text raises txtBDay_TextChanged, so the derived fields are
        ' recalculated from the empty date.
        Me.txtBDay.Text = ""                            '生日クリア

    End Sub

    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click

        '++++++++++++++++++++++++++++++++++++++++++++++++++
        'ジャーナルコメント対応
        '概要:インターネット接続状況作成。
        'インターネット接続が有る場合は、
        'ブラウザを開きWikipediaを開く処理へ。
        'インターネットへ接続されていない場合はメッセージを表示し、処理を中断
        '++++++++++++++++++++++++++++++++++++++++++++++++++

        Dim dwFlag As Integer   'インターネット接続状況用変数

        ' With no era, or a year that is empty or exactly 0, there is no year page to open, so the
        ' handler returns before any network check.
        If cmbJapanYear.Text = "" Then
            Return
        End If
        If txtBYear.Text = "" Then
            Return
        End If
        If txtBYear.Text = "0" Then
            Return
        End If
        ' The Try covers both the connection check and the browser launch, so a failure in either
        ' is shown as a message rather than raised.
        Try
            'インターネット接続チェック
            If InternetGetConnectedState(dwFlag, 0) Then
                ' The page title is era, year and 年. For example, era 昭和 with year 50 gives 昭和50年,
                ' which is then UTF-8 URL-encoded and added to the article path.
                Dim str As String
                'Wikipediaへ検索機能で
                str = cmbJapanYear.Text & txtBYear.Text & "年"

                'URL用変換
                str = System.Web.HttpUtility.UrlEncode(str, System.Text.Encoding.GetEncoding("UTF-8"))
                'ブラウザ立ち上げ、ＵＲＬ指定
                System.Diagnostics.Process.Start("http://ja.wikipedia.org/wiki/" & str & "")
            Else
                '処理中断
                MessageBox.Show("インターネットに接続されていない為、表示できません。", "ウィキペディア表示", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ウィキペディア表示", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the current entry first so the certificate reflects what is on screen.
    ''' </summary>
    Private Sub btnPrintAwardCertificate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintAwardCertificate.Click
        Dim dataAdapter As OleDb.OleDbDataAdapter
        Call RegisterGenzai()
        ' After saving, the flag chosen by FormName2 is set True, so later saves from this form
        ' follow the edit path as frmGenzaiEdit_Load would choose it.
        If FormName2 = "frmBelcho2" Then
            UpdateKB = True
        Else
            KB = True
        End If
        ' Without an ID there is no row to read and no certificate dialog is shown.
        If Me.txtID.Text <> "" Then
            Dim ds As DataSet
            ds = New DataSet()
            Try
                dataAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM Genzai WHERE Genzai.ID=" & Me.txtID.Text & "", GOleDbconnection)
                dataAdapter.Fill(ds, "Genzai")
                If ds.Tables("Genzai").DefaultView.Count <> 0 Then
                    ' The file is written only when the query returns a row. WriteSchema stores
                    ' column types with the data so the report can reload it as a typed DataSet.
                    ds.WriteXml(ReportsxmlFilePath & "\GenzaiPrint.xml", XmlWriteMode.WriteSchema)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                If Not GOleDbconnection Is Nothing Then
                    ' The shared connection is closed whether the read succeeded or failed.
                    GOleDbconnection.Close()
                End If
                dataAdapter.Dispose()
                ds.Dispose()
            End Try
            ' Shown whenever the ID is present, even if the query found no row or failed.
            With New VariableList.frmGenzaiAwardCertificate
                .ShowDialog(Me)
                .Dispose()
            End With
        End If

    End Sub

    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        Dim RecordString As String
        ' Left takes up to three characters, so a tab whose text starts with メモ2 moves focus to
        ' the Buddhist name box. Every other tab moves it to memo 1.
        RecordString = Microsoft.VisualBasic.Left(TabControl1.SelectedTab.Text, 3)

        If RecordString = "メモ2" Then
            Me.txtSeizenKaimyou.Focus()
        Else
            Me.txtBikou1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens a fixed portal page in the default browser.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        'URL名　指定
        Dim libr As String = "http://jp.portal.example"
        'ブラウザ立ち上げ、ＵＲＬ指定
        System.Diagnostics.Process.Start(libr)
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click

        Dim fn As String = "C:\CALTARIO\enkaku.exe"

        'ファイルの存在の確認
        System.IO.Path.GetFullPath(fn)
        ' Runs the remote support program only when its file exists; otherwise it shows a warning
        ' and stops.
        If System.IO.File.Exists(fn) = False Then
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", "遠隔サポートプログラム", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            Call Shell(fn, vbNormalFocus)
        End If
    End Sub

    Private Sub frmGenzaiEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Buddhist name button is shown only when AppJiten is set. The award certificate
        ' button is shown only for the listed AppSoftID codes.
        Me.btnBuddhist.Visible = AppJiten
        Select Case AppSoftID
            Case "JD", "RZ", "ST", "NR", "SG", "TD", "F", "JS", "OT", "HG", "OB", "HK"
                Me.btnPrintAwardCertificate.Visible = True                  'ver1.0.6970.14056  2007/9/19
            Case Else
                Me.btnPrintAwardCertificate.Visible = False
        End Select
        'ver1.0.7185.20709  2007/12/5
        If AppHoshi = True Then
            ' All of these zodiac and star labels and boxes follow AppHoshi together. txtKuyou2
            ' and txtNenrei are not in this list and keep their designer visibility.
            Me.Label23.Visible = True                                       'える　ラベル
            Me.Label24.Visible = True                                       '生年月日
            Me.Label9.Visible = True                                       '生年
            Me.Label37.Visible = True                                       '再統　ラベル
            Me.txtEto.Visible = True                                        'える干支テキスト
            Me.txtKyuuSei.Visible = True                                    '九星テキスト
            Me.txtKuyou1.Visible = True                                     '和九曜テキスト
            Me.txtTounenSei.Visible = True                                  '当年星テキスト
            Me.txtShichiSei.Visible = True                                  '七星テキスト
        Else
            Me.Label23.Visible = False
            Me.Label24.Visible = False
            Me.Label9.Visible = False
            Me.Label37.Visible = False
            Me.txtEto.Visible = False
            Me.txtKyuuSei.Visible = False
            Me.txtKuyou1.Visible = False
            Me.txtTounenSei.Visible = False
            Me.txtShichiSei.Visible = False

        End If

        ' Field captions come from the InitialValues settings rather than the designer, so
        ' renaming a field is done in those settings.
        Me.lblHoumyou.Text = InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString
        Me.lblDankaNo.Text = InitialValues.IniNow_InitialValues("GDankaNo").ToString
        Me.lblSeizenKaimyouDate.Text = InitialValues.IniNow_InitialValues("SeizenKaimyouDate").ToString
        Me.Koumoku1.Text = InitialValues.IniNow_InitialValues("GKoumoku1").ToString
        Me.Koumoku2.Text = InitialValues.IniNow_InitialValues("GKoumoku2").ToString
        Me.Koumoku3.Text = InitialValues.IniNow_InitialValues("GKoumoku3").ToString
        Me.Koumoku4.Text = InitialValues.IniNow_InitialValues("GKoumoku4").ToString
        Me.Koumoku5.Text = InitialValues.IniNow_InitialValues("GKoumoku5").ToString
        Me.Koumoku6.Text = InitialValues.IniNow_InitialValues("GKoumoku6").ToString
        Me.Koumoku7.Text = InitialValues.IniNow_InitialValues("GKoumoku7").ToString
        Me.Koumoku8.Text = InitialValues.IniNow_InitialValues("GKoumoku8").ToString
        Me.Koumoku9.Text = InitialValues.IniNow_InitialValues("GKoumoku9").ToString
        Me.Bikou1.Text = InitialValues.IniNow_InitialValues("GBikou1").ToString
        Me.Bikou2.Text = InitialValues.IniNow_InitialValues("GBikou2").ToString

        ' The Furigana helpers are attached here, before the user can type, so every conversion in
        ' the three name boxes reaches its Converted handler.
        clsTextBox1Furi = New IMEComp.Furigana(Me.txtSeizenKaimyou)
        clsTextBox1Furi1 = New IMEComp.Furigana(Me.txtFamilyName)
        clsTextBox1Furi2 = New IMEComp.Furigana(Me.txtName)

        ' Mode table: FormName2 of frmBelcho2 reads UpdateKB, and any other value reads KB. False
        ' gives button and menu captions for set 0 and a new-entry form; True gives set 1 and
        ' loads the existing record.
        Select Case FormName2
            Case "frmBelcho2"
                'フォーム名設定（呼び出し元により処理分け）
                If UpdateKB = False Then

                    Call InitialValues_ButtonName.VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnEnd)
                    Call InitialValues_ButtonName.VarMenuItemNameDesignationConversion(0, MenuItem2, MenuItem3, MenuItem4)
                    Call FormInit()
                Else
                    Call InitialValues_ButtonName.VarButtonNameDesignationConversion(1, 0, btnRegister, btnNextRegister, btnEnd)
                    Call InitialValues_ButtonName.VarMenuItemNameDesignationConversion(1, MenuItem2, MenuItem3, MenuItem4)
                    Call FormInitEdit()
                End If

            Case Else
                'フォーム名設定（呼び出し元により処理分け）
                If KB = False Then

                    Call InitialValues_ButtonName.VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnEnd)
                    Call InitialValues_ButtonName.VarMenuItemNameDesignationConversion(0, MenuItem2, MenuItem3, MenuItem4)
                    Call FormInit()
                Else
                    Call InitialValues_ButtonName.VarButtonNameDesignationConversion(1, 0, btnRegister, btnNextRegister, btnEnd)
                    Call InitialValues_ButtonName.VarMenuItemNameDesignationConversion(1, MenuItem2, MenuItem3, MenuItem4)
                    Call FormInitEdit()

                End If
        End Select

        ' Reset after setup so a previous instance's value is not carried into this one.
        EditLineFlg = False

    End Sub
#Region "CheckBoxList操作"
    Private Sub chklstSex_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chklstSex.ItemCheck

        ' ItemCheck fires before the state changes. When an item is about to become checked, every
        ' other checked item is unchecked, so at most one sex stays selected; unchecking the only
        ' checked item leaves none.
        If e.CurrentValue = CheckState.Unchecked Then

            With chklstSex

                Dim index As Int32

                For index = 0 To .Items.Count - 1
                    '１回のクリックで複数設定を防ぐ
                    If .GetItemCheckState(index) = CheckState.Checked AndAlso _
                        index <> e.Index Then

                        ' The SetItemChecked call raises ItemCheck for the other item with
                        ' CurrentValue Checked, so this branch does not run again for it.
                        .SetItemChecked(index, False)

                    End If
                Next

            End With
        End If

    End Sub

#End Region
    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click, btnEnd.Click
        '行を反転させる
        EditLineFlg = True

        Me.Close()
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click, btnRegister.Click
        ' Yes saves and closes, No closes without saving, Cancel stays on the form.
        Select Case MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes
                Call RegisterGenzai()
            Case Windows.Forms.DialogResult.Cancel
                Exit Sub
        End Select
        ' Reached after Yes or No; only Cancel exits above and keeps the form open.
        EditLineFlg = True
        Me.Close()
    End Sub

    Private Sub btnNextRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click, btnNextRegister.Click
        ' As in btnRegister_Click, No skips the save. The form is still reset for the next entry.
        Select Case MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes
                Call RegisterGenzai()
            Case Windows.Forms.DialogResult.Cancel
                Exit Sub
        End Select
        ' The next save adds a new row, as frmGenzaiEdit_Load's new-entry mode does.
        If FormName2 = "frmBelcho2" Then UpdateKB = False Else KB = False
        ' Caption set 0 matches the new-entry mode that frmGenzaiEdit_Load chooses when the flag
        ' is False.
        Call InitialValues_ButtonName.VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnEnd)
        Call InitialValues_ButtonName.VarMenuItemNameDesignationConversion(0, MenuItem2, MenuItem3, MenuItem4)
        Call FormInit()
        ' Focus goes to the person search, the usual first step of a new entry.
        btnSelectHuman.Focus()
    End Sub

    ''' <summary>
    ''' Label10, Label11 and Label14 open the map form for picture slots 1, 2 and 3 of this record.
    ''' The record is keyed by table Genzai and the house number.
    ''' </summary>
    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        'テーブル名
        FormName4 = "Genzai"
        'カメラ番号
        CameraNo = "1"
        'カメラコード
        PicId = Me.txtHouseNo.Text
        'カメラフォームを起動
        With New frmMap
            .ShowDialog(Me)
            .Dispose()
        End With
        ' Reloads the picture fields after the dialog closes so changes made there show on this
        ' form.
        FormInitPicData()

    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click
        'テーブル名
        FormName4 = "Genzai"
        'カメラ番号
        CameraNo = "2"
        'カメラコード
        PicId = Me.txtHouseNo.Text
        'カメラフォームを起動
        With New frmMap
            .ShowDialog(Me)
            .Dispose()
        End With
        FormInitPicData()
    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        'テーブル名
        FormName4 = "Genzai"
        'カメラ番号
        CameraNo = "3"
        'カメラコード
        PicId = Me.txtHouseNo.Text
        'カメラフォームを起動
        With New frmMap
            .ShowDialog(Me)
            .Dispose()
        End With
        FormInitPicData()
    End Sub

End Class
