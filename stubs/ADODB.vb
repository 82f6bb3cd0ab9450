' Stand-in for the ADODB, ADOX and DAO COM libraries (Microsoft Data Access Components).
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
    Public Class Connection
        Public Property ConnectionString As String
        Public ReadOnly Property State As Integer
        Public Sub Open()
        End Sub
        Public Function Execute(ByVal CommandText As String) As Object
            Return Nothing
        End Function
        Public Sub Close()
        End Sub
        Public Sub Dispose()
        End Sub
    End Class
    Public Class Field
        Public Property Name As String
        Public Property Value As Object
    End Class
    Public Class Fields
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Return Nothing
            End Get
        End Property
        Public ReadOnly Property Count As Integer
    End Class
    Public Class Recordset
        Public ReadOnly Property Fields As New Fields
        Public ReadOnly Property EOF As Boolean
        Public Sub Open(ByVal Source As String, ByVal ActiveConnection As Connection, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified)
        End Sub
        Public Sub AddNew()
        End Sub
        Public Sub Update()
        End Sub
        Public Sub MoveNext()
        End Sub
        Public Sub Requery(Optional ByVal Options As Integer = -1)
        End Sub
        Public Sub Close()
        End Sub
    End Class
    Public Class Parameter
    End Class
    Public Class Parameters
        Public Sub Append(ByVal Item As Parameter)
        End Sub
    End Class
    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New Parameters
        Public Function CreateParameter(ByVal Name As String, ByVal Type As DataTypeEnum, ByVal Direction As ParameterDirectionEnum, ByVal Size As Integer, ByVal Value As Object) As Parameter
            Return New Parameter
        End Function
        Public Function Execute() As Object
            Return Nothing
        End Function
    End Class
End Namespace
Namespace Global.ADOX
    Public Class Catalog
        Public Function Create(ByVal ConnectString As String) As Object
            Return Nothing
        End Function
    End Class
End Namespace
Namespace Global.DAO
    Public Class DBEngine
        Public ReadOnly Property Workspaces(ByVal Index As Integer) As Workspace
            Get
                Return New Workspace
            End Get
        End Property
    End Class
    Public Class Workspace
        Public Function CreateDatabase(ByVal Name As String, ByVal Locale As String) As Object
            Return Nothing
        End Function
    End Class
End Namespace
