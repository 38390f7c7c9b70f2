' Stands in for the Number and Date input controls of GrapeCity InputMan (GrapeCity.Win.Input.Number
' and GrapeCity.Win.Input.Date), written from the forms that use them, on the framework's TextBox.
' The user types a number or a date; Value holds it (Nothing when the box is empty), updated as the
' text changes, so the form's code reads back what was typed. While the box has the focus it shows
' Value through Format, otherwise through DisplayFormat. Number takes only what a number can hold and
' keeps Value between MinValue and MaxValue when the focus leaves; Date reads "2015/06/10",
' "20150610" or the era form "平成27年6月10日". The KeyPress handlers of the form run before the
' control's own filtering; EndInit (ISupportInitialize, as the Designer calls it) shows the value
' set. Number raises ValueChanged whenever Value changes. DropDownCalculator / DropDownCalendar only
' hold their settings.

Namespace GrapeCity.Win.Input

    Public Class Number
        Inherits System.Windows.Forms.TextBox
        Implements System.ComponentModel.ISupportInitialize

        Private m_value As Decimal?
        Private m_setting As Boolean
        Private m_editing As Boolean
        Private m_format As New NumberFormat("", "", "", "-", "", "", "")
        Private m_displayFormat As New NumberFormat("", "", "", "-", "", "", "")

        Public Event ValueChanged As EventHandler

        Public Property MinValue As Decimal = Decimal.MinValue
        Public Property MaxValue As Decimal = Decimal.MaxValue
        Public Property DropDown As DropDown
        Public ReadOnly Property DropDownCalculator As New DropDownSettings
        Public Property DisabledBackColor As Color
        Public Property DisabledForeColor As Color

        Public Sub New()
            TextAlign = HorizontalAlignment.Right
        End Sub

        Public Property Format As NumberFormat
            Get
                Return m_format
            End Get
            Set(ByVal v As NumberFormat)
                m_format = v
                ShowValue()
            End Set
        End Property

        Public Property DisplayFormat As NumberFormat
            Get
                Return m_displayFormat
            End Get
            Set(ByVal v As NumberFormat)
                m_displayFormat = v
                ShowValue()
            End Set
        End Property

        ''' <summary>The number as a Decimal, or Nothing when the box is empty.</summary>
        Public Property Value As Object
            Get
                If m_value.HasValue Then Return m_value.Value
                Return Nothing
            End Get
            Set(ByVal v As Object)
                If v Is Nothing OrElse IsDBNull(v) Then
                    SetValue(Nothing)
                ElseIf TypeOf v Is String Then
                    SetValue(ParseNumber(CStr(v)))
                Else
                    SetValue(Convert.ToDecimal(v))
                End If
                ShowValue()
            End Set
        End Property

        Private Sub SetValue(ByVal v As Decimal?)
            Dim changed As Boolean = Not Nullable.Equals(v, m_value)
            m_value = v
            If changed Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Shared Function ParseNumber(ByVal s As String) As Decimal?
            Dim d As Decimal
            s = s.Replace(",", "").Trim()
            If Decimal.TryParse(s, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, d) Then Return d
            Return Nothing
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            ShowValue()
        End Sub

        Private Sub ShowValue()
            Dim f As NumberFormat = If(m_editing, m_format, m_displayFormat)
            If f Is Nothing Then Return
            m_setting = True
            Text = f.FormatValue(m_value)
            m_setting = False
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not m_setting Then SetValue(ParseNumber(Text))
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) OrElse e.KeyChar = ","c Then Return
            If e.KeyChar = "-"c AndAlso MinValue < 0 Then Return
            If e.KeyChar = "."c AndAlso m_format IsNot Nothing AndAlso m_format.AllowsFraction Then Return
            e.Handled = True
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            m_editing = True
            ShowValue()
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            m_editing = False
            If m_value.HasValue Then
                If m_value.Value > MaxValue Then SetValue(MaxValue)
                If m_value.Value < MinValue Then SetValue(MinValue)
            End If
            ShowValue()
            MyBase.OnLeave(e)
        End Sub
    End Class

    Public Class [Date]
        Inherits System.Windows.Forms.TextBox
        Implements System.ComponentModel.ISupportInitialize

        Private m_value As DateTimeEx
        Private m_setting As Boolean
        Private m_editing As Boolean
        Private m_format As New DateFormat("yyyy/MM/dd", "", "")
        Private m_displayFormat As New DateDisplayFormat("yyyy/MM/dd", "", "")

        Public Property ValidateMode As ValidateDate
        Public ReadOnly Property DropDownCalendar As New DropDownSettings

        Public Property Format As DateFormat
            Get
                Return m_format
            End Get
            Set(ByVal v As DateFormat)
                m_format = v
                ShowValue()
            End Set
        End Property

        Public Property DisplayFormat As DateDisplayFormat
            Get
                Return m_displayFormat
            End Get
            Set(ByVal v As DateDisplayFormat)
                m_displayFormat = v
                ShowValue()
            End Set
        End Property

        ''' <summary>The date, or Nothing when the box is empty.</summary>
        Public Property Value As DateTimeEx
            Get
                Return m_value
            End Get
            Set(ByVal v As DateTimeEx)
                m_value = v
                ShowValue()
            End Set
        End Property

        ''' <summary>Value through DisplayFormat, whether or not the box has the focus.</summary>
        Public ReadOnly Property DisplayText As String
            Get
                Return If(m_displayFormat Is Nothing, "", m_displayFormat.FormatValue(m_value))
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            ShowValue()
        End Sub

        Private Sub ShowValue()
            Dim f As DateFormat = If(m_editing, m_format, m_displayFormat)
            If f Is Nothing Then Return
            m_setting = True
            Text = f.FormatValue(m_value)
            m_setting = False
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not m_setting Then
                Dim d As System.DateTime
                m_value = If(Era.TryParse(Text, d), New DateTimeEx(d), Nothing)
            End If
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            m_editing = True
            ShowValue()
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            m_editing = False
            ShowValue()
            MyBase.OnLeave(e)
        End Sub
    End Class

End Namespace
