''' <summary>
''' Makes sure the serial key/value table holds default entries for fourteen colour and
''' info-position keys, shows those values (plus Version) in text boxes, and writes edits back. Load
''' inserts only the keys that are missing and then reads every key into its box. The save button
''' updates all fifteen keys from the boxes, then reloads colours on frmmain and re-themes this
''' form. The other button only previews the typed colours on this form and writes nothing.
''' </summary>
Public Class frmConf

    Private Sub frmConf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rd As System.Data.DataTable
        Dim chk As Long
        ' A count of zero means the key is absent, so the default is inserted; an existing row is
        ' never overwritten, which keeps saved user values across reopenings. LIKE with no
        ' wildcard characters acts as a match on the whole key text.
        chk = GetRecordCountOL("select * from serial where key_code like 'BackColour'")
        If chk = 0 Then 'no record then new database create
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('BackColour','#223e53')")
        End If
        chk = GetRecordCountOL("select * from serial where key_code like 'FontColour'")
        If chk = 0 Then 'no record then new database create
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('FontColour','#FFFFFF')")
        End If
        chk = GetRecordCountOL("select * from serial where key_code like 'BtnColour'")
        If chk = 0 Then 'no record then new database create
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('BtnColour','#008888')")
        End If
        chk = GetRecordCountOL("select * from serial where key_code like 'ConnColour'")
        If chk = 0 Then 'no record then new database create
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('ConnColour','#223e53')")
        End If
        chk = GetRecordCountOL("select * from serial where key_code like 'AccColour'")
        If chk = 0 Then 'no record then new database create
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('AccColour','#223e53')")
        End If
        chk = GetRecordCountOL("select * from serial where key_code like 'Tbr1Colour'")
        If chk = 0 Then 'no record then new database create
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('Tbr1Colour','#267EE1')")
        End If
        chk = GetRecordCountOL("select * from serial where key_code like 'Tbr2Colour'")
        If chk = 0 Then 'no record then new database create
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('Tbr2Colour','#5198E7')")
        End If
        chk = GetRecordCountOL("select * from serial where key_code like 'Tbr3Colour'")
        If chk = 0 Then 'no record then new database create
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('Tbr3Colour','#74adec')")
        End If
        chk = GetRecordCountOL("select * from serial where key_code like 'Tbr4Colour'")
        If chk = 0 Then 'no record then new database create
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('Tbr4Colour','#90bdf0')")
        End If
        chk = GetRecordCountOL("select * from serial where key_code like 'Tbr5Colour'")
        If chk = 0 Then 'no record then new database create
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('Tbr5Colour','#223e5e')")
        End If
        chk = GetRecordCountOL("select * from serial where key_code like 'Tbr6Colour'")
        If chk = 0 Then 'no record then new database create
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('Tbr6Colour','#223e5e')")
        End If
        chk = GetRecordCountOL("select * from serial where key_code like 'InfoLeft'")
        If chk = 0 Then 'no record then new database create
            ' InfoLeft and InfoTop hold plain numbers as text in the same string column as the
            ' colour codes.
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('InfoLeft','134')")
        End If
        chk = GetRecordCountOL("select * from serial where key_code like 'InfoTop'")
        If chk = 0 Then 'no record then new database create
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('InfoTop','112')")
        End If
        chk = GetRecordCountOL("select * from serial where key_code like 'InfoColour'")
        If chk = 0 Then 'no record then new database create
            RunSQLcmdOL(cnnConnect, "Insert into serial (key_code,key_value) values ('InfoColour','#C5FFF8')")
        End If

        ' Version has no seeded default, so if its row is missing the box keeps its designer text.
        ' Every read takes only the first returned row, and Rows.Count guards the empty case.
        rd = GetDatatableOL("select key_value from serial where key_code like 'Version'", cnnConnect)
        If rd.Rows.Count > 0 Then
            versiontxt.Text = rd.Rows(0).Item(0)
        End If
        ' The seeding above runs first, so these lookups normally find the row they read.
        rd = GetDatatableOL("select key_value from serial where key_code like 'BackColour'", cnnConnect)
        If rd.Rows.Count > 0 Then
            backtxt.Text = rd.Rows(0).Item(0)
        End If
        rd = GetDatatableOL("select key_value from serial where key_code like 'BtnColour'", cnnConnect)
        If rd.Rows.Count > 0 Then
            buttontxt.Text = rd.Rows(0).Item(0)
        End If

        rd = GetDatatableOL("select key_value from serial where key_code like 'FontColour'", cnnConnect)
        If rd.Rows.Count > 0 Then
            fonttxt.Text = rd.Rows(0).Item(0)
        End If
        rd = GetDatatableOL("select key_value from serial where key_code like 'ConnColour'", cnnConnect)
        If rd.Rows.Count > 0 Then
            connecttxt.Text = rd.Rows(0).Item(0)
        End If
        rd = GetDatatableOL("select key_value from serial where key_code like 'AccColour'", cnnConnect)
        If rd.Rows.Count > 0 Then
            acctxt.Text = rd.Rows(0).Item(0)
        End If
    
        rd = GetDatatableOL("select key_value from serial where key_code like 'Tbr1Colour'", cnnConnect)
        If rd.Rows.Count > 0 Then
            tool1txt.Text = rd.Rows(0).Item(0)
        End If
        rd = GetDatatableOL("select key_value from serial where key_code like 'Tbr2Colour'", cnnConnect)
        If rd.Rows.Count > 0 Then
            tool2txt.Text = rd.Rows(0).Item(0)
        End If
        rd = GetDatatableOL("select key_value from serial where key_code like 'Tbr3Colour'", cnnConnect)
        If rd.Rows.Count > 0 Then
            tool3txt.Text = rd.Rows(0).Item(0)
        End If
        rd = GetDatatableOL("select key_value from serial where key_code like 'Tbr4Colour'", cnnConnect)
        If rd.Rows.Count > 0 Then
            tool4txt.Text = rd.Rows(0).Item(0)
        End If
        rd = GetDatatableOL("select key_value from serial where key_code like 'Tbr5Colour'", cnnConnect)
        If rd.Rows.Count > 0 Then
            tool5txt.Text = rd.Rows(0).Item(0)
        End If
        rd = GetDatatableOL("select key_value from serial where key_code like 'Tbr6Colour'", cnnConnect)
        If rd.Rows.Count > 0 Then
            tool6txt.Text = rd.Rows(0).Item(0)
        End If
        rd = GetDatatableOL("select key_value from serial where key_code like 'InfoLeft'", cnnConnect)
        If rd.Rows.Count > 0 Then
            txtInfoLeft.Text = rd.Rows(0).Item(0)
        End If
        rd = GetDatatableOL("select key_value from serial where key_code like 'InfoTop'", cnnConnect)
        If rd.Rows.Count > 0 Then
            txtInfoTop.Text = rd.Rows(0).Item(0)
        End If
        rd = GetDatatableOL("select key_value from serial where key_code like 'InfoColour'", cnnConnect)
        If rd.Rows.Count > 0 Then
            infobtcolourtxt.Text = rd.Rows(0).Item(0)
        End If

    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value stays inside its quoted SQL literal; for example
    ''' "a'b" becomes "a''b".
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Saves every box with one update per key and no format check, so text that is not a valid
    ''' colour is stored as typed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Load never inserts a Version row, so if none exists this update matches nothing and the
        ' typed version is not stored.
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(versiontxt.Text) & "' where key_code like 'Version'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(backtxt.Text) & "' where key_code like 'BackColour'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(buttontxt.Text) & "' where key_code like 'BtnColour'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(fonttxt.Text) & "' where key_code like 'FontColour'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(connecttxt.Text) & "' where key_code like 'ConnColour'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(acctxt.Text) & "' where key_code like 'AccColour'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(tool1txt.Text) & "' where key_code like 'Tbr1Colour'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(tool2txt.Text) & "' where key_code like 'Tbr2Colour'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(tool3txt.Text) & "' where key_code like 'Tbr3Colour'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(tool4txt.Text) & "' where key_code like 'Tbr4Colour'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(tool5txt.Text) & "' where key_code like 'Tbr5Colour'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(tool6txt.Text) & "' where key_code like 'Tbr6Colour'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(txtInfoLeft.Text) & "' where key_code like 'InfoLeft'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(txtInfoTop.Text) & "' where key_code like 'InfoTop'")
        RunSQLcmdOL(cnnConnect, "update serial set key_value='" & SqlText(infobtcolourtxt.Text) & "' where key_code like 'InfoColour'")
        ' Runs after all the updates so the reload reads the new values. ThemeSet then uses
        ' G_BackColor and G_FontColor, read after that reload call.
        frmmain.LoadnSetColors()
        ThemeSet(Me, G_BackColor, G_FontColor)
        MsgBox("Saved")

    End Sub

    ''' <summary>
    ''' Preview only: applies the typed colours to this form without touching the database.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' FromHtml turns "#223e53" into red 34, green 62, blue 83. Both arguments are parsed
            ' before ThemeSet runs, so a bad font colour leaves the theme unchanged. A bad button
            ' colour throws only after the theme is already applied, leaving the buttons as they
            ' were.
            ThemeSet(Me, ColorTranslator.FromHtml(backtxt.Text), ColorTranslator.FromHtml(fonttxt.Text))
            Button1.BackColor = ColorTranslator.FromHtml(buttontxt.Text)
            ' Button2 copies the parsed colour from Button1 instead of parsing the text a second
            ' time.
            Button2.BackColor = Button1.BackColor
        Catch ex As Exception
            ' Any parse failure ends the preview here with its message, and changes already
            ' applied stay in place.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
