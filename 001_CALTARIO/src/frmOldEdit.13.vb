' Exports the record shown on this form as a single-contact ContactXML file in a fixed folder on
' drive C, then either launches an external application on that file or tells the user how to
' import it by hand. InitWriteContactXml reads the form's text boxes and check boxes, turns the
' age, month and day into display strings, and writes a root element holding one ContactXMLItem.
' That item's PersonName and Extension children carry the names, constant flags and numbered
' name/suffix pairs. After the writer closes, the method closes the shared OLE DB connection and
' resolves the application path. The Load handler sets mode-dependent captions, attaches reading
' helpers to two name boxes, runs a calculation from the stored date and picks one of three init
' routines by caller form name.
Option Strict Off
Option Explicit On 
Imports System.IO
Imports System.Xml
Imports CALTARIO.OutPutObject
Imports InitialValues

Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form
#Region " XML書き出し "
    ''' <summary>
    ''' Builds sara.xml from the current form values with the nesting ContactXML, then
    ''' ContactXMLItem, then PersonName/PersonNameItem followed by Extension with its ExtensionItem
    ''' list. An exception from any step, whether creating the folder, writing, reading initial
    ''' values or starting the process, lands in the outer Catch, which shows the message and
    ''' restores the cursor. On success the cursor is restored before the launch step.
    ''' </summary>
    Private Sub InitWriteContactXml()
        Const DIRECTORY As String = "C:\年賀状データ"
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The folder is created first because the XML writer opens its file path directly and
            ' fails if the directory does not exist.
            If (Not System.IO.Directory.Exists("C:\年賀状データ")) Then
                MkDir(DIRECTORY)
            End If

            Dim strDir As String

            strDir = "C:\年賀状データ"
            '初期化
            Dim writer As New StringWriter()

            ' Creates or overwrites sara.xml, so the file only ever holds the latest exported
            ' contact and each export replaces the previous one.
            Dim xtw As New XmlTextWriter(strDir + "\" + "sara.xml", System.Text.Encoding.UTF8)

            Dim Note As String

            Dim strKanjiMonth As String
            Try
                With xtw

                    'ドキュメントの開始
                    .WriteStartDocument()
                    'インデントは保存毎
                    .Formatting = Formatting.Indented
                    ' The document type is written as an XML comment rather than a DOCTYPE node,
                    ' so a reader of this file has no DTD to fetch or validate against.
                    .WriteComment("DOCTYPE ContactXML SYSTEM ContactXML_01_01_20020615.dtd")

                    'ルートエレメントの追加
                    .WriteStartElement("ContactXML")
                    ' An xmlns attribute with no prefix declares the default namespace, so the
                    ' root and every child element written below belong to it.
                    .WriteAttributeString("xmlns", Nothing, Nothing, "http://www.xmlns.org/2002/ContactXML")
                    'アトリビュートの追加
                    .WriteStartAttribute("version", "")

                    'バリュー
                    .WriteString("1.1")
                    .WriteEndAttribute()

                    'サブエレメントの追加
                    .WriteStartElement("ContactXMLItem")

                    ' PersonName wraps a single PersonNameItem tagged ja-JP, which holds the
                    ' FullName, FirstName and LastName elements in that order.
                    .WriteStartElement("PersonName")

                    .WriteStartElement("PersonNameItem")
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()

                    .WriteStartElement("FullName")
                    ' No text is written between start and end, so pronunciation is an empty
                    ' attribute; FirstName and LastName write an explicit empty string, which
                    ' gives the same result.
                    .WriteStartAttribute("pronunciation", "")
                    .WriteEndAttribute()
                    ' FullName takes the trimmed family-name text box, FirstName the untrimmed
                    ' householder text box and LastName the trimmed family-name label.
                    .WriteString(Trim(Me.txtFamilyName.Text))
                    .WriteEndElement()
                    '--------------------------------------------------------------------
                    .WriteStartElement("FirstName")
                    .WriteStartAttribute("pronunciation", "")
                    .WriteString("")
                    .WriteEndAttribute()
                    .WriteString(Me.txtHholderName.Text)
                    .WriteEndElement()
                    '--------------------------------------------------------------------
                    .WriteStartElement("LastName")
                    .WriteStartAttribute("pronunciation", "")
                    .WriteString("")
                    .WriteEndAttribute()
                    .WriteString(Trim(Me.lblFamilyName.Text))
                    .WriteEndElement()

                    ' These two calls close PersonNameItem and then PersonName; ContactXMLItem
                    ' stays open, so Extension is written as its second child.
                    .WriteEndElement()
                    .WriteEndElement()
                    .WriteStartElement("Extension")

                    'Extension
                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Common")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("Suffix")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString("様")
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Common")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("Memo")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    ' The Memo item carries the trimmed Buddhist name, and the same text is
                    ' written again later as X-Note1.
                    .WriteString(Trim(Me.txtBuddhistName.Text))
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-IsPrefPrint")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    ' X-IsPrefPrint carries the family-name text rather than a fixed value like
                    ' the flag items that follow.
                    .WriteString(Trim(Me.txtFamilyName.Text))
                    .WriteEndElement()

                    ' The six X-IsFullNamePrint items and X-IsAddrPrint are always written as "1",
                    ' whatever the form contains.
                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-IsFullNamePrint")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString("1")
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-IsFullNamePrint1")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString("1")
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-IsFullNamePrint2")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString("1")
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-IsFullNamePrint3")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString("1")
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-IsFullNamePrint4")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString("1")
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-IsFullNamePrint5")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString("1")
                    .WriteEndElement()


                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-IsAddrPrint")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString("1")
                    .WriteEndElement()

                    ' Both zip-fixed items are always written as "0".
                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-HomeZipFixed")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString("0")
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-WorkZipFixed")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString("0")
                    .WriteEndElement()

                    ' From here the items come in numbered pairs X-FullNameN then X-SuffixN:
                    ' believer name with 様, death age with the CultName value, year with the
                    ' KyounenName value, month and day with the Mou value, and the check-box label
                    ' with 【なし】.
                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-FullName1")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString(Trim(Me.txtBelieverName.Text))
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-Suffix1")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString("様")
                    .WriteEndElement()

                    '死亡者
                    Dim strBelieverAge2 As String = ""
                    ' The age box holds special codes: "-1" gives 不明, "-2" gives 当歳 and "-3" gives
                    ' an empty string. Any other text, such as "85", goes through Num2Kanji and
                    ' gets 歳 appended. An empty box also falls into Case Else and passes an empty
                    ' string to Num2Kanji.
                    Select Case Trim(Me.txtDeathAge.Text)
                        Case "-1"
                            strBelieverAge2 = "不明"
                        Case "-2"
                            strBelieverAge2 = "当歳"
                        Case "-3"
                            strBelieverAge2 = ""
                        Case Else
                            strBelieverAge2 = (clsKanjiConversion.Num2Kanji(Trim(Me.txtDeathAge.Text)) & "歳")
                    End Select

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-FullName2")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString(strBelieverAge2)
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-Suffix2")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    ' This suffix, like X-Suffix3 and X-Suffix4, is read from the initial values
                    ' by key at export time instead of being fixed in this method.
                    .WriteString(InitialValues.IniOld_InitialValues("CultName").ToString)
                    .WriteEndElement()


                    '年
                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-FullName3")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString(Trim(Me.txtJapanYear.Text))
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-Suffix3")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString(InitialValues.IniOld_InitialValues("KyounenName").ToString)
                    .WriteEndElement()


                    '月日
                    strKanjiMonth = ""
                    ' The month and day parts are built independently. Month "3" with day "15"
                    ' yields the converted month plus 月 followed by the converted day plus 日. An
                    ' empty month leaves only the day part, and both empty leaves an empty string,
                    ' still written as an empty X-FullName4. The result is reused for X-Note2.
                    If Trim(Me.txtMonth.Text) <> "" Then
                        strKanjiMonth = (clsKanjiConversion.Num2Kanji(Trim(Me.txtMonth.Text)) & "月")
                    End If

                    If Trim(Me.txtDay.Text) <> "" Then
                        strKanjiMonth = strKanjiMonth & clsKanjiConversion.Num2Kanji(Trim(Me.txtDay.Text)) & "日"
                    End If
                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-FullName4")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString(strKanjiMonth)
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-Suffix4")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString(InitialValues.IniOld_InitialValues("Mou").ToString)
                    .WriteEndElement()


                    Note = ""
                    ' Select Case True takes the first checked box in order 1 to 9 and ignores
                    ' later checked boxes. A checked chkBonji8 gives the same empty value as
                    ' having no box checked.
                    Select Case True
                        Case chkBonji1.Checked
                            Note = (chkBonji1.Text)
                        Case chkBonji2.Checked
                            Note = (chkBonji2.Text)
                        Case chkBonji3.Checked
                            Note = (chkBonji3.Text)
                        Case chkBonji4.Checked
                            Note = (chkBonji4.Text)
                        Case chkBonji5.Checked
                            Note = (chkBonji5.Text)
                        Case chkBonji6.Checked
                            Note = (chkBonji6.Text)
                        Case chkBonji7.Checked
                            Note = (chkBonji7.Text)
                        Case chkBonji8.Checked
                            Note = ""
                        Case chkBonji9.Checked
                            Note = (chkBonji9.Text)
                    End Select
                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-FullName5")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString(Note)
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-Suffix5")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString("【なし】")
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-Note1")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    .WriteString(Trim(Me.txtBuddhistName.Text))
                    .WriteEndElement()

                    .WriteStartElement("ExtensionItem")
                    .WriteStartAttribute("extensionType", "")
                    .WriteString("Extended")
                    .WriteEndAttribute()
                    .WriteStartAttribute("name", "")
                    .WriteString("X-Note2")
                    .WriteEndAttribute()
                    .WriteStartAttribute("xml:lang", "")
                    .WriteString("ja-JP")
                    .WriteEndAttribute()
                    ' The year text and the month/day string are joined before trimming, so only
                    ' outer spaces are removed and the two parts are not separated.
                    .WriteString(Trim(Me.txtJapanYear.Text & strKanjiMonth))
                    .WriteEndElement()

                    Dim strTemp As String = ""
                    ' InStr returns 0 when 尼 is absent, and comparing with Nothing compares with
                    ' 0, so X-Note3 and X-Note4 are written only when 尼 occurs. For trimmed
                    ' "ABC尼DE" (length 6) InStr gives 4, Left takes 3 characters "ABC" and Right
                    ' takes 6-4=2 characters "DE". 尼 itself goes to neither part, and only its
                    ' first occurrence splits the name.
                    If InStr(Trim(Me.txtBuddhistName.Text), "尼") <> Nothing Then
                        strTemp = Strings.Left(Trim(Me.txtBuddhistName.Text), InStr(Trim(Me.txtBuddhistName.Text), "尼") - 1)
                        Dim strTemp2 As String
                        strTemp2 = Strings.Right(Trim(Me.txtBuddhistName.Text), Len(Trim(Me.txtBuddhistName.Text)) - InStr(Trim(Me.txtBuddhistName.Text), "尼"))


                        .WriteStartElement("ExtensionItem")
                        .WriteStartAttribute("extensionType", "")
                        .WriteString("Extended")
                        .WriteEndAttribute()
                        .WriteStartAttribute("name", "")
                        .WriteString("X-Note3")
                        .WriteEndAttribute()
                        .WriteStartAttribute("xml:lang", "")
                        .WriteString("ja-JP")
                        .WriteEndAttribute()
                        .WriteString(strTemp)
                        .WriteEndElement()


                        .WriteStartElement("ExtensionItem")
                        .WriteStartAttribute("extensionType", "")
                        .WriteString("Extended")
                        .WriteEndAttribute()
                        .WriteStartAttribute("name", "")
                        .WriteString("X-Note4")
                        .WriteEndAttribute()
                        .WriteStartAttribute("xml:lang", "")
                        .WriteString("ja-JP")
                        .WriteEndAttribute()
                        .WriteString(strTemp2)
                        .WriteEndElement()
                    End If

                    ' These calls close Extension and ContactXMLItem; WriteEndDocument then closes
                    ' the still-open ContactXML root.
                    .WriteEndElement()
                    .WriteEndElement()
                    .Formatting = Formatting.Indented
                    .WriteEndDocument()


                End With
            Finally
                ' The Finally block closes the file even when writing throws. The exception still
                ' reaches the outer Catch, so the connection close and the launch step are skipped
                ' in that case.
                xtw.Close()
            End Try
            '----------------------------------
            objOleDbconnection.Close()
            ' Control reaches this point only after the XML file is closed and the connection is
            ' closed, so the file is complete before any application is pointed at it.
            Me.Cursor = Cursors.Default
            '----------------------------------
            Dim strAppPath As String
            ' An empty result means no application path is known, and the user is then told to
            ' open sara.xml from the folder manually.
            strAppPath = FudemameFileAddress().ToString()
            If strAppPath = "" Then
                System.Windows.Forms.MessageBox.Show("年賀状ソフトを起動して、[他データ形式の読込]で[C:\年賀状データ]フォルダの『sara.xml』を開いてください。", "筆まめへデータ書出し", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' InStr returning 0 (equal to Nothing) means the path lacks the checked substring,
                ' and the application then starts with no argument. Otherwise the full path of
                ' sara.xml, built as strDir plus \sara.xml, is passed as its argument.
                If InStr(strAppPath, "Mame") = Nothing Then
                    Process.Start(strAppPath)
                Else
                    Process.Start(strAppPath, (strDir & "\sara.xml"))
                End If
            End If
            '----------------------------------


        Catch ex As Exception
            ' Errors are shown in a message box and not rethrown, so the form stays open after a
            ' failed export.
            System.Windows.Forms.MessageBox.Show(ex.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to these fields. They stay Nothing until Load
    ''' assigns them, so no Converted event can arrive before Load.
    ''' </summary>
    Private WithEvents clsTextBox1Furi1 As IMEComp.Furigana
    Private WithEvents clsTextBox1Furi2 As IMEComp.Furigana

    ' The reading typed into the Buddhist name and the believer name is added to its kana box.
    Private Sub clsTextBox1Furi1_Converted(ByVal sender As System.Object, ByVal e As IMEComp.ConvertedEventArgs) Handles clsTextBox1Furi1.Converted
        ' The reading is appended, not assigned, so readings from successive conversions build up
        ' in the kana box.
        txtBuddhistNameKana.Text = txtBuddhistNameKana.Text & e.FuriganaString
    End Sub

    Private Sub clsTextBox1Furi2_Converted(ByVal sender As System.Object, ByVal e As IMEComp.ConvertedEventArgs) Handles clsTextBox1Furi2.Converted
        txtBelieverNameKana.Text = txtBelieverNameKana.Text & e.FuriganaString
    End Sub

    ''' <summary>
    ''' Load runs in a fixed order: clear flags, choose captions, run environment and index setup,
    ''' attach the reading helpers, run the date calculation, run the mode init, reset the owner
    ''' fields, capture the parishioner name and finally set FormLoad. If any step throws, FormLoad
    ''' stays False.
    ''' </summary>
    Private Sub frmOldEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        FormLoad = False

        dethdateloadfg = False

        ' The two buttons are shown only when the matching application flags are True.
        btnTanzaku.Visible = AppIhai
        btnBuddhist.Visible = AppJiten

        ' For the four listed caller forms the caption mode, 0 or 1, follows UpdateKB; every other
        ' caller, including frmSearchKako and frmNenki, follows KB. The same mode is applied to
        ' the three buttons and the three menu items.
        Select Case FormName2
            Case "frmBelcho2", "frmGenzai", "frmBelcho2Genzai", "frmSearchHome"

                If UpdateKB = False Then
                    InitialValues_ButtonName.VarButtonNameDesignationConversion(0, 0, btnRegist, btnNextRegister, btnEnd)
                    InitialValues_ButtonName.VarMenuItemNameDesignationConversion(0, MenuItem16, MenuItem17, MenuItem18)
                Else
                    InitialValues_ButtonName.VarButtonNameDesignationConversion(1, 0, btnRegist, btnNextRegister, btnEnd)
                    InitialValues_ButtonName.VarMenuItemNameDesignationConversion(1, MenuItem16, MenuItem17, MenuItem18)
                End If
            Case Else
                If KB = False Then
                    InitialValues_ButtonName.VarButtonNameDesignationConversion(0, 0, btnRegist, btnNextRegister, btnEnd)
                    InitialValues_ButtonName.VarMenuItemNameDesignationConversion(0, MenuItem16, MenuItem17, MenuItem18)
                Else
                    InitialValues_ButtonName.VarButtonNameDesignationConversion(1, 0, btnRegist, btnNextRegister, btnEnd)
                    InitialValues_ButtonName.VarMenuItemNameDesignationConversion(1, MenuItem16, MenuItem17, MenuItem18)
                End If
        End Select

        '環境設定の初期化
        Call FormInit_EnvironmentalSetting()
        Call FormInit_IndexSetting()

        OldNewBelieverNew = False

        ' The helpers are attached after the setup calls and wrap the Buddhist-name and
        ' believer-name boxes, so their conversions reach the kana boxes through the handlers
        ' above.
        clsTextBox1Furi1 = New IMEComp.Furigana(txtBuddhistName)
        clsTextBox1Furi2 = New IMEComp.Furigana(txtBelieverName)


        ' The date is used only when all three boxes are non-empty. For example "2020", "3" and
        ' "15" become "2020/3/15" for CDate, which parses with the current culture and throws on
        ' an impossible date such as February 30; Load does not catch that.
        If txtSeireki.Text <> "" And txtMonth.Text <> "" And txtDay.Text <> "" Then
            MeinitiKeisan(CDate(txtSeireki.Text & "/" & txtMonth.Text & "/" & txtDay.Text))
        End If

        ' frmBelcho2 chooses its init by UpdateKB, and the Genzai and search callers always use
        ' FormInitGenzai whatever the flags. frmNenki selects the third tab and then chooses by
        ' KB, and every other caller chooses by KB.
        Select Case FormName2
            Case "frmBelcho2"  '分布調査
                If UpdateKB = False Then
                    Call FormInit()
                Else
                    Call FormInitEdit()
                End If

            Case "frmGenzai", "frmBelcho2Genzai", "frmSearchKako", "frmSearchHome"  '分布調査・檀家
                Call FormInitGenzai()
            Case "frmNenki"  '年忌
                ' The tab is switched before the init call, so the init runs with that page
                ' already selected.
                Me.TabControl1.SelectedTab = TabPage3
                If KB = False Then
                    Call FormInit()
                Else
                    Call FormInitEdit()
                End If
            Case Else  '門徒台帳
                If KB = False Then
                    Call FormInit()
                Else
                    Call FormInitEdit()
                End If
        End Select


        EditLineFlg = False


        '異動者検索の基本情報
        OwnerJapanYear = ""
        OwnerSeireki = ""
        OwnerMonth = ""
        OwnerDay = ""

        ' The parishioner name is captured after every init and reset step, so it reflects the
        ' form as it stands at the end of loading.
        ChangeBefore_ParishionerNameAcquisition()

        ' FormLoad becomes True only here, after every other Load step has finished without an
        ' exception.
        FormLoad = True
    End Sub

End Class
