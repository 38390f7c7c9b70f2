''' <summary>
''' Pairs a RyakushouName string with an integer RyakushouId. Both values are set once in the
''' constructor, and the class exposes them only through read-only properties, so an instance never
''' changes.
''' </summary>
Public Class clsRyakushou
    Private strRyakushouName As String
    Private intRyakushouId As Integer
    Sub New(ByVal RyakushouName As String, ByVal RyakushouId As Integer)
        strRyakushouName = RyakushouName
        intRyakushouId = RyakushouId
    End Sub
    ReadOnly Property RyakushouName As String
        Get
            Return strRyakushouName
        End Get
    End Property
    ReadOnly Property RyakushouId As Integer
        Get
            Return intRyakushouId
        End Get
    End Property

End Class
