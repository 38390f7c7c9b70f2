' Part of the System.Data.OleDb stand-in (see OleDb.vb): turns the Jet SQL that the program writes and
' builds at run time into SQLite SQL, gives SQLite Jet's functions and LIKE, and types the rows read
' back after the declared column types (Yes/No as Boolean, Date/Time as DateTime, Long as Integer).
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Public Const AttachName As String = "jetin"

        Private Shared ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "AS", "ON", "IN", "IS", "LIKE", "BETWEEN", "BY", "ORDER",
            "GROUP", "HAVING", "SET", "VALUES", "INTO", "JOIN", "LEFT", "RIGHT", "INNER", "OUTER", "UNION", "DISTINCT",
            "DESC", "ASC", "MOD", "UPDATE", "DELETE", "INSERT", "CASE", "WHEN", "THEN", "ELSE", "END"}

        Private Class Tok
            Public Kind As Char   ' s string, w word, n number, o operator, p parameter, e rewritten expression
            Public Text As String
            Public Name As String
            Public Sub New(ByVal kind As Char, ByVal text As String, Optional ByVal name As String = Nothing)
                Me.Kind = kind
                Me.Text = text
                Me.Name = If(name, text)
            End Sub
            Public Function [Is](ByVal s As String) As Boolean
                Return Kind <> "s"c AndAlso String.Equals(Text, s, StringComparison.OrdinalIgnoreCase)
            End Function
        End Class

        Public Shared Sub RegisterFunctions()
            SqliteFunction.RegisterFunction(GetType(LenFunction))
            SqliteFunction.RegisterFunction(GetType(LikeFunction))
            SqliteFunction.RegisterFunction(GetType(LikeEscapeFunction))
            SqliteFunction.RegisterFunction(GetType(PlusFunction))
            SqliteFunction.RegisterFunction(GetType(ConcatFunction))
        End Sub

        Public Shared Function DateText(ByVal d As DateTime) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A date as the code writes it (CDate's text in any culture, Jet's m/d/yyyy or yyyy/m/d).</summary>
        Public Shared Function ParseDate(ByVal s As String) As DateTime
            Dim d As DateTime
            For Each c As CultureInfo In {CultureInfo.InvariantCulture, CultureInfo.CurrentCulture, New CultureInfo("ja-JP")}
                If DateTime.TryParse(s.Trim(), c, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
            Next
            Throw New FormatException("Syntax error in date: " & s)
        End Function

        ' ---------------------------------------------------------------- SQL text

        ''' <summary>Jet SQL to SQLite SQL. <paramref name="attach"/> gets the file of INSERT INTO t IN 'file' or FROM t IN 'file'.</summary>
        Public Shared Function Translate(ByVal sql As String, ByRef attach As String) As String
            Dim t As List(Of Tok) = Tokenize(sql)
            Dim n As Integer = 0
            For i As Integer = 0 To t.Count - 1
                If t(i).Kind = "p"c Then
                    t(i) = New Tok("p"c, "@p" & n) : n += 1
                ElseIf t(i).Kind = "w"c AndAlso (t(i).Is("True") OrElse t(i).Is("False")) AndAlso Not (i > 0 AndAlso t(i - 1).Is(".")) Then
                    t(i) = New Tok("n"c, If(t(i).Is("True"), "-1", "0"))
                End If
            Next
            If t.Count > 3 AndAlso t(0).Is("DELETE") Then
                ' DELETE T.* FROM T / DELETE * FROM T
                If t(1).Is("*") Then
                    t.RemoveAt(1)
                ElseIf t(1).Kind = "w"c AndAlso t(2).Is(".") AndAlso t(3).Is("*") Then
                    t.RemoveRange(1, 3)
                End If
            ElseIf t.Count > 1 AndAlso t(0).Is("UPDATE") Then
                ' UPDATE T SET T.col = … : SQLite takes the column unqualified
                Dim target As String = t(1).Name
                Dim k As Integer = 2
                While k + 2 < t.Count
                    If t(k).Kind = "w"c AndAlso String.Equals(t(k).Name, target, StringComparison.OrdinalIgnoreCase) AndAlso t(k + 1).Is(".") AndAlso t(k + 2).Kind = "w"c Then
                        t.RemoveRange(k, 2)
                    End If
                    k += 1
                End While
            ElseIf t.Count > 4 AndAlso t(0).Is("INSERT") AndAlso t(1).Is("INTO") Then
                ' INSERT INTO T (…) IN 'file' SELECT … : the file is attached for the statement
                Dim j As Integer = 3
                If t(j).Is("(") Then j = Match(t, j) + 1
                If j > 0 AndAlso j + 1 < t.Count AndAlso t(j).Is("IN") AndAlso t(j + 1).Kind = "s"c Then
                    attach = t(j + 1).Text.Substring(1, t(j + 1).Text.Length - 2).Replace("''", "'")
                    t.RemoveRange(j, 2)
                    t(2) = New Tok("w"c, AttachName & "." & t(2).Text, t(2).Name)
                End If
            End If
            ' … FROM T IN 'file' … (a table of another database file): the file is attached for the statement
            For k As Integer = t.Count - 2 To 2 Step -1
                If t(k).Is("IN") AndAlso t(k + 1).Kind = "s"c AndAlso t(k - 1).Kind = "w"c AndAlso t(k - 2).Is("FROM") Then
                    attach = t(k + 1).Text.Substring(1, t(k + 1).Text.Length - 2).Replace("''", "'")
                    t.RemoveRange(k, 2)
                    t(k - 1) = New Tok("w"c, AttachName & "." & t(k - 1).Text, t(k - 1).Name)
                End If
            Next
            ' Jet's + adds numbers and joins strings; & joins anything, Null as "".
            Fold(t, "+", "jetplus", True)
            Fold(t, "&", "jetcat", False)
            Return String.Join(" ", t.Select(Function(x) x.Text))
        End Function

        Private Shared Function IsWordChar(ByVal c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse (AscW(c) > 127 AndAlso Not Char.IsWhiteSpace(c))
        End Function

        Private Shared Function Quote(ByVal name As String) As String
            Return """" & name.Replace("""", """""") & """"
        End Function

        Private Shared Function Tokenize(ByVal s As String) As List(Of Tok)
            Dim t As New List(Of Tok)
            Dim i As Integer = 0
            While i < s.Length
                Dim c As Char = s(i)
                If Char.IsWhiteSpace(c) Then
                    i += 1
                ElseIf c = "'"c OrElse c = """"c Then
                    ' '…' stays; Jet's "…" is a string literal too
                    Dim b As New StringBuilder
                    Dim j As Integer = i + 1
                    While j < s.Length
                        If s(j) = c Then
                            If j + 1 < s.Length AndAlso s(j + 1) = c Then
                                b.Append(c) : j += 2 : Continue While
                            End If
                            Exit While
                        End If
                        b.Append(s(j)) : j += 1
                    End While
                    t.Add(New Tok("s"c, "'" & b.ToString().Replace("'", "''") & "'"))
                    i = j + 1
                ElseIf c = "#"c AndAlso s.IndexOf("#"c, i + 1) > 0 Then
                    ' #date# literal
                    Dim j As Integer = s.IndexOf("#"c, i + 1)
                    t.Add(New Tok("s"c, "'" & DateText(ParseDate(s.Substring(i + 1, j - i - 1))) & "'"))
                    i = j + 1
                ElseIf c = "["c AndAlso s.IndexOf("]"c, i) > 0 Then
                    ' [Table.Col] and [Name]
                    Dim j As Integer = s.IndexOf("]"c, i)
                    Dim parts() As String = s.Substring(i + 1, j - i - 1).Split("."c)
                    For p As Integer = 0 To parts.Length - 1
                        If p > 0 Then t.Add(New Tok("o"c, "."))
                        t.Add(New Tok("w"c, Quote(parts(p)), parts(p)))
                    Next
                    i = j + 1
                ElseIf IsWordChar(c) Then
                    Dim j As Integer = i
                    Dim number As Boolean = Char.IsDigit(c)
                    While j < s.Length AndAlso (IsWordChar(s(j)) OrElse (number AndAlso s(j) = "."c))
                        If Not Char.IsDigit(s(j)) AndAlso s(j) <> "."c Then number = False
                        j += 1
                    End While
                    Dim w As String = s.Substring(i, j - i)
                    If number Then
                        t.Add(New Tok("n"c, w))
                    ElseIf Char.IsDigit(c) Then
                        t.Add(New Tok("w"c, Quote(w), w))   ' alias such as 1月
                    Else
                        t.Add(New Tok("w"c, w))
                    End If
                    i = j
                ElseIf c = "?"c Then
                    t.Add(New Tok("p"c, "?"))
                    i += 1
                Else
                    Dim two As String = If(i + 1 < s.Length, s.Substring(i, 2), "")
                    If two = "<>" OrElse two = "<=" OrElse two = ">=" OrElse two = "||" OrElse two = "!=" Then
                        t.Add(New Tok("o"c, two)) : i += 2
                    Else
                        t.Add(New Tok("o"c, c.ToString())) : i += 1
                    End If
                End If
            End While
            Return t
        End Function

        Private Shared Function Match(ByVal t As List(Of Tok), ByVal open As Integer) As Integer
            Dim depth As Integer = 0
            For k As Integer = open To t.Count - 1
                If t(k).Is("(") Then depth += 1
                If t(k).Is(")") Then depth -= 1 : If depth = 0 Then Return k
            Next
            Return -1
        End Function

        Private Shared Function MatchBack(ByVal t As List(Of Tok), ByVal close As Integer) As Integer
            Dim depth As Integer = 0
            For k As Integer = close To 0 Step -1
                If t(k).Is(")") Then depth += 1
                If t(k).Is("(") Then depth -= 1 : If depth = 0 Then Return k
            Next
            Return -1
        End Function

        Private Shared Function IsFunctionName(ByVal x As Tok) As Boolean
            Return x.Kind = "w"c AndAlso (Not Keywords.Contains(x.Text) OrElse x.Is("LEFT") OrElse x.Is("RIGHT"))
        End Function

        ''' <summary>Last index of the operand that starts at i, or -1.</summary>
        Private Shared Function PrimaryEnd(ByVal t As List(Of Tok), ByVal i As Integer) As Integer
            If i >= t.Count Then Return -1
            Select Case t(i).Kind
                Case "s"c, "n"c, "p"c, "e"c
                    Return i
                Case "o"c
                    Return If(t(i).Is("("), Match(t, i), -1)
            End Select
            If Keywords.Contains(t(i).Text) Then Return -1
            Dim j As Integer = i
            While j + 2 < t.Count AndAlso t(j + 1).Is(".") AndAlso t(j + 2).Kind = "w"c
                j += 2
            End While
            If j = i AndAlso j + 1 < t.Count AndAlso t(j + 1).Is("(") Then Return Match(t, j + 1)
            Return j
        End Function

        ''' <summary>First index of the operand that ends at j, or -1.</summary>
        Private Shared Function PrimaryStart(ByVal t As List(Of Tok), ByVal j As Integer) As Integer
            If j < 0 Then Return -1
            Select Case t(j).Kind
                Case "s"c, "n"c, "p"c, "e"c
                    Return j
                Case "o"c
                    If Not t(j).Is(")") Then Return -1
                    Dim k As Integer = MatchBack(t, j)
                    If k > 0 AndAlso IsFunctionName(t(k - 1)) Then Return k - 1
                    Return k
            End Select
            If Keywords.Contains(t(j).Text) Then Return -1
            Dim s As Integer = j
            While s - 2 >= 0 AndAlso t(s - 1).Is(".") AndAlso t(s - 2).Kind = "w"c
                s -= 2
            End While
            Return s
        End Function

        Private Shared Function Tighter(ByVal x As Tok) As Boolean
            Return x.Is("*") OrElse x.Is("/") OrElse x.Is("^") OrElse x.Is("\") OrElse x.Is("MOD")
        End Function

        ''' <summary>Rewrites each "a op b" into fn(a, b), left to right.</summary>
        Private Shared Sub Fold(ByVal t As List(Of Tok), ByVal op As String, ByVal fn As String, ByVal additive As Boolean)
            Dim k As Integer = 1
            While k < t.Count - 1
                If t(k).Kind = "o"c AndAlso t(k).Text = op Then
                    Dim ls As Integer = PrimaryStart(t, k - 1)
                    Dim re As Integer = PrimaryEnd(t, k + 1)
                    Dim ok As Boolean = ls >= 0 AndAlso re > k
                    If ok AndAlso additive Then
                        ok = Not (ls > 0 AndAlso (Tighter(t(ls - 1)) OrElse t(ls - 1).Is("-"))) AndAlso
                             Not (re + 1 < t.Count AndAlso Tighter(t(re + 1)))
                    End If
                    If ok Then
                        Dim text As String = fn & "(" & String.Join(" ", t.Skip(ls).Take(k - ls).Select(Function(x) x.Text)) & ", " &
                                             String.Join(" ", t.Skip(k + 1).Take(re - k).Select(Function(x) x.Text)) & ")"
                        t.RemoveRange(ls, re - ls + 1)
                        t.Insert(ls, New Tok("e"c, text))
                        k = ls
                    End If
                End If
                k += 1
            End While
        End Sub

        ' ---------------------------------------------------------------- rows read back

        ''' <summary>The .NET type Jet gives a column of this declared type; Nothing for an expression.</summary>
        Private Shared Function ColumnType(ByVal decl As String) As Type
            Dim d As String = If(decl, "").ToUpperInvariant()
            If d = "" Then Return Nothing
            If d.StartsWith("YESNO") OrElse d.StartsWith("BIT") OrElse d.StartsWith("BOOL") Then Return GetType(Boolean)
            If d.Contains("DATE") OrElse d.Contains("TIME") Then Return GetType(DateTime)
            If d.StartsWith("SMALLINT") OrElse d.StartsWith("SHORT") Then Return GetType(Short)
            If d.StartsWith("BYTE") OrElse d.StartsWith("TINYINT") Then Return GetType(Byte)
            If d.Contains("INT") OrElse d.StartsWith("LONG") AndAlso Not d.StartsWith("LONGTEXT") OrElse d.StartsWith("COUNTER") Then Return GetType(Integer)
            If d.StartsWith("DOUBLE") OrElse d.StartsWith("FLOAT") OrElse d.StartsWith("REAL") Then Return GetType(Double)
            If d.StartsWith("SINGLE") Then Return GetType(Single)
            If d.StartsWith("CURRENCY") OrElse d.StartsWith("MONEY") OrElse d.StartsWith("DECIMAL") OrElse d.StartsWith("NUMERIC") Then Return GetType(Decimal)
            Return GetType(String)
        End Function

        Private Shared Function ToType(ByVal v As Object, ByVal type As Type) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If v.GetType() Is type Then Return v
            Try
                If type Is GetType(Boolean) Then
                    If TypeOf v Is String Then
                        Dim b As Boolean
                        If Boolean.TryParse(CStr(v), b) Then Return b
                    End If
                    Return Convert.ToDouble(v, CultureInfo.InvariantCulture) <> 0
                End If
                If type Is GetType(DateTime) Then
                    If TypeOf v Is String Then Return ParseDate(CStr(v))
                    Return DateTime.FromOADate(Convert.ToDouble(v, CultureInfo.InvariantCulture))
                End If
                If TypeOf v Is String AndAlso type IsNot GetType(String) AndAlso CStr(v).Trim() = "" Then Return DBNull.Value
                Return Convert.ChangeType(v, type, CultureInfo.InvariantCulture)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Return DBNull.Value
            End Try
        End Function

        ''' <summary>Reads all rows into a table typed as Jet would type it.</summary>
        Public Shared Function ReadTable(ByVal r As SqliteDataReader) As DataTable
            Dim count As Integer = r.FieldCount
            Dim names(count - 1) As String
            Dim types(count - 1) As Type
            For i As Integer = 0 To count - 1
                names(i) = r.GetName(i)
                types(i) = ColumnType(r.GetDataTypeName(i))
            Next
            ' Jet names a column that two tables share "Table.Column".
            If names.Distinct(StringComparer.OrdinalIgnoreCase).Count() < count Then
                Dim schema As DataTable = r.GetSchemaTable()
                Dim given() As String = CType(names.Clone(), String())
                For i As Integer = 0 To count - 1
                    Dim name As String = given(i)
                    If given.Count(Function(x) String.Equals(x, name, StringComparison.OrdinalIgnoreCase)) > 1 Then
                        Dim table As String = schema.Rows(i)("BaseTableName").ToString()
                        If table <> "" Then names(i) = table & "." & name
                    End If
                Next
            End If
            Dim rows As New List(Of Object())
            While r.Read()
                Dim values(count - 1) As Object
                For i As Integer = 0 To count - 1
                    Try
                        values(i) = r.GetValue(i)
                    Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException
                        values(i) = r.GetString(i)
                    End Try
                Next
                rows.Add(values)
            End While
            Dim result As New DataTable
            For i As Integer = 0 To count - 1
                ' The type of an expression column comes from the values read. It is Object when
                ' no row comes back, when every row is Null, or when the values mix types other
                ' than Long with Double. OleDb instead gives such a column the type the provider
                ' reports for the expression, whatever the rows hold.
                If types(i) Is Nothing Then
                    ' An expression: the type of its values (whole numbers as Long when they fit).
                    Dim found = rows.Select(Function(v) v(i)).Where(Function(v) Not TypeOf v Is DBNull).Select(Function(v) v.GetType()).Distinct().ToList()
                    If found.Count = 1 Then types(i) = found(0)
                    If found.Count = 2 AndAlso found.Contains(GetType(Long)) AndAlso found.Contains(GetType(Double)) Then types(i) = GetType(Double)
                    If types(i) Is GetType(Long) AndAlso rows.All(Function(v) TypeOf v(i) Is DBNull OrElse (CLng(v(i)) >= Integer.MinValue AndAlso CLng(v(i)) <= Integer.MaxValue)) Then types(i) = GetType(Integer)
                    If types(i) Is Nothing Then types(i) = GetType(Object)
                End If
                Dim name As String = names(i)
                Dim n As Integer = 1
                While result.Columns.Contains(name)
                    name = names(i) & n : n += 1
                End While
                result.Columns.Add(name, types(i))
            Next
            For Each values As Object() In rows
                For i As Integer = 0 To count - 1
                    If types(i) IsNot GetType(Object) Then values(i) = ToType(values(i), types(i))
                Next
                result.Rows.Add(values)
            Next
            Return result
        End Function

        ' ---------------------------------------------------------------- functions

        <SqliteFunction(Name:="len", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class LenFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                If TypeOf args(0) Is DBNull Then Return DBNull.Value
                Return Convert.ToString(args(0), CultureInfo.InvariantCulture).Length
            End Function
        End Class

        ''' <summary>Jet's LIKE: * or % any run, ? or _ one character, # one digit, [list] and [!list]; case ignored.</summary>
        Private Shared Function JetLike(ByVal pattern As Object, ByVal value As Object, ByVal escape As Char?) As Object
            If TypeOf pattern Is DBNull OrElse TypeOf value Is DBNull Then Return DBNull.Value
            Dim p As String = Convert.ToString(pattern, CultureInfo.InvariantCulture)
            Dim b As New StringBuilder("^")
            Dim i As Integer = 0
            While i < p.Length
                Dim c As Char = p(i)
                If escape.HasValue AndAlso c = escape.Value AndAlso i + 1 < p.Length Then
                    b.Append(Regex.Escape(p(i + 1).ToString())) : i += 2 : Continue While
                End If
                Select Case c
                    ' Here both * and % match any run, and both ? and _ match one character. Jet
                    ' behind the OleDb provider reads LIKE in its ANSI-92 mode, where only % and _
                    ' are wildcards and * and ? stand for themselves.
                    Case "*"c, "%"c : b.Append(".*")
                    Case "?"c, "_"c : b.Append(".")
                    Case "#"c : b.Append("[0-9]")
                    Case "["c
                        Dim j As Integer = p.IndexOf("]"c, i + 1)
                        If j < 0 Then
                            b.Append("\[")
                        Else
                            Dim list As String = p.Substring(i + 1, j - i - 1)
                            Dim negate As Boolean = list.StartsWith("!")
                            If negate Then list = list.Substring(1)
                            b.Append(If(negate, "[^", "[")).Append(list.Replace("\", "\\").Replace("^", "\^").Replace("[", "\[")).Append("]")
                            i = j
                        End If
                    Case Else : b.Append(Regex.Escape(c.ToString()))
                End Select
                i += 1
            End While
            b.Append("$")
            Return If(Regex.IsMatch(Convert.ToString(value, CultureInfo.InvariantCulture), b.ToString(), RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant), 1, 0)
        End Function

        <SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Friend Class LikeFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                Return JetLike(args(0), args(1), Nothing)
            End Function
        End Class

        <SqliteFunction(Name:="like", Arguments:=3, FuncType:=FunctionType.Scalar)>
        Friend Class LikeEscapeFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                Return JetLike(args(0), args(1), Convert.ToString(args(2))(0))
            End Function
        End Class

        <SqliteFunction(Name:="jetplus", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Friend Class PlusFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                Dim a As Object = args(0), b As Object = args(1)
                If TypeOf a Is DBNull OrElse TypeOf b Is DBNull Then Return DBNull.Value
                If TypeOf a Is String AndAlso TypeOf b Is String Then Return CStr(a) & CStr(b)
                If TypeOf a Is Long AndAlso TypeOf b Is Long Then Return CLng(a) + CLng(b)
                Return Convert.ToDouble(a, CultureInfo.InvariantCulture) + Convert.ToDouble(b, CultureInfo.InvariantCulture)
            End Function
        End Class

        <SqliteFunction(Name:="jetcat", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Friend Class ConcatFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                If TypeOf args(0) Is DBNull AndAlso TypeOf args(1) Is DBNull Then Return DBNull.Value
                Return String.Concat(args.Select(Function(v) If(TypeOf v Is DBNull, "", Convert.ToString(v, CultureInfo.InvariantCulture))))
            End Function
        End Class

    End Class

End Namespace
