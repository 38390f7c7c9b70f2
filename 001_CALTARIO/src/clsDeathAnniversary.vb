''' <summary>
''' Pairs a Year string with an integer ID. Both are fixed by the constructor and exposed only
''' through read-only properties.
''' </summary>
Public Class clsDeathAnniversary
    Private strYear As String
    Private intID As Integer
    Sub New(ByVal Year As String, ByVal ID As Integer)
        strYear = Year
        intID = ID
    End Sub
    ReadOnly Property Year As String
        Get
            Return strYear
        End Get
    End Property
    ReadOnly Property ID As Integer
        Get
            Return intID
        End Get
    End Property
End Class
