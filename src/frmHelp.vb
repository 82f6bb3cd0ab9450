Public Class frmHelp
    ' Set by HelpCustomer (True) and the other Help* callers (False) before the list is shown.
    Public isCust As Boolean
    Private dtHelp As DataTable
    Private helpCaps() As String
    Private helpWidths() As Integer
    Private startCol As Integer

    ''' <summary>
    ''' Fills the pick list from SQLstr with the given captions and widths. The picked row's first
    ''' column is returned in HelpSelectStr and its second in HelpSelectStr2; both stay empty when
    ''' the list is closed without a pick.
    ''' </summary>
    Public Sub LoadHelp(ByVal SQLstr As String, ByVal nCol As Integer, ByVal Caps() As String, ByVal Widths() As Integer, ByVal Title As String, ByVal Search As String, ByVal Callform As Form, ByVal mLeft As Integer, ByVal mTop As Integer)
        HelpSelectStr = ""
        HelpSelectStr2 = ""
        Me.Text = Title
        helpCaps = Caps
        helpWidths = Widths
        startCol = nCol
        dtHelp = GetDatatable(SQLstr, cnnAcc)
        dgHelp.DataSource = dtHelp
        If mLeft <> 0 Or mTop <> 0 Then
            StartPosition = FormStartPosition.Manual
            Location = New Point(mLeft, mTop)
        Else
            StartPosition = FormStartPosition.CenterScreen
        End If
        searchtxt.Text = Search
    End Sub

    ''' <summary>The grid makes its columns when it binds, which may be only once it shows.</summary>
    Private Sub dgHelp_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgHelp.DataBindingComplete
        For i = 0 To Math.Min(helpCaps.Length, dgHelp.Columns.Count) - 1
            dgHelp.Columns(i).HeaderText = helpCaps(i)
            dgHelp.Columns(i).Width = helpWidths(i)
        Next
        ' nCol is the column the cursor starts in.
        If dgHelp.Rows.Count > 0 AndAlso startCol < dgHelp.Columns.Count Then dgHelp.CurrentCell = dgHelp.Rows(0).Cells(startCol)
    End Sub

    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        If dtHelp Is Nothing Then Exit Sub
        Dim s As String = searchtxt.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]")
        If Isempty(s) Then
            dtHelp.DefaultView.RowFilter = ""
        Else
            Dim f As String = ""
            For Each c As DataColumn In dtHelp.Columns
                If f <> "" Then f &= " or "
                f &= "Convert([" & c.ColumnName & "],'System.String') like '%" & s & "%'"
            Next
            dtHelp.DefaultView.RowFilter = f
        End If
    End Sub

    Private Sub SelectRow()
        If dgHelp.CurrentRow Is Nothing Then Exit Sub
        HelpSelectStr = dgHelp.CurrentRow.Cells(0).Value.ToString
        If dgHelp.Columns.Count > 1 Then HelpSelectStr2 = dgHelp.CurrentRow.Cells(1).Value.ToString
        Me.Close()
    End Sub

    Private Sub dgHelp_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgHelp.CellDoubleClick
        If e.RowIndex >= 0 Then SelectRow()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SelectRow()
    End Sub

    Private Sub frmHelp_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.Handled = True
                SelectRow()
            Case Keys.Escape
                Me.Close()
            Case Keys.Down, Keys.Up
                ' Arrows move through the list while the cursor stays in the search box.
                If searchtxt.Focused AndAlso dgHelp.CurrentRow IsNot Nothing Then
                    Dim r As Integer = dgHelp.CurrentRow.Index + If(e.KeyCode = Keys.Down, 1, -1)
                    If r >= 0 And r < dgHelp.Rows.Count Then dgHelp.CurrentCell = dgHelp.Rows(r).Cells(dgHelp.CurrentCell.ColumnIndex)
                    e.Handled = True
                End If
        End Select
    End Sub

    Private Sub frmHelp_Activated(sender As Object, e As EventArgs) Handles Me.Activated, Me.Shown
        searchtxt.Focus()
    End Sub
End Class
