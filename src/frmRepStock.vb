' Builds a stock-on-date report for products, filtered by category and group. LoadCombos fills the
' filters when the form loads. btnShow_Click queries each product's opening quantity plus its
' summed inventory movements up to the chosen date. It then drops zero or negative rows unless
' they are asked for, optionally adds a value column, binds the result to the grid and totals it.
' DtRep and ReportHeading are set only by btnShow_Click, and the preview and Excel export reuse
' them, so Show must run before either.
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms

Public Class frmRepStock

	''' <summary>
	''' The result table is shared by the Show, preview and clear handlers, and it stays Nothing
	''' until the first Show.
	''' </summary>
	Dim DtRep As DataTable
	Dim dtAcc As DataTable
	Dim dtGroup As DataTable
	Dim ReportHeading As String
	Private Sub LoadCombos()
		dtGroup = GetDatatable("Select group_code,group_name from prod_group ", cnnAcc)
		' Adds a synthetic "<All>" entry. AcceptChanges marks it as unchanged, so the table
		' carries no pending insert.
		Dim AllRow As DataRow = dtGroup.NewRow()
		AllRow.Item("group_code") = "<All>"
		AllRow.Item("Group_Name") = "<All>"
		dtGroup.Rows.Add(AllRow)
		dtGroup.AcceptChanges()
		dtGroup.DefaultView.Sort = "group_Name"
		cmbGroup.ValueMember = "group_code"
		cmbGroup.DisplayMember = "group_Name"
		cmbGroup.DataSource = dtGroup
		' btnShow_Click treats index 0 of either combo as "no filter".
		cmbGroup.SelectedIndex = 0
		cmbCategory.SelectedIndex = 0
	End Sub

	Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
		Dim CatString = ""
		ReportHeading = "Stock Report Dated " & Format(Dtpto.Value, "dd-MMM-yyyy")
		If cmbCategory.SelectedIndex > 0 Then
			' The combo's position is used directly as the category id, so the item order in
			' cmbCategory must match the cat_id values.
			CatString += " where cat_id=" & cmbCategory.SelectedIndex
		End If

		ReportHeading += "  (Category : " & cmbCategory.Text & ")"

		If cmbGroup.SelectedIndex > 0 Then
			' A category clause may already have opened the WHERE, and if so the group condition
			' is joined with AND.
			If CatString.Contains("where") Then
				CatString += " and "
			Else
				CatString += " where "
			End If
			CatString += " group_code like '" & Replace(cmbGroup.SelectedValue.ToString(), "'", "''") & "'"
		End If

		ReportHeading += "  (Group : " & cmbGroup.Text & ")"
		btnShow.Text = "Refresh"
		Me.Cursor = Cursors.WaitCursor
		Dim sqlStr As String = ""
		' The correlated subquery sums Quantity * qty_action per product up to the date, and it
		' yields NULL when there are no movements. Example: op_qty 10 with movements summing to -3
		' gives Stock 7.
		sqlStr = "Select prod_code,barcode,prod_name,op_qty as Stock " _
			& ",Unit,(select sum(Quantity * qty_action) from inventory_trans T where M.prod_code=T.Prod_Code and trans_date<=" & DateStr(Dtpto.Value) & " ) as NetQty," _
			& "Cost,price  from products M   " & CatString _
		   & " order by prod_Name"
		DtRep = GetDatatable(sqlStr, cnnAcc)
		For Each Dr In DtRep.Rows
			' NULLs are turned into 0 first, because adding DBNull would fail.
			If IsDBNull(Dr("Stock")) Then
				Dr("Stock") = 0
			End If
			If IsDBNull(Dr("NetQty")) Then
				Dr("NetQty") = 0
			End If
			Dr("Stock") = Dr("Stock") + Dr("NetQty")
		Next

		' NetQty has been folded into Stock, so it is dropped from the grid and the report.
		DtRep.Columns.Remove("NetQty")

		If chkzerostock.Checked = False Then
			Dim rows() As DataRow
			' Delete only marks the rows, but the bound view and Compute both leave out deleted
			' rows.
			rows = DtRep.Select("Stock=0")
			For i = 0 To rows.Length - 1
				rows(i).Delete()
			Next
		End If

		If chkminusstock.Checked = False Then
			Dim rows() As DataRow
			rows = DtRep.Select("Stock<0")
			For i = 0 To rows.Length - 1
				rows(i).Delete()
			Next
		End If
		If chkcost.Checked = False Then
			DtRep.Columns.Remove("Cost")
			DtRep.Columns.Remove("Price")
		Else
			' This is an expression column, recomputed from the row, for example Cost 2.5 × Stock
			' 7 = 17.5.
			DtRep.Columns.Add("Value", Type.GetType("System.Decimal"), "Cost*Stock")
		End If
		' Clearing the columns first removes the layout of an earlier run, such as the Cost and
		' Price columns, before the table is rebound.
		DataGridView1.Columns.Clear()
		DataGridView1.DataSource = DtRep
		DataGridView1.Columns("prod_name").Width = 300
		DataGridView1.Columns("unit").Width = 50
		If chkcost.Checked = True Then
			DataGridView1.Columns("cost").DefaultCellStyle.Format = Rateformat
			DataGridView1.Columns("cost").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
			DataGridView1.Columns("price").DefaultCellStyle.Format = Rateformat
			DataGridView1.Columns("price").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
			DataGridView1.Columns("Value").Width = 80
			DataGridView1.Columns("Value").DefaultCellStyle.Format = Amountformat
			DataGridView1.Columns("Value").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
		End If
		DataGridView1.Columns("Stock").Width = 80
		DataGridView1.Columns("Stock").DefaultCellStyle.Format = "###0.00"
		DataGridView1.Columns("Stock").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
		Dim Total As Decimal = 0
		If chkcost.Checked = True Then
			' Sum returns DBNull when no rows remain, so Total then stays 0. It also stays 0 when
			' costs are hidden.
			Dim SumValue As Object = DtRep.Compute("sum(Value)", "")
			If Not IsDBNull(SumValue) Then Total = CDec(SumValue)
		End If
		lblTotal.Text = " Total : " & Format(Total, Rateformat)
		btnPreview.Enabled = True
		Me.Cursor = Cursors.Default

	End Sub

	Private Sub frmRepStock_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
		Me.Dispose()
	End Sub

	Private Sub frmRepStock_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
		If Asc(e.KeyChar) = Keys.Escape Then Me.Close()
	End Sub

	Private Sub frmRepStock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		ThemeSet(Me, G_BackColor, G_FontColor)
		Dtpto.Value = Date.Today
		Dtpto.Format = DateTimePickerFormat.Custom
		Dtpto.CustomFormat = DateFormat
		LoadCombos()

	End Sub

	Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
		' The report definition is read as an embedded resource named after the assembly.
		Dim rptName = AssemblyName & ".RepStock.rdlc"
		Dim rptDs1 As New ReportDataSource
		Me.Cursor = Cursors.WaitCursor
		Try
			Dim p As New List(Of ReportParameter)
			p.Add(New ReportParameter("Heading", ReportHeading))
			p.Add(New ReportParameter("CompanyName", ActiveCompany.Name))
			p.Add(New ReportParameter("DtFormat", DateFormat))
			p.Add(New ReportParameter("Amountformat", Amountformat))
			p.Add(New ReportParameter("TaxSystem", G_TaxSystem))
			Dim reportForm As New frmReportvieweBill
			reportForm.ReportViewer1.LocalReport.ReportEmbeddedResource = rptName
			' This name must match the dataset name inside the RDLC, or the report gets no data.
			rptDs1.Name = "DataSet1_RepStock"
			rptDs1.Value = DtRep
			reportForm.ReportViewer1.LocalReport.DataSources.Add(rptDs1)
			reportForm.ReportViewer1.LocalReport.SetParameters(p)
			reportForm.Show()
			reportForm.ReportViewer1.RefreshReport()
			Me.Cursor = Cursors.Default
		Catch ex As Exception
			Me.Cursor = Cursors.Default
			MsgBox(ex.Message & If(ex.InnerException IsNot Nothing, vbCrLf & ex.InnerException.ToString, ""), MsgBoxStyle.Critical, "Error")
		End Try


	End Sub

	Private Sub DtpFrom_ValueChanged(sender As Object, e As EventArgs)
		ClearGrid()
	End Sub

	Private Sub ClearGrid()
		' Clearing the rows of the bound table empties the grid, so data for an old date is not
		' shown after the date changes.
		If DtRep IsNot Nothing Then
			DtRep.Rows.Clear()
		End If
	End Sub

	Private Sub Dtpto_ValueChanged(sender As Object, e As EventArgs) Handles Dtpto.ValueChanged
		ClearGrid()
	End Sub

	Private Sub DataGridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView1.KeyPress

	End Sub

	Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
		' The export takes the grid as it stands and the heading from the last Show.
		ExporttoExcelDG(ReportHeading, DataGridView1, 0)
	End Sub

	Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged

		StatusStrip1.Items(0).Text = ""
		StatusStrip1.Items(1).Text = ""
		StatusStrip1.Items(2).Text = ""

		Dim sum As Double = 0
		' Val gives 0 for non-numeric text, so text cells still count toward the average. Example:
		' 4, 6 and "Box" give Total 10, Average 3.33, Count 3.
		If DataGridView1.SelectedCells.Count > 1 Then
			For i As Integer = 0 To DataGridView1.SelectedCells.Count - 1
				Try
					sum = sum + Val(DataGridView1.SelectedCells.Item(i).Value)
				Catch ex As Exception

				End Try
			Next
			StatusStrip1.Items(0).Text = "Total : " & Format(System.Math.Round(sum, 2), Amountformat)
			StatusStrip1.Items(1).Text = " Average : " & Format(System.Math.Round((sum / DataGridView1.SelectedCells.Count), 2), Amountformat)
			StatusStrip1.Items(2).Text = " Count : " & DataGridView1.SelectedCells.Count
		End If
	End Sub

	Private Sub Searchmembtn_Click(sender As Object, e As EventArgs)

	End Sub

	Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub
End Class
