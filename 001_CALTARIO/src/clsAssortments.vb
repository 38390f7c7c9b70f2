''' <summary>
''' Pairs an assortment name with an integer ID. Both are fixed by the constructor and exposed only
''' through read-only properties.
''' </summary>
Public Class clsAssortments
    Private strAssortmentName As String
    Private intID As Integer
    Sub New(ByVal AName As String, ByVal AID As Integer)
        strAssortmentName = AName
        intID = AID
    End Sub
    ReadOnly Property AName As String
        Get
            Return strAssortmentName
        End Get
    End Property
    ReadOnly Property AID As Integer
        Get
            Return intID
        End Get
    End Property
End Class
