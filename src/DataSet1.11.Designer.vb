Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class PayRollDataTable
        Inherits Global.System.Data.TypedTableBase(Of PayRollRow)

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Private Sub InitClass()
            columnSL_No = New Global.System.Data.DataColumn("SL_No", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnSL_No)
            columnAcc_No = New Global.System.Data.DataColumn("Acc_No", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnAcc_No)
            columnAcc_Name = New Global.System.Data.DataColumn("Acc_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnAcc_Name)
            columnBasic = New Global.System.Data.DataColumn("Basic", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnBasic)
            columnAllowance = New Global.System.Data.DataColumn("Allowance", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnAllowance)
            columnLeave_Days = New Global.System.Data.DataColumn("Leave_Days", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnLeave_Days)
            columnLeave_Amt = New Global.System.Data.DataColumn("Leave_Amt", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnLeave_Amt)
            columnTotal = New Global.System.Data.DataColumn("Total", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnTotal)
            columnCash_Leave = New Global.System.Data.DataColumn("Cash_Leave", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnCash_Leave)
            columnMed_Leave = New Global.System.Data.DataColumn("Med_Leave", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnMed_Leave)
            columnD_L = New Global.System.Data.DataColumn("D_L", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_L)
            columnLLP = New Global.System.Data.DataColumn("LLP", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnLLP)
            columnDeduction = New Global.System.Data.DataColumn("Deduction", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnDeduction)
            columnNetAmount = New Global.System.Data.DataColumn("NetAmount", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnNetAmount)
            columnEmp_No = New Global.System.Data.DataColumn("Emp_No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnEmp_No)
            Me.columnSL_No.Caption = "DataColumn1"
            Me.columnAcc_No.Caption = "DataColumn1"
            Me.columnAcc_Name.Caption = "DataColumn1"
            Me.columnBasic.Caption = "DataColumn1"
            Me.columnAllowance.Caption = "DataColumn1"
            Me.columnLeave_Days.Caption = "DataColumn1"
            Me.columnLeave_Amt.Caption = "DataColumn1"
            Me.columnTotal.Caption = "DataColumn1"
            Me.columnCash_Leave.Caption = "DataColumn1"
            Me.columnMed_Leave.Caption = "DataColumn1"
            Me.columnD_L.Caption = "DataColumn1"
            Me.columnDeduction.Caption = "DataColumn1"
            Me.columnNetAmount.Caption = "DataColumn1"
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function NewPayRollRow() As PayRollRow
            Return CType(Me.NewRow, PayRollRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PayRollRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PayRollRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PayRollRowChanged(Me, New PayRollRowChangeEvent(CType(e.Row, PayRollRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PayRollRowChanging(Me, New PayRollRowChangeEvent(CType(e.Row, PayRollRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PayRollRowDeleted(Me, New PayRollRowChangeEvent(CType(e.Row, PayRollRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PayRollRowDeleting(Me, New PayRollRowChangeEvent(CType(e.Row, PayRollRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub RemovePayRollRow(ByVal row As PayRollRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSet1 = New DataSet1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "PayRollDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class HouseListDataTable
        Inherits Global.System.Data.TypedTableBase(Of HouseListRow)

        Private columnMahallNo As Global.System.Data.DataColumn

        Private columnWard_No As Global.System.Data.DataColumn

        Private columnGov_HouseNo As Global.System.Data.DataColumn

        Private columnLeader_Name As Global.System.Data.DataColumn

        Private columnHouse_Name As Global.System.Data.DataColumn

        Private columnPhone As Global.System.Data.DataColumn

        Private columnArea As Global.System.Data.DataColumn

        Private columnPanjayath As Global.System.Data.DataColumn

        Private columnration_type As Global.System.Data.DataColumn

        Private columnhelp_status As Global.System.Data.DataColumn

        Private columnhouse_status As Global.System.Data.DataColumn

        Private columnFin_Status As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub New()
            MyBase.New
            Me.TableName = "HouseList"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property MahallNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMahallNo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property Ward_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWard_No
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property Gov_HouseNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGov_HouseNo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property Leader_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeader_Name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property House_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouse_Name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property PhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property AreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArea
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property PanjayathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPanjayath
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ration_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnration_type
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property help_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhelp_status
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property house_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhouse_status
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property Fin_StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFin_Status
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
         Global.System.ComponentModel.Browsable(false)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As HouseListRow
            Get
                Return CType(Me.Rows(index),HouseListRow)
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event HouseListRowChanging As HouseListRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event HouseListRowChanged As HouseListRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event HouseListRowDeleting As HouseListRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event HouseListRowDeleted As HouseListRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Overloads Sub AddHouseListRow(ByVal row As HouseListRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Overloads Function AddHouseListRow(ByVal MahallNo As String, ByVal Ward_No As String, ByVal Gov_HouseNo As String, ByVal Leader_Name As String, ByVal House_Name As String, ByVal Phone As String, ByVal Area As String, ByVal Panjayath As String, ByVal ration_type As String, ByVal help_status As String, ByVal house_status As String, ByVal Fin_Status As String) As HouseListRow
            Dim rowHouseListRow As HouseListRow = CType(Me.NewRow,HouseListRow)
            Dim columnValuesArray() As Object = New Object() {MahallNo, Ward_No, Gov_HouseNo, Leader_Name, House_Name, Phone, Area, Panjayath, ration_type, help_status, house_status, Fin_Status}
            rowHouseListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHouseListRow)
            Return rowHouseListRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As HouseListDataTable = CType(MyBase.Clone,HouseListDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HouseListDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Friend Sub InitVars()
            Me.columnMahallNo = MyBase.Columns("MahallNo")
            Me.columnWard_No = MyBase.Columns("Ward_No")
            Me.columnGov_HouseNo = MyBase.Columns("Gov_HouseNo")
            Me.columnLeader_Name = MyBase.Columns("Leader_Name")
            Me.columnHouse_Name = MyBase.Columns("House_Name")
            Me.columnPhone = MyBase.Columns("Phone")
            Me.columnArea = MyBase.Columns("Area")
            Me.columnPanjayath = MyBase.Columns("Panjayath")
            Me.columnration_type = MyBase.Columns("ration_type")
            Me.columnhelp_status = MyBase.Columns("help_status")
            Me.columnhouse_status = MyBase.Columns("house_status")
            Me.columnFin_Status = MyBase.Columns("Fin_Status")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Private Sub InitClass()
            Me.columnMahallNo = New Global.System.Data.DataColumn("MahallNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMahallNo)
            Me.columnWard_No = New Global.System.Data.DataColumn("Ward_No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWard_No)
            Me.columnGov_HouseNo = New Global.System.Data.DataColumn("Gov_HouseNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGov_HouseNo)
            Me.columnLeader_Name = New Global.System.Data.DataColumn("Leader_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeader_Name)
            Me.columnHouse_Name = New Global.System.Data.DataColumn("House_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouse_Name)
            Me.columnPhone = New Global.System.Data.DataColumn("Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone)
            Me.columnArea = New Global.System.Data.DataColumn("Area", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea)
            Me.columnPanjayath = New Global.System.Data.DataColumn("Panjayath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPanjayath)
            Me.columnration_type = New Global.System.Data.DataColumn("ration_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnration_type)
            Me.columnhelp_status = New Global.System.Data.DataColumn("help_status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhelp_status)
            Me.columnhouse_status = New Global.System.Data.DataColumn("house_status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhouse_status)
            Me.columnFin_Status = New Global.System.Data.DataColumn("Fin_Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFin_Status)
            Me.columnMahallNo.Caption = "DataColumn1"
            Me.columnWard_No.Caption = "DataColumn1"
            Me.columnGov_HouseNo.Caption = "DataColumn1"
            Me.columnLeader_Name.Caption = "DataColumn1"
            Me.columnHouse_Name.Caption = "DataColumn1"
            Me.columnPhone.Caption = "DataColumn1"
            Me.columnArea.Caption = "DataColumn1"
            Me.columnPanjayath.Caption = "DataColumn1"
            Me.columnration_type.Caption = "DataColumn1"
            Me.columnhelp_status.Caption = "DataColumn1"
            Me.columnhouse_status.Caption = "DataColumn1"
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function NewHouseListRow() As HouseListRow
            Return CType(Me.NewRow,HouseListRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HouseListRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HouseListRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent HouseListRowChanged(Me, New HouseListRowChangeEvent(CType(e.Row,HouseListRow), e.Action))
        End Sub

    End Class

End Class
