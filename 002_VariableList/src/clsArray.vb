''' <summary>
''' Holds a field name string and an integer ID, both set once by the constructor and afterwards
''' readable only through the read-only FName and FID properties.
''' </summary>
Public Class clsArray
    Private myFieldName As String
    Private myFieldID As Integer
    Public Sub New(ByVal strFieldName As String, ByVal strFieldID As Integer)
        myFieldName = strFieldName
        myFieldID = strFieldID
    End Sub
    Public ReadOnly Property FName() As String
        Get
            Return myFieldName
        End Get
    End Property
    Public ReadOnly Property FID() As Integer
        Get
            Return myFieldID
        End Get
    End Property
End Class
