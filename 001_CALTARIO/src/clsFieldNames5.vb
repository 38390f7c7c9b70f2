''' <summary>
''' Pairs a field name with a string field value rather than an ID. Both are fixed by the
''' constructor and exposed only through read-only properties.
''' </summary>
Public Class clsFieldNames5
    Private myFieldName As String
    Private myFieldValue As String
    Sub New(ByVal strFieldName As String, strFieldValue As String)
        myFieldName = strFieldName
        myFieldValue = strFieldValue
    End Sub
    ReadOnly Property FName As String
        Get
            Return myFieldName
        End Get
    End Property
    ReadOnly Property FValue As String
        Get
            Return myFieldValue
        End Get
    End Property
End Class
