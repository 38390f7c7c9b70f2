Partial Public Class dsOld
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OldPrintRow
        Inherits Global.System.Data.DataRow
        
        '''<summary>
        '''Replaces the value of the Fax column with DBNull.
        '''</summary>
        Public Sub SetFaxNull()
            Me(Me.tableOldPrint.FaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the PTelephone column contains a null value.
        '''</summary>
        Public Function IsPTelephoneNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.PTelephoneColumn)
        End Function
        
        '''<summary>
        '''Replaces the value of the PTelephone column with DBNull.
        '''</summary>
        Public Sub SetPTelephoneNull()
            Me(Me.tableOldPrint.PTelephoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Assortment column contains a null value.
        '''</summary>
        Public Function IsAssortmentNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.AssortmentColumn)
        End Function
        
        '''<summary>
        '''Replaces the value of the Assortment column with DBNull.
        '''</summary>
        Public Sub SetAssortmentNull()
            Me(Me.tableOldPrint.AssortmentColumn) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Yagou column contains a null value.
        '''</summary>
        Public Function IsYagouNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.YagouColumn)
        End Function
        
        '''<summary>
        '''Replaces the value of the Yagou column with DBNull.
        '''</summary>
        Public Sub SetYagouNull()
            Me(Me.tableOldPrint.YagouColumn) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku1 column contains a null value.
        '''</summary>
        Public Function IsKoumoku1Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku1Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku1 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku1Null()
            Me(Me.tableOldPrint.Koumoku1Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku2 column contains a null value.
        '''</summary>
        Public Function IsKoumoku2Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku2Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku2 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku2Null()
            Me(Me.tableOldPrint.Koumoku2Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku3 column contains a null value.
        '''</summary>
        Public Function IsKoumoku3Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku3Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku3 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku3Null()
            Me(Me.tableOldPrint.Koumoku3Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku4 column contains a null value.
        '''</summary>
        Public Function IsKoumoku4Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku4Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku4 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku4Null()
            Me(Me.tableOldPrint.Koumoku4Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku5 column contains a null value.
        '''</summary>
        Public Function IsKoumoku5Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku5Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku5 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku5Null()
            Me(Me.tableOldPrint.Koumoku5Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku6 column contains a null value.
        '''</summary>
        Public Function IsKoumoku6Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku6Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku6 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku6Null()
            Me(Me.tableOldPrint.Koumoku6Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku7 column contains a null value.
        '''</summary>
        Public Function IsKoumoku7Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku7Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku7 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku7Null()
            Me(Me.tableOldPrint.Koumoku7Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku8 column contains a null value.
        '''</summary>
        Public Function IsKoumoku8Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku8Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku8 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku8Null()
            Me(Me.tableOldPrint.Koumoku8Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku9 column contains a null value.
        '''</summary>
        Public Function IsKoumoku9Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku9Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku9 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku9Null()
            Me(Me.tableOldPrint.Koumoku9Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku10 column contains a null value.
        '''</summary>
        Public Function IsKoumoku10Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku10Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku10 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku10Null()
            Me(Me.tableOldPrint.Koumoku10Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku11 column contains a null value.
        '''</summary>
        Public Function IsKoumoku11Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku11Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku11 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku11Null()
            Me(Me.tableOldPrint.Koumoku11Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku12 column contains a null value.
        '''</summary>
        Public Function IsKoumoku12Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku12Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku12 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku12Null()
            Me(Me.tableOldPrint.Koumoku12Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku13 column contains a null value.
        '''</summary>
        Public Function IsKoumoku13Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku13Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku13 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku13Null()
            Me(Me.tableOldPrint.Koumoku13Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku14 column contains a null value.
        '''</summary>
        Public Function IsKoumoku14Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku14Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku14 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku14Null()
            Me(Me.tableOldPrint.Koumoku14Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Koumoku15 column contains a null value.
        '''</summary>
        Public Function IsKoumoku15Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Koumoku15Column)
        End Function
        
        '''<summary>
        '''Replaces the value of the Koumoku15 column with DBNull.
        '''</summary>
        Public Sub SetKoumoku15Null()
            Me(Me.tableOldPrint.Koumoku15Column) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Gappi column contains a null value.
        '''</summary>
        Public Function IsGappiNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.GappiColumn)
        End Function
        
        '''<summary>
        '''Replaces the value of the Gappi column with DBNull.
        '''</summary>
        Public Sub SetGappiNull()
            Me(Me.tableOldPrint.GappiColumn) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the Pi column contains a null value.
        '''</summary>
        Public Function IsPiNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.PiColumn)
        End Function
        
        '''<summary>
        '''Replaces the value of the Pi column with DBNull.
        '''</summary>
        Public Sub SetPiNull()
            Me(Me.tableOldPrint.PiColumn) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the DeathAgeJP column contains a null value.
        '''</summary>
        Public Function IsDeathAgeJPNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.DeathAgeJPColumn)
        End Function
        
        '''<summary>
        '''Replaces the value of the DeathAgeJP column with DBNull.
        '''</summary>
        Public Sub SetDeathAgeJPNull()
            Me(Me.tableOldPrint.DeathAgeJPColumn) = Global.System.Convert.DBNull
        End Sub
        
        '''<summary>
        '''Gets a value indicating whether the DeathFG column contains a null value.
        '''</summary>
        Public Function IsDeathFGNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.DeathFGColumn)
        End Function
        
        '''<summary>
        '''Replaces the value of the DeathFG column with DBNull.
        '''</summary>
        Public Sub SetDeathFGNull()
            Me(Me.tableOldPrint.DeathFGColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class OldPrintRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As OldPrintRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As OldPrintRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As OldPrintRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    Public Delegate Sub OldPrintRowChangeEventHandler(ByVal sender As Object, ByVal e As OldPrintRowChangeEvent)
    
    Public Delegate Sub OldRowChangeEventHandler(ByVal sender As Object, ByVal e As OldRowChangeEvent)
    
End Class
