''' <summary>
''' Pairs FName3 with FID3, both stored as strings, so IDs compare as text. Values are fixed by the
''' constructor and read back unchanged.
''' </summary>
Public Class clsFieldNames3
    Private strFieldName3 As String
    Private intFieldID3 As String
    Sub New(ByVal FName3 As String, ByVal FID3 As String)
        strFieldName3 = FName3
        intFieldID3 = FID3
    End Sub
    ReadOnly Property FName3 As String
        Get
            Return strFieldName3
        End Get
    End Property
    ReadOnly Property FID3 As String
        Get
            Return intFieldID3
        End Get
    End Property
End Class
