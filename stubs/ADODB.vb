' Stand-in for the ADODB, ADOX, DAO and JRO COM libraries (Microsoft Data Access Components), over the
' same SQLite files and SQL translation as the System.Data.OleDb stand-in (OleDb.vb).
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

Namespace Global.ADODB
    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenForwardOnly = 0
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum
    Public Enum LockTypeEnum
        adLockUnspecified = -1
        adLockReadOnly = 1
        adLockPessimistic = 2
        adLockOptimistic = 3
        adLockBatchOptimistic = 4
    End Enum
    Public Enum DataTypeEnum
        adVarWChar = 202
    End Enum
    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum
    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    ''' <summary>A database connection: the same file and SQL translation as OleDbConnection.</summary>
    Public Class Connection
        Friend Cnn As New OleDbConnection
        Public Property ConnectionString As String
        Public ReadOnly Property State As Integer
            Get
                Return If(Cnn.State = ConnectionState.Open, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property
        Public Sub Open(Optional ByVal ConnectionString As String = "")
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Cnn.ConnectionString = Me.ConnectionString
            Cnn.Open()
        End Sub
        ''' <summary>
        ''' Runs the text as a statement and returns Nothing, whereas ADO's Connection.Execute
        ''' returns a Recordset that can be read.
        ''' </summary>
        Public Function Execute(ByVal CommandText As String) As Object
            Using c As New OleDbCommand(CommandText, Cnn)
                c.ExecuteNonQuery()
            End Using
            Return Nothing
        End Function
        Public Sub Close()
            Cnn.Close()
        End Sub
        Public Sub Dispose()
            Cnn.Dispose()
        End Sub
    End Class

    ''' <summary>One column of the recordset's current row.</summary>
    Public Class Field
        Private ReadOnly rs As Recordset
        Private ReadOnly col As DataColumn
        Friend Sub New(ByVal owner As Recordset, ByVal column As DataColumn)
            rs = owner
            col = column
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return col.ColumnName
            End Get
        End Property
        Public Property Value As Object
            Get
                Return rs.Current(col)
            End Get
            Set(value As Object)
                rs.Current(col) = If(value, DBNull.Value)
            End Set
        End Property
    End Class
    Public Class Fields
        Private ReadOnly rs As Recordset
        Friend Sub New(ByVal owner As Recordset)
            rs = owner
        End Sub
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Dim c = If(TypeOf Index Is String, rs.Table.Columns(CStr(Index)), rs.Table.Columns(CInt(Index)))
                If c Is Nothing Then Throw New IndexOutOfRangeException("Item cannot be found in the collection: " & CStr(Index))
                Return New Field(rs, c)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return rs.Table.Columns.Count
            End Get
        End Property
    End Class

    ''' <summary>The rows of a "select * from table ..." query; AddNew/Update write the current row back by its rowid.</summary>
    Public Class Recordset
        Friend Table As New DataTable
        Private ReadOnly rowIds As New List(Of Object)
        Private pos As Integer
        Private source As String
        Private conn As Connection
        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Me)
            End Get
        End Property
        Public ReadOnly Property EOF As Boolean
            Get
                Return pos >= Table.Rows.Count
            End Get
        End Property
        Friend ReadOnly Property Current As DataRow
            Get
                If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
                Return Table.Rows(pos)
            End Get
        End Property
        ''' <summary>
        ''' CursorType and LockType are ignored here, unlike ADO. Source is treated as a select *
        ''' query, because the first column read back is taken as each row's rowid and then removed.
        ''' </summary>
        Public Sub Open(ByVal Source As String, ByVal ActiveConnection As Connection, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified)
            Me.source = Source
            conn = ActiveConnection
            Table = New DataTable
            Dim sql = Regex.Replace(Source, "^\s*select\s+\*", "select rowid as rs_rowid_, *", RegexOptions.IgnoreCase)
            Using da As New OleDbDataAdapter(New OleDbCommand(sql, conn.Cnn))
                da.Fill(Table)
            End Using
            rowIds.Clear()
            For Each r As DataRow In Table.Rows
                rowIds.Add(r(0))
            Next
            Table.Columns.RemoveAt(0)
            Table.AcceptChanges()
            pos = 0
        End Sub
        Public Sub AddNew()
            Table.Rows.Add(Table.NewRow())
            rowIds.Add(Nothing)
            pos = Table.Rows.Count - 1
        End Sub
        Public Sub Update()
            Dim row = Current
            ' A new row takes the columns set (the others keep their defaults); a stored row the columns changed.
            Dim cols = Table.Columns.Cast(Of DataColumn).Where(Function(c) If(row.RowState = DataRowState.Added, Not Convert.IsDBNull(row(c)), Not Equals(row(c, DataRowVersion.Original), row(c)))).ToList()
            If cols.Count = 0 AndAlso row.RowState <> DataRowState.Added Then Return
            Dim tableName = Regex.Match(source, "\bfrom\s+(\[[^\]]+\]|\w+)", RegexOptions.IgnoreCase).Groups(1).Value
            Dim sql As String
            If rowIds(pos) Is Nothing Then
                sql = If(cols.Count = 0, "insert into " & tableName & " default values", "insert into " & tableName & " (" & String.Join(",", cols.Select(Function(c) "[" & c.ColumnName & "]")) & ") values (" & String.Join(",", cols.Select(Function(c) "?")) & ")")
            Else
                sql = "update " & tableName & " set " & String.Join(",", cols.Select(Function(c) "[" & c.ColumnName & "]=?")) & " where rowid=?"
            End If
            Using c As New OleDbCommand(sql, conn.Cnn)
                For Each col In cols
                    c.Parameters.AddWithValue("?", row(col))
                Next
                If rowIds(pos) IsNot Nothing Then c.Parameters.AddWithValue("?", rowIds(pos))
                c.ExecuteNonQuery()
            End Using
            If rowIds(pos) Is Nothing Then
                Using c As New OleDbCommand("select last_insert_rowid()", conn.Cnn)
                    rowIds(pos) = c.ExecuteScalar()
                End Using
            End If
            row.AcceptChanges()
        End Sub
        ''' <summary>
        ''' Moves on even past the end without any error, whereas ADO raises an error when MoveNext
        ''' is called while EOF is already True.
        ''' </summary>
        Public Sub MoveNext()
            pos += 1
        End Sub
        Public Sub Requery(Optional ByVal Options As Integer = -1)
            Open(source, conn)
        End Sub
        Public Sub Close()
            Table = New DataTable
            pos = 0
        End Sub
    End Class
    Public Class Parameter
        Friend Value As Object
    End Class
    Public Class Parameters
        Friend ReadOnly List As New List(Of Parameter)
        Public Sub Append(ByVal Item As Parameter)
            List.Add(Item)
        End Sub
    End Class
    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New Parameters
        ''' <summary>
        ''' Only the value is kept; name, type, direction and size are ignored, whereas ADO stores
        ''' them on the Parameter.
        ''' </summary>
        Public Function CreateParameter(ByVal Name As String, ByVal Type As DataTypeEnum, ByVal Direction As ParameterDirectionEnum, ByVal Size As Integer, ByVal Value As Object) As Parameter
            Return New Parameter With {.Value = Value}
        End Function
        Public Function Execute() As Object
            Using c As New OleDbCommand(CommandText, ActiveConnection.Cnn)
                For Each p In Parameters.List
                    c.Parameters.AddWithValue("?", p.Value)
                Next
                c.ExecuteNonQuery()
            End Using
            Return Nothing
        End Function
    End Class
End Namespace
Namespace Global.ADOX
    Public Class Catalog
        ''' <summary>Makes an empty database file, named by the connection string's Data Source.</summary>
        Public Function Create(ByVal ConnectString As String) As Object
            Dim path = OleDbConnection.FilePath(ConnectString)
            If IO.File.Exists(path) Then Throw New InvalidOperationException("Database already exists.")
            Mono.Data.Sqlite.SqliteConnection.CreateFile(path)
            Return Nothing
        End Function
    End Class
End Namespace
Namespace Global.DAO
    Public Class DBEngine
        ''' <summary>
        ''' Index is ignored and each read gives a new Workspace, whereas DAO returns the existing
        ''' workspace at that position.
        ''' </summary>
        Public ReadOnly Property Workspaces(ByVal Index As Integer) As Workspace
            Get
                Return New Workspace
            End Get
        End Property
    End Class
    Public Class Workspace
        ''' <summary>
        ''' Locale is ignored and Nothing is returned, whereas DAO's CreateDatabase returns the new
        ''' Database object, already open.
        ''' </summary>
        Public Function CreateDatabase(ByVal Name As String, ByVal Locale As String) As Object
            Return New ADOX.Catalog().Create("Data Source=" & Name)
        End Function
    End Class
End Namespace
Namespace Global.JRO
    ''' <summary>Compacting a SQLite file is copying it: source and destination are given as connection strings.</summary>
    <Runtime.InteropServices.ProgId("JRO.JetEngine")>
    Public Class JetEngine
        ''' <summary>
        ''' Copies the file unchanged and does no compacting, unlike JRO.
        ''' </summary>
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            IO.File.Copy(OleDbConnection.FilePath(SourceConnection), OleDbConnection.FilePath(Destconnection))
        End Sub
    End Class
End Namespace
