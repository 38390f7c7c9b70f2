''' <summary>
''' Holds a family-relation name with its integer ID. Both values are fixed by the constructor and
''' exposed only through the read-only FRName and FRID properties.
''' </summary>
Public Class clsFamilyRelations
    Private strFamilyRelation As String
    Private intFamilyRelationID As Integer
    Sub New(ByVal FRName As String, ByVal FRID As Integer)
        strFamilyRelation = FRName
        intFamilyRelationID = FRID
    End Sub
    ReadOnly Property FRName As String
        Get
            Return strFamilyRelation
        End Get
    End Property
    ReadOnly Property FRID As Integer
        Get
            Return intFamilyRelationID
        End Get
    End Property
End Class
