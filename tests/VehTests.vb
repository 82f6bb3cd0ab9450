Imports System.IO
Imports System.Reflection
Imports System.ComponentModel

''' <summary>
''' Insurance records, policies, reminders and to-dos, through their screens as frmBillMDI opens
''' them after the plan gate and the billing login, on a fresh copy of the shipped data.
''' </summary>
Public Class VehTests
    Implements IDisposable

    ''' <summary>
    ''' Holds an exception thrown inside a timer-driven dialog handler. It cannot fail the test from
    ''' there, so Dispose rethrows it after the test, and OpenBilling clears it.
    ''' </summary>
    Private Shared Failed As Exception

    ''' <summary>
    ''' Shortcut to the project's default form instances, so each form reached through it is the
    ''' same instance the menus open.
    ''' </summary>
    Private Shared ReadOnly Property F As Global.BriteVo.My.MyProject.MyForms
        Get
            Return Global.BriteVo.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Past the plan gate as openbillform leaves it: frmBillMDI, then the billing login as the shipped ADMIN.</summary>
    Private Shared Sub OpenBilling()
        ' Cleared first, so a failure saved by an earlier test is not reported against this one.
        Failed = Nothing
        ' ToList copies the list before closing, since each Close removes a form from
        ' Application.OpenForms while it is being walked.
        For Each o In Application.OpenForms.Cast(Of Form).ToList()
            o.Close()
        Next
        BillingWindow.OpenBilling()
        MsgBoxes.Start()
        ' Deleting the opener log lets AssertOpened see only what this test opens. File.Delete
        ' does nothing when the file is missing.
        File.Delete(OpenedLog)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the MDI parent also closes the screens opened inside it.
        If Application.OpenForms.OfType(Of frmBillMDI).Any Then F.frmBillMDI.Close()
        ' The dialog's exception becomes the inner exception, so its message and stack survive.
        If Failed IsNot Nothing Then Throw New Exception("In a dialog", Failed)
    End Sub

    ''' <summary>Acts on the next shown form of type T: a modal dialog the code is about to open.</summary>
    Private Shared Sub OnDialog(Of T As Form)(act As Action(Of T), Optional which As Func(Of T, Boolean) = Nothing)
        ' Called before the action that shows the dialog. That call then blocks in ShowDialog,
        ' while the timer keeps ticking in the dialog's message loop and acts on the first visible
        ' T that which accepts. The timer stops before act, so act runs once. An exception is
        ' saved in Failed and the dialog is closed, so the blocked call still returns.
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim d = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible AndAlso (which Is Nothing OrElse which(x)))
                                If d Is Nothing Then Exit Sub
                                tm.Stop()
                                Try
                                    act(d)
                                Catch ex As Exception
                                    Failed = ex
                                    d.Close()
                                End Try
                            End Sub
        tm.Start()
    End Sub

    Private Shared Sub ClickCell(g As DataGridView, col As String, row As Integer, Optional onEvent As String = "OnCellClick")
        ' The column index is looked up by name, and the protected handler is raised as a user's
        ' click would raise it.
        Raise(g, onEvent, New DataGridViewCellEventArgs(g.Columns(col).Index, row))
    End Sub

    ''' <summary>What the program handed to xdg-open (browser, WhatsApp, file manager).</summary>
    Private Shared ReadOnly Property OpenedLog As String
        Get
            ' XDG_OPEN_LOG, when set, replaces the default xdg-open.log in the temp folder.
            Return If(Environment.GetEnvironmentVariable("XDG_OPEN_LOG"), Path.Combine(Path.GetTempPath(), "xdg-open.log"))
        End Get
    End Property

    ''' <summary>Waits for the opener (it runs apart) to log what it was given, then checks it.</summary>
    Private Shared Sub AssertOpened(text As String)
        ' Polls up to 60 times at 50 ms (about 3 s), since the opener writes its log apart from
        ' the test. On timeout the final Assert shows the log's text, or an empty string if there
        ' is no file.
        For i = 1 To 60
            If File.Exists(OpenedLog) AndAlso File.ReadAllText(OpenedLog).Contains(text) Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.Contains(text, If(File.Exists(OpenedLog), File.ReadAllText(OpenedLog), ""))
    End Sub

    Private Shared Function Rows(g As DataGridView) As Integer
        ' The grid's new-row placeholder is left out, so an empty result counts 0.
        Return g.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
    End Function

    ''' <summary>The cells of the sheet the Excel stand-in shows last, one line per row.</summary>
    Private Shared Function ShownSheet() As String()
        ' The sheet window is recognised by its shape: exactly two controls, a DataGridView first
        ' and a Button second. The last such open form is taken, and each row's cells are joined
        ' by commas.
        Dim g = Application.OpenForms.OfType(Of Form).Last(Function(w) w.Controls.Count = 2 AndAlso TypeOf w.Controls(0) Is DataGridView AndAlso TypeOf w.Controls(1) Is Button).Controls(0)
        Return CType(g, DataGridView).Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)))).ToArray
    End Function

    Private Shared Sub AddCustomer()
        ' A customer account, number 1002 in group 15, with address and phone, for the customer
        ' search and phone look-ups to find.
        RunSQLcmd("insert into accounts (Acc_no, Acc_name, grp_code, grp_name, Address, Phone, isVisible) values (1002, 'RAVI MENON', 15, 'CUSTOMERS', 'KOCHI', '9847000001', 1)")
    End Sub

    Private Shared Sub AddPolicy(p As frmVehInsurance, no As String, type As String, start As Date, expiry As Date)
        ' btnnew is pressed only when ActionFlag is not already NEW, so a form that opens ready
        ' for a new policy is used as it is.
        If p.ActionFlag <> "NEW" Then p.btnnew.PerformClick()
        p.policynotxt.Text = no : p.Insurercmb.Text = "NEW INDIA" : p.policytypecmb.Text = type
        ' OD 1000 + TP 500 + GST 270 give the Total_amt of 1770 that the tests read back.
        p.ODtxt.Text = "1000" : p.TPtxt.Text = "500" : p.Gsttxt.Text = "270"
        p.dtpStartDate.Value = start : p.dtpExpDate.Value = expiry
        p.btnSave.PerformClick()
    End Sub

    ''' <summary>A vehicle typed into frmVehMaster; act runs in the policy form that opens after it.</summary>
    Private Shared Sub NewVehicle(reg As String, act As Action(Of frmVehInsurance))
        F.frmBillMDI.tsInsure.PerformClick()
        Dim m = F.frmVehMaster
        m.btnnew.PerformClick()
        m.typecmb.SelectedIndex = 1 : m.mobiletxt.Text = "9847000002" : m.Nametxt.Text = "SITA DEVI"
        m.Modelcmb.Text = "SWIFT" : m.RegNotxt.Text = reg
        ' Saving a vehicle opens frmVehInsurance modally, so the handler is armed before btnSave.
        ' It runs act and then closes the form, so the save returns.
        OnDialog(Of frmVehInsurance)(Sub(p)
                                         act(p)
                                         p.Close()
                                     End Sub)
        m.btnSave.PerformClick()
    End Sub

    ''' <summary>A vehicle (once) and one of its policies, as the screens store them; the remind date is the expiry unless given.</summary>
    Private Shared Sub AddInsured(vehId As Integer, mobile As String, policyNo As String, type As String, issue As Date, start As Date, expiry As Date, Optional remind As Date = Nothing, Optional latest As Boolean = True)
        ' The vehicle row is inserted only for a new ID, so several policies can share one
        ' vehicle.
        If GetRecordCount("select * from Vehicle_Master where Veh_ID=" & vehId) = 0 Then
            RunSQLcmd("insert into Vehicle_Master (Veh_ID, Mobile, Cust_name, Address, VehReg_No, Veh_model, Inactive, Veh_type_str, Folder_path) values (" & vehId & ", '" & mobile & "', 'OWNER " & vehId & "', '', 'KL01A" & vehId & "', 'SWIFT', false, 'MOTOR-PRIVATE CAR', '')")
        End If
        Using cmd = cnnAcc.CreateCommand
            ' OLE DB parameters are positional, so the values below must follow the order of the ?
            ' marks: VehID, policy_no, type, policy date, start, expiry, remind, latest.
            cmd.CommandText = "insert into Vehicle_Insurance (VehID, Insurer, policy_no, policy_type_str, ncb_rate, OD_amt, TP_amt, GST_amt, Total_amt, policy_Date, start_date, expiry_date, remind_date, commission, point, status, notes, latest, back_colour, Remarks) values (?, 'NEW INDIA', ?, ?, 0, 1000, 500, 270, 1770, ?, ?, ?, ?, 0, 0, 0, '', ?, 0, '')"
            ' A Date parameter left out holds the default Date, which equals Nothing, so an
            ' omitted remind date becomes the expiry.
            For Each v In New Object() {vehId, policyNo, type, issue, start, expiry, If(remind = Nothing, expiry, remind), latest}
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>A to-do typed into frmToDos; an empty party is left to the phone look-up.</summary>
    Private Shared Sub NewToDo(t As frmToDos, phone As String, party As String, due As Date, Optional docType As Integer = 0)
        t.btnnew.PerformClick()
        t.Phonetxt.Text = phone
        ' Validating is raised by hand so the phone look-up runs and can fill the party. A party
        ' that is given then overwrites it.
        Raise(t.Phonetxt, "OnValidating", New CancelEventArgs)
        If party <> "" Then t.partytxt.Text = party
        t.Messagetxt.Text = "Call " & phone : t.cmbItem.Text = "RENEWAL" : t.cmbDocType.SelectedIndex = docType
        t.dtpDueDate.Value = due : t.dtpDueDate.Checked = True
        ' The expiry box is checked only for doc type 1; those to-dos are the ones the expiry list
        ' test expects.
        t.dtpExpiry.Value = due : t.dtpExpiry.Checked = docType = 1
        t.btnSave.PerformClick()
    End Sub

    Private Shared Function Column(g As DataGridView, name As String) As String
        Return String.Join(",", g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells(name).Value)))
    End Function

    <Fact>
    Public Sub VehicleMasterNewPickSearchEditFolderExcelAndDeleteRefused()
        OpenBilling()
        AddCustomer()
        F.frmBillMDI.tsInsure.PerformClick()
        Dim m = F.frmVehMaster
        m.btnnew.PerformClick()
        ' btnCustSearch shows frmHelp modally. OK takes its current pick, which fills mobile, name
        ' and address from the customer added above.
        OnDialog(Of frmHelp)(Sub(h) h.btnOK.PerformClick())
        m.btnCustSearch.PerformClick()
        Assert.Equal("9847000001 RAVI MENON KOCHI", m.mobiletxt.Text & " " & m.Nametxt.Text & " " & m.addresstxt.Text)
        m.typecmb.SelectedIndex = 1 : m.Modelcmb.Text = "SWIFT" : m.RegNotxt.Text = "KL07AB1234"
        ' One policy is saved with the vehicle, giving it the related record that refuses the
        ' delete at the end.
        OnDialog(Of frmVehInsurance)(Sub(p)
                                         AddPolicy(p, "P-1", "MOTOR LIABILITY", #1/1/2026#, #12/31/2026#)
                                         p.Close()
                                     End Sub)
        m.btnSave.PerformClick()
        Assert.Equal(1L, GetRecordCount("select * from Vehicle_Insurance VI inner join Vehicle_Master VM on VI.VehID=VM.Veh_ID where VehReg_No='KL07AB1234' and Cust_name='RAVI MENON' and veh_type_str='MOTOR-PRIVATE CAR'"))

        ' The filter applies as the text changes: "zz" matches nothing, while part of the
        ' registration finds the one vehicle.
        m.searchtxt.Text = "zz"
        Assert.Equal(0, Rows(m.dgEntry))
        m.searchtxt.Text = "AB12"
        Assert.Equal(1, Rows(m.dgEntry))
        ClickCell(m.dgEntry, "btnEdit", 0)
        m.Nametxt.Text = "RAVI M" : m.foldertxt.Text = G_AppFolder
        ' Opening the folder hands the typed path to the opener.
        m.btnopenfolder.PerformClick()
        AssertOpened(G_AppFolder)
        ' a search typed during the edit does not lose it
        m.searchtxt.Text = "AB1"
        m.btnSave.PerformClick()
        Assert.Equal(G_AppFolder, Cell("select Folder_Path from Vehicle_Master where Cust_name='RAVI M'"))
        ' A new entry clears the folder field left over from the edit.
        m.btnnew.PerformClick()
        Assert.Equal("", m.foldertxt.Text)
        m.btnAbort.PerformClick()
        ' properties have no registration, so two blank ones are no duplicates
        For Each id In {8, 9}
            ' Two property rows with empty registrations. Editing one must save without a
            ' duplicate refusal.
            RunSQLcmd("insert into Vehicle_Master (Veh_ID, Mobile, Cust_name, Address, VehReg_No, Veh_model, Inactive, Veh_type_str, Folder_path) values (" & id & ", '98470000" & id & "', 'HOUSE " & id & "', '', '', '', false, 'PROPERTY', '')")
        Next
        m.searchtxt.Text = "HOUSE 8"
        ClickCell(m.dgEntry, "btnEdit", 0)
        m.addresstxt.Text = "KOCHI"
        m.btnSave.PerformClick()
        Assert.Equal("KOCHI", Cell("select Address from Vehicle_Master where Veh_ID=8"))
        ' The search is set back, so row 0 is the vehicle with the policy for the sheet and the
        ' delete below.
        m.searchtxt.Text = "AB12"

        m.Button1.PerformClick()
        Assert.Contains(ShownSheet(), Function(l) l.Contains("KL07AB1234") And l.Contains("RAVI M,SWIFT"))
        MsgBoxes.Start()
        ' The delete is refused because of the policy, so the count stays 3: the vehicle and both
        ' properties.
        ClickCell(m.dgEntry, "btnDelRec", 0)
        Assert.Equal("Related Records exists, Request denied", MsgBoxes.LastSaid)
        Assert.Equal(3L, GetRecordCount("select * from Vehicle_Master"))
    End Sub

    <Fact>
    Public Sub PoliciesTotalEditColourAttachDeleteAndRefuseOverlapOrDuplicate()
        OpenBilling()
        ' An Assert inside the dialog would only land in Failed. The messages and values are
        ' collected here and checked after the dialog closes.
        Dim said As New List(Of String), edited As String = ""
        Dim doc = Path.Combine(G_AppFolder, "policy.pdf")
        File.WriteAllText(doc, "scan")
        ' The vehicle becomes row 0 of frmVehMaster's grid, whose btnPolicy opens the form handled
        ' below.
        NewVehicle("KL07AB1234", Sub(p) AddPolicy(p, "P-1", "MOTOR FULL COVER", #1/1/2025#, #12/31/2025#))
        OnDialog(Of frmVehInsurance)(Sub(p)
                                     ' P-2 starts before P-1 expires and is refused. P-1 again is
                                     ' refused as a duplicate number. LastSaid records each
                                     ' refusal, and btnAbort drops the refused entry.
                                     AddPolicy(p, "P-2", "MOTOR FULL COVER", #6/1/2025#, #5/31/2026#)
                                     said.Add(MsgBoxes.LastSaid)
                                     AddPolicy(p, "P-1", "MOTOR FULL COVER", #1/1/2026#, #12/31/2026#)
                                     said.Add(MsgBoxes.LastSaid)
                                     p.btnAbort.PerformClick()
                                     AddPolicy(p, "C-1", "PUC CERTIFICATE", #1/1/2026#, #6/30/2026#)
                                     AddPolicy(p, "P-3", "MOTOR FULL COVER", #1/1/2027#, #12/31/2027#)
                                     ' Row 0 is P-3 at this point, the policy that the edit,
                                     ' colour, attach and delete below act on.
                                     ClickCell(p.dgEntry, "btnEdit", 0)
                                     p.notestxt.Text = "renewed"
                                     p.btnSave.PerformClick()
                                     ' Armed before the click, because the colour dialog is modal.
                                     ' It is found by a title containing "Colo" and accepted with
                                     ' OK.
                                     OnDialog(Of Form)(Sub(c) c.DialogResult = DialogResult.OK, Function(c) c.Text.Contains("Colo"))
                                     ClickCell(p.dgEntry, "btnColour", 0)
                                     ' Read here because P-3 is deleted a few steps later.
                                     edited = Cell("select notes from Vehicle_Insurance where policy_no='P-3'") & "," & (Cell("select back_colour from Vehicle_Insurance where policy_no='P-3'") <> 0)
                                     ClickCell(p.dgEntry, "btnAttach", 0)
                                     Dim a = F.FrmAttachAnyfile
                                     ' The file name is typed and the button enabled directly,
                                     ' without picking a file.
                                     a.txtFilename.Text = doc : a.Btnattach.Enabled = True
                                     a.Btnattach.PerformClick()
                                     a.Close()
                                     ' The Yes is queued for the delete's question.
                                     MsgBoxes.Start(DialogResult.Yes)
                                     ClickCell(p.dgEntry, "btnDelRec", 0)
                                     p.Close()
                                 End Sub)
        ' The test waits at this click until the handler above closes the policy form.
        ClickCell(F.frmVehMaster.dgEntry, "btnPolicy", 0)
        Assert.Equal({"Unexpired policy exists/ Check Start Date", "Policy No already Exists"}, said)
        Assert.Equal("renewed,True", edited)
        ' After P-3's delete, C-1 holds the latest flag and P-1 does not; both keep the total of
        ' 1770.
        Assert.Equal("C-1,True,1770|P-1,False,1770", Table("select policy_no, latest, Total_amt from Vehicle_Insurance order by expiry_date desc"))
        Assert.Equal(1L, GetRecordCount("select * from DocImages where ID_STR='P-3'"))
        Assert.True(File.Exists(Path.Combine(G_AppFolder, "Photos", "1-P-3.pdf")))
    End Sub
    <Fact>
    Public Sub ImportTakesTheModelSheetFilledIn()
        OpenBilling()
        Dim sheet = Path.Combine(G_AppFolder, "policies.xlsx"), header = ""
        F.frmBillMDI.tsInsure.PerformClick()
        ' The import form is modal, so all of its steps run inside the handler. btnmodel shows the
        ' model sheet, whose first row becomes the header line for the file written below.
        OnDialog(Of FrmVehImport)(Sub(i)
                                      i.btnmodel.PerformClick()
                                      header = ShownSheet()(0)
                                      File.WriteAllLines(sheet, {header,
                                          "AGENT1,9847000003,SITA DEVI,ALUVA,MOTOR-TWO WHEELER,ACTIVA,KL41X9999,NEW INDIA,PX-9,MOTOR LIABILITY,1000,500,270,1770,12/01/2026,12/10/2026,12/09/2027,20,100,1",
                                          "AGENT2,9847000004,JOHN,ALUVA,PROPERTY,,NEW,UNITED,H-10,HOME INSURANCE,800,0,144,944,12/01/2026,12/01/2026,11/30/2027,0,80,1"})
                                      i.fileNametxt.Text = sheet : i.btnOpen.Enabled = True
                                      i.btnOpen.PerformClick()
                                      i.btnImport.PerformClick()
                                      ' A folder path is set on the imported vehicle between the
                                      ' two imports, so the second import can be seen to keep it.
                                      RunSQLcmd("update Vehicle_Master set Folder_Path='docs' where VehReg_No='KL41X9999'")
                                      ' Same registration with a new mobile and a new policy. The
                                      ' result shows the vehicle's mobile replaced, its folder
                                      ' kept, and PX-8 added with an empty latest value while PX-9
                                      ' stays latest.
                                      File.WriteAllLines(sheet, {header, "AGENT1,9847000009,SITA DEVI,ALUVA,MOTOR-TWO WHEELER,ACTIVA,KL41X9999,NEW INDIA,PX-8,MOTOR LIABILITY,900,500,252,1652,12/01/2025,12/10/2025,12/09/2026,0,90,1"})
                                      i.btnOpen.PerformClick()
                                      i.btnImport.PerformClick()
                                      i.Close()
                                  End Sub)
        F.frmVehMaster.btnImport.PerformClick()
        Assert.Equal("SalesMan,Mobile,Insured_name,Address,Veh_type,Veh_model,VehReg_No,Insurer,Policy_no,policy_type,OD_amt,TP_amt,GST_amt,Total_amt,Issue_Date,start_date,expiry_date,ncb_rate,commission,point", header)
        Assert.Equal("KL41X9999,9847000009,docs,PX-9,AGENT1,1770,True|NEW,9847000004,,H-10,AGENT2,944,True|KL41X9999,9847000009,docs,PX-8,AGENT1,1652,",
                     Table("select VehReg_No, Mobile, Folder_Path, policy_no, Remarks, Total_amt, latest from Vehicle_Insurance VI inner join Vehicle_Master VM on VI.VehID=VM.Veh_ID order by VI.pKey"))
    End Sub

    <Fact>
    Public Sub ReminderListsByDateKindAndStatusSendsWhatsAppAndRecordsTheStatus()
        OpenBilling()
        Dim today = Now.Date
        ' P-10 expires in 10 days and H-20 in 360. The default range lists only P-10, as Active,
        ' while cmbdate index 1 lists H-20.
        AddInsured(1, "9847000005", "P-10", "MOTOR LIABILITY", today.AddDays(-375), today.AddDays(-355), today.AddDays(10))
        AddInsured(2, "+971501234567", "H-20", "HEALTH POLICY", today.AddDays(-2), today.AddDays(-1), today.AddDays(360))
        F.frmBillMDI.tsinsReminder.PerformClick()
        Dim r = F.frmVehReminder
        Assert.Equal("P-10/Active", Column(r.dgEntry, "Policy_No") & "/" & Column(r.dgEntry, "Status"))
        r.cmbdate.SelectedIndex = 1
        Assert.Equal("H-20", Column(r.dgEntry, "Policy_No"))
        r.cmbdate.SelectedIndex = 0
        ' Once its question is answered Yes, the WhatsApp click opens frmVehStatus. The handler
        ' saves status 1 with a note, read back as "1,called".
        OnDialog(Of frmVehStatus)(Sub(s)
                                      s.cmbstatus.SelectedIndex = 1 : s.notestxt.Text = "called"
                                      s.btnSave.PerformClick()
                                  End Sub)
        MsgBoxes.Start(DialogResult.Yes)
        ClickCell(r.dgEntry, "btnWA", 0)
        ' The mobile is sent with 91 put in front.
        AssertOpened("whatsapp://send?phone=919847000005&text=")
        Assert.Equal("1,called", Table("select status, notes from Vehicle_Insurance where policy_no='P-10'"))
        ' With status filter 0, P-10 no longer appears; filter 1 lists it as Informed.
        r.cmbstatus.SelectedIndex = 0
        Assert.Equal("", Column(r.dgEntry, "Policy_No"))
        r.cmbstatus.SelectedIndex = 1
        Assert.Equal("P-10/Informed", Column(r.dgEntry, "Policy_No") & "/" & Column(r.dgEntry, "Status"))
        ' Under filter 6 the policy is listed both before and after its status is set to Renewed
        ' Outside.
        r.cmbstatus.SelectedIndex = 6
        OnDialog(Of frmVehStatus)(Sub(s)
                                      s.cmbstatus.SelectedItem = "Renewed Outside"
                                      s.btnSave.PerformClick()
                                  End Sub)
        MsgBoxes.Start(DialogResult.Yes)
        ClickCell(r.dgEntry, "btnStatus", 0)
        Assert.Equal("P-10/Renewed Outside", Column(r.dgEntry, "Policy_No") & "/" & Column(r.dgEntry, "Status"))
    End Sub

    <Fact>
    Public Sub ReminderWindowTakesTheLatestPoliciesWithExpiryOrRemindDateFromTo()
        OpenBilling()
        ' d is a week ago and last is 30 days ahead. FROM expires on d and TO on last; BEFORE and
        ' AFTER fall one day outside. REMIND expires far off but reminds at d + 3, and OLD falls
        ' inside but is not latest. Only FROM, TO and REMIND are listed, so both ends count and a
        ' remind date inside the window is enough.
        Dim d = Now.Date.AddDays(-7), last = Now.Date.AddDays(30)
        AddInsured(1, "1", "FROM", "MOTOR LIABILITY", d, d.AddYears(-1), d)
        AddInsured(2, "2", "TO", "MOTOR LIABILITY", d, d.AddYears(-1), last)
        AddInsured(3, "3", "BEFORE", "MOTOR LIABILITY", d, d.AddYears(-1), d.AddDays(-1))
        AddInsured(4, "4", "AFTER", "MOTOR LIABILITY", d, d.AddYears(-1), last.AddDays(1))
        AddInsured(5, "5", "REMIND", "MOTOR LIABILITY", d, d.AddYears(-1), last.AddDays(60), d.AddDays(3))
        AddInsured(6, "6", "OLD", "MOTOR LIABILITY", d, d.AddYears(-1), d.AddDays(5), latest:=False)
        F.frmBillMDI.tsinsReminder.PerformClick()
        Assert.Equal("FROM,TO,REMIND", Column(F.frmVehReminder.dgEntry, "Policy_No"))
    End Sub

    <Fact>
    Public Sub ReminderOpeningMovesTheLatestFlagToALaterStart()
        OpenBilling()
        ' Both policies belong to vehicle 1. A is latest, and B starts later but is saved without
        ' the flag.
        AddInsured(1, "1", "A", "MOTOR LIABILITY", #1/1/2024#, #1/1/2024#, #12/31/2024#)
        AddInsured(1, "1", "B", "MOTOR LIABILITY", #1/1/2025#, #1/1/2025#, #12/31/2025#, latest:=False)
        F.frmBillMDI.tsinsReminder.PerformClick()
        Assert.Equal("B", Table("select policy_no from Vehicle_Insurance where latest=true"))
    End Sub

    <Fact>
    Public Sub ToDosSaveFillPartyByPhonePickNavigateEditFinishWhatsAppAndDelete()
        OpenBilling()
        AddCustomer()
        F.frmBillMDI.tsToDos.PerformClick()
        Dim t = F.frmToDos, today = Now.Date
        ' The third to-do gives no party, so the look-up fills it from the earlier to-do with the
        ' same phone. It is also the only one stored with an Exp_Date, three days ahead.
        NewToDo(t, "9847000007", "ANU", today)
        NewToDo(t, "9847000008", "BINU", today)
        NewToDo(t, "9847000007", "", today.AddDays(3), 2)
        Assert.Equal("1,ANU,|2,BINU,|3,ANU," & today.AddDays(3).ToString, Table("select Entry_No, party_name, Exp_Date from ToDo_Reminder order by Entry_No"))
        t.btnnew.PerformClick()
        OnDialog(Of frmHelp)(Sub(h) h.btnOK.PerformClick())
        t.btnCustSearch.PerformClick()
        Assert.Equal("9847000001/RAVI MENON KOCHI", t.Phonetxt.Text & "/" & t.partytxt.Text)
        t.btnAbort.PerformClick()
        Dim seen As New List(Of String)
        ' Starting from the last entry the moves give 3, 2, 1, 2, 1, 2, leaving entry 2 on the
        ' form for the edit below.
        For Each b In {t.btnmoveLast, t.btnmovePrev, t.btnmovePrev, t.btnmoveNext, t.btnmoveFirst, t.btnmoveNext}
            b.PerformClick()
            seen.Add(Val(t.txtEntryNo.Text))
        Next
        Assert.Equal("3,2,1,2,1,2", String.Join(",", seen))
        t.btnEdit.PerformClick()
        t.notestxt.Text = "paid" : t.chkFinished.Checked = True
        t.btnSave.PerformClick()
        Assert.Equal("paid,True", Table("select notes, is_Done from ToDo_Reminder where Entry_No=2"))
        Raise(t.picWA, "OnClick", EventArgs.Empty)
        ' The message "Call <phone>" is URL-encoded, with the space as +.
        AssertOpened("whatsapp://send?phone=919847000008&text=Call+9847000008")
        ' Entry 2 is marked finished; after it is deleted, the form's back colour must be as
        ' before.
        Dim back = t.BackColor
        MsgBoxes.Start(DialogResult.Yes)
        t.btnDel.PerformClick()
        ' The delete removes entry 2, the one on the form.
        Assert.Equal("1,3", Table("select Entry_No from ToDo_Reminder order by Entry_No").Replace("|", ","))
        Assert.Equal(back, t.BackColor)
    End Sub

    <Fact>
    Public Sub ExpiryListTogglesFinishedSendsTheMessageAndOpensTheToDo()
        OpenBilling()
        F.frmBillMDI.tsToDos.PerformClick()
        Dim t = F.frmToDos, today = Now.Date
        ' Two to-dos carry doc type 1 with an expiry and one does not. The list shows only the
        ' two, earliest due first.
        NewToDo(t, "9847000007", "ANU", today, 1)
        NewToDo(t, "9847000008", "BINU", today.AddDays(-1), 1)
        NewToDo(t, "9847000009", "CINI", today)
        Raise(t.lblExp, "OnClick", EventArgs.Empty)
        Dim x = F.frmToDoExpiry
        x.cmbListopt.SelectedIndex = 1
        x.btnFilter.PerformClick()
        Assert.Equal("BINU,ANU", Column(x.dgList, "party_name"))
        MsgBoxes.Start(DialogResult.Yes)
        ' With Yes queued, clicking Finished on row 0 marks that to-do done.
        ClickCell(x.dgList, "Finished", 0)
        Assert.Equal("BINU", Table("select party_name from ToDo_Reminder where is_Done=true"))
        ' The WhatsApp link for row 1 goes to the other to-do's phone, and its text starts with CR
        ' LF, encoded as %0d%0a.
        ClickCell(x.dgList, "btnWA", 1)
        AssertOpened("whatsapp://send?phone=919847000007&text=%0d%0a")
        ' Double-clicking row 1's party opens entry 1 in a new frmToDos, apart from t.
        ClickCell(x.dgList, "party_name", 1, "OnCellDoubleClick")
        Assert.Contains(F.frmBillMDI.MdiChildren.OfType(Of frmToDos), Function(o) o IsNot t AndAlso Val(o.txtEntryNo.Text) = 1)
    End Sub
End Class
