''' <summary>
''' Pairs a field name with an integer field ID, unlike clsFieldNames, where the ID is a string.
''' Both values are fixed at construction.
''' </summary>
Public Class clsFieldNames6
    Private myFieldName As String
    Private myFieldID As Integer
    Sub New(ByVal strFieldName As String, strFieldID As Integer)
        myFieldName = strFieldName
        myFieldID = strFieldID
    End Sub
    ReadOnly Property FName As String
        Get
            Return myFieldName
        End Get
    End Property
    ReadOnly Property FID As Integer
        Get
            Return myFieldID
        End Get
    End Property
End Class
