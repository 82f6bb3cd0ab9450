' Holds the designer-side state of a sales form: its controls, an OleDb command, adapter and
' command builder built on the shared connection cnnAcc, scratch data tables, and two
' PrintDocument objects. Field initializers run when an instance is constructed, so the database
' objects exist before InitializeComponent is called. Constants hold the table names, the
' transaction type code and the quantity and amount signs.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Management
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmsales
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its resources even if disposing the
            ' component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents chkPreview As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Paneltot As System.Windows.Forms.Panel
    Friend WithEvents btnCustSearch As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Notestxt As System.Windows.Forms.TextBox

    Dim DsMaster As New DataSet
    ''' <summary>
    ''' The command is created from cnnAcc at construction, so cnnAcc must already be set when the
    ''' form is created, or a NullReferenceException is thrown.
    ''' </summary>
    Private comm As OleDbCommand = cnnAcc.CreateCommand
    Private DA As New OleDbDataAdapter(comm)
    Private drow As DataRow
    Dim ActionFlag As String = ""

    Const TableMaster As String = "Inventory_Master"
    Const TableSub As String = "Inventory_Trans"
    Const TableAcc As String = "Acc_Trans"
    Const TransType As String = "SLS"
    Const VchrField As String = "SALE_NO"
    Const VchName As String = "Sales"
    Const qty_action As Integer = -1
    Const amt_action As Integer = 1

    Private activerow As DataRow
    Private dttemp As New DataTable
    Private dtAcc As New DataTable
    Dim isformloading As Boolean = True
    Dim isProdValidationNeeded As Boolean = True
    ''' <summary>
    ''' The command builder derives insert, update and delete commands for DA from its select
    ''' command, so it must be created after DA, which the field order here ensures.
    ''' </summary>
    Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(DA)
    Dim CurrRow As Integer = 0
    Private Printer_Name As String
    Private isCoNamePrint As String
    Private Papersizeindex As Int32 = 0
    Private WithEvents doctoprint As New Printing.PrintDocument
    Private WithEvents DocSmallPrint As New Printing.PrintDocument
    Dim PageNo As Long = 1
    Dim TotalAmt As Decimal = 0
    Dim SmallHeight As Long
    Dim PLineH As Integer = 23

    Public CashTendered As Decimal = 0
End Class
