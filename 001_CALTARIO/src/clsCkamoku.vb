''' <summary>
''' Pairs the CName string with the integer CId. Both are set once in the constructor and read back
''' through read-only properties.
''' </summary>
Public Class clsCkamoku
    Private strCName As String
    Private intCId As Integer
    Sub New(ByVal CName As String, ByVal CId As Integer)
        strCName = CName
        intCId = CId
    End Sub
    ReadOnly Property CName As String
        Get
            Return strCName
        End Get
    End Property
    ReadOnly Property CId As Integer
        Get
            Return intCId
        End Get
    End Property
End Class
