Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmGenzaiEdit

    '新規登録用の初期処理：入力欄をすべて空にする
    Private Sub FormInit()
        Dim intLoop As Integer

        txtID.Text = ""
        txtHouseNo.Text = ""
        txtFamilyName.Text = ""
        txtName.Text = ""
        txtFamilyNameKana.Text = ""
        txtNameKana.Text = ""
        txtSetainushi.Text = ""
        txtHholderName.Text = ""
        lblSectionCD.Text = ""
        txtSectionName.Text = ""
        txtZokugara.Text = ""
        ' Index 0 selects the first era in the list as the default.
        cmbJapanYear.SelectedIndex = 0
        txtBYear.Text = ""
        txtBMonth.Text = ""
        txtBDay.Text = ""
        txtEto.Text = ""
        txtNenrei.Text = ""
        txtPostalCode.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        txtTelephone.Text = ""
        txtPTelephone.Text = ""
        txtDankaNo.Text = ""
        txtSeizenKaimyou.Text = ""
        txtSeizenKaimyouKana.Text = ""
        ' The picker accepts Nothing as "no date", and RegisterGenzai saves that state as DBNull.
        dtSeizenKaimyouDate.Value = Nothing
        txtYakushoku1.Text = ""
        txtYakushoku2.Text = ""
        txtYakushoku3.Text = ""
        txtBikou1.Text = ""
        txtBikou2.Text = ""
        ' KoumokuCheckBox maps 1 to 9 onto chkKoumoku1 to chkKoumoku9.
        For intLoop = 1 To 9
            KoumokuCheckBox(intLoop).Checked = False
        Next intLoop
        For intLoop = 0 To chklstSex.Items.Count - 1
            chklstSex.SetItemChecked(intLoop, False)
        Next intLoop
        ' The relationship pick list starts hidden on a fresh screen.
        lstZokugara.Visible = False
        ' A new member opened from the household screen (frmBelcho2) is that household's, as 選択 fills it.
        If FormName2 = "frmBelcho2" And UpdateKB = False Then frmSearchHome.CopyHouseholdOf(Me, "frmGenzaiEdit", ID)

        ' With an empty house number, FormInitPicData checks pictures under "0".
        FormInitPicData()
    End Sub

    ''' <summary>
    ''' Clears the fields, then loads one Genzai record: from SearchMstNo when opened from
    ''' frmBelcho2, from ID otherwise (as frmOldEdit does for Old).
    ''' </summary>
    Private Sub FormInitEdit()
        Dim da As OleDbDataAdapter = Nothing
        Dim ds As New DataSet()
        Dim intLoop As Integer

        ' Clearing first means a missing record leaves a blank screen. When opened from frmBelcho2
        ' with UpdateKB False, FormInit also copies household details before the record loads.
        FormInit()

        ' SearchMstNo and ID are concatenated directly into the query, so each must hold a numeric
        ' ID.
        If FormName2 = "frmBelcho2" Then
            SelectText = "SELECT * FROM Genzai WHERE ID=" & SearchMstNo & ""
        Else
            SelectText = "SELECT * FROM Genzai WHERE ID=" & ID & ""
        End If
        Try
            ' Builds the shared Genzai connection only when it is absent or has no data source.
            If Module1.GOleDbconnection Is Nothing OrElse Module1.GOleDbconnection.DataSource = "" Then
                SetOleDbconnection.ConnectionText("Genzai")
            End If
            da = New OleDbDataAdapter(SelectText, GOleDbconnection)
            da.Fill(ds, "Genzai")
            ' When no row matches, the fields stay cleared and no message is shown.
            If ds.Tables("Genzai").DefaultView.Count <> 0 Then
                With ds.Tables("Genzai").DefaultView(0)
                    txtID.Text = .Item("ID").ToString
                    ' A stored 0 is shown as blank. This reverses RegisterGenzai, which saves a
                    ' blank or non-numeric house number as 0; the same applies to SectionCD and
                    ' the birth fields below.
                    txtHouseNo.Text = IIf(.Item("HouseNo").ToString = "0", "", .Item("HouseNo").ToString).ToString
                    txtFamilyName.Text = .Item("FamilyName").ToString
                    txtName.Text = .Item("Name").ToString
                    txtFamilyNameKana.Text = .Item("FamilyNameKana").ToString
                    txtNameKana.Text = .Item("NameKana").ToString
                    txtSetainushi.Text = .Item("Setainushi").ToString
                    lblSectionCD.Text = IIf(.Item("SectionCD").ToString = "0", "", .Item("SectionCD").ToString).ToString
                    txtSectionName.Text = Trim(.Item("SectionName").ToString)
                    txtZokugara.Text = Trim(.Item("Zokugara").ToString)
                    Try
                        ' Any exception from setting an era value is swallowed so the rest of the
                        ' record still loads.
                        cmbJapanYear.SelectedItem = Trim(.Item("Wareki").ToString)
                    Catch ex As Exception
                    End Try
                    txtBYear.Text = IIf(.Item("JapanYear").ToString = "0", "", .Item("JapanYear").ToString).ToString
                    txtBMonth.Text = IIf(.Item("BirthTuki").ToString = "0", "", .Item("BirthTuki").ToString).ToString
                    txtBDay.Text = IIf(.Item("BirthHi").ToString = "0", "", .Item("BirthHi").ToString).ToString
                    txtEto.Text = .Item("Eto").ToString
                    txtNenrei.Text = .Item("Nenrei").ToString
                    ' 男 checks item 0 and 女 checks item 1; any other value leaves both unchecked.
                    ' This relies on that item order in chklstSex.
                    Select Case .Item("Seibetsu").ToString
                        Case "男"
                            chklstSex.SetItemChecked(0, True)
                        Case "女"
                            chklstSex.SetItemChecked(1, True)
                    End Select
                    txtPostalCode.Text = .Item("PostalCode").ToString
                    txtAddress1.Text = .Item("Address1").ToString
                    txtAddress2.Text = .Item("Address2").ToString
                    txtTelephone.Text = .Item("Telephone").ToString
                    txtPTelephone.Text = .Item("PTelephone").ToString
                    txtDankaNo.Text = .Item("DankaNo").ToString
                    For intLoop = 1 To 9
                        ' A Boolean column reads back as the text "True" when set, so any other
                        ' value unchecks the box.
                        KoumokuCheckBox(intLoop).Checked = (.Item("Koumoku" & CStr(intLoop)).ToString = "True")
                    Next intLoop
                    txtSeizenKaimyou.Text = .Item("SeizenKaimyou").ToString
                    txtSeizenKaimyouKana.Text = .Item("SeizenKaimyouKana").ToString
                    ' An empty date leaves the picker in the cleared state FormInit set.
                    If .Item("SeizenKaimyouDate").ToString <> "" Then dtSeizenKaimyouDate.Value = CDate(.Item("SeizenKaimyouDate"))
                    txtYakushoku1.Text = .Item("Yakushoku1").ToString
                    txtYakushoku2.Text = .Item("Yakushoku2").ToString
                    txtYakushoku3.Text = .Item("Yakushoku3").ToString
                    txtBikou1.Text = .Item("Bikou1").ToString
                    txtBikou2.Text = .Item("Bikou2").ToString
                End With
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The adapter opens and closes the connection itself during Fill; this Close also
            ' covers the error path.
            If Not GOleDbconnection Is Nothing Then GOleDbconnection.Close()
            If Not da Is Nothing Then da.Dispose()
            ds.Dispose()
        End Try

        ' Runs again so the picture labels reflect the loaded house number rather than the cleared
        ' one.
        FormInitPicData()
    End Sub

    '画像初期処理：写真1～3が登録済みかどうかを表示
    Private Sub FormInitPicData()
        Try
            ' Each label shows when Picture_Save returns True for that picture number, 1 to 3, and
            ' the house number. A blank house number is passed as "0".
            lblMapRegist1.Visible = InitialValues_Picture.Picture_Save(IIf(txtHouseNo.Text = "", "0", txtHouseNo.Text), 1, "Genzai")
            lblMapRegist2.Visible = InitialValues_Picture.Picture_Save(IIf(txtHouseNo.Text = "", "0", txtHouseNo.Text), 2, "Genzai")
            lblMapRegist3.Visible = InitialValues_Picture.Picture_Save(IIf(txtHouseNo.Text = "", "0", txtHouseNo.Text), 3, "Genzai")
        Catch ex As Exception

        End Try
    End Sub

    Private Function KoumokuCheckBox(ByVal intNo As Integer) As CheckBox
        ' Slot 0 holds Nothing so that 1 to 9 index directly. A new array is built on each call,
        ' and a number outside 0 to 9 throws.
        Return New CheckBox() {Nothing, chkKoumoku1, chkKoumoku2, chkKoumoku3, chkKoumoku4, chkKoumoku5, chkKoumoku6, chkKoumoku7, chkKoumoku8, chkKoumoku9}(intNo)
    End Function

    ''' <summary>
    ''' Saves the screen to Genzai: a new row under the next ID when txtID is empty (the new ID is
    ''' shown in txtID), otherwise the row with that ID is updated.
    ''' </summary>
    Private Sub RegisterGenzai()
        Dim cmd As OleDbCommand = Nothing
        Dim strSex As String = ""
        Dim intLoop As Integer
        Dim blnNew As Boolean
        ' The western birth year is worked out once, before the Try, and used for both BirthDay
        ' and BirthNen.
        Dim strBirthNen As String = lblBirthNen()

        ' Only the first checked item is saved; with none checked, an empty string is saved.
        If chklstSex.CheckedItems.Count <> 0 Then strSex = chklstSex.CheckedItems(0).ToString

        Try
            If Module1.GOleDbconnection Is Nothing OrElse Module1.GOleDbconnection.DataSource = "" Then
                SetOleDbconnection.ConnectionText("Genzai")
            End If
            ' An empty txtID means the record has never been saved, so it is inserted.
            blnNew = (txtID.Text = "")
            If blnNew Then
                ' The new ID from FormInitRMaxID is written into txtID, so @ID below reads it back
                ' and the screen then shows it. The next save of the same screen becomes an
                ' update.
                txtID.Text = CommandDataSet.FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM Genzai;", "Genzai", "Genzai").ToString
                ' Both statements put ID last, so one parameter sequence serves both.
                cmd = New OleDbCommand("INSERT INTO Genzai (HouseNo, FamilyName, Name, FamilyNameKana, NameKana, Setainushi, SectionCD, SectionName, Zokugara, BirthDay, Wareki, JapanYear, BirthNen, BirthTuki, BirthHi, Eto, Nenrei, Seibetsu, PostalCode, Address1, Address2, Telephone, PTelephone, DankaNo, Koumoku1, Koumoku2, Koumoku3, Koumoku4, Koumoku5, Koumoku6, Koumoku7, Koumoku8, Koumoku9, SeizenKaimyou, SeizenKaimyouKana, SeizenKaimyouDate, Yakushoku1, Yakushoku2, Yakushoku3, Bikou1, Bikou2, ID) " & _
                    "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);", GOleDbconnection)
            Else
                cmd = New OleDbCommand("UPDATE Genzai SET HouseNo=?, FamilyName=?, Name=?, FamilyNameKana=?, NameKana=?, Setainushi=?, SectionCD=?, SectionName=?, Zokugara=?, BirthDay=?, Wareki=?, JapanYear=?, BirthNen=?, BirthTuki=?, BirthHi=?, Eto=?, Nenrei=?, Seibetsu=?, PostalCode=?, Address1=?, Address2=?, Telephone=?, PTelephone=?, DankaNo=?, Koumoku1=?, Koumoku2=?, Koumoku3=?, Koumoku4=?, Koumoku5=?, Koumoku6=?, Koumoku7=?, Koumoku8=?, Koumoku9=?, SeizenKaimyou=?, SeizenKaimyouKana=?, SeizenKaimyouDate=?, Yakushoku1=?, Yakushoku2=?, Yakushoku3=?, Bikou1=?, Bikou2=? WHERE ID=?;", GOleDbconnection)
            End If
            With cmd.Parameters
                ' A blank or non-numeric house number saves 0, which FormInitEdit shows as blank
                ' again.
                .AddWithValue("@HouseNo", IIf(IsNumeric(txtHouseNo.Text), Val(txtHouseNo.Text), 0))
                .AddWithValue("@FamilyName", txtFamilyName.Text)
                .AddWithValue("@Name", txtName.Text)
                .AddWithValue("@FamilyNameKana", txtFamilyNameKana.Text)
                .AddWithValue("@NameKana", txtNameKana.Text)
                .AddWithValue("@Setainushi", txtSetainushi.Text)
                .AddWithValue("@SectionCD", IIf(IsNumeric(lblSectionCD.Text), Val(lblSectionCD.Text), 0))
                .AddWithValue("@SectionName", txtSectionName.Text)
                .AddWithValue("@Zokugara", txtZokugara.Text)
                ' Builds text such as "1975/4/3" from the western year, month and day. An
                ' impossible date such as 1975/2/30 fails IsDate and saves DBNull instead of
                ' throwing.
                If IsNumeric(strBirthNen) And IsNumeric(txtBMonth.Text) And IsNumeric(txtBDay.Text) AndAlso IsDate(strBirthNen & "/" & txtBMonth.Text & "/" & txtBDay.Text) Then
                    .AddWithValue("@BirthDay", CDate(strBirthNen & "/" & txtBMonth.Text & "/" & txtBDay.Text))
                Else
                    .AddWithValue("@BirthDay", DBNull.Value)
                End If
                .AddWithValue("@Wareki", cmbJapanYear.Text)
                .AddWithValue("@JapanYear", IIf(IsNumeric(txtBYear.Text), Val(txtBYear.Text), 0))
                ' Stores the western year worked out by lblBirthNen, or 0 when none could be
                ' found.
                .AddWithValue("@BirthNen", IIf(IsNumeric(strBirthNen), Val(strBirthNen), 0))
                .AddWithValue("@BirthTuki", IIf(IsNumeric(txtBMonth.Text), Val(txtBMonth.Text), 0))
                .AddWithValue("@BirthHi", IIf(IsNumeric(txtBDay.Text), Val(txtBDay.Text), 0))
                .AddWithValue("@Eto", txtEto.Text)
                ' A non-numeric age saves 0.
                .AddWithValue("@Nenrei", IIf(IsNumeric(txtNenrei.Text), Val(txtNenrei.Text), 0))
                .AddWithValue("@Seibetsu", strSex)
                .AddWithValue("@PostalCode", txtPostalCode.Text)
                .AddWithValue("@Address1", txtAddress1.Text)
                .AddWithValue("@Address2", txtAddress2.Text)
                .AddWithValue("@Telephone", txtTelephone.Text)
                .AddWithValue("@PTelephone", txtPTelephone.Text)
                .AddWithValue("@DankaNo", txtDankaNo.Text)
                ' The loop order gives Koumoku1 to Koumoku9 in the same positions as the column
                ' list.
                For intLoop = 1 To 9
                    .AddWithValue("@Koumoku" & CStr(intLoop), KoumokuCheckBox(intLoop).Checked)
                Next intLoop
                .AddWithValue("@SeizenKaimyou", txtSeizenKaimyou.Text)
                .AddWithValue("@SeizenKaimyouKana", txtSeizenKaimyouKana.Text)
                ' A picker holding Nothing saves DBNull, so the column is cleared.
                If dtSeizenKaimyouDate.Value Is Nothing Then
                    .AddWithValue("@SeizenKaimyouDate", DBNull.Value)
                Else
                    .AddWithValue("@SeizenKaimyouDate", CDate(dtSeizenKaimyouDate.Value))
                End If
                .AddWithValue("@Yakushoku1", txtYakushoku1.Text)
                .AddWithValue("@Yakushoku2", txtYakushoku2.Text)
                .AddWithValue("@Yakushoku3", txtYakushoku3.Text)
                .AddWithValue("@Bikou1", txtBikou1.Text)
                .AddWithValue("@Bikou2", txtBikou2.Text)
                ' Must stay last: it is the INSERT's ID value and the UPDATE's WHERE key.
                .AddWithValue("@ID", CLng(txtID.Text))
            End With
            ' Opened only for this statement and closed in Finally whether or not it succeeds.
            GOleDbconnection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' On failure only a message is shown. In new mode, txtID already holds the unsaved ID,
            ' so the next save attempts an update.
            MessageBox.Show(ex.Message, "登録処理", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If Not GOleDbconnection Is Nothing Then GOleDbconnection.Close()
            If Not cmd Is Nothing Then cmd.Dispose()
        End Try
    End Sub

    '生年（西暦）：元号の元年前年（clsHoshi.ComputeFirstYear）に和暦年を足す。求まらなければ空
    Private Function lblBirthNen() As String
        Dim strFirstYear As String
        ' A blank era year gives no western year, so RegisterGenzai saves BirthDay as DBNull and
        ' BirthNen as 0.
        If txtBYear.Text = "" Then Return ""
        ' Several screen controls and the era combo are passed in, and only the returned text is
        ' used here.
        strFirstYear = clsHoshi.ComputeFirstYear(txtBYear.Text, txtNenrei, txtEto, txtKyuuSei, txtKuyou1, txtKuyou2, txtShichiSei, txtTounenSei, txtBYear, cmbJapanYear)
        If strFirstYear = "" Then Return ""
        ' For example, "1925" plus era year "50" returns "1975".
        Return CStr(CLng(strFirstYear) + CLng(txtBYear.Text))
    End Function

End Class
