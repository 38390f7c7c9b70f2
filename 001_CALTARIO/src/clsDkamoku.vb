''' <summary>
''' Pairs the DName string with the integer DId. Both are set once in the constructor and read back
''' through read-only properties.
''' </summary>
Public Class clsDkamoku
    Private strDName As String
    Private intDId As Integer
    Sub New(ByVal DName As String, ByVal DId As Integer)
        strDName = DName
        intDId = DId
    End Sub
    ReadOnly Property DName As String
        Get
            Return strDName
        End Get
    End Property
    ReadOnly Property DId As Integer
        Get
            Return intDId
        End Get
    End Property
End Class
