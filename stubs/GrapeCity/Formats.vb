' Stands in for the format, drop-down and date classes and the enums of GrapeCity InputMan
' (GrapeCity.Win.Input: NumberFormat, DateFormat, DateDisplayFormat, DropDown, DateTimeEx,
' ButtonPosition, Visibility, ValidateDate), written from the Designer files and the forms that use
' them. NumberFormat takes a .NET numeric pattern ("###,###,##0") and the text for an empty value;
' DateFormat / DateDisplayFormat take a date pattern that may name the Japanese era (ggg, g) and the
' year in it (e, ee). DropDown only holds its settings: no drop-down button is drawn.
Imports System.Globalization

Namespace GrapeCity.Win.Input

    Public Enum ButtonPosition
        Right
        TopRight
    End Enum

    Public Enum Visibility
        NotShown
        Automatic
    End Enum

    Public Enum ValidateDate
        NoRestriction
        Nearby
    End Enum

    Public Class DropDown
        Public Property Position As ButtonPosition
        Public Property Visible As Boolean
        Public Property ButtonVisibility As Visibility
        Public Property FlatStyle As FlatStyle

        Public Sub New(ByVal position As ButtonPosition, ByVal visible As Boolean, ByVal buttonVisibility As Visibility, ByVal flatStyle As FlatStyle)
            Me.Position = position
            Me.Visible = visible
            Me.ButtonVisibility = buttonVisibility
            Me.FlatStyle = flatStyle
        End Sub
    End Class

    ''' <summary>The look of the calculator or calendar a drop-down would open (settings only).</summary>
    Public Class DropDownSettings
        Public Property BackColor As Color = Color.Empty
        Public Property Size As Size
        Public Property HeaderFormat As String = ""
        Public Property UseHeaderFormat As Boolean
    End Class

    ''' <summary>Positive and negative prefix/suffix around the pattern; ZeroText and NullText, when
    ''' given, are shown for a zero and for an empty value.</summary>
    Public Class NumberFormat
        Public Property Pattern As String
        Public Property PositivePrefix As String
        Public Property PositiveSuffix As String
        Public Property NegativePrefix As String
        Public Property NegativeSuffix As String
        Public Property ZeroText As String
        Public Property NullText As String

        Public Sub New(ByVal pattern As String, ByVal positivePrefix As String, ByVal positiveSuffix As String, ByVal negativePrefix As String, ByVal negativeSuffix As String, ByVal zeroText As String, ByVal nullText As String)
            Me.Pattern = pattern
            Me.PositivePrefix = positivePrefix
            Me.PositiveSuffix = positiveSuffix
            Me.NegativePrefix = negativePrefix
            Me.NegativeSuffix = negativeSuffix
            Me.ZeroText = zeroText
            Me.NullText = nullText
        End Sub

        Public Function FormatValue(ByVal value As Decimal?) As String
            If Not value.HasValue Then Return NullText
            Dim v As Decimal = value.Value
            If v = 0 AndAlso ZeroText <> "" Then Return ZeroText
            Dim body As String = Math.Abs(v).ToString(Pattern, CultureInfo.InvariantCulture)
            If v < 0 Then Return NegativePrefix & body & NegativeSuffix
            Return PositivePrefix & body & PositiveSuffix
        End Function

        Friend ReadOnly Property AllowsFraction As Boolean
            Get
                Return Pattern.Contains(".")
            End Get
        End Property
    End Class

    Public Class DateFormat
        Public Property Pattern As String
        Public Property Text2 As String
        Public Property Text3 As String

        Public Sub New(ByVal pattern As String, ByVal text2 As String, ByVal text3 As String)
            Me.Pattern = pattern
            Me.Text2 = text2
            Me.Text3 = text3
        End Sub

        Public Function FormatValue(ByVal value As DateTimeEx) As String
            If value Is Nothing Then Return ""
            Return Era.Format(value.DateTime, Pattern)
        End Function
    End Class

    Public Class DateDisplayFormat
        Inherits DateFormat

        Public Sub New(ByVal pattern As String, ByVal text2 As String, ByVal text3 As String)
            MyBase.New(pattern, text2, text3)
        End Sub
    End Class

    ''' <summary>A date as the Date control holds it; converts to and from Date.</summary>
    Public Class DateTimeEx
        Public ReadOnly Property DateTime As System.DateTime

        Public Sub New(ByVal value As System.DateTime)
            DateTime = value
        End Sub

        Public Shared Function Parse(ByVal s As String) As DateTimeEx
            Dim d As System.DateTime
            If Era.TryParse(s, d) Then Return New DateTimeEx(d)
            Throw New FormatException("String '" & s & "' is not a valid date.")
        End Function

        Public ReadOnly Property Year As Integer
            Get
                Return DateTime.Year
            End Get
        End Property

        Public ReadOnly Property Month As Integer
            Get
                Return DateTime.Month
            End Get
        End Property

        Public ReadOnly Property Day As Integer
            Get
                Return DateTime.Day
            End Get
        End Property

        Public Function ToShortDateString() As String
            Return DateTime.ToShortDateString()
        End Function

        Public Overrides Function ToString() As String
            Return DateTime.ToString()
        End Function

        Public Shared Widening Operator CType(ByVal d As System.DateTime) As DateTimeEx
            Return New DateTimeEx(d)
        End Operator

        Public Shared Widening Operator CType(ByVal d As DateTimeEx) As System.DateTime
            Return d.DateTime
        End Operator
    End Class

    ''' <summary>The Japanese eras, for the ggg/g and e/ee parts of a date pattern.</summary>
    Friend Module Era
        Private ReadOnly Names As String() = {"明治", "大正", "昭和", "平成", "令和"}
        Private ReadOnly Letters As String() = {"M", "T", "S", "H", "R"}
        Private ReadOnly Starts As System.DateTime() = {New System.DateTime(1868, 9, 8), New System.DateTime(1912, 7, 30),
            New System.DateTime(1926, 12, 25), New System.DateTime(1989, 1, 8), New System.DateTime(2019, 5, 1)}

        Private Function IndexOf(ByVal d As System.DateTime) As Integer
            For i As Integer = Starts.Length - 1 To 0 Step -1
                If d >= Starts(i) Then Return i
            Next
            Return -1
        End Function

        Public Function Format(ByVal d As System.DateTime, ByVal pattern As String) As String
            Dim era As Integer = IndexOf(d)
            Dim eraYear As Integer = If(era < 0, d.Year, d.Year - Starts(Math.Max(era, 0)).Year + 1)
            Dim sb As New Text.StringBuilder
            Dim i As Integer = 0
            While i < pattern.Length
                Dim c As Char = pattern(i)
                Dim n As Integer = 1
                While i + n < pattern.Length AndAlso pattern(i + n) = c
                    n += 1
                End While
                Select Case c
                    Case "g"c
                        If era >= 0 Then sb.Append(If(n >= 2, Names(era), Letters(era)))
                    Case "e"c
                        sb.Append(If(n >= 2, eraYear.ToString("00"), eraYear.ToString()))
                    Case "y"c
                        sb.Append(If(n >= 3, d.Year.ToString("0000"), (d.Year Mod 100).ToString(If(n = 2, "00", "0"))))
                    Case "M"c
                        sb.Append(If(n = 2, d.Month.ToString("00"), d.Month.ToString()))
                    Case "d"c
                        sb.Append(If(n = 2, d.Day.ToString("00"), d.Day.ToString()))
                    Case Else
                        sb.Append(c, n)
                End Select
                i += n
            End While
            Return sb.ToString()
        End Function

        ''' <summary>Reads "2015/06/10", "20150610", "2015-06-10 0:00:00", "平成27年6月10日" or "H27.6.10".</summary>
        Public Function TryParse(ByVal s As String, ByRef d As System.DateTime) As Boolean
            If s Is Nothing Then Return False
            s = s.Trim()
            If s = "" Then Return False
            Dim m = Text.RegularExpressions.Regex.Match(s, "^(明治|大正|昭和|平成|令和|[MTSHRmtshr])\s*(\d+|元)\s*[年./\-]\s*(\d+)\s*[月./\-]\s*(\d+)\s*日?$")
            If m.Success Then
                Dim era As Integer = Array.IndexOf(Names, m.Groups(1).Value)
                If era < 0 Then era = Array.IndexOf(Letters, m.Groups(1).Value.ToUpperInvariant())
                Dim y As Integer = If(m.Groups(2).Value = "元", 1, CInt(m.Groups(2).Value))
                Try
                    d = New System.DateTime(Starts(era).Year + y - 1, CInt(m.Groups(3).Value), CInt(m.Groups(4).Value))
                    Return True
                Catch ex As ArgumentOutOfRangeException
                    Return False
                End Try
            End If
            If System.DateTime.TryParseExact(s, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return True
            Return System.DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d) OrElse
                   System.DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d)
        End Function
    End Module

End Namespace
