' Stand-in for System.Data.OleDb with the Microsoft Jet provider: the same classes over SQLite files
' (Mono.Data.Sqlite). Jet SQL is turned into SQLite SQL where the two differ (JetSql.Translate).
' Dates are stored as text "yyyy-MM-dd HH:mm:ss[.fffffff]", Yes/No as 1/0, text columns COLLATE NOCASE.
Imports System.Data.Common
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection
        Friend Inner As SqliteConnection
        Private connString As String = ""

        Shared Sub New()
            For Each t In GetType(JetSql).GetNestedTypes()
                SqliteFunction.RegisterFunction(t)
            Next
        End Sub
        Public Sub New()
        End Sub
        Public Sub New(ByVal connectionString As String)
            connString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return connString
            End Get
            Set(value As String)
                connString = value
            End Set
        End Property
        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property
        Public Overrides ReadOnly Property DataSource As String
            Get
                Return FilePath(connString)
            End Get
        End Property
        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "04.00.0000"
            End Get
        End Property
        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, Inner.State)
            End Get
        End Property

        ''' <summary>The file named by Data Source, quotes taken off and backslashes made slashes.</summary>
        Friend Shared Function FilePath(ByVal connectionString As String) As String
            Dim m = Regex.Match(If(connectionString, ""), "data source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
            Return m.Groups(1).Value.Trim().Trim(""""c, "'"c).Replace("\", "/")
        End Function

        Public Overrides Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            ' Provider and every keyword but Data Source are ignored in this stub, while
            ' OleDbConnection rejects a connection string that names no Provider.
            Inner = New SqliteConnection("Data Source=" & FilePath(connString) & ";FailIfMissing=True")
            Inner.Open()
        End Sub
        Public Overrides Sub Close()
            If Inner IsNot Nothing Then Inner.Close()
        End Sub
        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
        End Sub
        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' The isolation level is ignored in this stub, and on a closed connection Inner is
            ' Nothing, so this fails with NullReferenceException where OleDbConnection throws
            ' InvalidOperationException.
            Return New OleDbTransaction(Me, Inner.BeginTransaction())
        End Function
        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return CType(BeginDbTransaction(IsolationLevel.Unspecified), OleDbTransaction)
        End Function
        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function
        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        ''' <summary>"Tables": TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME, TABLE_TYPE ("TABLE"/"VIEW"); restriction 2 is the name, 3 the type.</summary>
        Public Overrides Function GetSchema(ByVal collectionName As String, ByVal restrictionValues() As String) As DataTable
            ' collectionName and restrictions 0 and 1 are ignored in this stub, so every name
            ' gives this Tables list with four columns; OleDbConnection returns the named
            ' collection, and its Tables rows carry more columns such as TABLE_GUID, DESCRIPTION
            ' and DATE_CREATED.
            Dim dt As New DataTable("Tables")
            For Each c In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                dt.Columns.Add(c)
            Next
            Dim r = If(restrictionValues, New String() {})
            Using c As New SqliteCommand("select name, upper(type) from sqlite_master where type in ('table','view') and name not like 'sqlite_%' order by name", Inner)
                Using rd = c.ExecuteReader()
                    While rd.Read()
                        Dim name = rd.GetString(0), type = rd.GetString(1)
                        If r.Length > 2 AndAlso r(2) IsNot Nothing AndAlso String.Compare(r(2), name, True) <> 0 Then Continue While
                        If r.Length > 3 AndAlso r(3) IsNot Nothing AndAlso String.Compare(r(3), type, True) <> 0 Then Continue While
                        dt.Rows.Add(Nothing, Nothing, name, type)
                    End While
                End Using
            End Using
            Return dt
        End Function
        Public Overrides Function GetSchema(ByVal collectionName As String) As DataTable
            Return GetSchema(collectionName, Nothing)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso Inner IsNot Nothing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class OleDbTransaction
        Inherits DbTransaction
        Friend Inner As SqliteTransaction
        Private ReadOnly conn As OleDbConnection
        Friend Sub New(ByVal connection As OleDbConnection, ByVal transaction As SqliteTransaction)
            conn = connection
            Inner = transaction
        End Sub
        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return Inner.IsolationLevel
            End Get
        End Property
        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return conn
            End Get
        End Property
        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return conn
            End Get
        End Property
        Public Overrides Sub Commit()
            Inner.Commit()
        End Sub
        Public Overrides Sub Rollback()
            Inner.Rollback()
        End Sub
    End Class

    Public Class OleDbParameter
        Inherits DbParameter
        Public Sub New()
        End Sub
        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            ' Unlike OleDbParameter, which infers its type from the value, DbType stays Object in
            ' this stub.
            Me.Value = value
        End Sub
        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object
        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection
        Private ReadOnly list As New List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function
        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            ' No check is made here: Nothing, or a parameter already held by another collection,
            ' is added, where OleDbParameterCollection throws.
            list.Add(value)
            Return value
        End Function
        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return list(index)
            End Get
            Set(value As OleDbParameter)
                list(index) = value
            End Set
        End Property
        Public Overrides Function Add(ByVal value As Object) As Integer
            list.Add(CType(value, OleDbParameter))
            Return list.Count - 1
        End Function
        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub
        Public Overrides Sub Clear()
            list.Clear()
        End Sub
        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return list.Contains(TryCast(value, OleDbParameter))
        End Function
        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function
        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(list, ICollection).CopyTo(array, index)
        End Sub
        Public Overrides ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property
        Public Overrides Function GetEnumerator() As IEnumerator
            Return list.GetEnumerator()
        End Function
        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return list(index)
        End Function
        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            ' An unknown name makes IndexOf give -1, so list(-1) throws
            ' ArgumentOutOfRangeException in this stub, where OleDbParameterCollection throws
            ' IndexOutOfRangeException; RemoveAt and SetParameter by name do the same.
            Return list(IndexOf(parameterName))
        End Function
        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return list.IndexOf(TryCast(value, OleDbParameter))
        End Function
        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return list.FindIndex(Function(p) String.Compare(p.ParameterName, parameterName, True) = 0)
        End Function
        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            list.Insert(index, CType(value, OleDbParameter))
        End Sub
        Public Overrides Sub Remove(ByVal value As Object)
            list.Remove(CType(value, OleDbParameter))
        End Sub
        Public Overrides Sub RemoveAt(ByVal index As Integer)
            list.RemoveAt(index)
        End Sub
        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            list.RemoveAt(IndexOf(parameterName))
        End Sub
        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            list(index) = CType(value, OleDbParameter)
        End Sub
        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            list(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return list
            End Get
        End Property
    End Class

    Public Class OleDbCommand
        Inherits DbCommand
        Private conn As OleDbConnection
        Private trans As OleDbTransaction
        Private ReadOnly params As New OleDbParameterCollection

        Public Sub New()
        End Sub
        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub
        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            conn = connection
        End Sub
        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            trans = transaction
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None
        Public Shadows Property Connection As OleDbConnection
            Get
                Return conn
            End Get
            Set(value As OleDbConnection)
                conn = value
            End Set
        End Property
        Protected Overrides Property DbConnection As DbConnection
            Get
                Return conn
            End Get
            Set(value As DbConnection)
                conn = CType(value, OleDbConnection)
            End Set
        End Property
        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return trans
            End Get
            Set(value As OleDbTransaction)
                trans = value
            End Set
        End Property
        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return trans
            End Get
            Set(value As DbTransaction)
                trans = CType(value, OleDbTransaction)
            End Set
        End Property
        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return params
            End Get
        End Property
        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return params
            End Get
        End Property
        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function
        ''' <summary>
        ''' Cancel and Prepare do nothing in this stub, while OleDbCommand.Prepare throws
        ''' InvalidOperationException when the connection is not set or not open.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub
        Public Overrides Sub Prepare()
        End Sub

        ''' <summary>The SQLite command: translated text, the `?` parameters bound in order.</summary>
        Private Function Build() As SqliteCommand
            ' CommandType and CommandTimeout are ignored here: the text always runs as SQL, so
            ' StoredProcedure and TableDirect act as Text, unlike OleDbCommand.
            If conn Is Nothing OrElse conn.State <> ConnectionState.Open Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection.")
            Dim c = conn.Inner.CreateCommand()
            Dim placeholders As Integer
            c.CommandText = JetSql.Translate(CommandText, placeholders)
            ' A command with no Transaction on a connection that has an open transaction runs in
            ' this stub, where OleDbCommand throws InvalidOperationException.
            If trans IsNot Nothing AndAlso trans.Inner.Connection IsNot Nothing Then c.Transaction = trans.Inner ' a finished transaction is dropped, as OleDb does
            For i = 0 To Math.Min(params.Count, placeholders) - 1
                c.Parameters.Add(New SqliteParameter("@p" & i, JetSql.ToDb(params(i).Value)))
            Next
            Return c
        End Function
        Public Overrides Function ExecuteNonQuery() As Integer
            Using c = Build()
                Return c.ExecuteNonQuery()
            End Using
        End Function
        Public Overrides Function ExecuteScalar() As Object
            Using r = ExecuteReader()
                Return If(r.Read(), r.GetValue(0), Nothing)
            End Using
        End Function
        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Dim c = Build()
            Return New OleDbDataReader(c.ExecuteReader(behavior), c)
        End Function
        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return CType(ExecuteDbDataReader(CommandBehavior.Default), OleDbDataReader)
        End Function
        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return CType(ExecuteDbDataReader(behavior), OleDbDataReader)
        End Function
    End Class

    ''' <summary>
    ''' Reads SQLite rows, giving each column the .NET type Jet gives its type name (LONG, INTEGER and AUTOINCREMENT Int32,
    ''' SHORT Int16, SINGLE Single, BYTE Byte; the others as Mono.Data.Sqlite maps them). A column without a declared
    ''' type (an expression such as sum(amount) or 0) takes a type that holds the value of every row: whole numbers
    ''' Int64, whole and fractional numbers Double, text String, values of different kinds Object. The rows of each
    ''' result are read ahead for this, as a column's type is asked for before its rows are read.
    ''' </summary>
    Public Class OleDbDataReader
        Inherits DbDataReader
        Private ReadOnly r As SqliteDataReader
        Private ReadOnly cmd As SqliteCommand
        Private rows As New List(Of Object())
        Private types() As Type
        Private pos As Integer
        Private Shared ReadOnly JetTypes As New Dictionary(Of String, Type)(StringComparer.OrdinalIgnoreCase) From {
            {"SHORT", GetType(Short)}, {"SMALLINT", GetType(Short)}, {"SINGLE", GetType(Single)}, {"REAL", GetType(Single)},
            {"BYTE", GetType(Byte)}, {"LONGBINARY", GetType(Byte())}, {"LONG", GetType(Integer)}, {"INTEGER", GetType(Integer)},
            {"INT", GetType(Integer)}, {"COUNTER", GetType(Integer)}, {"AUTOINCREMENT", GetType(Integer)}}

        Friend Sub New(ByVal reader As SqliteDataReader, ByVal command As SqliteCommand)
            r = reader
            cmd = command
            ReadAhead()
        End Sub
        ''' <summary>Reads the rows of the current result and types its columns.</summary>
        Private Sub ReadAhead()
            ReDim types(r.FieldCount - 1)
            For i = 0 To r.FieldCount - 1
                If r.GetDataTypeName(i) <> "" Then types(i) = If(JetType(i), r.GetFieldType(i))
            Next
            rows = New List(Of Object())
            pos = -1
            While r.Read()
                Dim v(r.FieldCount - 1) As Object
                For i = 0 To r.FieldCount - 1
                    v(i) = r.GetValue(i)
                Next
                rows.Add(v)
            End While
            For i = 0 To r.FieldCount - 1
                If types(i) Is Nothing Then types(i) = HoldingType(i)
            Next
        End Sub
        Private Function JetType(ByVal i As Integer) As Type
            Dim t As Type = Nothing
            JetTypes.TryGetValue(Regex.Replace(If(r.GetDataTypeName(i), ""), "\s*\(.*", ""), t)
            Return t
        End Function
        ''' <summary>The type that holds column i of every row read.</summary>
        Private Function HoldingType(ByVal i As Integer) As Type
            Dim t As Type = Nothing
            For Each row In rows
                If Convert.IsDBNull(row(i)) OrElse row(i).GetType() Is t Then Continue For
                Dim vt = row(i).GetType()
                If t Is Nothing Then
                    t = vt
                ElseIf (t Is GetType(Long) OrElse t Is GetType(Double)) AndAlso (vt Is GetType(Long) OrElse vt Is GetType(Double)) Then
                    t = GetType(Double)
                Else
                    Return GetType(Object)
                End If
            Next
            Return If(t, GetType(Object))
        End Function
        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return types(ordinal)
        End Function
        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            If pos < 0 OrElse pos >= rows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
            Dim v = rows(pos)(ordinal), t = types(ordinal)
            If Convert.IsDBNull(v) OrElse t Is GetType(Object) OrElse t Is GetType(Byte()) OrElse t Is v.GetType() Then Return v
            Return Convert.ChangeType(v, t, CultureInfo.InvariantCulture)
        End Function
        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim n = Math.Min(values.Length, FieldCount)
            For i = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function
        Public Overrides Function GetSchemaTable() As DataTable
            Dim s = r.GetSchemaTable()
            If s Is Nothing Then Return s
            For i = 0 To s.Rows.Count - 1
                s.Rows(i)("DataType") = types(i)
            Next
            Return s
        End Function
        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function
        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function
        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim b = CType(GetValue(ordinal), Byte())
            If buffer Is Nothing Then Return b.Length
            Dim n = Math.Max(0, Math.Min(length, b.Length - dataOffset))
            Array.Copy(b, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function
        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function
        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim s = GetString(ordinal)
            If buffer Is Nothing Then Return s.Length
            Dim n = Math.Max(0, Math.Min(length, s.Length - dataOffset))
            s.CopyTo(CInt(dataOffset), buffer, bufferOffset, CInt(n))
            Return n
        End Function
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            ' This gives the declared SQLite type, such as INTEGER or an empty string for an
            ' expression, where OleDbDataReader gives OLE DB names such as DBTYPE_I4.
            Return r.GetDataTypeName(ordinal)
        End Function
        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function
        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function
        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function
        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function
        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return CType(GetValue(ordinal), Guid)
        End Function
        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function
        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function
        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function
        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return Convert.ToString(GetValue(ordinal))
        End Function
        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return r.GetName(ordinal)
        End Function
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return r.GetOrdinal(name)
        End Function
        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return Convert.IsDBNull(GetValue(ordinal))
        End Function
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return r.FieldCount
            End Get
        End Property
        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return r.Depth
            End Get
        End Property
        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return rows.Count > 0
            End Get
        End Property
        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return r.IsClosed
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return r.RecordsAffected
            End Get
        End Property
        Public Overrides Function NextResult() As Boolean
            If Not r.NextResult() Then Return False
            ReadAhead()
            Return True
        End Function
        Public Overrides Function Read() As Boolean
            If pos < rows.Count Then pos += 1
            Return pos < rows.Count
        End Function
        Public Overrides Sub Close()
            r.Close()
            cmd.Dispose()
        End Sub
        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter
        ''' <summary>
        ''' Raised with the base RowUpdatingEventArgs rather than OleDbRowUpdatingEventArgs, and the
        ''' stub has no RowUpdated event.
        ''' </summary>
        Public Event RowUpdating As EventHandler(Of RowUpdatingEventArgs)
        Public Sub New()
        End Sub
        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub
        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub
        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property
        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return CType(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property
        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return CType(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property
        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return CType(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property
        Protected Overrides Sub OnRowUpdating(ByVal value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, value)
        End Sub
    End Class

    Public Class OleDbCommandBuilder
        Inherits DbCommandBuilder
        Public Sub New()
            QuotePrefix = "["
            QuoteSuffix = "]"
        End Sub
        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Me.New()
            DataAdapter = adapter
        End Sub
        Public Shadows Property DataAdapter As OleDbDataAdapter
            Get
                Return CType(MyBase.DataAdapter, OleDbDataAdapter)
            End Get
            Set(value As OleDbDataAdapter)
                MyBase.DataAdapter = value
            End Set
        End Property
        Public Shadows Function GetInsertCommand() As OleDbCommand
            Return CType(MyBase.GetInsertCommand(), OleDbCommand)
        End Function
        Public Shadows Function GetUpdateCommand() As OleDbCommand
            Return CType(MyBase.GetUpdateCommand(), OleDbCommand)
        End Function
        Public Shadows Function GetDeleteCommand() As OleDbCommand
            Return CType(MyBase.GetDeleteCommand(), OleDbCommand)
        End Function
        ''' <summary>
        ''' Does nothing in this stub, so generated parameters keep DbType Object;
        ''' OleDbCommandBuilder sets their type, precision and scale from the schema row.
        ''' </summary>
        Protected Overrides Sub ApplyParameterInfo(ByVal parameter As DbParameter, ByVal datarow As DataRow, ByVal statementType As StatementType, ByVal whereClause As Boolean)
        End Sub
        Protected Overrides Function GetParameterName(ByVal parameterOrdinal As Integer) As String
            Return "@p" & parameterOrdinal
        End Function
        Protected Overrides Function GetParameterName(ByVal parameterName As String) As String
            Return "@" & parameterName
        End Function
        Protected Overrides Function GetParameterPlaceholder(ByVal parameterOrdinal As Integer) As String
            Return "?"
        End Function
        Protected Overrides Sub SetRowUpdatingHandler(ByVal adapter As DbDataAdapter)
            Dim a = CType(adapter, OleDbDataAdapter)
            If adapter Is MyBase.DataAdapter Then
                RemoveHandler a.RowUpdating, AddressOf Updating
            Else
                AddHandler a.RowUpdating, AddressOf Updating
            End If
        End Sub
        Private Sub Updating(ByVal sender As Object, ByVal e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub
    End Class

    ''' <summary>Jet SQL into SQLite SQL, for the forms the program writes.</summary>
    Public NotInheritable Class JetSql
        Friend Const DateForm As String = "yyyy-MM-dd HH:mm:ss.FFFFFFF"
        Private Shared ReadOnly Literal As New Regex("('(?:[^']|'')*')")
        Private Shared ReadOnly DateLit As New Regex("#([^#]+)#")
        Private Shared ReadOnly Top As New Regex("^(\s*select\s+(?:distinct\s+)?)top\s+(\d+)\s+", RegexOptions.IgnoreCase)
        Private Shared ReadOnly AutoKey As New Regex("(\w+|\[[^\]]+\])\s+(?:autoincrement|counter)(?:\s*\(\s*\d+\s*,\s*\d+\s*\))?(?:\s+primary\s+key)?", RegexOptions.IgnoreCase)
        Private Shared ReadOnly TextType As New Regex("\b(text|varchar|char|memo|longtext|longchar)\b(\s*\(\s*\d+\s*\))?", RegexOptions.IgnoreCase)
        Private Shared ReadOnly Types As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"SHORT", "SMALLINT"}, {"SINGLE", "REAL"}, {"BYTE", "TINYINT"}, {"LONGBINARY", "BLOB"}}
        Private Shared ReadOnly JetType As New Regex("\b(short|single|byte|longbinary)\b", RegexOptions.IgnoreCase)
        Private Shared ReadOnly AlterAdd As New Regex("^\s*alter\s+table\s+(\S+)\s+add\s+(?:column\s+)?(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Private Shared ReadOnly AlterAlter As New Regex("^\s*alter\s+table\s+\S+\s+alter\s+", RegexOptions.IgnoreCase)
        Private Shared ReadOnly Between As New Regex("\bbetween\s+(-?\d+(?:\.\d+)?)\s+and\s+(-?\d+(?:\.\d+)?)", RegexOptions.IgnoreCase)

        Public Shared Function Translate(ByVal sql As String, Optional ByRef n As Integer = 0) As String
            sql = If(sql, "").Trim().TrimEnd(";"c).Trim()
            ' Literal strings are kept as they are; only the parts between them are changed.
            Dim parts = Literal.Split(sql)
            n = 0
            For i = 0 To parts.Length - 1 Step 2
                Dim s = DateLit.Replace(parts(i), Function(m) "'" & JetDate(m.Groups(1).Value).ToString(DateForm, CultureInfo.InvariantCulture) & "'")
                Dim k = n
                s = Regex.Replace(s, "\?", Function(m)
                                               k += 1
                                               Return "@p" & (k - 1)
                                           End Function)
                n = k
                s = Between.Replace(s, Function(m) If(Val(m.Groups(1).Value) > Val(m.Groups(2).Value), "between " & m.Groups(2).Value & " and " & m.Groups(1).Value, m.Value))
                parts(i) = s
            Next
            sql = String.Concat(parts)
            Dim t = Top.Match(sql)
            ' LIMIT returns exactly n rows, while Jet's TOP n also returns the rows tied with the
            ' last one on the ORDER BY columns.
            If t.Success Then sql = Top.Replace(sql, "$1") & " LIMIT " & t.Groups(2).Value
            If Regex.IsMatch(sql, "^\s*(create\s+table|alter\s+table)", RegexOptions.IgnoreCase) Then sql = Ddl(sql)
            Return sql
        End Function

        Private Shared Function Ddl(ByVal sql As String) As String
            ' SQLite keeps any type: a changed column type is not needed, so ALTER COLUMN does nothing.
            If AlterAlter.IsMatch(sql) Then Return "select 0"
            sql = AutoKey.Replace(sql, "$1 INTEGER PRIMARY KEY AUTOINCREMENT")
            sql = JetType.Replace(sql, Function(m) Types(m.Value))
            ' NOCASE folds only ASCII letters, so accented capitals and small letters still differ
            ' here, while Jet text comparisons ignore their case too.
            sql = TextType.Replace(sql, "$1$2 COLLATE NOCASE")
            Dim a = AlterAdd.Match(sql)
            If Not a.Success Then Return sql
            ' ALTER TABLE t ADD a x, b y: one ALTER per column.
            Dim cols As New List(Of String), depth = 0, start = 0, body = a.Groups(2).Value
            For i = 0 To body.Length
                If i = body.Length OrElse (body(i) = ","c AndAlso depth = 0) Then
                    cols.Add("alter table " & a.Groups(1).Value & " add column " & Regex.Replace(body.Substring(start, i - start).Trim(), "^add\s+(column\s+)?", "", RegexOptions.IgnoreCase))
                    start = i + 1
                ElseIf body(i) = "("c Then
                    depth += 1
                ElseIf body(i) = ")"c Then
                    depth -= 1
                End If
            Next
            Return String.Join("; ", cols)
        End Function

        ''' <summary>A #date# literal: month name or number, in the current culture's forms or the invariant ones.</summary>
        Friend Shared Function JetDate(ByVal s As String) As Date
            Dim d As Date
            For Each c In {CultureInfo.CurrentCulture, CultureInfo.InvariantCulture}
                Dim sep = c.DateTimeFormat.DateSeparator
                Dim forms = {"MMM/dd/yyyy", "MMM/d/yyyy", "MM/dd/yyyy", "M/d/yyyy", "yyyy/MM/dd", "MMM/dd/yyyy HH:mm:ss", "M/d/yyyy H:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"}
                If Date.TryParseExact(s.Trim(), forms, c, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
                If Date.TryParseExact(s.Trim().Replace(sep, "/"), forms, c, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
            Next
            Return Date.Parse(s, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' A parameter value as SQLite stores it: dates in the one text form, Yes/No as 1/0, numbers as double. A date is
        ''' what Jet keeps of it, an OLE date: an empty date (0001-01-01) is day 0, 1899-12-30, and a time alone falls on it.
        ''' </summary>
        Friend Shared Function ToDb(ByVal v As Object) As Object
            If v Is Nothing Then Return DBNull.Value
            If TypeOf v Is Date Then Return Date.FromOADate(CDate(v).ToOADate()).ToString(DateForm, CultureInfo.InvariantCulture)
            If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
            If TypeOf v Is Single Then Return Double.Parse(CSng(v).ToString("R", CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
            ' A Decimal becomes a Double here, so values with more than about 15 significant
            ' digits lose precision, unlike Jet's Currency and Decimal columns.
            If TypeOf v Is Decimal Then Return CDbl(v)
            Return v
        End Function

        ' Jet functions that the program's SQL calls and SQLite lacks.
        <SqliteFunction(Name:="now", Arguments:=0, FuncType:=FunctionType.Scalar)>
        Public Class NowFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                ' Returns text with fractional seconds, so an untyped now() column reads back as
                ' String in this stub, where Jet's Now gives a Date.
                Return Date.Now.ToString(DateForm, CultureInfo.InvariantCulture)
            End Function
        End Class
        <SqliteFunction(Name:="space", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Public Class SpaceFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                Return New String(" "c, CInt(args(0)))
            End Function
        End Class
        ''' <summary>Str: a number as text, a leading space for a positive one.</summary>
        <SqliteFunction(Name:="str", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Public Class StrFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                If IsDBNull(args(0)) OrElse args(0) Is Nothing Then Return DBNull.Value
                Return Microsoft.VisualBasic.Str(args(0))
            End Function
        End Class
        <SqliteFunction(Name:="month", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Public Class MonthFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                If IsDBNull(args(0)) OrElse args(0) Is Nothing Then Return DBNull.Value
                Return Date.Parse(CStr(args(0)), CultureInfo.InvariantCulture).Month
            End Function
        End Class
        <SqliteFunction(Name:="year", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Public Class YearFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                If IsDBNull(args(0)) OrElse args(0) Is Nothing Then Return DBNull.Value
                Return Date.Parse(CStr(args(0)), CultureInfo.InvariantCulture).Year
            End Function
        End Class
    End Class
End Namespace
