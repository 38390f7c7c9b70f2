' Serializes one contact record, taken from the first row of a DataView, as a single
' ContactXMLItem element written through a caller-supplied XmlTextWriter. The element holds four
' sections in fixed order: PersonName, Address with Home, Office and Others items, Phone with five
' items, and Extension with a long run of named ExtensionItems. Most values are column text copied
' as is, some are trimmed, and some are fixed literals or flags chosen by a simple string test.
' The writer is the only shared state. The caller must open the document and any root element
' first, and write the closing tags and flush afterwards.
Imports System.Xml
''' <summary>
''' Stateless holder for the shared serializer below; nothing is kept between calls.
''' </summary>
Public Class AccountingManager
    ''' <summary>
    ''' Reads only dView(0), so extra rows are ignored, and an empty view or a missing column throws
    ''' partway through. That leaves the writer inside whatever elements were already open. Every
    ''' value goes through ToString, so a DBNull column becomes empty text rather than an error.
    ''' </summary>
    Public Shared Function InitWriteContactXml_No_Value_Unique_Number(ByVal xmlWriter As System.Xml.XmlTextWriter, _
            ByVal dView As DataView) As Object
        ' Opened here and closed by the last WriteEndElement at the end of the method; every
        ' WriteStartElement below is paired in strict nesting order, so adding or removing an
        ' element means keeping that pairing balanced.
        xmlWriter.WriteStartElement("ContactXMLItem")
        xmlWriter.WriteStartElement("PersonName")
        xmlWriter.WriteStartElement("PersonNameItem")
        ' Each language attribute is started, given the text ja-JP, and ended before any child
        ' element is written, because attributes must be complete before the writer moves on to
        ' element content.
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()

        xmlWriter.WriteStartElement("FullName")
        xmlWriter.WriteStartAttribute("pronunciation", "")
        ' The reading attribute joins the two kana columns with an ordinary half-width space, so
        ' FamilyNameKana "X" and NameKana "Y" give "X Y".
        xmlWriter.WriteString(CType(dView(0).Item("FamilyNameKana").ToString, String) + " " + CType(dView(0).Item("NameKana").ToString, String))
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(CType(dView(0).Item("FamilyName").ToString, String) + "　" + CType(dView(0).Item("Name").ToString, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("FirstName")
        ' Start followed at once by end writes the pronunciation attribute with an empty value;
        ' FirstName and LastName carry no reading, unlike FullName.
        xmlWriter.WriteStartAttribute("pronunciation", "")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(CType(dView(0).Item("Name").ToString, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("LastName")
        xmlWriter.WriteStartAttribute("pronunciation", "")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(CType(dView(0).Item("FamilyName").ToString, String))
        xmlWriter.WriteEndElement()


        ' The first end closes PersonNameItem and the second closes PersonName, returning to the
        ' ContactXMLItem level before Address starts.
        xmlWriter.WriteEndElement()
        xmlWriter.WriteEndElement()

        ' Address always gets three AddressItems in the order Home, Office, Others, each with a
        ' ZIP7 code, Town and Building lines, and a FullAddress.
        xmlWriter.WriteStartElement("Address")

        xmlWriter.WriteStartElement("AddressItem")
        xmlWriter.WriteStartAttribute("locationType", "")
        xmlWriter.WriteString("Home")
        xmlWriter.WriteEndAttribute()

        xmlWriter.WriteStartElement("AddressCode")
        xmlWriter.WriteStartAttribute("codeDomain", "")
        xmlWriter.WriteString("ZIP7")
        xmlWriter.WriteEndAttribute()
        ' Home values come straight from the columns without trimming, so any padding stored in
        ' PostalCode, Address1 or Address2 reaches the output.
        xmlWriter.WriteString(CType(dView(0).Item("PostalCode").ToString, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("AddressLine")
        xmlWriter.WriteStartAttribute("addressLineType", "")
        ' No WriteEndAttribute follows this value; the next WriteStartAttribute closes the open
        ' addressLineType attribute first, so the element still ends up with both attributes.
        xmlWriter.WriteString("Town")
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(CType(dView(0).Item("Address1").ToString, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("AddressLine")
        xmlWriter.WriteStartAttribute("addressLineType", "")
        xmlWriter.WriteString("Building")
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(CType(dView(0).Item("Address2").ToString, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("FullAddress")
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' FullAddress is the two lines joined with no separator, so Address1 "A-town" and Address2
        ' "Bldg 3" become "A-townBldg 3".
        xmlWriter.WriteString(CType(dView(0).Item("Address1").ToString, String) + CType(dView(0).Item("Address2").ToString, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteEndElement()

        ' The Office item mirrors Home but reads the Company columns and applies Trim to each one,
        ' so surrounding spaces in those columns are dropped.
        xmlWriter.WriteStartElement("AddressItem")
        xmlWriter.WriteStartAttribute("locationType", "")
        xmlWriter.WriteString("Office")
        xmlWriter.WriteEndAttribute()

        xmlWriter.WriteStartElement("AddressCode")
        xmlWriter.WriteStartAttribute("codeDomain", "")
        xmlWriter.WriteString("ZIP7")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(Trim(CType(dView(0).Item("CompanyPostalCode").ToString, String)))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("AddressLine")
        xmlWriter.WriteStartAttribute("addressLineType", "")
        xmlWriter.WriteString("Town")
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(Trim(CType(dView(0).Item("CompanyAddress1").ToString, String)))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("AddressLine")
        xmlWriter.WriteStartAttribute("addressLineType", "")
        xmlWriter.WriteString("Building")
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(Trim(CType(dView(0).Item("CompanyAddress2").ToString, String)))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("FullAddress")
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' Each part is trimmed before joining, so padding at the end of CompanyAddress1 cannot
        ' leave a gap between the two parts.
        xmlWriter.WriteString(Trim(CType(dView(0).Item("CompanyAddress1").ToString, String)) + Trim(CType(dView(0).Item("CompanyAddress2").ToString, String)))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteEndElement()

        ' The Others item duplicates either the Office or the Home address depending on AtenaKB,
        ' so its content is never independent data.
        xmlWriter.WriteStartElement("AddressItem")
        xmlWriter.WriteStartAttribute("locationType", "")
        xmlWriter.WriteString("Others")
        xmlWriter.WriteEndAttribute()

        xmlWriter.WriteStartElement("AddressCode")
        xmlWriter.WriteStartAttribute("codeDomain", "")
        xmlWriter.WriteString("ZIP7")
        xmlWriter.WriteEndAttribute()
        ' Only the exact text "1" selects the company values, which are trimmed as in Office. Any
        ' other value, including "0", an empty string or a DBNull, which reads as empty, falls
        ' back to the untrimmed home values.
        If CType(dView(0).Item("AtenaKB").ToString, String) = "1" Then
            xmlWriter.WriteString(Trim(CType(dView(0).Item("CompanyPostalCode").ToString, String)))
        Else
            xmlWriter.WriteString(CType(dView(0).Item("PostalCode").ToString, String))
        End If

        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("AddressLine")
        xmlWriter.WriteStartAttribute("addressLineType", "")
        xmlWriter.WriteString("Town")
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' The same AtenaKB test is repeated for each of the four Others children; changing the
        ' rule in one place and not the others would mix a company postal code with a home street,
        ' or the reverse.
        If CType(dView(0).Item("AtenaKB").ToString, String) = "1" Then
            xmlWriter.WriteString(Trim(CType(dView(0).Item("CompanyAddress1").ToString, String)))
        Else
            xmlWriter.WriteString(CType(dView(0).Item("Address1").ToString, String))
        End If

        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("AddressLine")
        xmlWriter.WriteStartAttribute("addressLineType", "")
        xmlWriter.WriteString("Building")
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        If CType(dView(0).Item("AtenaKB").ToString, String) = "1" Then
            xmlWriter.WriteString(Trim(CType(dView(0).Item("CompanyAddress2").ToString, String)))
        Else
            xmlWriter.WriteString(CType(dView(0).Item("Address2").ToString, String))
        End If

        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("FullAddress")
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' With AtenaKB "1", FullAddress here equals the Office FullAddress; otherwise it equals
        ' the Home one.
        If CType(dView(0).Item("AtenaKB").ToString, String) = "1" Then
            xmlWriter.WriteString(Trim(CType(dView(0).Item("CompanyAddress1").ToString, String)) + Trim(CType(dView(0).Item("CompanyAddress2").ToString, String)))
        Else
            xmlWriter.WriteString(CType(dView(0).Item("Address1").ToString, String) + CType(dView(0).Item("Address2").ToString, String))
        End If

        xmlWriter.WriteEndElement()

        ' The first end closes the Others AddressItem and the second closes Address.
        xmlWriter.WriteEndElement()
        xmlWriter.WriteEndElement()

        ' Phone holds five items in fixed order: private phone, fax and cellular, then official
        ' phone and fax. Each is tagged by the phoneDevice and usage attribute pair.
        xmlWriter.WriteStartElement("Phone")
        xmlWriter.WriteStartElement("PhoneItem")
        xmlWriter.WriteStartAttribute("phoneDevice", "")
        xmlWriter.WriteString("Phone")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("usage", "")
        xmlWriter.WriteString("Private")
        xmlWriter.WriteEndAttribute()
        ' Private numbers are copied untrimmed from Telephone, Fax and PTelephone.
        xmlWriter.WriteString(CType(dView(0).Item("Telephone").ToString, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("PhoneItem")
        xmlWriter.WriteStartAttribute("phoneDevice", "")
        xmlWriter.WriteString("Fax")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("usage", "")
        xmlWriter.WriteString("Private")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(CType(dView(0).Item("Fax").ToString, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("PhoneItem")
        xmlWriter.WriteStartAttribute("phoneDevice", "")
        xmlWriter.WriteString("Cellular")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("usage", "")
        xmlWriter.WriteString("Private")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(CType(dView(0).Item("PTelephone").ToString, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("PhoneItem")
        xmlWriter.WriteStartAttribute("phoneDevice", "")
        xmlWriter.WriteString("Phone")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("usage", "")
        xmlWriter.WriteString("Official")
        xmlWriter.WriteEndAttribute()
        ' Official numbers are trimmed, matching how the other Company columns are handled above.
        xmlWriter.WriteString(Trim(CType(dView(0).Item("CompanyTelephone").ToString, String)))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("PhoneItem")
        xmlWriter.WriteStartAttribute("phoneDevice", "")
        xmlWriter.WriteString("Fax")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("usage", "")
        xmlWriter.WriteString("Official")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(Trim(CType(dView(0).Item("CompanyFax").ToString, String)))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteEndElement()

        ' Each ExtensionItem carries extensionType, name and a ja-JP language attribute. The first
        ' four are Common and everything after them is Extended, with names of the form
        ' X-something.
        xmlWriter.WriteStartElement("Extension")

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Common")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("Suffix")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' The Suffix value is the fixed literal 様 regardless of the row.
        xmlWriter.WriteString("様")
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Common")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("Gender")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' Only the exact text 女 gives Female; every other value, including an empty or DBNull Sex
        ' column, is written as Male.
        If CType(dView(0).Item("Sex").ToString, String) = "女" Then
            xmlWriter.WriteString("Female")
        Else
            xmlWriter.WriteString("Male")
        End If

        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Common")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("Birthday")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' Birthday is the column's ToString result, so if the column holds a date type, its text
        ' form follows the current culture and includes whatever time part ToString produces.
        xmlWriter.WriteString(CType(dView(0).Item("Birthday").ToString, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Common")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("Memo")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' Uses String.Trim on the column text, the same form used for Bikou2 and Bikou3 further
        ' down, rather than the Trim function applied to the Company and Renmei columns.
        xmlWriter.WriteString(CType(dView(0).Item("Bikou1").ToString.Trim, String))
        xmlWriter.WriteEndElement()

        ' X-PrintAddress is written only when AtenaKB is "1", with value "1"; for any other value
        ' the item is left out entirely, because Case Else writes nothing.
        Select Case CType(dView(0).Item("AtenaKB").ToString, String)
            Case "1"
                xmlWriter.WriteStartElement("ExtensionItem")
                xmlWriter.WriteStartAttribute("extensionType", "")
                xmlWriter.WriteString("Extended")
                xmlWriter.WriteEndAttribute()
                xmlWriter.WriteStartAttribute("name", "")
                xmlWriter.WriteString("X-PrintAddress")
                xmlWriter.WriteEndAttribute()
                xmlWriter.WriteStartAttribute("xml:lang", "")
                xmlWriter.WriteString("ja-JP")
                xmlWriter.WriteEndAttribute()
                xmlWriter.WriteString("1")
                xmlWriter.WriteEndElement()
            Case Else
        End Select

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-IsPrefPrint")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' X-IsPrefPrint carries the joined kanji name with a full-width space, the same text as
        ' FullName, rather than a 0 or 1 flag.
        xmlWriter.WriteString(CType(dView(0).Item("FamilyName").ToString, String) + "　" + CType(dView(0).Item("Name").ToString, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-IsFullNamePrint")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' X-IsFullNamePrint is always "1", while the numbered variants below depend on the row or
        ' are fixed at "0".
        xmlWriter.WriteString("1")
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-IsFullNamePrint1")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' The comparison is against "True", the text Boolean.ToString gives for a true value. A
        ' False column, a DBNull, or any other spelling such as "true" yields "0". The same rule
        ' applies to RenmeiKB2 and RenmeiKB3.
        If CType(dView(0).Item("RenmeiKB1").ToString, String) = "True" Then
            xmlWriter.WriteString("1")
        Else
            xmlWriter.WriteString("0")
        End If

        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-IsFullNamePrint2")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        If CType(dView(0).Item("RenmeiKB2").ToString, String) = "True" Then
            xmlWriter.WriteString("1")
        Else
            xmlWriter.WriteString("0")
        End If

        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-IsFullNamePrint3")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        If CType(dView(0).Item("RenmeiKB3").ToString, String) = "True" Then
            xmlWriter.WriteString("1")
        Else
            xmlWriter.WriteString("0")
        End If
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-IsFullNamePrint4")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' Flags 4 and 5 are always "0", whatever SectionName or Yagou hold, even though those
        ' columns are written as X-FullName4 and X-FullName5.
        xmlWriter.WriteString("0")
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-IsFullNamePrint5")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString("0")
        xmlWriter.WriteEndElement()


        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-IsAddrPrint")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' X-IsAddrPrint, X-HomeZipFixed and X-WorkZipFixed are constant "1" for every row.
        xmlWriter.WriteString("1")
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-HomeZipFixed")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString("1")
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-WorkZipFixed")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString("1")
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-FullName1")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' X-FullName1 to X-FullName3 take the trimmed Renmei1 to Renmei3 columns; each is followed
        ' by a matching X-Suffix item fixed to 様, so the numbered items come in name and suffix
        ' pairs.
        xmlWriter.WriteString(Trim(CType(dView(0).Item("Renmei1").ToString, String)))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-Suffix1")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString("様")
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-FullName2")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(Trim(CType(dView(0).Item("Renmei2").ToString, String)))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-Suffix2")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString("様")
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-FullName3")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(Trim(CType(dView(0).Item("Renmei3").ToString, String)))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-Suffix3")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString("様")
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-FullName4")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' Slot 4 takes the trimmed SectionName, and its paired X-Suffix4 is the fixed text 【なし】
        ' instead of 様.
        xmlWriter.WriteString(Trim(CType(dView(0).Item("SectionName").ToString, String)))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-Suffix4")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString("【なし】")
        xmlWriter.WriteEndElement()


        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-FullName5")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' Slot 5 takes the trimmed Yagou column, paired with X-Suffix5 fixed to 【なし】 in the same
        ' way as slot 4.
        xmlWriter.WriteString(Trim(CType(dView(0).Item("Yagou").ToString, String)))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-Suffix5")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString("【なし】")
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-Note2")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' X-Note2 and X-Note3 are trimmed with String.Trim, while X-Note4 and X-Note5 below copy
        ' HouseNo and Jyunban1 untrimmed.
        xmlWriter.WriteString(CType(dView(0).Item("Bikou2").ToString.Trim, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-Note3")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(CType(dView(0).Item("Bikou3").ToString.Trim, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-Note4")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteString(CType(dView(0).Item("HouseNo").ToString, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("ExtensionItem")
        xmlWriter.WriteStartAttribute("extensionType", "")
        xmlWriter.WriteString("Extended")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("name", "")
        xmlWriter.WriteString("X-Note5")
        xmlWriter.WriteEndAttribute()
        xmlWriter.WriteStartAttribute("xml:lang", "")
        xmlWriter.WriteString("ja-JP")
        xmlWriter.WriteEndAttribute()
        ' Jyunban1 is written through ToString, so a numeric column appears as its plain digits,
        ' and a DBNull appears as empty text.
        xmlWriter.WriteString(CType(dView(0).Item("Jyunban1").ToString, String))
        xmlWriter.WriteEndElement()

        ' Closes Extension, the last of the four sections.
        xmlWriter.WriteEndElement()

        ' Closes ContactXMLItem and balances the start element written first; the writer is left
        ' right after this element, with any outer elements still open for the caller to close.
        xmlWriter.WriteEndElement()
        ' This setting affects only what the writer produces after this point; the element written
        ' above keeps whatever formatting was in force while it was being written.
        xmlWriter.Formatting = Formatting.Indented
    End Function
End Class
