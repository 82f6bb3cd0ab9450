' Shows a bar chart of monthly income against expense for the year picked in cmbyears. Load builds
' the 24-row table dtsourc once. loadIEChartYearly zeroes it, folds in four grouped queries (one
' side of each account group adds, the other subtracts), then binds it to chartyear as a cross
' table. The load runs on BackgroundWorker1 when the form is first shown, and again on later
' activations once a load has finished. It can also run directly from the refresh button.
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting

Public Class frmDashBoard
	''' <summary>
	''' Set only at the end of a load that throws nothing, so Activated starts no load before the
	''' first one, started from Shown, completes.
	''' </summary>
	Dim onceShown As Boolean = False
	Private Sub frmDashBoard_Activated(sender As Object, e As EventArgs) Handles Me.Activated
		If onceShown AndAlso Not BackgroundWorker1.IsBusy Then
			BackgroundWorker1.RunWorkerAsync()
		End If

		' Every activation returns the form to its normal size and position state.
		Me.WindowState = FormWindowState.Normal
	End Sub

	Private Sub frmDashBoard_Load(sender As Object, e As EventArgs) Handles Me.Load
		Me.MdiParent = frmHome
        ThemeSet(Me, G_BackColor, G_FontColor)
        ' Lets loadIEChartYearly, which runs inside DoWork on the worker's thread, change the
        ' button and chart without a cross-thread exception.
        Control.CheckForIllegalCrossThreadCalls = False

        Me.BackColor = G_BackColor
        chartyear.BackColor = Me.BackColor
        Panel1.BackColor = Me.BackColor
        chartyear.ChartAreas(0).BackColor = chartyear.BackColor
        cmbyears.Items.Clear()
        ' Lists the current year Y, then Y-1 down to Y-5. SelectedIndex 0 makes Y the default year
        ' for the chart.
        cmbyears.Items.Add(Microsoft.VisualBasic.DateAndTime.Now.Year.ToString)
        cmbyears.Items.Add(Microsoft.VisualBasic.DateAndTime.Now.Year - "1".ToString)
        cmbyears.Items.Add(Microsoft.VisualBasic.DateAndTime.Now.Year - "2".ToString)
        cmbyears.Items.Add(Microsoft.VisualBasic.DateAndTime.Now.Year - "3".ToString)
        cmbyears.Items.Add(Microsoft.VisualBasic.DateAndTime.Now.Year - "4".ToString)
        cmbyears.Items.Add(Microsoft.VisualBasic.DateAndTime.Now.Year - "5".ToString)
        cmbyears.SelectedIndex = 0
        ' MName holds the month number 1 to 12, and chName holds its month name, which becomes the
        ' chart's X value.
        dtsourc.Columns.Add("grp_name", Type.GetType("System.String"))
        dtsourc.Columns.Add("MName", Type.GetType("System.Int16"))
        dtsourc.Columns.Add("Total", Type.GetType("System.Decimal"))
        dtsourc.Columns.Add("chName", Type.GetType("System.String"))
        ' Each pass adds an INCOME row and an EXPENSE row for one month, so all twelve months stay
        ' on the axis even when a month has no postings.
        For i = 0 To 11
            Dim r As DataRow = dtsourc.NewRow()
            r("grp_name") = "INCOME"
            r("MName") = i + 1
            r("Total") = 0
            r("chName") = MonthName(i + 1)
            dtsourc.Rows.Add(r)
            r = dtsourc.NewRow()
            r("grp_name") = "EXPENSE"
            r("MName") = i + 1
            r("Total") = 0
            r("chName") = MonthName(i + 1)
            dtsourc.Rows.Add(r)
        Next
    End Sub

    ''' <summary>
    ''' Shared by Load, which shapes it, and each chart load, which changes only its Total values.
    ''' </summary>
    Dim dtsourc As New DataTable
    Private Sub loadIEChartYearly()
        Try
            chartyear.DataBindings.Clear()
            btnRefIE.Enabled = False
            btnRefIE.Text = "Loading..."
            ' Totals are zeroed and accepted so that loading another year starts from nothing
            ' instead of adding onto the previous year's sums.
            For Each dr As DataRow In dtsourc.Rows
                dr("Total") = 0
            Next
            dtsourc.AcceptChanges()

            ' Credit-side sums for the accounts in this grp_code range raise the month's INCOME
            ' total, and the debit-side query below lowers it, giving a net figure. The year comes
            ' from cmbyears.Text via CInt.
            Dim dt As DataTable = GetDatatable("Select 'INCOME' as grp_name ,month(trans_date) as MName ,sum(Amount) as Total from acc_trans T inner join accounts A on T.crAcc_no=A.Acc_no where (A.grp_code between 9 and 8) and year(trans_date)=" & CInt(cmbyears.Text) & " group by grp_name,month(trans_date) order by month(trans_date)", cnnAcc)
            Dim icheck() As DataRow
            For Each dr As DataRow In dt.Rows
                ' Finds the prebuilt row for this group and month. If nothing matches, the query
                ' row is skipped. Example: an INCOME row for month 3 with Total 500 adds 500 to
                ' the March INCOME row.
                icheck = dtsourc.Select("grp_name='" & dr("grp_name") & "' and MName=" & dr("MName"))
                If icheck.Length > 0 Then
                    With icheck(0)
                        .Item("Total") += dr("Total")
                    End With

                End If
            Next
            dt = GetDatatable("Select 'INCOME' as grp_name ,month(trans_date) as MName ,sum(Amount) as Total from acc_trans T inner join accounts A on T.DrAcc_no=A.Acc_no where (A.grp_code between 9 and 8) and year(trans_date)=" & CInt(cmbyears.Text) & " group by grp_name,month(trans_date) order by month(trans_date)", cnnAcc)
            For Each dr As DataRow In dt.Rows
                icheck = dtsourc.Select("grp_name='" & dr("grp_name") & "' and MName=" & dr("MName"))
                If icheck.Length > 0 Then
                    With icheck(0)
                        .Item("Total") -= dr("Total")
                    End With

                End If
            Next
            ' Expense mirrors income with the sides swapped: debits add and the credit query below
            ' subtracts. For example, March debits of 800 and credits of 150 leave the EXPENSE row
            ' for March at 650.
            dt = GetDatatable("Select 'EXPENSE' AS grp_name,  month(trans_date) as MName,sum(Amount) as Total from acc_trans T inner join accounts A on T.drAcc_no=A.Acc_no where (A.grp_code between 6 and 7 ) and year(trans_date)=" & CInt(cmbyears.Text) & " group by grp_name,month(trans_date) order by month(trans_date)", cnnAcc)
            For Each dr As DataRow In dt.Rows
                icheck = dtsourc.Select("grp_name='" & dr("grp_name") & "' and MName=" & dr("MName"))
                If icheck.Length > 0 Then
                    With icheck(0)
                        .Item("Total") += dr("Total")
                    End With

                End If
            Next
            dt = GetDatatable("Select 'EXPENSE' AS grp_name,  month(trans_date) as MName,sum(Amount) as Total from acc_trans T inner join accounts A on T.CrAcc_no=A.Acc_no where (A.grp_code between 6 and 7 ) and year(trans_date)=" & CInt(cmbyears.Text) & " group by grp_name,month(trans_date) order by month(trans_date)", cnnAcc)
            For Each dr As DataRow In dt.Rows
                icheck = dtsourc.Select("grp_name='" & dr("grp_name") & "' and MName=" & dr("MName"))
                If icheck.Length > 0 Then
                    With icheck(0)
                        .Item("Total") -= dr("Total")
                    End With

                End If
            Next
            ' DataBindCrossTable creates one series per distinct grp_name, so old series are
            ' cleared first. The INCOME and EXPENSE rows give two series, with X taken from chName
            ' and Y from Total.
            chartyear.Series.Clear()
            Dim dv As DataView = New DataView(dtsourc)

            chartyear.DataBindCrossTable(dv, "grp_name", "chName", "Total", "")
            ' The Count checks skip styling for any series the binding did not produce.
            If chartyear.Series.Count > 0 Then
                chartyear.Series(0).Color = Color.Green
                chartyear.Series(0).BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
                chartyear.Series(0).CustomProperties = "DrawingStyle = Cylinder ,PixelPointWidth = 50"
            End If
            If chartyear.Series.Count > 1 Then
                chartyear.Series(1).Color = Color.Red
                chartyear.Series(1).BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom

                chartyear.Series(1).CustomProperties = "DrawingStyle = Cylinder ,PixelPointWidth = 50"
            End If
            ' Reached only when nothing above throws, so the button returns to Refresh and
            ' onceShown is set only after a full load.
            btnRefIE.Enabled = True
            btnRefIE.Text = "Refresh"
            onceShown = True
        Catch ex As Exception

        End Try

    End Sub
    Private Sub btnRefIE_Click(sender As Object, e As EventArgs) Handles btnRefIE.Click
        loadIEChartYearly()
    End Sub
    Private Sub btnrefmonth_Click(sender As Object, e As EventArgs)
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' The whole chart load, including its control updates, runs on the worker's thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        loadIEChartYearly()
    End Sub
    Private Sub frmDashBoard_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' RunWorkerAsync throws if a load is already running, so IsBusy is checked first.
        If Not BackgroundWorker1.IsBusy Then
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

	''' <summary>
	''' Clicking this label closes the dashboard.
	''' </summary>
	Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
		Me.Close()
	End Sub
End Class
