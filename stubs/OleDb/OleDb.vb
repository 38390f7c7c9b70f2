' Stands in for System.Data.OleDb with the Microsoft.Jet.OLEDB.4.0 provider (Mono's OleDb throws).
' Each "Data Source" file is one SQLite database opened through Mono.Data.Sqlite; JetSql.vb turns the
' Jet SQL into SQLite SQL. Only the members the program calls, as ADO.NET subclasses, so that Fill
' opens and closes the connection and Update reads SourceColumn as the framework does.
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Boolean] = 11
        [Date] = 7
        [Double] = 5
        [Integer] = 3
        Numeric = 131
        VarChar = 200
    End Enum

    ''' <summary>
    ''' Here this derives straight from Exception and has a public constructor, whereas the
    ''' framework's OleDbException derives from DbException and callers cannot construct it, so a
    ''' catch for DbException misses this one.
    ''' </summary>
    Public Class OleDbException
        Inherits Exception
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Private _sqlite As SqliteConnection

        Shared Sub New()
            JetSql.RegisterFunctions()
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            _connectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                _connectionString = value
            End Set
        End Property

        ''' <summary>The file named by "Data Source" (spaces around "=" allowed, as the code writes it).</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                For Each part As String In _connectionString.Split(";"c)
                    Dim eq As Integer = part.IndexOf("="c)
                    If eq > 0 AndAlso String.Equals(part.Substring(0, eq).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                        Return part.Substring(eq + 1).Trim()
                    End If
                Next
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(_sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Friend ReadOnly Property Sqlite As SqliteConnection
            Get
                Return _sqlite
            End Get
        End Property

        Public Overrides Sub Open()
            If _sqlite IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim path As String = DataSource
            ' Jet opens an existing file only; SQLite would make an empty one.
            If path = "" OrElse Not IO.File.Exists(path) Then
                Throw New OleDbException("Could not find file '" & path & "'.", Nothing)
            End If
            Dim c As New SqliteConnection("Data Source=" & path)
            c.Open()
            _sqlite = c
        End Sub

        Public Overrides Sub Close()
            If _sqlite IsNot Nothing Then
                _sqlite.Close()
                _sqlite.Dispose()
                _sqlite = Nothing
            End If
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        ''' <summary>
        ''' Always throws NotSupportedException here, unlike the framework class, where
        ''' BeginTransaction on a Jet connection returns a working transaction.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        Private _name As String = ""
        Private _sourceColumn As String = ""
        Private _value As Object

        Public Property OleDbType As OleDbType
        Friend HasType As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            _name = name
            _value = value
        End Sub

        Public Sub New(ByVal name As String, ByVal type As OleDbType, ByVal size As Integer, ByVal sourceColumn As String)
            _name = name
            OleDbType = type
            HasType = True
            Me.Size = size
            Me.SourceColumn = sourceColumn
        End Sub

        ''' <summary>
        ''' DbType is a plain property here and stays Object whatever OleDbType is set to, while in
        ''' the framework setting either of the two changes the other.
        ''' </summary>
        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current

        Public Overrides Property ParameterName As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return _sourceColumn
            End Get
            Set(ByVal value As String)
                _sourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return _value
            End Get
            Set(ByVal value As Object)
                _value = value
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub

        ''' <summary>The value as Jet would store it for the declared type: Yes/No as -1/0, dates as sortable text.</summary>
        Friend Function SqliteValue() As Object
            Dim v As Object = _value
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If HasType Then
                Select Case OleDbType
                    Case OleDbType.Boolean
                        Return If(Convert.ToBoolean(v, CultureInfo.InvariantCulture), -1, 0)
                    Case OleDbType.Date
                        If TypeOf v Is String AndAlso CStr(v).Trim() = "" Then Return DBNull.Value
                        Return JetSql.DateText(If(TypeOf v Is DateTime, CDate(v), JetSql.ParseDate(v.ToString())))
                    Case OleDbType.Double, OleDbType.Integer, OleDbType.Numeric
                        If TypeOf v Is String Then
                            Dim d As Double
                            If Double.TryParse(CStr(v), NumberStyles.Any, CultureInfo.InvariantCulture, d) Then Return d
                        ElseIf TypeOf v Is Boolean Then
                            Return If(CBool(v), -1, 0)
                        End If
                        Return v
                    Case Else
                        Return If(TypeOf v Is DateTime, JetSql.DateText(CDate(v)), v.ToString())
                End Select
            End If
            If TypeOf v Is Boolean Then Return If(CBool(v), -1, 0)
            If TypeOf v Is DateTime Then Return JetSql.DateText(CDate(v))
            Return v
        End Function
    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)

        Public Overloads Function Add(ByVal parameter As OleDbParameter) As OleDbParameter
            _items.Add(parameter)
            Return parameter
        End Function

        Public Overloads Function Add(ByVal name As String, ByVal type As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(name, type, 0, ""))
        End Function

        Public Overloads Function Add(ByVal name As String, ByVal type As OleDbType, ByVal size As Integer) As OleDbParameter
            Return Add(New OleDbParameter(name, type, size, ""))
        End Function

        Public Overloads Function Add(ByVal name As String, ByVal type As OleDbType, ByVal size As Integer, ByVal sourceColumn As String) As OleDbParameter
            Return Add(New OleDbParameter(name, type, size, sourceColumn))
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(name, value))
        End Function

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return _items(index)
            End Get
            Set(ByVal value As OleDbParameter)
                _items(index) = value
            End Set
        End Property

        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            _items.Add(CType(value, OleDbParameter))
            Return _items.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overloads Overrides Function Contains(ByVal value As Object) As Boolean
            Return _items.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overloads Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(_items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Protected Overloads Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return _items(index)
        End Function

        ''' <summary>
        ''' A name not in the collection makes IndexOf return -1, so List throws
        ''' ArgumentOutOfRangeException here and in the other by-name members, where the framework
        ''' collection throws IndexOutOfRangeException.
        ''' </summary>
        Protected Overloads Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return _items(IndexOf(parameterName))
        End Function

        Public Overloads Overrides Function IndexOf(ByVal value As Object) As Integer
            Return _items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overloads Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return _items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            _items.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            _items.Remove(TryCast(value, OleDbParameter))
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal parameterName As String)
            _items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overloads Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            _items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overloads Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            _items(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _items
            End Get
        End Property
    End Class

    Public Class OleDbCommand
        Inherits DbCommand

        Private ReadOnly _parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        ''' <summary>
        ''' CommandTimeout and CommandType are stored but Run never reads them, so StoredProcedure
        ''' or TableDirect text runs as plain SQL, unlike the framework class.
        ''' </summary>
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None
        Public Shadows Property Connection As OleDbConnection

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
            Set(ByVal value As DbConnection)
                Connection = CType(value, OleDbConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction

        ''' <summary>
        ''' Cancel and Prepare do nothing here, while in the framework they pass the request to the
        ''' provider.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        ''' <summary>Runs the text as SQLite SQL, attaching the file of an INSERT INTO … IN 'file' or FROM … IN 'file' first.</summary>
        Private Function Run(Of T)(ByVal work As Func(Of SqliteCommand, T)) As T
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("ExecuteNonQuery requires an open and available Connection.")
            End If
            Dim attach As String = Nothing
            Dim sql As String = JetSql.Translate(CommandText, attach)
            Dim db As SqliteConnection = Connection.Sqlite
            Try
                If attach IsNot Nothing Then
                    If Not IO.File.Exists(attach) Then Throw New OleDbException("Could not find file '" & attach & "'.", Nothing)
                    Using a As New SqliteCommand("ATTACH DATABASE @f AS " & JetSql.AttachName, db)
                        a.Parameters.AddWithValue("@f", attach)
                        a.ExecuteNonQuery()
                    End Using
                End If
                Using c As New SqliteCommand(sql, db)
                    For i As Integer = 0 To _parameters.Count - 1
                        c.Parameters.AddWithValue("@p" & i, _parameters(i).SqliteValue())
                    Next
                    Return work(c)
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            Finally
                If attach IsNot Nothing Then
                    Using d As New SqliteCommand("DETACH DATABASE " & JetSql.AttachName, db)
                        Try
                            d.ExecuteNonQuery()
                        Catch ex As SqliteException
                        End Try
                    End Using
                End If
            End Try
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Run(Function(c) c.ExecuteNonQuery())
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r As DbDataReader = ExecuteReader()
                Return If(r.Read(), r.GetValue(0), Nothing)
            End Using
        End Function

        ''' <summary>
        ''' Only CloseConnection is honoured, and it closes the connection as soon as the rows are
        ''' copied rather than when the reader is closed, as the framework does; other flags such as
        ''' SingleRow or SchemaOnly still read every row.
        ''' </summary>
        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Dim table As DataTable = Run(Function(c)
                                             Using r As SqliteDataReader = c.ExecuteReader()
                                                 Return JetSql.ReadTable(r)
                                             End Using
                                         End Function)
            If (behavior And CommandBehavior.CloseConnection) <> 0 Then Connection.Close()
            Return table.CreateDataReader()
        End Function
    End Class

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return CType(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return CType(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return CType(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property
    End Class

End Namespace
