' Imports vehicle insurance records from an Excel sheet into the Vehicle_Master and
' Vehicle_Insurance tables. CreateGrid sets the fixed column layout of the in-memory DTtmp table
' when the form loads, and btnmodel exports that empty layout as a template sheet. openXL_new
' reads the chosen sheet through Excel automation, checks its header row against DTtmp and fills
' DTtmp, which the grid shows for review and for bulk edits through btnReplace. btnImport then
' fills defaults and validates every row before UpdProd saves each one in its own transaction and
' writes OK or Failed into an extra Status column.
Imports System.Data.OleDb
Public Class FrmVehImport
    ''' <summary>
    ''' Dset and DA are used only by openxl_ACE, to hold the sheet read through OLE DB.
    ''' </summary>
    Dim Dset As New DataSet
    ''' <summary>
    ''' Staging table for the sheet rows. Its columns come from CreateGrid, the grid binds to it,
    ''' and UpdProd reads each row from it and writes the Status result back.
    ''' </summary>
    Dim DTtmp As New DataTable
    Dim MyConnection As OleDbConnection
    Dim DA As OleDbDataAdapter

    ''' <summary>
    ''' Checked before enabling Import and before saving. openXL_new and btnImport reset it to False
    ''' at their start.
    ''' </summary>
    Dim FoundInvalid As Boolean = False

    ''' <summary>
    ''' Lets the user pick a workbook. Open stays disabled unless a file name came back, so
    ''' cancelling the dialog clears the earlier choice.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Dim op As OpenFileDialog = New OpenFileDialog
        op.Filter = "Excel  files  |*.xlsx|Excel  files -old  |*.xls"
        op.FileName = ""
        op.ShowDialog()
        btnOpen.Enabled = False
        fileNametxt.Text = ""
        If Not Isempty(op.FileName) Then
            fileNametxt.Text = op.FileName
            btnOpen.Enabled = True
        End If
        op.Reset()
    End Sub

    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        openXL_new()
    End Sub

    ''' <summary>
    ''' Loads the sheet named in SheetNametxt through Excel automation. Row 1 must hold DTtmp's
    ''' column names in the same order, with case ignored. Data starts at row 2, and a row is taken
    ''' only when its second cell (Mobile) has a value. Any exception closes Excel and leaves DTtmp
    ''' empty, including a cell that cannot convert to a Single or DateTime column.
    ''' </summary>
    Private Sub openXL_new()
        If Isempty(fileNametxt.Text) Or Isempty(SheetNametxt.Text) Then Exit Sub
        Dim i, j, k As Integer
        Dim strval As String
        Dim objapp As Object
        Dim objBooks As Object
        Dim objSheets As Object
        Dim drow As DataRow
        ' Status must be absent while the headers are checked, because the loop below compares
        ' every DTtmp column with a sheet column. It is added back at the end for UpdProd.
        Try
            DTtmp.Columns.Remove(DTtmp.Columns("Status")) 'to remove Status if already added
        Catch ex As Exception
        End Try
        btnImport.Enabled = False
        FoundInvalid = False
        messtxt.Text = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            ' CreateObject starts a hidden Excel instance that has to be quit on every exit path.
            ' That is why each early exit below closes the workbook and calls quit.
            objapp = CreateObject("Excel.Application")
            If objapp Is Nothing Then
                MsgBox("Excel may not be installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If

            objapp.Visible = False

            objBooks = objapp.Workbooks.Open(fileNametxt.Text)

            objSheets = objBooks.Worksheets(SheetNametxt.Text)
            ComboBox1.Items.Clear()
            ' Sheet column i is matched to DTtmp column i-1. For example, if the sheet has Mobile
            ' in column A and SalesMan in column B, the first comparison fails and loading stops.
            For i = 1 To DTtmp.Columns.Count
                strval = objSheets.cells(1, i).value

                If DTtmp.Columns(i - 1).ColumnName.ToLower <> strval.ToLower Then
                    MsgBox("Make sure that Column names are not missing or in incorrect order ", MsgBoxStyle.Critical, "Error")
                    ComboBox1.Items.Clear()
                    objBooks.close()
                    objapp.quit()
                    Exit Sub
                End If
                ComboBox1.Items.Add(DTtmp.Columns(i - 1).ColumnName)
            Next
            GroupBox1.Enabled = False
            DTtmp.Rows.Clear()
            ' The used-range row count sets the last row read and the progress maximum. Sheet row
            ' j is shown as progress value j.
            Dim rowcount = objSheets.usedrange.rows.count
            Dim colcount = DTtmp.Columns.Count
            ProgressBar1.Maximum = rowcount
            DataGridView1.DataSource = Nothing
            For j = 2 To rowcount
                strval = objSheets.cells(j, 2).value
                If strval <> Nothing Then
                    strval = strval.Replace("'", " ")
                    strval = strval.Replace("""", " ")
                    drow = DTtmp.NewRow
                    For k = 1 To colcount
                        strval = objSheets.cells(j, k).value
                        ' Empty cells become DBNull so that btnImport's Isempty checks can supply
                        ' defaults later.
                        If strval Is Nothing Then
                            drow.Item(k - 1) = DBNull.Value
                        Else
                            ' Single and double quotes become spaces so that values such as
                            ' policy_no can sit inside the quoted Select filter built in UpdProd.
                            strval = strval.Replace("'", " ")
                            strval = strval.Replace("""", " ")
                            drow.Item(k - 1) = strval
                        End If
                    Next
                    DTtmp.Rows.Add(drow)
                    ProgressBar1.Value = j
                End If
            Next
            objBooks.close()
            objapp.quit()
            ' The grid is bound again only after DTtmp is filled, since its DataSource was cleared
            ' before the row loop.
            DataGridView1.DataSource = DTtmp

            For i = 0 To DataGridView1.Columns.Count - 1
                DataGridView1.Columns(i).Width = 50
            Next


            ComboBox1.SelectedIndex = -1
            GroupBox1.Enabled = True
            DataGridView1.AutoResizeColumns()
            MsgBox("Please verify the loaded details before Saving", MsgBoxStyle.Information)
        Catch ex As Exception
            Try
                If objBooks IsNot Nothing Then objBooks.close()
                objapp.quit()
            Catch
            End Try
            MsgBox(ex.Source & " " & ex.Message, MsgBoxStyle.Critical)
            DTtmp.Rows.Clear()
        End Try
        ' Import is enabled only when at least one row loaded and no invalid row was flagged.
        If Not FoundInvalid Then btnImport.Enabled = DTtmp.Rows.Count > 0
        Try
            ' Adding Status after the load also places it last. Column indexes 0 to 19 therefore
            ' still match the ComboBox1 items that btnReplace uses as grid column indexes.
            DTtmp.Columns.Add("Status", Type.GetType("System.String"))
        Catch ex As Exception

        End Try
        ProgressBar1.Value = 0
    End Sub

    ''' <summary>
    ''' Alternative loader that reads the sheet as a table through the OLE DB provider chosen in
    ''' cmbprovider. Unlike openXL_new, headers may appear in any order, matched case-insensitively,
    ''' and extra sheet columns are ignored. Rows with an empty prod_Name are skipped. A prod_Name
    ''' that occurs more than once stops the load and clears DTtmp.
    ''' </summary>
    Private Sub openxl_ACE()
        If Isempty(fileNametxt.Text) Or Isempty(SheetNametxt.Text) Then Exit Sub
        '--checking if the col names in dt tmp exists in dtexcel- if not reject
        Dim found As Boolean
        Try
            DTtmp.Columns.Remove(DTtmp.Columns("Status")) 'to remove Status if already added
        Catch ex As Exception
        End Try
        Try
            ' The sheet name is wrapped in brackets with a trailing $, the form the Excel OLE DB
            ' providers use to address a whole worksheet.
            MyConnection = New OleDb.OleDbConnection("provider=" & cmbprovider.Text & ";data source=" & fileNametxt.Text & "; Extended Properties=Excel 12.0;")
            DA = New OleDbDataAdapter("select * from [" & SheetNametxt.Text.Trim & "$]", MyConnection)
            GroupBox1.Enabled = False

            Dset.Tables.Clear()
            DA.Fill(Dset)
            ComboBox1.Items.Clear()
            DTtmp.Rows.Clear()
            For i = 0 To DTtmp.Columns.Count - 1
                found = False

                For j = 0 To Dset.Tables(0).Columns.Count - 1
                    If DTtmp.Columns(i).ColumnName.ToUpper = Dset.Tables(0).Columns(j).ColumnName.ToUpper Then
                        found = True
                        Exit For
                    End If
                Next

                If Not found Then
                    MsgBox("Column missing :" & DTtmp.Columns(i).ColumnName, MsgBoxStyle.Critical, "Cannot Continue")
                    ComboBox1.Items.Clear()
                    Exit Sub
                End If
                ComboBox1.Items.Add(DTtmp.Columns(i).ColumnName)

            Next
            Dim dr As DataRow
            DTtmp.NewRow()
            For Each dr In Dset.Tables(0).Rows
                If Not Isempty(dr("prod_Name")) Then
                    If Dset.Tables(0).Select("Prod_name='" & dr("Prod_name") & "'").Count > 1 Then
                        MsgBox("Duplicate product names found : " & dr("Prod_name"), MsgBoxStyle.Critical)
                        DTtmp.Rows.Clear()
                        Exit Sub
                    Else
                        ' ImportRow copies values by column name, so sheet columns that DTtmp
                        ' lacks are dropped.
                        DTtmp.ImportRow(dr)
                    End If
                End If
            Next
            ComboBox1.SelectedIndex = -1
            GroupBox1.Enabled = True
            DataGridView1.AutoResizeColumns()
            MsgBox("Please verify the loaded details before Saving", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Source & " " & ex.Message, MsgBoxStyle.Critical)
            DTtmp.Rows.Clear()
        End Try
        btnImport.Enabled = DTtmp.Rows.Count > 0
        Try
            DTtmp.Columns.Add("Status", Type.GetType("System.String"))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmVehImport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' DTtmp's columns are built before any load or template export, and the first provider entry
    ''' is preselected.
    ''' </summary>
    Private Sub FrmProdImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Centerme(Me)
        CreateGrid()
        cmbprovider.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Column order here is the contract for the sheet: openXL_new requires the row-1 headers in
    ''' exactly this order, and the template export writes them in this order. Amount columns are
    ''' Single and date columns DateTime, so sheet text is converted when stored and fails the load
    ''' if it cannot be converted.
    ''' </summary>
    Private Sub CreateGrid()
        DTtmp.Columns.Clear()
        DTtmp.Columns.Add("SalesMan", Type.GetType("System.String"))
        DTtmp.Columns.Add("Mobile", Type.GetType("System.String"))
        DTtmp.Columns.Add("Insured_name", Type.GetType("System.String"))
        DTtmp.Columns.Add("Address", Type.GetType("System.String"))
        DTtmp.Columns.Add("Veh_type", Type.GetType("System.String"))
        DTtmp.Columns.Add("Veh_model", Type.GetType("System.String"))
        DTtmp.Columns.Add("VehReg_No", Type.GetType("System.String"))
        DTtmp.Columns.Add("Insurer", Type.GetType("System.String"))
        DTtmp.Columns.Add("Policy_no", Type.GetType("System.String"))
        DTtmp.Columns.Add("policy_type", Type.GetType("System.String"))
        DTtmp.Columns.Add("OD_amt", Type.GetType("System.Single"))
        DTtmp.Columns.Add("TP_amt", Type.GetType("System.Single"))
        DTtmp.Columns.Add("GST_amt", Type.GetType("System.Single"))
        DTtmp.Columns.Add("Total_amt", Type.GetType("System.Single"))
        DTtmp.Columns.Add("Issue_Date", Type.GetType("System.DateTime"))
        DTtmp.Columns.Add("start_date", Type.GetType("System.DateTime"))
        DTtmp.Columns.Add("expiry_date", Type.GetType("System.DateTime"))
        DTtmp.Columns.Add("ncb_rate", Type.GetType("System.Single"))
        DTtmp.Columns.Add("commission", Type.GetType("System.Single"))
        DTtmp.Columns.Add("point", Type.GetType("System.Single"))

    End Sub

    ''' <summary>
    ''' Exports the column-only DTtmp as a blank template. DTtmp is bound to the grid only briefly,
    ''' because the export reads its headers from grid columns.
    ''' </summary>
    Private Sub btnmodel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnmodel.Click
        MsgBox("Do not to delete columns or change headings of columns or add rows above heading in this sheet", MsgBoxStyle.Information)
        DataGridView1.DataSource = DTtmp
        ExporttoExcel1DG("", DataGridView1)
        DataGridView1.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Writes the visible grid columns to a new Excel workbook and leaves Excel open for the user.
    ''' Cells are placed at DisplayIndex+1, so reordered grid columns keep their on-screen order.
    ''' NoofColstoDisp limits the export to the first N columns; 0, or a value above the column
    ''' count, means all columns.
    ''' </summary>
    Sub ExporttoExcel1DG(ByVal Title As String, ByVal DG1 As DataGridView, Optional ByVal NoofColstoDisp As Int16 = 0)
        'To Export from DG to excel -can be used in master tables or Transaction grids

        On Error GoTo L0
        Cursor.Current = Cursors.WaitCursor
        Dim objapp As Object = CreateObject("Excel.Application")
        If objapp Is Nothing Then
            MsgBox("Please make sure that Excel is installed on this machine.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim ExcelWb As Object = objapp.Workbooks.Add.Worksheets.Item(1)

        Dim i As Integer
        Dim col As Integer = 1
        Dim row As Integer = 1

        If NoofColstoDisp = 0 Then
            NoofColstoDisp = DG1.ColumnCount
        Else
            If NoofColstoDisp > DG1.ColumnCount Then
                NoofColstoDisp = DG1.ColumnCount
            End If
        End If
        For i = 0 To NoofColstoDisp - 1
            If DG1.Columns(i).Visible Then
                ExcelWb.Cells(row, DG1.Columns(i).DisplayIndex() + 1) = DG1.Columns(i).HeaderText
                col = col + 1
            End If
        Next

        col = 0
        row = row + 1
        For i = 0 To DG1.RowCount - 1
            col = 0
            For j = 0 To NoofColstoDisp - 1
                If DG1.Columns(j).Visible Then
                    If DG1.Columns(j).HeaderText.ToLower.Trim() = "policy_no" Then
                        ' A leading apostrophe makes Excel keep the policy number as text, so long
                        ' numeric policy numbers are not shown in scientific form and do not lose
                        ' leading zeros.
                        ExcelWb.Cells(row, DG1.Columns(j).DisplayIndex() + 1) = "'" & DG1(j, i).Value
                    Else
                        ExcelWb.Cells(row, DG1.Columns(j).DisplayIndex() + 1) = DG1(j, i).Value
                    End If
                    col = col + 1
                End If
            Next
            row = row + 1
        Next
        ExcelWb.columns.autofit()
        ' These fixed widths come after autofit, so they override it for columns B to I.
        ExcelWb.columns("B").columnwidth = 30
        ExcelWb.columns("C").columnwidth = 30
        ExcelWb.columns("D").columnwidth = 20
        ExcelWb.columns("E").columnwidth = 20
        ExcelWb.columns("F").columnwidth = 20
        ExcelWb.columns("G").columnwidth = 20
        ExcelWb.columns("H").columnwidth = 20
        ExcelWb.columns("I").columnwidth = 20

        objapp.visible = True

        Cursor.Current = Cursors.Default
        ' Dropping the references and forcing a collection lets the COM objects be released while
        ' Excel stays visible to the user.
        objapp = Nothing
        ExcelWb = Nothing
        GC.WaitForPendingFinalizers()
        GC.Collect()
        Exit Sub
L0:
        Cursor.Current = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Unable to Export, Excel may not be available")
    End Sub

    ''' <summary>
    ''' Fills one column, chosen in ComboBox1, with TextBox1's text across all grid rows. With
    ''' chkempty checked, only null or blank cells are filled. The combo index serves as the grid
    ''' column index, which works because its items were added in DTtmp column order. Edits reach
    ''' DTtmp through the bound grid.
    ''' </summary>
    Private Sub btnReplace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReplace.Click
        If ComboBox1.SelectedIndex < 0 Then
            MsgBox("Please select a column")
            Exit Sub
        End If
        If Isempty(TextBox1.Text) Then
            MsgBox("Please Enter value to Replace with")
            Exit Sub
        End If
        On Error GoTo l0
        For i = 0 To DataGridView1.RowCount - 1
            If Not chkempty.Checked Then
                DataGridView1.Item(ComboBox1.SelectedIndex, i).Value = TextBox1.Text
            Else
                If IsDBNull(DataGridView1.Item(ComboBox1.SelectedIndex, i).Value) Then
                    DataGridView1.Item(ComboBox1.SelectedIndex, i).Value = TextBox1.Text
                Else
                    If Isempty(DataGridView1.Item(ComboBox1.SelectedIndex, i).Value) Then
                        DataGridView1.Item(ComboBox1.SelectedIndex, i).Value = TextBox1.Text
                    End If
                End If
            End If
        Next
        Exit Sub
l0:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub
    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        ' Fixes the reviewed grid edits as the rows' current values before the defaults below
        ' change them.
        DTtmp.AcceptChanges()
        Cursor = Cursors.WaitCursor
        ProgressBar1.Maximum = DTtmp.Rows.Count
        ProgressBar1.Value = 0
        Dim drow As DataRow
        Dim rowc As Integer = 0
        messtxt.Text = ""
        FoundInvalid = False
        For Each drow In DTtmp.Rows
            ' Trimming first means a registration made only of spaces counts as empty in the check
            ' below.
            drow("VehReg_No") = drow("VehReg_No").ToString.Trim

            ' Blank text fields become empty strings and blank numeric fields 0. UpdProd's Mid
            ' calls and numeric copies then get non-null values.
            If Isempty(drow("Mobile")) Then drow("Mobile") = ""
            If Isempty(drow("Insured_name")) Then drow("Insured_name") = ""
            If Isempty(drow("Address")) Then drow("Address") = ""

            If Isempty(drow("VehReg_No")) Then drow("VehReg_No") = ""
            If Isempty(drow("Veh_type")) Then drow("Veh_type") = ""
            If Isempty(drow("Veh_model")) Then drow("Veh_model") = ""
            If Isempty(drow("Insurer")) Then drow("Insurer") = ""
            If Isempty(drow("policy_no")) Then drow("policy_no") = ""
            If Isempty(drow("policy_type")) Then drow("policy_type") = ""
            If Isempty(drow("SalesMan")) Then drow("SalesMan") = ""

            If Isempty(drow("ncb_rate")) Then drow("ncb_rate") = 0
            If Isempty(drow("OD_amt")) Then drow("OD_amt") = 0
            If Isempty(drow("TP_amt")) Then drow("TP_amt") = 0
            If Isempty(drow("GST_amt")) Then drow("GST_amt") = 0
            If Isempty(drow("Total_amt")) Then drow("Total_amt") = 0
            If Isempty(drow("commission")) Then drow("commission") = 0
            If Isempty(drow("point")) Then drow("point") = 0

            ' Dates have no default. If any of the three is missing, the whole import stops at
            ' this row and nothing is saved, even for earlier rows.
            If Isempty(drow("Issue_Date")) Or Isempty(drow("start_date")) Or Isempty(drow("expiry_date")) Then
                Cursor = Cursors.Default

                MsgBox("issue/start/expiry dates are required ", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If Isempty(drow("VehReg_No")) Or Isempty(drow("Mobile")) Then
                Cursor = Cursors.Default

                MsgBox("Regn No and mobile is required ", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If Isempty(drow("Insured_name")) Then
                Cursor = Cursors.Default
                MsgBox("Insured name is required ", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If Isempty(drow("policy_no")) Then
                Cursor = Cursors.Default
                MsgBox("policy no is required ", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            rowc += 1
            ProgressBar1.Value = rowc

        Next
        Cursor = Cursors.Default
        If Not FoundInvalid Then
            UpdProd()
        Else
            MsgBox("Please Correct the error detected and try again, no item imported", MsgBoxStyle.Exclamation)
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves each DTtmp row as a vehicle master row plus one insurance row. The vehicle is found by
    ''' VehReg_No; when none exists, or the registration is the literal NEW, a new master row gets
    ''' the next Veh_ID. The policy is matched by policy_no among that vehicle's insurance rows and
    ''' updated, or added when absent.
    ''' </summary>
    Private Sub UpdProd()
        Cursor = Cursors.WaitCursor
        Dim SqlMas, Sqlsub As String
        Dim da As New OleDbDataAdapter
        Dim cmd As OleDbCommand = cnnAcc.CreateCommand
        Dim drowmas As DataRow
        Dim dasub As New OleDbDataAdapter
        Dim cmd2 As OleDbCommand = cnnAcc.CreateCommand
        Dim drowsub As DataRow
        Dim DsMaster As New DataSet
        Dim cmdbuilder As New OleDbCommandBuilder
        cmdbuilder.ConflictOption = ConflictOption.OverwriteChanges
        Dim rno As Long
        Cursor = Cursors.WaitCursor
        messtxt.Text = "Saving :"
        Dim rowc As Integer = 0
        ' After this call rno is used as the next Veh_ID and advanced locally, while the serial
        ' row is incremented once per new vehicle, so both move together. For example, starting at
        ' 100 with three new vehicles gives IDs 100, 101 and 102 and raises SL_NO by three.
        SerialGetUpd("Serial", "Veh_ID", True, 1, rno, True)
        For Each drow As DataRow In DTtmp.Rows
            ' Clearing both tables on each pass makes Fill load only this row's vehicle and
            ' policies, rather than appending to the previous row's data.
            DsMaster.Tables.Clear()
            SqlMas = "Select * from Vehicle_Master where  VehReg_No=?"
            cmd.CommandText = SqlMas
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@VehReg_No", drow("VehReg_No"))
            da.SelectCommand = cmd
            da.Fill(DsMaster, "Master")
            If DsMaster.Tables("Master").Rows.Count = 0 Or drow("VehReg_No").ToString.Trim.ToUpper = "NEW" Then
                drowmas = DsMaster.Tables("Master").NewRow
                RunSQLcmd("update serial set SL_NO=SL_NO+1,Entry_NO=Entry_NO+1 where sl_name ='Veh_ID'")  ' making sure that +1 set for later use 
                drowmas("Veh_ID") = rno
                rno += 1
            Else
                drowmas = DsMaster.Tables("Master").Rows(0)
            End If

            ' Mid cuts each text to the destination length. For example, a 20-character mobile
            ' keeps only its first 15 characters.
            drowmas("Mobile") = Mid(drow("mobile"), 1, 15)
            drowmas("Address") = Mid(drow("Address"), 1, 50)
            drowmas("Cust_name") = Mid(drow("Insured_name"), 1, 50)
            drowmas("VehReg_no") = Mid(drow("VehReg_No"), 1, 15)
            drowmas("Veh_Model") = Mid(drow("Veh_model"), 1, 40)
            drowmas("Veh_Type_str") = Mid(drow("Veh_type"), 1, 30)
            drowmas("inactive") = False
            drowmas("Folder_Path") = StrDBNotEmpty(drowmas("Folder_Path"))
            ' A new vehicle's Veh_ID has no insurance rows yet, so Sub comes back empty and the
            ' policy is added.
            Sqlsub = "Select * from Vehicle_Insurance where   VehId=" & drowmas("Veh_ID")
            cmd2.CommandText = Sqlsub
            dasub.SelectCommand = cmd2
            dasub.Fill(DsMaster, "Sub")
            Dim rss As DataRow() = DsMaster.Tables("Sub").Select("policy_no='" & drow("policy_no") & "'")
            If rss.Length > 0 Then
                drowsub = rss(0)
            Else
                drowsub = DsMaster.Tables("Sub").NewRow
            End If

            ' Any existing policy that expires earlier than the imported one loses its latest
            ' flag. Below, the imported row is marked latest only if no policy is still latest;
            ' for example, a vehicle whose policy expires after the imported one keeps that policy
            ' as latest.
            For Each drowtmp As DataRow In DsMaster.Tables("Sub").Rows

                If drowtmp("expiry_date") < drow("expiry_date") Then drowtmp("latest") = False
            Next

            drowsub("VehID") = drowmas("Veh_ID")
            drowsub("policy_no") = Mid(drow("Policy_No"), 1, 25)
            drowsub("Insurer") = Mid(drow("Insurer"), 1, 40)
            drowsub("policy_type_str") = Mid(drow("policy_type"), 1, 30)
            drowsub("ncb_rate") = drow("ncb_rate")
            drowsub("OD_amt") = drow("OD_amt")
            drowsub("TP_amt") = drow("TP_amt")
            drowsub("GST_amt") = drow("GST_amt")
            drowsub("Total_amt") = drow("Total_amt")
            drowsub("policy_Date") = drow("Issue_Date")
            drowsub("start_date") = drow("start_date")
            drowsub("expiry_date") = drow("expiry_date")
            ' The reminder date starts equal to the expiry date.
            drowsub("remind_date") = drow("expiry_date")
            drowsub("commission") = drow("commission")
            drowsub("point") = drow("point")
            drowsub("notes") = ""
            drowsub("Remarks") = Mid(drow("salesman"), 1, 20)
            drowsub("status") = 0
            If DsMaster.Tables("Sub").Select("latest=true").Length = 0 Then drowsub("latest") = True
            ' New master rows are added to the table only after all their fields are set. The same
            ' test as above decides whether the row is new.
            If DsMaster.Tables("Master").Rows.Count = 0 Or drow("VehReg_No").ToString.Trim.ToUpper = "NEW" Then DsMaster.Tables("Master").Rows.Add(drowmas)

            If rss.Length = 0 Then DsMaster.Tables("Sub").Rows.Add(drowsub)

            ' Each row commits or rolls back on its own. A failure marks only that row Failed, and
            ' the loop carries on with the next row.
            Dim Prodtrans As OleDbTransaction
            Prodtrans = cnnAcc.BeginTransaction
            Try
                ' The command builder supplies insert and update commands for the adapter it is
                ' attached to. It is attached to da for the master save, then to dasub for the
                ' insurance save.
                Dim cmdbuilder3 As New OleDbCommandBuilder
                cmdbuilder3.DataAdapter = da
                cmd.Transaction = Prodtrans
                cmd2.Transaction = Prodtrans
                da.Update(DsMaster, "Master")

                cmdbuilder3.DataAdapter = dasub
                dasub.Update(DsMaster, "Sub")
                Prodtrans.Commit()
                drow("Status") = "OK"
            Catch ex As Exception
                Prodtrans.Rollback()
                MsgBox("Update Failed for :" & drow("VehReg_No") & Chr(13) & ex.Message, MsgBoxStyle.Exclamation)
                drow("Status") = "Failed"
            End Try
            rowc += 1
            ProgressBar1.Value = rowc

        Next
        ' Clears the change state left by writing Status, so the grid shows the results as plain
        ' values.
        DTtmp.AcceptChanges()
        Me.BringToFront()
        ProgressBar1.Value = 0
        MsgBox("Import Completed" & Chr(13) & Chr(10) & "Check the status column in the grid for each row to verify if import is successful", MsgBoxStyle.Information)
        Cursor = Cursors.Default
    End Sub
End Class
