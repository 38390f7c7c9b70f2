Option Strict Off
Option Explicit On

Partial Public Class dsMaster
    Inherits Global.System.Data.DataSet

    Partial Public Class MasterEidaiTypeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Public Sub RemoveMasterEidaiTypeRow(ByVal row As MasterEidaiTypeRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterEidaiTypeRow
        Inherits Global.System.Data.DataRow

        Private tableMasterEidaiType As MasterEidaiTypeDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterEidaiType = CType(Me.Table, MasterEidaiTypeDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterEidaiType.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMasterEidaiType.IDColumn) = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Try
                    Return CType(Me(Me.tableMasterEidaiType.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMasterEidaiType.NameColumn) = value
            End Set
        End Property

        Public Property SpringDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableMasterEidaiType.SpringDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMasterEidaiType.SpringDateColumn) = value
            End Set
        End Property

        Public Property AutumnDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableMasterEidaiType.AutumnDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMasterEidaiType.AutumnDateColumn) = value
            End Set
        End Property

        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableMasterEidaiType.NameColumn)
        End Function

        Public Sub SetNameNull()
            Me(Me.tableMasterEidaiType.NameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSpringDateNull() As Boolean
            Return Me.IsNull(Me.tableMasterEidaiType.SpringDateColumn)
        End Function

        Public Sub SetSpringDateNull()
            Me(Me.tableMasterEidaiType.SpringDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAutumnDateNull() As Boolean
            Return Me.IsNull(Me.tableMasterEidaiType.AutumnDateColumn)
        End Function

        Public Sub SetAutumnDateNull()
            Me(Me.tableMasterEidaiType.AutumnDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterEidaiTypeRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As MasterEidaiTypeRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As MasterEidaiTypeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As MasterEidaiTypeRow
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

    Public Delegate Sub MasterAcreRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterAcreRowChangeEvent)

    Public Delegate Sub MasterAssortmentRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterAssortmentRowChangeEvent)

    Public Delegate Sub MasterCkamokuRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterCkamokuRowChangeEvent)

    Public Delegate Sub MasterCompanyRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterCompanyRowChangeEvent)

    Public Delegate Sub MasterDkamokuRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterDkamokuRowChangeEvent)

    Public Delegate Sub MasterEidaiTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterEidaiTypeRowChangeEvent)

    Public Delegate Sub MasterFamilyRelationRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterFamilyRelationRowChangeEvent)

    Public Delegate Sub MasterIndenRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterIndenRowChangeEvent)

    Public Delegate Sub MasterKoumokuRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterKoumokuRowChangeEvent)

    Public Delegate Sub MasterKouzaRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterKouzaRowChangeEvent)

    Public Delegate Sub MasterMeetingRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterMeetingRowChangeEvent)

    Public Delegate Sub MasterPostRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterPostRowChangeEvent)

    Public Delegate Sub MasterSectionRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterSectionRowChangeEvent)

    Public Delegate Sub MasterSummaryRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterSummaryRowChangeEvent)

    Public Delegate Sub MasterYakusouRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterYakusouRowChangeEvent)
End Class
