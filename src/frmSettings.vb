' Lets the user edit application settings stored in the appsettings table, one category at a time,
' and write the edits back. Loading fills the category list from distinct set_Category values;
' picking a category refills the shared DsSerial through the shared Comm and DA and binds the
' result to the grid. Saving validates every row against its semicolon-separated options before DA
' writes the changes through an update command generated by cb. The remaining buttons only open
' other forms.
Imports ADODB
Imports System.Data.OleDb

Public Class frmSettings

    Dim DsSerial As New DataSet
    ''' <summary>
    ''' Created from cnnAcc when the form is built and reused by both queries, so any parameter left
    ''' from an earlier category must be cleared before each query.
    ''' </summary>
    Dim Comm As OleDbCommand = cnnAcc.CreateCommand
    Dim DA As New OleDbDataAdapter
    Dim cb As New OleDbCommandBuilder
    Public mfilter As String = ""


    Private Sub frmSettings_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Lets each remaining Dispose run even if an earlier one raises an error.
        On Error Resume Next
        cb.Dispose()
        DsSerial.Dispose()
        Comm.Dispose()
        Me.Dispose()

    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmHome
        ThemeSet(Me, G_BackColor, G_FontColor)

        DsSerial.Tables.Clear()
        ' mfilter is inserted verbatim between the table name and the order by, so it must be
        ' empty or a complete clause such as a WHERE.
        Comm.CommandText = "Select Distinct(set_Category) from appsettings " & mfilter & " order by set_category"
        DA.SelectCommand = Comm
        DA.Fill(DsSerial)
        lstSettype.Items.Clear()

        Dim dr As DataRow
        For Each dr In DsSerial.Tables(0).Rows
            lstSettype.Items.Add(dr.Item(0))
        Next

        lstSettype.ItemHeight = 30
        ' Discards the category table so that Tables(0) later holds the settings rows; setting
        ' SelectedIndex below raises the selection handler, which fills the grid.
        DsSerial.Tables.Clear()
        If lstSettype.Items.Count > 0 Then
            lstSettype.SelectedIndex = 0
        End If

        ' With OverwriteChanges the generated update matches rows by primary key only, which is
        ' why pkey is selected in the settings query.
        cb.ConflictOption = ConflictOption.OverwriteChanges
    End Sub

    Private Sub DGEntry_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGEntry.CellEndEdit
        If DGEntry.Columns(e.ColumnIndex).Name.ToUpper = "SET_VALUE" Then
            ' The cast works because the grid is bound directly to a DataTable.
            Dim row As DataRow = CType(DGEntry.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
            If Isempty(row.Item("SET_VALUE")) Then
                If Not IsDBNull(row.Item("SET_OPTIONS")) Then
                    If Not Isempty(row.Item("SET_OPTIONS")) Then
                        ' An empty value takes the first option, so options "Yes;No" give "Yes".
                        row.Item("SET_VALUE") = GetFirstValuefrom(row.Item("SET_OPTIONS"))
                    End If
                End If
            Else
                ' Yes/no typed in any case is rewritten as "Yes"/"No" because the check on save is
                ' case-sensitive.
                If row.Item("SET_VALUE").ToString.ToLower = "yes" Then
                    row.Item("SET_VALUE") = "Yes"
                ElseIf row.Item("SET_VALUE").ToString.ToLower = "no" Then
                    row.Item("SET_VALUE") = "No"
                End If
            End If
        End If
    End Sub

    Private Function GetFirstValuefrom(ByVal mvalues As String) As String
        mvalues = mvalues.Trim()
        Dim Mval As String = ""
        ' Pieces are not trimmed, and splitting an empty string gives one empty element, so the
        ' result is then "".
        Dim STR() As String = mvalues.Split(";")
        If STR.Count > 0 Then
            Mval = STR(0)
        End If
        GetFirstValuefrom = Mval
    End Function

    Private Function GetAllValuefrom(ByVal mvalues As String) As String()
        mvalues = mvalues.Trim()
        Dim STR() As String = mvalues.Split(";")
        GetAllValuefrom = STR

    End Function
    Private Sub btnSaveSerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSerial.Click

        ' Pushes a value still being typed into its row before HasChanges is checked.
        If DGEntry.CurrentCell IsNot Nothing AndAlso DGEntry.CurrentCell.IsInEditMode Then
            DGEntry.EndEdit()
        End If

        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Settings-General", "Edit", False) = False Then Exit Sub

        If DsSerial.HasChanges Then
            Dim dr As DataRow
            ' Every row is checked, not only changed ones; the first invalid row ends the save
            ' with nothing written, though rows normalized before it stay modified.
            For Each dr In DsSerial.Tables(0).Rows
                If Not IsDBNull(dr.Item("set_options")) Then
                    If Not Isempty(dr.Item("set_options")) Then
                        If Isempty(dr.Item("set_value")) Then
                            dr.Item("set_value") = GetFirstValuefrom(dr.Item("set_options"))
                        Else
                            If dr.Item("set_value").ToString.ToLower = "yes" Then
                                dr.Item("set_value") = "Yes"
                            ElseIf dr.Item("set_value").ToString.ToLower = "no" Then
                                dr.Item("set_value") = "No"
                            End If

                            Dim val() As String = GetAllValuefrom(dr.Item("set_options"))
                            Dim flg As Boolean = False
                            ' Exact comparison: with options "Yes;No", "yes" passes once
                            ' normalized to "Yes", but "Y" fails.
                            For i As Integer = 0 To val.Count - 1
                                If val(i) = dr.Item("set_value").ToString Then
                                    flg = True
                                End If
                            Next

                            If flg = False Then
                                MsgBox("Incorrect value for : " & dr.Item("set_name") & vbCrLf & "Value Options are case sensitive", MsgBoxStyle.Exclamation, "Unable to save")
                                Exit Sub
                            End If
                        End If
                    End If
                End If

            Next

            Try
                cb.DataAdapter = DA
                ' The builder derives the update from DA's current SelectCommand, the settings
                ' query set by the selection handler.
                DA.UpdateCommand = cb.GetUpdateCommand
                DA.Update(DsSerial)
                Label1.Visible = True
                MsgBox("Changes Saved. To get the changes effected, please re-open the company", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Update failed :" & ex.Message, MsgBoxStyle.Information)
            End Try
        End If
    End Sub

    Private Sub lstSettype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSettype.SelectedIndexChanged
        Dim strsql As String
        ' Only rows with a nonzero editable flag are listed.
        strsql = "Select Description,set_value,set_options, set_Category,Set_name,pkey from appSettings where editable <> 0 "
        Comm.Parameters.Clear()
        ' With "<All>" selected no category parameter is added, so every editable setting is
        ' shown.
        If lstSettype.Text <> "<All>" Then
            strsql = strsql & " and set_category=?"
            Comm.Parameters.AddWithValue("@set_category", lstSettype.Text)
        End If
        strsql = strsql + " order by set_category,Set_Name"

        Comm.CommandText = strsql
        DA.SelectCommand = Comm
        ' Cleared so the new result lands in Tables(0) rather than being added alongside the old
        ' table.
        DsSerial.Tables.Clear()
        DA.Fill(DsSerial)
        DGEntry.DataSource = DsSerial.Tables(0)

        ' set_value stays the only editable column, apart from the hidden pkey.
        DGEntry.Columns("set_name").ReadOnly = True
        DGEntry.Columns("set_options").ReadOnly = True
        DGEntry.Columns("set_Category").ReadOnly = True
        DGEntry.Columns("Description").ReadOnly = True

        DGEntry.Columns("set_name").HeaderText = "Setting Name"
        DGEntry.Columns("set_value").HeaderText = "Value"
        DGEntry.Columns("set_Category").HeaderText = "Category"
        DGEntry.Columns("set_options").HeaderText = "Options"

        DGEntry.Columns("set_options").Width = 250
        DGEntry.Columns("Description").Width = 250

        DGEntry.Columns("pkey").Visible = False

        ' The category column is shown only when several categories can appear.
        If lstSettype.Text <> "<All>" Then
            DGEntry.Columns("set_Category").Visible = False
        Else
            DGEntry.Columns("set_Category").Visible = True
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The year-end form is opened only if the control database file exists in the application
        ' folder.
        If Not My.Computer.FileSystem.FileExists(G_AppFolder & "\" & G_ControlDB) Then
            MsgBox("Required File : " & G_AppFolder & "\" & G_ControlDB & " is missing ", MsgBoxStyle.Information)
            Exit Sub
        End If
        MsgBox("Please close application from other PC and Also Close Billing Section, before starting Year End Procedure", MsgBoxStyle.Information)
        frmYearEnd.MdiParent = frmHome
        frmYearEnd.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens the year selection form modally.
        FrmSelectYear.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Opens the serials form without blocking this one.
        frmSerials.Show()
    End Sub
End Class
