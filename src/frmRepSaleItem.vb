' Builds an item-wise sales report for a date range, with optional filters for customer, payment
' mode and item, shows it in a grid, and can preview it as an RDLC report or export it to Excel.
' Load sets up the date pickers and calls LoadCombos to fill the filter lists. btnShow_Click
' builds the query, fills DtRep (one line per sale, or one total per product in summary mode),
' binds it to the grid and sets ReportHeading. The preview and export handlers use DtRep,
' ReportHeading and the grid as btnShow_Click left them. Changing either date empties DtRep until
' Show is pressed again.
Imports Microsoft.Reporting.WinForms
Public Class frmRepSaleItem
    ''' <summary>
    ''' Rows bound to the grid and handed to the report; btnShow_Click replaces the table each time
    ''' it runs.
    ''' </summary>
    Dim DtRep As DataTable
    Dim dtAcc As DataTable
    Dim dtItem As DataTable
    Dim ReportHeading As String

    ''' <summary>
    ''' Read only once, in Load, so the caller must set it before the form loads; when true, the
    ''' payment mode and customer filters are locked.
    ''' </summary>
    Public isTaxReport As Boolean = False


    ''' <summary>
    ''' Loads customers in account group 15 and all products, adds an "&lt;All&gt;" row to each list
    ''' and binds the lists to the combos sorted by name; btnShow_Click adds a filter only when a
    ''' combo's SelectedIndex is above 0.
    ''' </summary>
    Private Sub LoadCombos()
        dtAcc = GetDatatable("Select Acc_no,Acc_Name,Address,Phone,phone2 from Accounts where grp_code=15 ", cnnAcc)
        Dim dr As DataRow = dtAcc.NewRow
        dr("acc_no") = 1 : dr("Acc_Name") = "<All>"
        dtAcc.Rows.Add(dr)
        dtAcc.AcceptChanges()

        ' A DataTable used as DataSource is shown through its DefaultView, so this sort sets the
        ' order of the combo list.
        dtAcc.DefaultView.Sort = "Acc_Name"
        cmbAccount.ValueMember = "Acc_No"
        cmbAccount.DisplayMember = "Acc_Name"
        cmbAccount.DataSource = dtAcc
        cmbAccount.SelectedIndex = 0

        dtItem = GetDatatable("Select prod_code,prod_name from products ", cnnAcc)
        dr = dtItem.NewRow
        dr("prod_code") = "<All>"
        dr("Prod_Name") = "<All>"
        dtItem.Rows.Add(dr)
        dtItem.AcceptChanges()

        dtItem.DefaultView.Sort = "prod_Name"
        cmbItem.ValueMember = "prod_code"
        cmbItem.DisplayMember = "prod_Name"
        cmbItem.DataSource = dtItem
        cmbItem.SelectedIndex = 0

    End Sub

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        Dim extracriteria As String = ""

        ' The report needs a start date on or before the end date, so the user goes back to the
        ' From picker.
        If DtpFrom.Value > Dtpto.Value Then
            MsgBox("Please Select a valid Period", MsgBoxStyle.Exclamation, "Invalid Entry")
            DtpFrom.Focus()
            Exit Sub
        End If

        ReportHeading = "Item wise Sales Report From " & Format(DtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(Dtpto.Value, "dd-MMM-yyyy")

        ' Every selection, including "<All>", goes into the heading, but a filter clause is
        ' appended only for a non-first entry.
        If cmbAccount.SelectedIndex > 0 Then
            extracriteria = extracriteria & " and acc_no=" & cmbAccount.SelectedValue.ToString
        End If
        ReportHeading &= "  (Customer : " & cmbAccount.Text & ")"

        ' The filter uses the position in the list as the stored code, so choosing index 2 adds "
        ' and pay_mode=2"; the order of cmbPayMode entries must match those codes.
        If cmbPayMode.SelectedIndex > 0 Then
            extracriteria = extracriteria & " and pay_mode=" & cmbPayMode.SelectedIndex.ToString
        End If
        ReportHeading &= "  (Payment : " & cmbPayMode.Text & ")"

        If cmbItem.SelectedIndex > 0 Then
            ' The item code is quoted, and any single quote inside it is doubled.
            extracriteria = extracriteria & " and prod_code = '" & cmbItem.SelectedValue.ToString.Replace("'", "''") & "'"
        End If
        ReportHeading &= "  (Item : " & cmbItem.Text & ")"


        btnShow.Text = "Refresh"
        Me.Cursor = Cursors.WaitCursor

        Dim sql As String = ""

        ' Joins sale lines to their masters on both entry number and transaction type, for SLS and
        ' SRT only. Quantity and Amount are multiplied by qty_action*-1, so a line of 5 units at
        ' rate 10 with qty_action -1 shows Quantity 5 and Amount 50, and with qty_action +1 shows
        ' -5 and -50.
        sql = "Select Voucher_No, entry_date,prod_code,ProdName as Prod_Name,quantity* qty_action*-1 as Quantity,Unit ,Rate, rate*Quantity * qty_action*-1 as Amount ,D.Trans_Type, M.Entry_no from inventory_trans D inner join Inventory_Master M on (D.Entry_no=M.Entry_No and D.Trans_Type=M.Trans_Type) " _
            & " where D.trans_type in ('SLS','SRT') and M.trans_type in ('SLS','SRT') and (Entry_date between " & DateStr(DtpFrom.Value) & " and " & DateStr(Dtpto.Value) & ") " _
            & extracriteria & " order by entry_date,D.Trans_type,voucher_no"

        ' Summary mode keeps one row per prod_code in a copy of the query's schema and adds up
        ' quantity and amount into it. Rows of 4 units for 40 and 2 units for 26 give Quantity 6,
        ' Amount 66, Rate 11. Rate is only recalculated while the running quantity is above 0.
        ' Date, voucher and entry columns stay empty, which is why double-click is ignored in this
        ' mode.
        If chkSummary.Checked Then
            Dim dtMaster As DataTable = Functions.GetDatatable(sql, cnnAcc)

            Dim Newrow As DataRow
            DtRep = dtMaster.Clone
            For Each dr As DataRow In dtMaster.Rows
                Dim drs As DataRow() = DtRep.Select("prod_code='" & dr("prod_code") & "'")

                If drs.Length = 0 Then
                    Newrow = DtRep.NewRow
                    Newrow("prod_code") = (dr("prod_code"))
                    Newrow("Unit") = dr("Unit")
                    Newrow("Quantity") = 0
                    Newrow("Amount") = 0
                    Newrow("Rate") = 0
                    Newrow("trans_type") = "SLS"

                    DtRep.Rows.Add(Newrow)
                Else
                    Newrow = drs(0)
                End If
                Newrow("Quantity") += dr("quantity")
                Newrow("Amount") += dr("Amount")
                If Newrow("Quantity") > 0 Then Newrow("Rate") = Newrow("Amount") / Newrow("Quantity")

            Next
            dtMaster.Dispose()

        Else
            DtRep = Functions.GetDatatable(sql, cnnAcc)
        End If

        ' Fills Prod_Name from the product list by prod_code; summary rows depend on this step for
        ' their names.
        For Each dr In DtRep.Rows
            Dim drs = dtItem.Select("prod_code='" & dr("prod_code").ToString.Replace("'", "''") & "'")
            If drs.Length > 0 Then
                dr("prod_Name") = drs(0)("prod_Name")
            End If
        Next


        ' Clearing the columns makes the grid regenerate them from the new DtRep; every column
        ' named below must exist in the query result.
        DataGridView1.Columns.Clear()

        DataGridView1.DataSource = DtRep

        DataGridView1.Columns("Entry_no").Visible = False

        DataGridView1.Columns("Entry_Date").Width = 90
        DataGridView1.Columns("Entry_Date").DefaultCellStyle.Format = DateFormat
        DataGridView1.Columns("Entry_Date").HeaderText = "Date"

        DataGridView1.Columns("Voucher_no").Width = 70

        DataGridView1.Columns("Prod_Name").Width = 300


        DataGridView1.Columns("Amount").Width = 80
        DataGridView1.Columns("Amount").HeaderText = "Amount"
        DataGridView1.Columns("Amount").DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("Rate").Width = 80
        DataGridView1.Columns("Rate").DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns("Rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("Quantity").Width = 80
        DataGridView1.Columns("Quantity").DefaultCellStyle.Format = "###0.00"
        DataGridView1.Columns("Quantity").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        btnPreview.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub frmRepSaleItem_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()

    End Sub

    Private Sub frmRepSaleItem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmRepSaleItem_Load(sender As Object, e As EventArgs) Handles Me.Load
        ThemeSet(Me, Functions.G_BackColor, Me.ForeColor)
        DtpFrom.Value = Date.Today
        Dtpto.Value = Date.Today
        DtpFrom.Format = DateTimePickerFormat.Custom
        Dtpto.Format = DateTimePickerFormat.Custom

        DtpFrom.CustomFormat = DateFormat
        Dtpto.CustomFormat = DateFormat


        LoadCombos()
        cmbPayMode.SelectedIndex = 0

        If isTaxReport Then
            cmbPayMode.Enabled = False
            cmbAccount.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Loads the RDLC embedded in this assembly; ReportDataSetName must match the dataset name
    ''' inside the report definition, and each parameter added here must be declared in it. Any
    ''' failure resets the cursor and shows the message along with any inner exception.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnPreview.Click


        Const ReportName As String = "RepSaleItem.rdlc"
        Const ReportDataSetName As String = "DataSet1_RepSaleItem"

        Dim rsc As String = AssemblyName & "." & ReportName
        Dim ds As New ReportDataSource

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim reportParameters As New List(Of ReportParameter)
            reportParameters.Add(New ReportParameter("Heading", ReportHeading))
            reportParameters.Add(New ReportParameter("CompanyName", ActiveCompany.Name))

            reportParameters.Add(New ReportParameter("DtFormat", DateFormat))
            reportParameters.Add(New ReportParameter("Amountformat", Amountformat))
            reportParameters.Add(New ReportParameter("TaxSystem", G_TaxSystem))

            Dim rptvwr As New frmReportviewer


            rptvwr.ReportViewer1.LocalReport.ReportEmbeddedResource = rsc
            ds.Name = ReportDataSetName
            ds.Value = DtRep
            rptvwr.ReportViewer1.LocalReport.DataSources.Add(ds)

            rptvwr.ReportViewer1.LocalReport.SetParameters(reportParameters)

            rptvwr.Show()
            rptvwr.ReportViewer1.RefreshReport()
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message & vbCrLf & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub DtpFrom_ValueChanged(sender As Object, e As EventArgs) Handles DtpFrom.ValueChanged
        ClearGrid()
    End Sub
    ''' <summary>
    ''' Emptying DtRep also empties the bound grid, so a later preview shows no rows until Show runs
    ''' again; ReportHeading is left unchanged.
    ''' </summary>
    Private Sub ClearGrid()
        If DtRep IsNot Nothing Then
            DtRep.Rows.Clear()
        End If
    End Sub

    Private Sub Dtpto_ValueChanged(sender As Object, e As EventArgs) Handles Dtpto.ValueChanged
        ClearGrid()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If chkSummary.Checked Then Exit Sub
        Try
            Dim result As String = ""
            ' Builds a document key from the row's type and entry number, such as "SLS-120", and
            ' passes it to OpenDoc; any error, for example from a header click with row index -1,
            ' is ignored.
            result = DataGridView1.Rows(e.RowIndex).Cells("Trans_Type").Value & "-" & DataGridView1.Rows(e.RowIndex).Cells("Entry_No").Value
            If Not IsDBNull(result) Then functions.OpenDoc(result)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView1.KeyPress
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Exports the grid exactly as it is shown, with the current heading as its title.
        functions.ExporttoExcelDG(ReportHeading, DataGridView1, 0)

    End Sub

    ''' <summary>
    ''' When more than one cell is selected, shows their total, average and count. Val turns text
    ''' into 0 but the cell still counts, so selecting 10, 20 and a name cell gives Total 30,
    ''' Average 10, Count 3.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        StatusStrip1.Items(0).Text = ""
        StatusStrip1.Items(1).Text = ""
        StatusStrip1.Items(2).Text = ""
        Dim Tot As Double = 0

        If Me.DataGridView1.SelectedCells.Count > 1 Then
            For i As Integer = 0 To Me.DataGridView1.SelectedCells.Count - 1
                Try
                    Tot = Tot + Val(Me.DataGridView1.SelectedCells(i).Value)
                Catch ex As Exception
                End Try

            Next
            StatusStrip1.Items(0).Text = "Total : " & Format(Math.Round(Tot, 2), Amountformat)
            StatusStrip1.Items(1).Text = " Average : " & Format(Math.Round(Tot / Me.DataGridView1.SelectedCells.Count, 2), Amountformat)
            StatusStrip1.Items(2).Text = " Count : " & Me.DataGridView1.SelectedCells.Count

        End If

    End Sub



    Private Sub Searchmembtn_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
