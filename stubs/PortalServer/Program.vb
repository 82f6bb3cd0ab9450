' Stand-in for the vendor's web service (the program's webUrl): an HTTP server on 127.0.0.1 serving
' the endpoints the program calls. It keeps its records as XML files in its data folder:
' notices.xml (rows of id, message, show_upto yyyy-MM-dd or empty, user_id or empty for all),
' lastdates.xml, subs.xml, and functions.dll, the master data it hands out as data/eskdata.zip.
' The licence endpoints always refuse.
' Usage: mono PortalServer.exe <port> <shipped functions.dll, copied when the data folder has none> [data folder]
Imports System.IO
Imports System.Net
Imports System.Web

Module Program
    Dim dataDir As String
    Dim seedFile As String

    Sub Main(args() As String)
        seedFile = Path.GetFullPath(args(1))
        dataDir = Path.GetFullPath(If(args.Length > 2, args(2), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")))
        Directory.CreateDirectory(dataDir)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Listening on http://127.0.0.1:" & args(0) & "/, data in " & dataDir)
        Do
            Dim ctx = listener.GetContext()
            Try
                Answer(ctx)
            Catch ex As Exception
                Send(ctx, "Error: " & ex.Message)
            End Try
        Loop
    End Sub

    Sub Answer(ctx As HttpListenerContext)
        Dim q = ctx.Request.QueryString
        If ctx.Request.HttpMethod = "POST" Then
            Using r As New StreamReader(ctx.Request.InputStream, Text.Encoding.UTF8)
                q = HttpUtility.ParseQueryString(r.ReadToEnd())
            End Using
        End If
        Dim today = Date.Today.ToString("yyyy-MM-dd")
        Select Case Path.GetFileName(ctx.Request.Url.AbsolutePath).ToLower()
            Case "eskdata.zip"
                Dim dll = Path.Combine(dataDir, "functions.dll")
                If Not File.Exists(dll) AndAlso File.Exists(seedFile) Then File.Copy(seedFile, dll)
                Dim ms As New MemoryStream
                Using zip As New Compression.ZipArchive(ms, Compression.ZipArchiveMode.Create, True)
                    Using entry = zip.CreateEntry("functions.dll").Open(), source = File.OpenRead(dll)
                        source.CopyTo(entry)
                    End Using
                End Using
                Send(ctx, ms.ToArray(), "application/zip")
            Case "runupdate.php"
                ' Records the caller's run, then refuses the licence.
                Dim subs = Load("subs")
                Dim row = subs.Elements().FirstOrDefault(Function(r) Same(r, "app_id", q("App_id")) AndAlso Same(r, "app_name", q("App_Name")))
                If row Is Nothing Then
                    row = NewRow(subs, "id", "co_name", "app_id", "app_name", "pc_name", "notes", "run_count", "start_date", "last_run_date", "run_to_date", "add1")
                    row.SetElementValue("app_id", q("App_id"))
                    row.SetElementValue("app_name", q("App_Name"))
                    row.SetElementValue("start_date", today)
                End If
                Dim runs = Val(q("run_count"))
                row.SetElementValue("run_count", If(runs < 0, Val(row.Element("run_count").Value) + 1, runs))
                row.SetElementValue("co_name", q("Co_Name"))
                row.SetElementValue("pc_name", q("pc_name"))
                row.SetElementValue("last_run_date", q("last_run_date"))
                row.SetElementValue("add1", q("add1"))
                Save(subs)
                Send(ctx, "Expired")
            Case "democheck.php", "expirycheck.php"
                Send(ctx, "Expired")
            Case "getnoti.php"
                Dim notices = Load("notices")
                Send(ctx, New XElement("notices", notices.Elements().Where(Function(r) (Same(r, "user_id", "") OrElse Same(r, "user_id", q("userid"))) AndAlso (Same(r, "show_upto", "") OrElse r.Element("show_upto").Value >= today))))
            Case "download_dates.php"
                Dim dates = Load("lastdates")
                Send(ctx, New XElement("lastdates", dates.Elements().Where(Function(r) q("user_type") = "Admin" OrElse Same(r, "is_public", "1") OrElse Same(r, "create_user", q("user_id")))))
            Case "update_lastdates.php"
                Dim dates = Load("lastdates")
                Dim row = dates.Elements().FirstOrDefault(Function(r) Same(r, "row_id", q("row_id")))
                If q("action") = "NEW" Then
                    row = NewRow(dates, "row_id", "category", "title", "description", "last_date", "is_public", "create_user")
                    row.SetElementValue("create_user", q("create_user"))
                ElseIf row Is Nothing Then
                    Send(ctx, "Error: record " & q("row_id") & " not found")
                    Return
                End If
                If q("action") = "DELETE" Then
                    row.Remove()
                Else
                    For Each field In {"category", "title", "description", "last_date", "is_public"}
                        row.SetElementValue(field, q(field))
                    Next
                End If
                Save(dates)
                Send(ctx, "OK")
            Case "pc_download_subs.php"
                Dim subs = Load("subs")
                Send(ctx, New XElement("subs", subs.Elements().Where(Function(r) String.IsNullOrEmpty(q("user_id")) OrElse Same(r, "app_name", q("user_id")))))
            Case "pc_update_subs.php"
                Dim subs = Load("subs")
                Dim row = subs.Elements().FirstOrDefault(Function(r) Same(r, "id", q("RecID")))
                If row Is Nothing Then
                    Send(ctx, "Error: record " & q("RecID") & " not found")
                    Return
                End If
                If q("Action") = "D" Then
                    row.Remove()
                Else
                    row.SetElementValue("notes", q("Notes"))
                    row.SetElementValue("run_to_date", If(q("ExpDate") = "null", "", q("ExpDate")))
                End If
                Save(subs)
                Send(ctx, "Update finished")
            Case Else
                ctx.Response.StatusCode = 404
                Send(ctx, "Not found")
        End Select
    End Sub

    Function Load(name As String) As XElement
        Dim file = Path.Combine(dataDir, name & ".xml")
        Return If(IO.File.Exists(file), XElement.Load(file), New XElement(name))
    End Function

    Sub Save(table As XElement)
        table.Save(Path.Combine(dataDir, table.Name.LocalName & ".xml"))
    End Sub

    ''' <summary>Adds a row with every column present, so a reader of the XML always finds each one; the first column takes the next id.</summary>
    Function NewRow(table As XElement, ParamArray columns() As String) As XElement
        Dim nextId = table.Elements().Select(Function(r) CInt(Val(r.Element(columns(0)).Value))).DefaultIfEmpty(0).Max() + 1
        Dim row As New XElement("row", columns.Select(Function(c) New XElement(c, "")))
        row.SetElementValue(columns(0), nextId)
        table.Add(row)
        Return row
    End Function

    Function Same(row As XElement, column As String, value As String) As Boolean
        Return String.Equals(If(row.Element(column)?.Value, ""), If(value, ""), StringComparison.OrdinalIgnoreCase)
    End Function

    Sub Send(ctx As HttpListenerContext, body As Object, Optional contentType As String = "text/plain; charset=utf-8")
        Dim bytes = If(TypeOf body Is Byte(), CType(body, Byte()), Text.Encoding.UTF8.GetBytes(body.ToString()))
        If TypeOf body Is XElement Then contentType = "text/xml; charset=utf-8"
        ctx.Response.ContentType = contentType
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub
End Module
