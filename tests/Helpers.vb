Imports System.Reflection

''' <summary>The program's forms, its accounts data and its controls' events, as the tests reach them.</summary>
Friend Module Helpers
    Public ReadOnly Property F As Global.BriteVo.My.MyProject.MyForms
        Get
            Return Global.BriteVo.My.MyProject.Forms
        End Get
    End Property

    Public Function Q(sql As String) As DataTable
        Return GetDatatable(sql, cnnAcc)
    End Function

    Public Function Cell(sql As String) As Object
        Return Q(sql).Rows(0)(0)
    End Function

    ''' <summary>The rows of a query, "|" between rows and "," between values.</summary>
    Public Function Table(sql As String) As String
        Return String.Join("|", Q(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
    End Function

    ''' <summary>Ledger lines of the vouchers that where selects, as "Dr>Cr:amount", in posting order.</summary>
    Public Function Postings(where As String) As String
        Return String.Join(" ", Q("select DrAcc_No, CrAcc_No, Amount from acc_trans where " & where & " order by pkey").Rows.Cast(Of DataRow).
                           Select(Function(r) r(0) & ">" & r(1) & ":" & CDec(r(2)).ToString("0.##")))
    End Function

    ''' <summary>Raises a control's event as a click or key press on it does, through its protected On... method.</summary>
    Public Sub Raise(control As Object, onEvent As String, e As EventArgs)
        control.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    ''' <summary>Calls a private member of a form.</summary>
    Public Function Run(form As Object, name As String, ParamArray args() As Object) As Object
        Return form.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, args)
    End Function
End Module
