''' <summary>
''' Pairs the JPYear string with the integer SYear. Both are fixed by the constructor and exposed
''' only through read-only properties.
''' </summary>
Public Class clsYears
    Private strjpn As String
    Private intseireki As Integer
    Sub New(ByVal JPYear As String, ByVal SYear As Integer)
        strjpn = JPYear
        intseireki = SYear

    End Sub
    ReadOnly Property JPYear As String
        Get
            Return strjpn
        End Get
    End Property
    ReadOnly Property SYear As Integer
        Get
            Return intseireki
        End Get
    End Property
End Class
