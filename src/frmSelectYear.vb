''' <summary>
''' Lists financial periods from the control database and lets the user open one or mark one as the
''' default active period. On load, OpenFYDB opens the form's own connection cnYear, and LoadYears
''' fills LVYear newest first, with the date range in the first column and the year code in the
''' second. OK, or Enter in the list, reads the selected row's year code, closes the shared cnnAcc
''' connection and passes the code to OpenConnection. Clicking Label1 instead rewrites the active
''' flag in financial_periods through cnYear. Closing the form closes and disposes cnYear.
''' </summary>
Public Class FrmSelectYear
    Private cnYear As New ADODB.Connection
    Private Tempcode As String
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Tempcode = ""
        If LVYear.SelectedItems.Count > 0 Then
            ' SubItems(1) is the year code column written by LoadYears; only the first selected
            ' item is used.
            Tempcode = LVYear.SelectedItems(0).SubItems(1).Text
        End If
        If Isempty(Tempcode) Then
            MsgBox("Please Select a Period to Open", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        cnnAcc.Close()
        'Open
        If OpenConnection(Tempcode) = False Then
            MsgBox("Failed to Open the Period", MsgBoxStyle.Critical)
            ' When the chosen period cannot be opened, OpenConnection is called again with an
            ' empty code and the form stays open.
            OpenConnection("")
            Exit Sub
        End If
        Close()
    End Sub
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Close()
    End Sub
    Private Sub FrmSelectYear_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        LVYear.Focus()
        If LVYear.Items.Count > 1 Then
            LVYear.Items.Item(0).Focused = 1
        ElseIf LVYear.Items.Count = 1 Then
            LVYear.FocusedItem = LVYear.Items(0)
        End If
        ' The down-then-up key pair moves the selection off the focused first row and back,
        ' leaving that row selected so OK works without a click.
        SendKeys.Send("{down}")
        SendKeys.Send("{up}")
    End Sub

    Private Sub frmLogin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        cnYear.Close()
        cnYear.dispose()
        Dispose()
    End Sub

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' OpenFYDB returns True only when Open succeeds; otherwise it has already shown the error
        ' and LoadYears is skipped.
        If OpenFYDB(cnYear) Then
            LoadYears()
        Else
            MsgBox("Could not open FY DB", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Function OpenFYDB(ByRef CnnYr As ADODB.Connection) As Boolean
        On Error GoTo L0
        CnnYr.ConnectionString = "provider=Microsoft.Jet.OLEDB.4.0; data source=" & G_AppFolder & "\" & G_ControlDB & "; jet oledb:database password='<DB_PASSWORD>'"
        CnnYr.Open()
        Return True
' The error path shows the message and falls off the end of the function, so the Boolean result is
' its default False.
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Function

    Private Sub LoadYears()
        Dim rst As New ADODB.Recordset
        Tempcode = ""
        ' Newest BeginDate comes first, so item 0, which is focused below, is the latest period;
        ' dates show as in 01/Apr/23 To 31/Mar/24.
        rst.Open("Select * from financial_periods  order by BeginDate desc", cnYear)
        LVYear.Items.Clear()
        Dim ListX As Windows.Forms.ListViewItem
        Dim Strs(2) As String
        Do While rst.EOF = False
            Strs(0) = Format(rst.Fields("BeginDate").Value, "dd/MMM/yy") & " To " & Format(rst.Fields("EndDate").Value, "dd/MMM/yy")
            Strs(1) = rst.Fields("Yearcode").Value
            Tempcode = rst.Fields("Yearcode").Value
            ListX = New Windows.Forms.ListViewItem(Strs)
            LVYear.Items.Add(ListX)

            rst.MoveNext()
        Loop
        rst.Close()
        If LVYear.Items.Count > 1 Then
            LVYear.Items.Item(0).Focused = 1
        ElseIf LVYear.Items.Count = 1 Then
            LVYear.FocusedItem = LVYear.Items(0)
        End If
        rst = Nothing
        If LVYear.Items.Count > 0 Then
            Tempcode = ""
        End If


    End Sub

    Private Sub LVCo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LVYear.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            OK.PerformClick()
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        If LVYear.SelectedItems.Count > 0 Then
            If MsgBox("Are you sure the selected period as default active Period", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Tempcode = LVYear.SelectedItems(0).SubItems(1).Text
                ' Every row is cleared first and then only rows with the selected year code are
                ' set, so the earlier default loses its flag.
                cnYear.Execute("Update financial_periods set active=false")
                Dim cmdActive As New ADODB.Command
                cmdActive.ActiveConnection = cnYear
                ' The year code is passed as a parameter of up to 255 wide characters instead of
                ' being joined into the SQL text.
                cmdActive.CommandText = "Update financial_periods set active=true where  yearcode=?"
                cmdActive.Parameters.Append(cmdActive.CreateParameter("yearcode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Tempcode))
                cmdActive.Execute()
                Exit Sub
            End If
        Else
            MsgBox("No Year Selected", MsgBoxStyle.Exclamation)
        End If

    End Sub
End Class
