' Edits the single company settings row of the comp_info table. On load it fills a DataSet through
' an OleDb adapter over the shared connection cnnAcc, keeps the first row (or a new, unattached
' row when the table is empty) in drow, and copies its columns into the controls. On save it
' writes the controls back into that same drow and pushes changes through the adapter with
' commands from an OleDbCommandBuilder. The duplicate product option is kept separately through
' GetMySetting and SetMySetting, and save depends on load having set drow, DA and cb.
Imports System.Data.OleDb

Public Class frmcompInfo
    ''' <summary>
    ''' State shared by load and save: drow is the row being edited, and DA and cb are the adapter
    ''' and its command builder.
    ''' </summary>
    Dim Dst As New DataSet, comm As OleDbCommand, DA As OleDbDataAdapter, drow As DataRow
    Dim ActionFlag As String = ""
    Dim cb As New OleDbCommandBuilder

    Private Sub frmcompInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When the connection is not open nothing is loaded, drow stays Nothing, and save stops at
        ' its drow check.
        If cnnAcc.State >= ConnectionState.Open Then
            comm = cnnAcc.CreateCommand
            DA = New OleDbDataAdapter(comm)
            ' The builder derives insert and update commands from the select command when the
            ' adapter saves.
            cb = New OleDbCommandBuilder(DA)
            Dim sql As String = "Select * from comp_info"
            comm.CommandText = sql
            DA.SelectCommand = comm

            ' Clearing first makes Tables(0) the fresh comp_info result on every load.
            Dst.Tables.Clear()
            DA.Fill(Dst)
            If Dst.Tables(0).Rows.Count = 0 Then
                ' This new row is not in the table yet; save adds it so the update inserts it.
                drow = Dst.Tables(0).NewRow
            Else
                drow = Dst.Tables(0).Rows(0)

                compnametxt.Text = StrDBNotEmpty(drow("comp_name"))
                compcodetxt.Text = StrDBNotEmpty(drow("comp_code"))
                add1txt.Text = StrDBNotEmpty(drow("add1"))
                add2txt.Text = StrDBNotEmpty(drow("add2"))
                phonetxt.Text = StrDBNotEmpty(drow("phone"))
                taxregnotxt.Text = StrDBNotEmpty(drow("taxreg_no"))
                taxregnotxt.Text = StrDBNotEmpty(drow("taxreg_no"))

                ' country_id holds the combo's SelectedIndex, so id 3 selects the fourth item and
                ' the list order must stay fixed.
                If Not IsDBNull(drow("country_id")) Then cmbCountry.SelectedIndex = CInt(drow("country_id"))
                If Not IsDBNull(drow("tax_system")) Then
                    ' Stored text maps to an index: OFF gives 0, VAT gives 1, and any other value
                    ' gives 2. Save writes the combo text back, so it round-trips only if the
                    ' items read the same.
                    If (drow("tax_system") = "OFF") Then
                        cmbtaxsystem.SelectedIndex = 0
                    ElseIf (drow("tax_system") = "VAT") Then
                        cmbtaxsystem.SelectedIndex = 1
                    Else
                        cmbtaxsystem.SelectedIndex = 2
                    End If
                End If
                taxratetxt.Text = StrDBNotEmpty(drow("tax_rate"))
                ' True means tax is added on top of prices; false means prices already include it.
                If CBool(drow("istax_extra")) Then
                    radioaddtax.Checked = True
                    radioincludetax.Checked = False
                Else
                    radioaddtax.Checked = False
                    radioincludetax.Checked = True
                End If
                currencytxt.Text = StrDBNotEmpty(drow("currency_name"))
                coinnametxt.Text = StrDBNotEmpty(drow("coin_name"))

                datapathtxt.Text = StrDBNotEmpty(drow("data_path"))
                providertxt.Text = StrDBNotEmpty(drow("provider"))
                connstrtxt.Text = StrDBNotEmpty(drow("conn_string"))

            End If

            ' Default is No; the comparison ignores case, so YES also ticks the box.
            Dim sval As String = GetMySetting("PRODUCTS", "DUPE_PROD", "No", "Yes;No", True, "S", "Allow duplication in product name")
            chkdupproduct.Checked = (sval.ToLower().Equals("yes"))
        End If

    End Sub

    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        If (cmbCountry.SelectedIndex = -1) Then
            MsgBox("Please select country", vbExclamation)
            Exit Sub
        End If
        If (cmbtaxsystem.SelectedIndex = -1) Then
            MsgBox("Please select tax system", vbExclamation)
            Exit Sub
        End If

        If drow Is Nothing Then
            MsgBox("Company information could not be loaded", vbExclamation)
            Exit Sub
        End If

        drow("comp_name") = compnametxt.Text
        drow("comp_code") = compcodetxt.Text
        drow("add1") = add1txt.Text
        drow("add2") = add2txt.Text
        drow("phone") = phonetxt.Text
        drow("taxreg_no") = taxregnotxt.Text
        drow("taxreg_no") = taxregnotxt.Text

        drow("country_id") = cmbCountry.SelectedIndex
        drow("country_name") = cmbCountry.Text
        drow("tax_system") = cmbtaxsystem.Text
        ' Val reads the leading number, so "12.5%" gives 12.5 and non-numeric text gives 0.
        drow("tax_rate") = Val(taxratetxt.Text)
        drow("istax_extra") = radioaddtax.Checked
        drow("currency_name") = currencytxt.Text
        drow("coin_name") = coinnametxt.Text

        drow("data_path") = datapathtxt.Text
        drow("provider") = providertxt.Text
        drow("conn_string") = connstrtxt.Text

        If Dst.Tables(0).Rows.Count = 0 Then
            Dst.Tables(0).Rows.Add(drow)
        End If

        ' On failure the form stays open with the edits kept, so the user can retry.
        If Dst.HasChanges Then
            Try
                cb.DataAdapter = DA
                DA.UpdateCommand = cb.GetUpdateCommand
                DA.Update(Dst)
                Cursor = Cursors.Default
                MsgBox("Update finished", vbInformation)
                Close()
            Catch ex As Exception
                Cursor = Cursors.Default
                MsgBox("Update failed :" & ex.Message, vbInformation)
            End Try
        End If
        ' This runs after the row save whether it succeeded, failed or found no changes.
        Dim s As String = IIf(chkdupproduct.Checked, "Yes", "No")
        SetMySetting("PRODUCTS", "DUPE_PROD", s)
    End Sub

End Class
