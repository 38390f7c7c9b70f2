''' <summary>
''' Pairs a section name with an integer section code. Both are fixed by the constructor and exposed
''' only through read-only properties.
''' </summary>
Public Class clsSections
    Private strSectionName As String
    Private intSectionCD As Integer
    Sub New(ByVal SName As String, ByVal SCD As Integer)
        strSectionName = SName
        intSectionCD = SCD

    End Sub
    ReadOnly Property SName As String
        Get
            Return strSectionName
        End Get
    End Property
    ReadOnly Property SCD As Integer
        Get
            Return intSectionCD
        End Get
    End Property
End Class
