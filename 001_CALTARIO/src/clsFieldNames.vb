''' <summary>
''' Pairs a field name with a field ID, and both are strings, so IDs compare as text. Values are
''' fixed by the constructor.
''' </summary>
Public Class clsFieldNames
    Private myFieldName As String
    Private myFieldID As String
    Sub New(ByVal strFieldName As String, strFieldID As String)
        myFieldName = strFieldName
        myFieldID = strFieldID
    End Sub
    ReadOnly Property FName As String
        Get
            Return myFieldName
        End Get
    End Property
    ReadOnly Property FID As String
        Get
            Return myFieldID
        End Get
    End Property
End Class
