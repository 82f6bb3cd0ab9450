Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
''' 
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSet1"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Private tableDepartments As DepartmentsDataTable
    
    Private tableRepJobCard As RepJobCardDataTable
    
    Private tableRepJobInv As RepJobInvDataTable
    
    Private tableRepSales As RepSalesDataTable
    
    Private tableRepPurch As RepPurchDataTable
    
    Private tableRepSaleItem As RepSaleItemDataTable
    
    Private tableRepStock As RepStockDataTable
    
    Private tableRepStockLedger As RepStockLedgerDataTable
    
    Private tableLedger As LedgerDataTable
    
    Private tableRepRec As RepRecDataTable
    
    Private tableTB As TBDataTable
    
    Private tablePayRoll As PayRollDataTable
    
    Private tableHouseList As HouseListDataTable
    
    Private tableMemList As MemListDataTable
    
    Private tableRepIE As RepIEDataTable
    
    Private tableDayBook As DayBookDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Departments")) Is Nothing) Then
                MyBase.Tables.Add(New DepartmentsDataTable(ds.Tables("Departments")))
            End If
            If (Not (ds.Tables("RepJobCard")) Is Nothing) Then
                MyBase.Tables.Add(New RepJobCardDataTable(ds.Tables("RepJobCard")))
            End If
            If (Not (ds.Tables("RepJobInv")) Is Nothing) Then
                MyBase.Tables.Add(New RepJobInvDataTable(ds.Tables("RepJobInv")))
            End If
            If (Not (ds.Tables("RepSales")) Is Nothing) Then
                MyBase.Tables.Add(New RepSalesDataTable(ds.Tables("RepSales")))
            End If
            If (Not (ds.Tables("RepPurch")) Is Nothing) Then
                MyBase.Tables.Add(New RepPurchDataTable(ds.Tables("RepPurch")))
            End If
            If (Not (ds.Tables("RepSaleItem")) Is Nothing) Then
                MyBase.Tables.Add(New RepSaleItemDataTable(ds.Tables("RepSaleItem")))
            End If
            If (Not (ds.Tables("RepStock")) Is Nothing) Then
                MyBase.Tables.Add(New RepStockDataTable(ds.Tables("RepStock")))
            End If
            If (Not (ds.Tables("RepStockLedger")) Is Nothing) Then
                MyBase.Tables.Add(New RepStockLedgerDataTable(ds.Tables("RepStockLedger")))
            End If
            If (Not (ds.Tables("Ledger")) Is Nothing) Then
                MyBase.Tables.Add(New LedgerDataTable(ds.Tables("Ledger")))
            End If
            If (Not (ds.Tables("RepRec")) Is Nothing) Then
                MyBase.Tables.Add(New RepRecDataTable(ds.Tables("RepRec")))
            End If
            If (Not (ds.Tables("TB")) Is Nothing) Then
                MyBase.Tables.Add(New TBDataTable(ds.Tables("TB")))
            End If
            If (Not (ds.Tables("PayRoll")) Is Nothing) Then
                MyBase.Tables.Add(New PayRollDataTable(ds.Tables("PayRoll")))
            End If
            If (Not (ds.Tables("HouseList")) Is Nothing) Then
                MyBase.Tables.Add(New HouseListDataTable(ds.Tables("HouseList")))
            End If
            If (Not (ds.Tables("MemList")) Is Nothing) Then
                MyBase.Tables.Add(New MemListDataTable(ds.Tables("MemList")))
            End If
            If (Not (ds.Tables("RepIE")) Is Nothing) Then
                MyBase.Tables.Add(New RepIEDataTable(ds.Tables("RepIE")))
            End If
            If (Not (ds.Tables("DayBook")) Is Nothing) Then
                MyBase.Tables.Add(New DayBookDataTable(ds.Tables("DayBook")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Departments() As DepartmentsDataTable
        Get
            Return Me.tableDepartments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RepJobCard() As RepJobCardDataTable
        Get
            Return Me.tableRepJobCard
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RepJobInv() As RepJobInvDataTable
        Get
            Return Me.tableRepJobInv
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RepSales() As RepSalesDataTable
        Get
            Return Me.tableRepSales
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RepPurch() As RepPurchDataTable
        Get
            Return Me.tableRepPurch
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RepSaleItem() As RepSaleItemDataTable
        Get
            Return Me.tableRepSaleItem
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RepStock() As RepStockDataTable
        Get
            Return Me.tableRepStock
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RepStockLedger() As RepStockLedgerDataTable
        Get
            Return Me.tableRepStockLedger
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Ledger() As LedgerDataTable
        Get
            Return Me.tableLedger
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RepRec() As RepRecDataTable
        Get
            Return Me.tableRepRec
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TB() As TBDataTable
        Get
            Return Me.tableTB
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PayRoll() As PayRollDataTable
        Get
            Return Me.tablePayRoll
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HouseList() As HouseListDataTable
        Get
            Return Me.tableHouseList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MemList() As MemListDataTable
        Get
            Return Me.tableMemList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RepIE() As RepIEDataTable
        Get
            Return Me.tableRepIE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DayBook() As DayBookDataTable
        Get
            Return Me.tableDayBook
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSet1 = CType(MyBase.Clone,DataSet1)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Departments")) Is Nothing) Then
                MyBase.Tables.Add(New DepartmentsDataTable(ds.Tables("Departments")))
            End If
            If (Not (ds.Tables("RepJobCard")) Is Nothing) Then
                MyBase.Tables.Add(New RepJobCardDataTable(ds.Tables("RepJobCard")))
            End If
            If (Not (ds.Tables("RepJobInv")) Is Nothing) Then
                MyBase.Tables.Add(New RepJobInvDataTable(ds.Tables("RepJobInv")))
            End If
            If (Not (ds.Tables("RepSales")) Is Nothing) Then
                MyBase.Tables.Add(New RepSalesDataTable(ds.Tables("RepSales")))
            End If
            If (Not (ds.Tables("RepPurch")) Is Nothing) Then
                MyBase.Tables.Add(New RepPurchDataTable(ds.Tables("RepPurch")))
            End If
            If (Not (ds.Tables("RepSaleItem")) Is Nothing) Then
                MyBase.Tables.Add(New RepSaleItemDataTable(ds.Tables("RepSaleItem")))
            End If
            If (Not (ds.Tables("RepStock")) Is Nothing) Then
                MyBase.Tables.Add(New RepStockDataTable(ds.Tables("RepStock")))
            End If
            If (Not (ds.Tables("RepStockLedger")) Is Nothing) Then
                MyBase.Tables.Add(New RepStockLedgerDataTable(ds.Tables("RepStockLedger")))
            End If
            If (Not (ds.Tables("Ledger")) Is Nothing) Then
                MyBase.Tables.Add(New LedgerDataTable(ds.Tables("Ledger")))
            End If
            If (Not (ds.Tables("RepRec")) Is Nothing) Then
                MyBase.Tables.Add(New RepRecDataTable(ds.Tables("RepRec")))
            End If
            If (Not (ds.Tables("TB")) Is Nothing) Then
                MyBase.Tables.Add(New TBDataTable(ds.Tables("TB")))
            End If
            If (Not (ds.Tables("PayRoll")) Is Nothing) Then
                MyBase.Tables.Add(New PayRollDataTable(ds.Tables("PayRoll")))
            End If
            If (Not (ds.Tables("HouseList")) Is Nothing) Then
                MyBase.Tables.Add(New HouseListDataTable(ds.Tables("HouseList")))
            End If
            If (Not (ds.Tables("MemList")) Is Nothing) Then
                MyBase.Tables.Add(New MemListDataTable(ds.Tables("MemList")))
            End If
            If (Not (ds.Tables("RepIE")) Is Nothing) Then
                MyBase.Tables.Add(New RepIEDataTable(ds.Tables("RepIE")))
            End If
            If (Not (ds.Tables("DayBook")) Is Nothing) Then
                MyBase.Tables.Add(New DayBookDataTable(ds.Tables("DayBook")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableDepartments = CType(MyBase.Tables("Departments"),DepartmentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDepartments) Is Nothing) Then
                Me.tableDepartments.InitVars
            End If
        End If
        Me.tableRepJobCard = CType(MyBase.Tables("RepJobCard"),RepJobCardDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRepJobCard) Is Nothing) Then
                Me.tableRepJobCard.InitVars
            End If
        End If
        Me.tableRepJobInv = CType(MyBase.Tables("RepJobInv"),RepJobInvDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRepJobInv) Is Nothing) Then
                Me.tableRepJobInv.InitVars
            End If
        End If
        Me.tableRepSales = CType(MyBase.Tables("RepSales"),RepSalesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRepSales) Is Nothing) Then
                Me.tableRepSales.InitVars
            End If
        End If
        Me.tableRepPurch = CType(MyBase.Tables("RepPurch"),RepPurchDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRepPurch) Is Nothing) Then
                Me.tableRepPurch.InitVars
            End If
        End If
        Me.tableRepSaleItem = CType(MyBase.Tables("RepSaleItem"),RepSaleItemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRepSaleItem) Is Nothing) Then
                Me.tableRepSaleItem.InitVars
            End If
        End If
        Me.tableRepStock = CType(MyBase.Tables("RepStock"),RepStockDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRepStock) Is Nothing) Then
                Me.tableRepStock.InitVars
            End If
        End If
        Me.tableRepStockLedger = CType(MyBase.Tables("RepStockLedger"),RepStockLedgerDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRepStockLedger) Is Nothing) Then
                Me.tableRepStockLedger.InitVars
            End If
        End If
        Me.tableLedger = CType(MyBase.Tables("Ledger"),LedgerDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLedger) Is Nothing) Then
                Me.tableLedger.InitVars
            End If
        End If
        Me.tableRepRec = CType(MyBase.Tables("RepRec"),RepRecDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRepRec) Is Nothing) Then
                Me.tableRepRec.InitVars
            End If
        End If
        Me.tableTB = CType(MyBase.Tables("TB"),TBDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTB) Is Nothing) Then
                Me.tableTB.InitVars
            End If
        End If
        Me.tablePayRoll = CType(MyBase.Tables("PayRoll"),PayRollDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePayRoll) Is Nothing) Then
                Me.tablePayRoll.InitVars
            End If
        End If
        Me.tableHouseList = CType(MyBase.Tables("HouseList"),HouseListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHouseList) Is Nothing) Then
                Me.tableHouseList.InitVars
            End If
        End If
        Me.tableMemList = CType(MyBase.Tables("MemList"),MemListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMemList) Is Nothing) Then
                Me.tableMemList.InitVars
            End If
        End If
        Me.tableRepIE = CType(MyBase.Tables("RepIE"),RepIEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRepIE) Is Nothing) Then
                Me.tableRepIE.InitVars
            End If
        End If
        Me.tableDayBook = CType(MyBase.Tables("DayBook"),DayBookDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDayBook) Is Nothing) Then
                Me.tableDayBook.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSet1"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSet1.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDepartments = New DepartmentsDataTable()
        MyBase.Tables.Add(Me.tableDepartments)
        Me.tableRepJobCard = New RepJobCardDataTable()
        MyBase.Tables.Add(Me.tableRepJobCard)
        Me.tableRepJobInv = New RepJobInvDataTable()
        MyBase.Tables.Add(Me.tableRepJobInv)
        Me.tableRepSales = New RepSalesDataTable()
        MyBase.Tables.Add(Me.tableRepSales)
        Me.tableRepPurch = New RepPurchDataTable()
        MyBase.Tables.Add(Me.tableRepPurch)
        Me.tableRepSaleItem = New RepSaleItemDataTable()
        MyBase.Tables.Add(Me.tableRepSaleItem)
        Me.tableRepStock = New RepStockDataTable()
        MyBase.Tables.Add(Me.tableRepStock)
        Me.tableRepStockLedger = New RepStockLedgerDataTable()
        MyBase.Tables.Add(Me.tableRepStockLedger)
        Me.tableLedger = New LedgerDataTable()
        MyBase.Tables.Add(Me.tableLedger)
        Me.tableRepRec = New RepRecDataTable()
        MyBase.Tables.Add(Me.tableRepRec)
        Me.tableTB = New TBDataTable()
        MyBase.Tables.Add(Me.tableTB)
        Me.tablePayRoll = New PayRollDataTable()
        MyBase.Tables.Add(Me.tablePayRoll)
        Me.tableHouseList = New HouseListDataTable()
        MyBase.Tables.Add(Me.tableHouseList)
        Me.tableMemList = New MemListDataTable()
        MyBase.Tables.Add(Me.tableMemList)
        Me.tableRepIE = New RepIEDataTable()
        MyBase.Tables.Add(Me.tableRepIE)
        Me.tableDayBook = New DayBookDataTable()
        MyBase.Tables.Add(Me.tableDayBook)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeDepartments() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeRepJobCard() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeRepJobInv() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeRepSales() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeRepPurch() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeRepSaleItem() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeRepStock() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeRepStockLedger() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeLedger() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeRepRec() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeTB() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializePayRoll() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeHouseList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeMemList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeRepIE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeDayBook() As Boolean
        Return false
    End Function
    
End Class
