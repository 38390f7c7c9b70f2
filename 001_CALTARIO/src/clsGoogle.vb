'   SARAメニュー
' 履歴:09年09月2日  新規作成
Imports System.Data.OleDb
Imports System.IO
''' <summary>
''' Holds only shared functions, so callers use it without an instance. Each function appends
''' Product entries, pairing a column Id with a header text, to the ArrayList it is given and hands
''' that list back.
''' </summary>
Public Class clsGoogle


    'csv等の作成で、ヘッダーを作成する時に講師同行で初期設定しやすいようにする
    Public Shared Function swHearder_Contacts(ByVal clsOutputHeader As System.Collections.ArrayList)
        clsOutputHeader.Add(New Product(1, "Name"))
        clsOutputHeader.Add(New Product(2, "Given Name"))
        clsOutputHeader.Add(New Product(3, "Additional Name"))
        clsOutputHeader.Add(New Product(4, "Family Name"))
        clsOutputHeader.Add(New Product(5, "Yomi Name"))
        clsOutputHeader.Add(New Product(6, "Given Name Yomi"))
        clsOutputHeader.Add(New Product(7, "Additional Name Yomi"))
        clsOutputHeader.Add(New Product(8, "Family Name Yomi"))
        clsOutputHeader.Add(New Product(9, "Name Prefix"))
        clsOutputHeader.Add(New Product(10, "Name Suffix"))
        clsOutputHeader.Add(New Product(11, "Initials"))
        clsOutputHeader.Add(New Product(12, "Nickname"))
        clsOutputHeader.Add(New Product(13, "Short Name"))
        clsOutputHeader.Add(New Product(14, "Maiden Name"))
        clsOutputHeader.Add(New Product(15, "Birthday"))
        clsOutputHeader.Add(New Product(16, "Gender"))
        clsOutputHeader.Add(New Product(17, "Location"))
        clsOutputHeader.Add(New Product(18, "Billing Information"))
        clsOutputHeader.Add(New Product(19, "Directory Server"))
        clsOutputHeader.Add(New Product(20, "Mileage"))
        clsOutputHeader.Add(New Product(21, "Occupation"))
        clsOutputHeader.Add(New Product(22, "Hobby"))
        clsOutputHeader.Add(New Product(23, "Sensitivity"))
        clsOutputHeader.Add(New Product(24, "Priority"))
        clsOutputHeader.Add(New Product(25, "Subject"))
        clsOutputHeader.Add(New Product(26, "Notes"))
        clsOutputHeader.Add(New Product(27, "Group Membership"))
        ' E-mail, phone, website and custom fields come as Type/Value pairs on consecutive Ids.
        clsOutputHeader.Add(New Product(28, "E-mail 1 - Type"))
        clsOutputHeader.Add(New Product(29, "E-mail 1 - Value"))
        clsOutputHeader.Add(New Product(30, "Phone 1 - Type"))
        clsOutputHeader.Add(New Product(31, "Phone 1 - Value"))
        clsOutputHeader.Add(New Product(32, "Phone 2 - Type"))
        clsOutputHeader.Add(New Product(33, "Phone 2 - Value"))
        clsOutputHeader.Add(New Product(34, "Phone 3 - Type"))
        clsOutputHeader.Add(New Product(35, "Phone 3 - Value"))
        clsOutputHeader.Add(New Product(36, "Phone 4 - Type"))
        clsOutputHeader.Add(New Product(37, "Phone 4 - Value"))
        clsOutputHeader.Add(New Product(38, "Phone 5 - Type"))
        clsOutputHeader.Add(New Product(39, "Phone 5 - Value"))
        ' Each address takes nine columns, a Type followed by eight parts, so Address 1 spans Ids
        ' 40 to 48 and Address 2 spans Ids 49 to 57.
        clsOutputHeader.Add(New Product(40, "Address 1 - Type"))
        clsOutputHeader.Add(New Product(41, "Address 1 - Formatted"))
        clsOutputHeader.Add(New Product(42, "Address 1 - Street"))
        clsOutputHeader.Add(New Product(43, "Address 1 - City"))
        clsOutputHeader.Add(New Product(44, "Address 1 - PO Box"))
        clsOutputHeader.Add(New Product(45, "Address 1 - Region"))
        clsOutputHeader.Add(New Product(46, "Address 1 - Country"))
        clsOutputHeader.Add(New Product(47, "Address 1 - Postal Code"))
        clsOutputHeader.Add(New Product(48, "Address 1 - Extended Address"))
        clsOutputHeader.Add(New Product(49, "Address 2 - Type"))
        clsOutputHeader.Add(New Product(50, "Address 2 - Formatted"))
        clsOutputHeader.Add(New Product(51, "Address 2 - Street"))
        clsOutputHeader.Add(New Product(52, "Address 2 - City"))
        clsOutputHeader.Add(New Product(53, "Address 2 - PO Box"))
        clsOutputHeader.Add(New Product(54, "Address 2 - Region"))
        clsOutputHeader.Add(New Product(55, "Address 2 - Country"))
        clsOutputHeader.Add(New Product(56, "Address 2 - Postal Code"))
        clsOutputHeader.Add(New Product(57, "Address 2 - Extended Address"))
        clsOutputHeader.Add(New Product(58, "Website 1 - Type"))
        clsOutputHeader.Add(New Product(59, "Website 1 - Value"))
        ' Seven Type and Value pairs fill Ids 60 to 73, so the last Id equals the number of
        ' entries this function adds.
        clsOutputHeader.Add(New Product(60, "Custom Field 1 - Type"))
        clsOutputHeader.Add(New Product(61, "Custom Field 1 - Value"))
        clsOutputHeader.Add(New Product(62, "Custom Field 2 - Type"))
        clsOutputHeader.Add(New Product(63, "Custom Field 2 - Value"))
        clsOutputHeader.Add(New Product(64, "Custom Field 3 - Type"))
        clsOutputHeader.Add(New Product(65, "Custom Field 3 - Value"))
        clsOutputHeader.Add(New Product(66, "Custom Field 4 - Type"))
        clsOutputHeader.Add(New Product(67, "Custom Field 4 - Value"))
        clsOutputHeader.Add(New Product(68, "Custom Field 5 - Type"))
        clsOutputHeader.Add(New Product(69, "Custom Field 5 - Value"))
        clsOutputHeader.Add(New Product(70, "Custom Field 6 - Type"))
        clsOutputHeader.Add(New Product(71, "Custom Field 6 - Value"))
        clsOutputHeader.Add(New Product(72, "Custom Field 7 - Type"))
        clsOutputHeader.Add(New Product(73, "Custom Field 7 - Value"))
        ' Returns the very list that was passed in, so the caller's variable already shows the
        ' additions.
        Return clsOutputHeader
    End Function

    ''' <summary>
    ''' Follows the same contract for the seven calendar columns, Ids 1 to 7, appended to the list
    ''' passed in.
    ''' </summary>
    Public Shared Function swHearder_Calender(ByVal clsOutputHeader As System.Collections.ArrayList)
        ' The seven columns are added from Subject to Location in this order, after anything the
        ' list already holds.
        clsOutputHeader.Add(New Product(1, "Subject"))
        clsOutputHeader.Add(New Product(2, "Start Date"))
        clsOutputHeader.Add(New Product(3, "Start Time"))
        clsOutputHeader.Add(New Product(4, "End Date"))
        clsOutputHeader.Add(New Product(5, "End Time"))
        clsOutputHeader.Add(New Product(6, "Description"))
        clsOutputHeader.Add(New Product(7, "Location"))
        ' Ids restart at 1 here, so if these entries share a list with contact entries, Equals
        ' treats Subject and Name, both Id 1, as equal.
        Return clsOutputHeader
    End Function
End Class
''' <summary>
''' Ordering and equality both use Id only; Name plays no part.
''' </summary>
Public Class Product
    Implements System.IComparable
    ''' <summary>
    ''' Set only by the constructors and exposed through read-only properties, so an instance never
    ''' changes after construction.
    ''' </summary>
    Private _name As String
    Private _id As Integer

    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property
    Public ReadOnly Property Id() As Integer
        Get
            Return _id
        End Get
    End Property
    ''' <summary>
    ''' Takes the Id first and the header text second, the order every call in clsGoogle uses.
    ''' </summary>
    Public Sub New(ByVal productId As Integer, ByVal productName As String)
        _name = productName
        _id = productId
    End Sub

    ''' <summary>
    ''' Nothing sorts first, because any instance compares greater than it. Only the exact same
    ''' runtime type is accepted; a derived type throws too.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        If obj Is Nothing Then Return 1

        ' The GetType test is an exact type match, so the CType cast below cannot fail once this
        ' check passes.
        If Not Me.GetType Is obj.GetType Then
            Throw New ArgumentException("別の型とは比較できません。", "obj")
        End If
        ' Compares Ids as integers, so Id 3 sorts before Id 12, and sorting a header list with
        ' this method restores column order whatever the names are.
        Return Me.Id.CompareTo(CType(obj, Product).Id)
    End Function

    ''' <summary>
    ''' Builds an Id-only key with Name left Nothing. For example, list.IndexOf(New Product(5))
    ''' finds "Yomi Name", because Equals ignores the name.
    ''' </summary>
    Public Sub New(ByVal prmCode As Integer)
        ' Name stays Nothing for instances built this way.
        _id = prmCode
    End Sub
    'http://msdn.microsoft.com/ja-jp/library/ms173147%28v=VS.80%29.aspx
    Public Overloads Overrides Function Equals(ByVal prmObject As Object) As Boolean
        ' Unlike CompareTo, a Nothing argument or a different runtime type yields False instead of
        ' an exception.
        Dim rtt As Boolean = False
        If IsNothing(prmObject) Then Return False
        If Not Me.GetType Is prmObject.GetType Then Return False
        ' For example, New Product(1, "Name") equals New Product(1, "Subject"), since only the Ids
        ' are compared.
        If _id = CType(prmObject, Product).Id Then
            rtt = True
        End If
        Return rtt
    End Function 'Equals
End Class
