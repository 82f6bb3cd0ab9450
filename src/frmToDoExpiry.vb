Public Class frmToDoExpiry

    ''' <summary>
    ''' Result of the last LoadList; the grid is bound to it, so the handlers' Select calls reach
    ''' the record behind a clicked row.
    ''' </summary>
    Dim dtlist As DataTable
  ''' <summary>
  ''' Starts True so the option change made in Load does not reload the list; the first activation
  ''' clears it.
  ''' </summary>
  Dim isLoading As Boolean = True
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Sub LoadList()
        Me.Cursor = Cursors.WaitCursor
        Dim sqlstr As String
        sqlstr = "Select  entry_date,Phone ,party_name,Due_Date,Exp_Date,Description,is_Done as Finished,notes,User_ID,Entry_no,pkey from ToDo_Reminder "
        ' doc_type is compared with the combo's index, so the order of the combo items must follow
        ' the stored doc_type values.
        sqlstr += " where doc_type = " & cmbListopt.SelectedIndex

        If cmbListopt.SelectedIndex = 1 Then   'list based on expiry dates for document 

            sqlstr += "  and is_done = false and Exp_Date between  " & DateStr(dtpFDate.Value) & " and " & DateStr(dtpTDate.Value) & " order by exp_date "

        Else
            sqlstr += "  and is_done = false and Due_Date between  " & DateStr(dtpFDate.Value) & " and " & DateStr(dtpTDate.Value) & " order by due_date "

        End If
        sqlstr += "  "
        ' Clearing the columns also removes the image column added by the previous load, so the
        ' insert at the end never duplicates it.
        dgList.Columns.Clear()
        If dgList.Rows.Count > 0 Then
            dgList.Rows.Clear()
        End If
        dtlist = GetDatatableOL(sqlstr, cnnAcc)
        dgList.DataSource = dtlist
        dgList.Columns("Entry_Date").HeaderText = "Entry Date"
        dgList.Columns("pKey").Visible = False
        dgList.ReadOnly = True
        dgList.Columns("Entry_No").Visible = False
        ' All three come from server time. For example, at 10 March 14:00 TODAY is that moment,
        ' newdate is 11 March 14:00 and newdate2 is 12 March 14:00.
        Dim newdate, newdate2, TODAY As Date
        newdate = DateAdd(DateInterval.Day, 1, GetServerDateTime)
        newdate2 = DateAdd(DateInterval.Day, 2, GetServerDateTime)
        TODAY = DateAdd(DateInterval.Day, 0, GetServerDateTime)

        ' i walks the grid rows in step with the dtlist rows, which relies on the grid showing the
        ' table's rows in the same order.
        Dim i As Integer = 0


        If cmbListopt.SelectedIndex = 1 Then   'list based on expiry dates for document 
            For Each ro As DataRow In dtlist.Rows
                If ro("finished") = False Then
                    ' The first matching case wins. Dates before today are red, today is deep
                    ' pink, tomorrow is dark salmon and anything earlier than newdate2 is light
                    ' sky blue; later dates keep the default colour.
                    Select Case ro("exp_date")
                        Case Is < GetServerDateTime.Date
                            dgList.Rows(i).Cells("exp_date").Style.BackColor = Color.Red
                        Case Is = TODAY.Date
                            dgList.Rows(i).Cells("exp_date").Style.BackColor = Color.DeepPink
                        Case Is = newdate.Date
                            dgList.Rows(i).Cells("exp_date").Style.BackColor = Color.DarkSalmon
                        Case Is < newdate2
                            dgList.Rows(i).Cells("exp_date").Style.BackColor = Color.LightSkyBlue
                    End Select
                End If
                i = i + 1
            Next
        Else
            For Each ro As DataRow In dtlist.Rows
                If ro("finished") = False Then
                    ' Same colour bands as above, applied to the due date.
                    Select Case ro("due_date")
                        Case Is < GetServerDateTime.Date
                            dgList.Rows(i).Cells("due_date").Style.BackColor = Color.Red
                        Case Is = TODAY.Date
                            dgList.Rows(i).Cells("due_date").Style.BackColor = Color.DeepPink

                        Case Is = newdate.Date
                            dgList.Rows(i).Cells("due_date").Style.BackColor = Color.DarkSalmon
                        Case Is < newdate2
                            dgList.Rows(i).Cells("due_date").Style.BackColor = Color.LightSkyBlue

                    End Select
                End If
                i = i + 1
            Next
        End If
        ' The image column does not come from the query, so it is added after binding; inserting
        ' at position 7 shifts the later columns right.
        Dim btn = New DataGridViewImageColumn
        btn.HeaderText = "WhatsApp"
        btn.Name = "btnWA"
        btn.Image = My.Resources.wa1
        dgList.Columns.Insert(7, btn)
        btn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub dgList_CellClick1(sender As Object, e As DataGridViewCellEventArgs) Handles dgList.CellClick
        ' Header clicks report an index of -1 and are ignored.
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then
            Exit Sub
        End If
        If dgList.Columns(e.ColumnIndex).Name = "btnWA" Then
            Dim str = dgList.Rows(e.RowIndex).Cells("pKey").Value.ToString
            If Not Isempty(str) Then
                Dim drves() = dtlist.Select("pkey =" & str)
                If drves.Length > 0 Then

                    Dim msg As String = ""

                    ' The text is the active company's name, two address lines and phone. It is
                    ' placed on the clipboard and URL-encoded as the text parameter.
                    msg += vbCrLf & ActiveCompany.Name & vbCrLf & ActiveCompany.Add1 & vbCrLf & ActiveCompany.Add2 & vbCrLf & ActiveCompany.Phone
                    Dim url As String = System.Web.HttpUtility.UrlEncode(msg)
                    Clipboard.SetData(DataFormats.Text, msg)
                    ' xdg-open is called twice: first with the row's phone only, then with the
                    ' phone and the encoded text.
                    Process.Start("xdg-open", """whatsapp://send?phone=91" & drves(0).Item("Phone").ToString.Trim & """")
                    Process.Start("xdg-open", """whatsapp://send?phone=91" & drves(0).Item("Phone").ToString.Trim & "&text=" & url & """")
                End If

            End If
        ElseIf dgList.Columns(e.ColumnIndex).Name = "Finished" Then
            Dim str = dgList.Rows(e.RowIndex).Cells("pKey").Value.ToString
            If Not Isempty(str) Then
                Dim drves() = dtlist.Select("pkey =" & str)
                If drves.Length > 0 Then
                    ' Each direction asks for confirmation, then sets both the in-memory row and
                    ' the database record, so the grid shows the change without a reload.
                    If drves(0).Item("finished") = False Then
                        If MessageBox.Show("Change to finished ?", "Status", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                            drves(0).Item("finished") = True
                            RunSQLcmd("update ToDo_Reminder set is_Done = true where pkey=" & str)
                        End If
                    Else
                        If MessageBox.Show("Change to NOT finished ?", "Status", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                            drves(0).Item("finished") = False
                            RunSQLcmd("update ToDo_Reminder set is_Done = false where pkey=" & str)
                        End If
                    End If

                End If

            End If
        End If


    End Sub
    Private Sub dgList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgList.CellDoubleClick
        Dim cid As String
        Try

            If e.ColumnIndex = -1 Or e.RowIndex = -1 Then
                Exit Sub
            End If
            ' Entry_No is hidden in the grid but still read here to choose the entry to open.
            cid = dgList.Rows(e.RowIndex).Cells("Entry_No").Value.ToString()

            If Isemptyol(cid) Then
                Exit Sub
            End If
            ' The form is made an MDI child of frmBillMDI and shown before CheckNload loads the
            ' entry; any error is shown in a message box.
            Dim x As New frmToDos
            x.Hide()
            x.MdiParent = frmBillMDI
            x.Show()
            x.CheckNload(cid, False)

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub frmToDoExpiry_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        isLoading = True

        LoadList()
        isLoading = False

    End Sub

    Private Sub frmToExpiry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
  
        btnFilter.BackColor = G_tbrbtncolor6
        ' The default range is the seven days up to TodaysDt. Setting the index below fires
        ' SelectedIndexChanged, but isLoading is still True, so the first load happens on
        ' activation.
        dtpFDate.Value = DateAdd(DateInterval.Day, -7, TodaysDt)
        dtpTDate.Value = TodaysDt
        cmbListopt.SelectedIndex = 0

    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        LoadList()
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        ' Exports whatever the grid currently shows, including its colours and column order.
        ExporttoExcelDG("Reminder List ", dgList, 0)
    End Sub

    Private Sub cmbListopt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbListopt.SelectedIndexChanged
        If isLoading Then Exit Sub
        LoadList()
    End Sub
End Class
