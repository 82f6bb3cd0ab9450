' Lets the user set the opening stock balance on an account and a stored closing stock figure.
' Loading reads the accounts with group code 17, binds them to the combo box and reads the saved
' closing stock setting. The opening figure can be recalculated as product opening quantity times
' opening cost. The closing figure can be recalculated from stock movements up to the chosen date.
' OK writes the opening figure to the selected account and saves the closing text as a setting.
Imports System.Data.OleDb
Imports system.math

Public Class frmStockSet

    Private Sub frmStockSet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ThemeSet(Me, G_BackColor, G_FontColor)
        Dim rsTemp As DataTable = GetDatatable("select acc_no,Acc_Name,op_Balance from Accounts where grp_code = 17 ", cnnAcc)
        If rsTemp.Rows.Count = 0 Then
            MsgBox("Please Create an account 'OPENING STOCK' under group 'Opening Stock'", vbExclamation)
            Me.Close()
            Exit Sub
        End If

        ' The opening balance shown comes from the first returned row, which is the combo's first
        ' item once bound.
        optxt.Text = rsTemp.Rows(0)("op_Balance")
        Me.cmbopstock.ValueMember = "Acc_No"
        Me.cmbopstock.DisplayMember = "Acc_Name"
        Me.cmbopstock.DataSource = rsTemp
        cltxt.Text = GetMySetting("REPORT", "CL_STOCK", "0", "", 1, "S", "Closing stock")
    End Sub

    Private Sub CalcOS_Click(sender As Object, e As EventArgs) Handles CalcOS.Click
        optxt.Text = "0"
        ' The field is reset to 0 first, so it shows 0 when nothing is selected or the sum is
        ' null.
        If cmbopstock.SelectedIndex < 0 Then Exit Sub
        Dim dTemp As DataTable = GetDatatable("select sum( op_qty * op_cost) as Stock from products", cnnAcc)
        If dTemp.Rows.Count > 0 Then
            If Not IsDBNull(dTemp.Rows(0)(0)) Then
                optxt.Text = Math.Round(dTemp.Rows(0)(0), 0)
            End If
        End If
        dTemp.Dispose()
    End Sub

    Private Sub CalcCS_Click(sender As Object, e As EventArgs) Handles CalcCS.Click
        Me.Cursor = Cursors.WaitCursor
        ' NetQty sums Quantity * qty_action over transactions dated on or before the chosen date;
        ' products with no such transactions get null.
        Dim rsTmpProd As DataTable = GetDatatable("Select prod_code,barcode,prod_name,op_qty as Stock ,Unit,(select sum(Quantity * qty_action) from inventory_trans T where M.prod_code=T.Prod_Code and trans_date<=" & DateStr(Dtpto.Value) & " ) as NetQty,Cost,price " & _
                                              " from products M  ", cnnAcc)
        For Each tmpRow In rsTmpProd.Rows
            If IsDBNull(tmpRow("Stock")) Then tmpRow("Stock") = 0
            If IsDBNull(tmpRow("NetQty")) Then tmpRow("NetQty") = 0
            ' For example, opening quantity 10 and NetQty -4 give a Stock of 6.
            tmpRow("Stock") = tmpRow("Stock") + tmpRow("NetQty")
        Next
        ' This expression column reads the adjusted Stock, so Value is cost times the stock held
        ' at the date.
        rsTmpProd.Columns.Add("Value", Type.GetType("System.Decimal"), "Cost*Stock")
        Dim cVal As Decimal = 0
        Dim oSum As Object = rsTmpProd.Compute("sum(Value)", "")
        ' Compute returns DBNull when the table has no rows, leaving the total at 0.
        If Not IsDBNull(oSum) Then cVal = oSum
        cltxt.Text = Math.Round(cVal, 2)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        ' Val reads only a leading number, so opening stock text that is not numeric counts as 0.
        If Not Isempty(cltxt.Text) AndAlso Not IsNumeric(cltxt.Text) Then
            MsgBox("Closing stock must be a number", vbExclamation)
            Exit Sub
        End If
        If Val(optxt.Text) < 0 Or Val(cltxt.Text) < 0 Then
            MsgBox("Cannot accept negative values", vbExclamation)
            Exit Sub
        End If

        RunSQLcmd("update accounts set op_balance=" & Val(optxt.Text) & " where acc_no=" & cmbopstock.SelectedValue.ToString)
        ' The raw text is saved, so an empty closing stock is kept as empty.
        SetMySetting("REPORT", "CL_STOCK", cltxt.Text)
        Me.Close()
    End Sub
End Class
