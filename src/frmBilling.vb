' Partial Windows Forms class for a billing screen, holding its designer controls and its
' form-level state. The state includes a master DataSet, working DataTables, mode flags, and
' constants that name the bill master, detail and account tables with their transaction type and
' number field. A PrintDocument is declared with events, so handlers elsewhere in the class can
' react to printing. Dispose frees the designer component container before the base form is
' disposed.
Imports System.Data.OleDb
Imports BriteVo.Utilities
Imports System.Numerics
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The WithEvents declarations let Handles clauses elsewhere in the class bind to these
    ''' controls' events.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnCustSearch As System.Windows.Forms.Button
    Friend WithEvents btnrefresh As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents slipNotxt As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnslip As System.Windows.Forms.Button
    Friend WithEvents chkPreview As System.Windows.Forms.CheckBox
    Friend WithEvents grpTender As System.Windows.Forms.GroupBox
    Friend WithEvents btnOKC As System.Windows.Forms.Button
    Friend WithEvents txtBalanceC As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTenderC As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTotalC As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dgEntry As System.Windows.Forms.DataGridView
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PanelCr As System.Windows.Forms.Panel

    Dim DsMaster As New DataSet
    Dim drow As DataRow
    Dim ActionFlag As String = "" 'this is used to see if an operation like Add or Edit is Happening on a master record
    ''' <summary>
    ''' These constants fix the table names, transaction code and bill-number column in one place.
    ''' </summary>
    Private Const TableMaster As String = "Bills"
    Private Const TableSub As String = "Bills_Det"
    Private Const TableAcc As String = "ACC_TRANS" 'applicable to doc which affects acc transactions (SLS, POR, GRN, PAY, REC etc
    Private Const TransType As String = "BIL" 'applicable to doc which affects acc transactions (SLS, POR, GRN, PAY, REC etc
    Private Const VchrField As String = "BILL_NO"
    Private Const VchName As String = "Bill"
    Private Const qty_action As Integer = -1
    Dim activerow As DataRow
    ''' <summary>
    ''' A standard .NET numeric format, so 1234.5 displays as "1,234.50" and 0 as "0.00".
    ''' </summary>
    Dim Amountformat As String = "#,##0.00"
    ''' <summary>
    ''' These flags start as True and are only set here, not changed in the code shown.
    ''' </summary>
    Dim isformloading As Boolean = True
    Dim isProdValidationNeeded As Boolean = True
    Dim isStartup As Boolean = True
    Dim CurrRow As Integer = 0
    Dim Printer_Name As String
    Dim isCoNamePrint As String
    Dim createdBy As String = ""

    Dim dtItems As New DataTable
    Dim dttemp As New DataTable
    Dim dtlist As DataTable
    Dim dtBankSC As DataTable
    Dim dtBankCost As DataTable
    Dim dtBankPay As DataTable
    Dim dtCustomer As DataTable

    Dim LoginOk As Boolean = False

    ''' <summary>
    ''' The document is created with the form and, being WithEvents, can raise events to Handles
    ''' methods.
    ''' </summary>
    Private WithEvents doctoprint As New System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' InitializeComponent must run first so that the controls exist before any other code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if releasing components throws.
        Try
            ' components is Nothing when the designer created no container, so the check avoids a
            ' null call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
