''' <summary>
''' Holds four values fixed at construction: ChuuinDayName, ChuuinDay and ChuuinWeek as strings, and
''' FID as an integer. Because the day and week values are strings, any arithmetic on them needs
''' conversion by the caller.
''' </summary>
Public Class clsFieldNames4
    Private strDayName As String
    Private strDay As String
    Private strWeek As String
    Private intFieldID As Integer
    Sub New(ByVal ChuuinDayName As String, ByVal ChuuinDay As String, ByVal ChuuinWeek As String, ByVal FID As Integer)
        strDayName = ChuuinDayName
        strDay = ChuuinDay
        strWeek = ChuuinWeek
        intFieldID = FID
    End Sub
    ReadOnly Property ChuuinDayName As String
        Get
            Return strDayName
        End Get
    End Property
    ReadOnly Property ChuuinDay As String
        Get
            Return strDay
        End Get
    End Property
    ReadOnly Property ChuuinWeek As String
        Get
            Return strWeek
        End Get
    End Property
    ReadOnly Property FID As Integer
        Get
            Return intFieldID
        End Get
    End Property

End Class
