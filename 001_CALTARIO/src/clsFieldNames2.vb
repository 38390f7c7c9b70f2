''' <summary>
''' Pairs FName2 with FID2, both stored as strings, so IDs compare as text. Values are fixed by the
''' constructor and read back unchanged.
''' </summary>
Public Class clsFieldNames2
    Private strFieldName2 As String
    Private intFieldID2 As String
    Sub New(ByVal FName2 As String, ByVal FID2 As String)
        strFieldName2 = FName2
        intFieldID2 = FID2
    End Sub
    ReadOnly Property FName2 As String
        Get
            Return strFieldName2
        End Get
    End Property
    ReadOnly Property FID2 As String
        Get
            Return intFieldID2
        End Get
    End Property
End Class
