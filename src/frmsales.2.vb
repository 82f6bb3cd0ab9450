' Runs the sales bill screen. It shows a list of saved sales vouchers beside an entry grid bound
' to the in-memory item table dttemp, and the function keys drive the toolbar buttons. Load builds
' dttemp's columns and adds Edit and Del image columns. It then fills the customer accounts and
' the voucher list, and only after clearing isformloading does it style the grid. Save checks the
' licence, pay mode, credit account, net total and item count in turn, calls SaveEntry, and on
' success resets the buttons and reloads the list.
Imports System.data
Imports System.data.OleDb
Imports System.Drawing.Printing
Imports System.Math
Imports Microsoft.Office.Interop
Imports System.Object
Imports System.Convert
Partial Public Class frmsales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Releases the shared command, cb and the voucher dataset when the form closes; LoadList
    ''' relies on comm and DsMaster, so it must not run after this.
    ''' </summary>
    Private Sub frmSales_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        comm.Dispose()
        cb.Dispose()
        DsMaster.Dispose()
        Me.Dispose()

    End Sub
    ''' <summary>
    ''' Each key fires its button only while that button is enabled, so a key cannot start an action
    ''' the current state has switched off.
    ''' </summary>
    Private Sub frmsales_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Select Case e.KeyCode
            Case Keys.F7
                If btnnew.Enabled Then btnnew.PerformClick()
            Case Keys.F6
                If btnEdit.Enabled Then btnEdit.PerformClick()
            Case Keys.F8
                If btnSave.Enabled Then btnSave.PerformClick()
            Case Keys.F9
                If btnDel.Enabled Then btnDel.PerformClick()
            Case Keys.F12
                If btnPrint.Enabled Then btnPrint.PerformClick()
        End Select
    End Sub


    Private Sub frmSales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Functions.ThemeSet(Me, G_BackColor, G_FontColor)
        btnmoveFirst.BackgroundImage = My.Resources.movefirst
        btnmoveNext.BackgroundImage = My.Resources.movenext
        btnmovePrev.BackgroundImage = My.Resources.moveprev
        btnmoveLast.BackgroundImage = My.Resources.movelast
        btnmoveFirst.BackColor = Color.Transparent
        btnmoveNext.BackColor = Color.Transparent
        btnmovePrev.BackColor = Color.Transparent
        btnmoveLast.BackColor = Color.Transparent

        ' The order here sets the bound grid's column order; later code addresses these columns by
        ' name, so renaming one means changing setGrid and any code that reads the rows.
        dttemp.Columns.Add("sl_no", Type.GetType("System.Int16"))
        dttemp.Columns.Add("prod_code", Type.GetType("System.String"))
        dttemp.Columns.Add("prod_name", Type.GetType("System.String"))
        dttemp.Columns.Add("Quantity", Type.GetType("System.Decimal"))
        dttemp.Columns.Add("Unit", Type.GetType("System.String"))
        dttemp.Columns.Add("Rate", Type.GetType("System.Decimal"))
        dttemp.Columns.Add("Amount", Type.GetType("System.Decimal"))
        dttemp.Columns.Add("tax_rate", Type.GetType("System.Single"))
        dttemp.Columns.Add("tax_amt", Type.GetType("System.Single"))
        dttemp.Columns.Add("Cost", Type.GetType("System.Decimal"))
        dgEntry.DataSource = dttemp
        Dim img As New DataGridViewImageColumn
        img.HeaderText = "Edit"
        img.Name = "btnEdit"
        img.Image = My.Resources.editj
        ' Ten columns are bound, so inserting Edit at 0 puts it before sl_no; Amount then sits at
        ' 7, and the Del insert at 8 lands between Amount and tax_rate.
        dgEntry.Columns.Insert(0, img)
        img.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Dim img1 As New DataGridViewImageColumn
        img1.HeaderText = "Del"
        img1.Name = "btnDel"
        img1.Image = My.Resources.closej
        dgEntry.Columns.Insert(8, img1)
        img1.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        LoadAccounts()
        InitialiseControls()
        LoadList()
        ' The flag must be cleared before setGrid, because setGrid does nothing while
        ' isformloading is true.
        isformloading = False
        setGrid()
        SetControls()
        ' The tax total box and the discount box are opposites: when tax is OFF only the discount
        ' shows, otherwise only the tax total.
        lbltaxtot.Visible = Not G_TaxSystem.Equals("OFF")
        taxTotaltxt.Visible = Not G_TaxSystem.Equals("OFF")
        lbldisc.Visible = G_TaxSystem.Equals("OFF")
        discountxt.Visible = G_TaxSystem.Equals("OFF")
        ToolTip1.SetToolTip(btnnew, "F7")
        ToolTip1.SetToolTip(btnEdit, "F6")
        ToolTip1.SetToolTip(btnSave, "F8")
        ToolTip1.SetToolTip(btnDel, "F9")
        ToolTip1.SetToolTip(btnPrint, "F12")
    End Sub
    Private Sub LoadAccounts()

        ' Only accounts in group 15 are offered as customers, sorted by name.
        dtAcc = GetDatatable("Select Acc_no,Acc_Name from Accounts where grp_code=15 order by acc_name ", cnnAcc)

        cmbAccount.ValueMember = "Acc_No"
        cmbAccount.DisplayMember = "Acc_Name"

        cmbAccount.DataSource = dtAcc
        ' The combo starts with nothing selected (-1), which btnSave treats as no account for a
        ' credit bill.
        cmbAccount.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Widths are fractions of the grid width; on a 1000-pixel grid, SL# gets 60, Product 400, Rate
    ''' 100 and Amount 110.
    ''' </summary>
    Private Sub setGrid()

        If Not isformloading Then
            Try
                With dgEntry
                    dgEntry.Columns("sl_no").HeaderText = "SL#"
                    dgEntry.Columns("sl_no").Width = dgEntry.Width * 0.06
                    dgEntry.Columns("sl_no").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                    dgEntry.Columns("prod_code").HeaderText = "Code"
                    dgEntry.Columns("prod_code").Width = dgEntry.Width * 0.07

                    dgEntry.Columns("prod_name").Width = dgEntry.Width * 0.4
                    dgEntry.Columns("prod_name").HeaderText = "Product"

                    dgEntry.Columns("Quantity").Width = dgEntry.Width * 0.07
                    dgEntry.Columns("Quantity").DefaultCellStyle.Format = "#0.00"
                    dgEntry.Columns("Quantity").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                    dgEntry.Columns("Unit").Width = dgEntry.Width * 0.07
                    dgEntry.Columns("Rate").Width = dgEntry.Width * 0.1
                    dgEntry.Columns("Rate").DefaultCellStyle.Format = Rateformat
                    dgEntry.Columns("Rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    dgEntry.Columns("Amount").Width = dgEntry.Width * 0.11
                    dgEntry.Columns("Amount").DefaultCellStyle.Format = Amountformat
                    dgEntry.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    dgEntry.Columns("tax_rate").Width = dgEntry.Width * 0.07
                    dgEntry.Columns("tax_rate").DefaultCellStyle.Format = Rateformat
                    dgEntry.Columns("tax_rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    dgEntry.Columns("tax_amt").Width = dgEntry.Width * 0.07
                    dgEntry.Columns("tax_amt").DefaultCellStyle.Format = Rateformat
                    dgEntry.Columns("tax_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


                    ' OFF hides both tax columns and the per-item tax box. VAT or GST only renames
                    ' the headers, and any other value keeps the bound names.
                    If G_TaxSystem.ToUpper.Equals("OFF") Then
                        dgEntry.Columns("tax_rate").Visible = False
                        dgEntry.Columns("tax_amt").Visible = False
                        lbltaxAmt.Visible = False
                        itemtaxAmttxt.Visible = False
                    ElseIf G_TaxSystem.ToUpper.Equals("VAT") Then
                        dgEntry.Columns("tax_rate").HeaderText = "VAT%"
                        dgEntry.Columns("tax_amt").HeaderText = "VAT.Amt"
                    ElseIf G_TaxSystem.ToUpper.Equals("GST") Then
                        dgEntry.Columns("tax_rate").HeaderText = "GST%"
                        dgEntry.Columns("tax_amt").HeaderText = "GST.Amt"
                    End If


                    With dgEntry
                        ' Only Quantity and Rate can be typed into; every other column, the image
                        ' columns included, is read-only.
                        For j As Integer = 0 To dgEntry.Columns.Count - 1
                            Select Case dgEntry.Columns(j).Name
                                Case "Quantity", "Rate"
                                    dgEntry.Columns(j).ReadOnly = False
                                Case Else
                                    dgEntry.Columns(j).ReadOnly = True
                            End Select
                        Next
                    End With

                End With
            Catch ex As Exception
                ' A styling error, such as a column name not found, is shown as a message and does
                ' not stop the form from loading.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Lists only SLS vouchers, newest entry first; the amount shown is
    ''' amount+tax_amt+additions-discount. An empty mstr lists all of them; otherwise a row matches
    ''' when the party name contains mstr or inv_no starts with it.
    ''' </summary>
    Public Sub LoadList(Optional ByVal mstr As String = "")

        Dim strsql As String
        ' Single quotes are doubled so that the search text stays inside the SQL literal, e.g.
        ' O'Neil becomes O''Neil.
        Dim safestr As String = Replace(mstr, "'", "''")
        strsql = "Select Voucher_No, amount+tax_amt+additions-discount as amount,entry_date,party_name as customer, inv_no as Ref_No,Entry_no,pkey from Inventory_Master " _
            & "where trans_type like 'SLS" & "' " + IIf(Isempty(mstr), "", " and (party_name like '%" & safestr & "%' or inv_no like '" & safestr & "%') ") _
            & " order by entry_No desc"
        ' The old columns and dataset tables are cleared so each call binds a fresh table 0 rather
        ' than adding to the previous result.
        dgList.Columns.Clear()
        comm.CommandText = strsql
        DA.SelectCommand = comm
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)
        dgList.DataSource = DsMaster.Tables(0)
        dgList.Columns("Entry_Date").HeaderText = "Vch Date"
        dgList.Columns("customer").Width = dgList.Width * 0.6
        dgList.Columns("amount").Width = dgList.Width * 0.3
        dgList.Columns("amount").DefaultCellStyle.Format = Amountformat
        dgList.Columns("amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' pkey stays in the bound table but is hidden from view.
        dgList.Columns("pkey").Visible = False
        dgList.ReadOnly = True
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Each check exits before SaveEntry, so nothing is written unless every check passes.
        If CheckIfEntryBlocked() Then
            MessageBox.Show("Licence / Demo period expired or Internal Protection error, contact program vendor", "Save failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Index 0 counts as no pay mode, and index 2 is the credit mode, which needs an account;
        ' these meanings depend on the order of the combo's items.
        If cmbPayMode.SelectedIndex <= 0 Then
            MsgBox("Please Select Paymode", MsgBoxStyle.Exclamation)
            cmbPayMode.DroppedDown = True
            Exit Sub
        ElseIf cmbPayMode.SelectedIndex = 2 And cmbAccount.SelectedIndex < 0 Then
            MsgBox("Account selection is required for credit bill", MsgBoxStyle.Exclamation)
            cmbAccount.DroppedDown = True
            Exit Sub
        End If


        ' Val reads the leading number of the text, so a blank or non-numeric total gives 0 and is
        ' rejected.
        If Val(netamttxt.Text) <= 0 Then
            MsgBox("Total Should be greater than 0 ", MsgBoxStyle.Exclamation)
            invnotxt.Focus()
            Exit Sub
        End If

        If dttemp.Rows.Count <= 0 Then
            MsgBox("No items Entered ", MsgBoxStyle.Exclamation)
            codetxt.Focus()
            Exit Sub
        End If
        If (SaveEntry()) Then
            ' After a delete the controls are reinitialised and the item table emptied, so the
            ' removed bill no longer shows.
            If ActionFlag = "DELETE" Then
                InitialiseControls()
                ActionFlag = ""
                SetControls()
                dttemp.Rows.Clear()
            End If
            ActionFlag = ""
            SetControls()
            Me.Cursor = Cursors.Default
            ' After a save the bill is in view state: Save is off and Edit and Delete are on while
            ' a bill is shown, until another action starts.
            btnSave.Enabled = False
            btnEdit.Enabled = dttemp.Rows.Count > 0
            btnDel.Enabled = dttemp.Rows.Count > 0
            LoadList()

        Else
            ' On failure Save stays enabled so the user can correct the bill and try again.
            btnSave.Enabled = True
            Me.Cursor = Cursors.Default
        End If

    End Sub
End Class
