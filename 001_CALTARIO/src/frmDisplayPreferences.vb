' Lets the user pick which ledger columns to show, using a checked list that mirrors the
' KeiriColumnHeader1 to KeiriColumnHeader27 settings. On load, the form sets its title and calls
' FormInit, which fills the list with each column's saved checked state. Two buttons check or
' clear every item. Register writes each item's state back to the ini file and closes the form,
' while Cancel closes it without writing.
Option Strict Off
Option Explicit On 
Public Class frmDisplayPreferences

	Public Sub New()
		MyBase.New()

		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()

		'InitializeComponent() 呼び出しの後に初期化処理を追加します。

	End Sub

	Private Sub FormInit()

		' Item position is tied to the key name: the item at index i is saved as
		' KeiriColumnHeader(i+1) by RegisterInitialValues. Reordering or inserting items shifts
		' which setting each column reads and writes. The second argument sets the item's initial
		' checked state.
		CheckedListBox1.Items.Add("通番", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader1"))
		CheckedListBox1.Items.Add("仕訳日", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader2"))
		CheckedListBox1.Items.Add("大科目番号", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader3"))
		CheckedListBox1.Items.Add("中科目番号", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader4"))
		CheckedListBox1.Items.Add("小科目番号", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader5"))
		CheckedListBox1.Items.Add("大科目", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader6"))
		CheckedListBox1.Items.Add("中科目", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader7"))
		CheckedListBox1.Items.Add("小科目", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader8"))
		CheckedListBox1.Items.Add("収入金額", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader9"))
		CheckedListBox1.Items.Add("支出金額", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader10"))
		CheckedListBox1.Items.Add("金額", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader11"))
		CheckedListBox1.Items.Add("残高", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader12"))
		CheckedListBox1.Items.Add("相手先番号", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader13"))
		CheckedListBox1.Items.Add("相手先名", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader14"))
		CheckedListBox1.Items.Add("取扱番号", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader15"))
		CheckedListBox1.Items.Add("取扱", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader16"))
		CheckedListBox1.Items.Add("備考1", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader17"))
		CheckedListBox1.Items.Add("備考2", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader18"))
		CheckedListBox1.Items.Add("備考3", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader19"))
		CheckedListBox1.Items.Add("整理番号", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader20"))
		CheckedListBox1.Items.Add("表示順", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader21"))
		CheckedListBox1.Items.Add("連名1", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader22"))
		CheckedListBox1.Items.Add("連名2", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader23"))
		CheckedListBox1.Items.Add("連名3", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader24"))
		CheckedListBox1.Items.Add("連名4", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader25"))
		CheckedListBox1.Items.Add("連名5", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader26"))
		CheckedListBox1.Items.Add("連名6", InitialValues.IniKeiri_InitialValues("KeiriColumnHeader27"))

		CheckedListBox1.Focus()

	End Sub

	''' <summary>
	''' Writes one key per list item under the Startup section of caltario.ini in SaraPath, using
	''' the text of CStr(True) or CStr(False). For example, if the third item (index 2) is checked,
	''' KeiriColumnHeader3 is written as True.
	''' </summary>
	Private Sub RegisterInitialValues()

		Try
			'iniファイルにデータを書出す
			Dim strIniFileName As Object = SaraPath & "\caltario.ini"

			Dim i As Integer
            For i = 0 To CheckedListBox1.Items.Count - 1
                ' Only the Checked state counts as shown, so an Indeterminate item is saved as
                ' False.
                If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                    WritePrivateProfileString("Startup", "KeiriColumnHeader" & CStr(i + 1) & "", CStr(True), strIniFileName.ToString)
                Else
                    WritePrivateProfileString("Startup", "KeiriColumnHeader" & CStr(i + 1) & "", CStr(False), strIniFileName.ToString)
                End If
            Next

		Catch ex As Exception
			' An exception ends the loop where it occurs, and keys written before the failure are
			' kept. The error is only reported here, so the caller still goes on to close the
			' form.
			MessageBox.Show(ex.Message, "INIファイル書出し", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try

	End Sub

	Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
		'ブラウザからSARAヘルプページへ
		System.Diagnostics.Process.Start("http://help.example")

	End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        'enkaku.exe を起動
        Dim strEnkakuExeName As String
        strEnkakuExeName = "C:\CALTARIO\enkaku.exe"
        System.IO.Path.GetFullPath(strEnkakuExeName)

        Dim bRet As Boolean
        ' If the executable is missing at the fixed path, the user is warned and nothing is
        ' launched.
        bRet = System.IO.File.Exists(strEnkakuExeName)
        If bRet = False Then
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", "遠隔サポートプログラム", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        Shell(strEnkakuExeName, AppWinStyle.NormalFocus)

    End Sub

    Private Sub frmDisplayPreferences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The title shows SuitouKaikeiName in brackets ahead of the fixed form caption.
        Me.Text = "[" & SuitouKaikeiName & "]表示設定"

		' FormInit adds items without clearing the list, so it relies on being called once, from
		' this single Load of the form instance.
		Call FormInit()

	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		'すべて選択
		Dim i As Integer
		' Checks every item, which only changes the list; nothing is saved until Register is
		' pressed.
		For i = 0 To CheckedListBox1.Items.Count - 1
			CheckedListBox1.SetItemChecked(i, True)
		Next i
	End Sub

	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		'すべて解除
		Dim i As Integer
		For i = 0 To CheckedListBox1.Items.Count - 1
			CheckedListBox1.SetItemChecked(i, False)
		Next i
	End Sub

	Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click
		'登録して閉じる
		Call RegisterInitialValues()

		' The form closes even if the ini write failed, because RegisterInitialValues handles its
		' own errors.
		Me.Close()
	End Sub

	''' <summary>
	''' Check changes made in this session are discarded, and the ini file keeps its previous
	''' values.
	''' </summary>
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		'登録しないで閉じる
		Me.Close()
	End Sub
End Class
