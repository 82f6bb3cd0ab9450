''' <summary>
''' Lets the user view and edit database connection settings kept in an XML file in the application
''' folder, shown in grid dg1 through the shared DataTable dtxml. On load it reads that file. If the
''' file is absent, it first builds the columns, adds two default rows and writes the file with its
''' schema. Saving rewrites the whole file from dtxml, but only when exactly one row has active set
''' to "1".
''' </summary>
Public Class frmconnectinfo

    ''' <summary>
    ''' Because the table is named "Dbconn", each row is written to the XML as an element of that
    ''' name.
    ''' </summary>
    Private dtxml As New DataTable("Dbconn")
    Private RootDir As String
    Private Sub frmconnectinfo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub frmconnectinfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)

        RootDir = My.Application.Info.DirectoryPath
        dtxml.Rows.Clear()
        ' Removing \bin\Debug or \bin\Release makes a run from a build folder use the project
        ' folder's file; for any other path both Replace calls change nothing.
        RootDir = RootDir.Replace("\bin\Debug", "")
        RootDir = RootDir.Replace("\bin\Release", "")

        If My.Computer.FileSystem.FileExists(RootDir & "\" & G_conftablexml) = False Then
            dtxml.Columns.Add("prov_type", Type.GetType("System.String"))
            dtxml.Columns.Add("active", Type.GetType("System.String"))
            dtxml.Columns.Add("connect_info", Type.GetType("System.String"))
            dtxml.Columns.Add("server_name", Type.GetType("System.String"))
            dtxml.Columns.Add("db_name", Type.GetType("System.String"))
            dtxml.Columns.Add("user_id", Type.GetType("System.String"))
            dtxml.Columns.Add("user_pass", Type.GetType("System.String"))
            dtxml.Columns.Add("port_no", Type.GetType("System.String"))
            dtxml.Columns.Add("db_path", Type.GetType("System.String"))

            dtxml.WriteXmlSchema(RootDir & "\" & G_conftablexml)

            Dim dr As DataRow
            dr = dtxml.NewRow()

            dr("prov_type") = "MICROSOFT.JET"
            dr("active") = "1"
            dr("connect_info") = "Provider=MICROSOFT.JET.OLEDB.4.0;"
            dr("server_name") = ""
            dr("db_name") = "P01-BITSER.mdb"
            dr("user_id") = ""
            dr("user_pass") = "YOUR_DB_PASSWORD"
            dr("port_no") = ""
            dr("db_path") = ""
            dtxml.Rows.Add(dr)

            dr = dtxml.NewRow()

            dr("prov_type") = "SQLSERVER"
            dr("active") = "0"
            dr("connect_info") = "Provider=SQLOLEDB; Persist Security Info=False;Integrated Security=SSPI;"
            dr("server_name") = "localhost"
            dr("db_name") = "P01-BITSER"
            dr("user_id") = ""
            dr("user_pass") = ""
            dr("port_no") = ""
            dr("db_path") = ""
            dtxml.Rows.Add(dr)
            dtxml.AcceptChanges()


            dtxml.WriteXml(RootDir & "\" & G_conftablexml, XmlWriteMode.WriteSchema)
        Else
            ' Reading the schema first gives dtxml its columns and types before ReadXml loads the
            ' rows; the file holds that schema because every write uses XmlWriteMode.WriteSchema.
            dtxml.ReadXmlSchema(RootDir & "\" & G_conftablexml)
            dtxml.ReadXml(RootDir & "\" & G_conftablexml)

        End If


        dg1.DataSource = dtxml

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Only rows whose active text is exactly "1" count; zero such rows, or two (for example,
        ' both defaults set to "1"), show the warning and leave the file untouched.
        If dtxml.Select("active='1'").Count = 1 Then
            If My.Computer.FileSystem.FileExists(RootDir & "\" & G_conftablexml) Then
                ' The old file is removed and the whole table is written in its place, so edits
                ' made in dg1 reach disk only through this button.
                My.Computer.FileSystem.DeleteFile(RootDir & "\" & G_conftablexml)
            End If

            dtxml.AcceptChanges()
            dtxml.WriteXml(RootDir & "\" & G_conftablexml, XmlWriteMode.WriteSchema)
            MsgBox("Saved")
        Else
            MsgBox("Should select one record (only)", MsgBoxStyle.Exclamation)
        End If

    End Sub
End Class
