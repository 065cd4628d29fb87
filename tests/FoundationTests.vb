Imports System.IO
Imports System.Net
Imports System.Threading

Public Class FoundationTests

    <Fact>
    Public Sub BD_runs_queries_batches_and_inserts()
        TestDb.UseTestDatabase()
        BD.QueryUpdate("DROP TABLE IF EXISTS T_BD; CREATE TABLE T_BD (ID INT PRIMARY KEY, NAME VARCHAR(20));")
        BD.QueryInsert("INSERT INTO T_BD VALUES (1,'A'),(2,'B'),(3,'C');")
        Assert.Equal(3L, CLng(BD.queryDataTable("SELECT COUNT(*) FROM T_BD").Rows(0)(0)))
        Dim dt = BD.QueryView("SET @lim := 2; SELECT NAME FROM T_BD WHERE ID >= @lim ORDER BY ID;")
        Assert.Equal({"B", "C"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
        Dim ds = BD.queryDataSet("SELECT * FROM T_BD")
        Dim row = ds.Tables(0).NewRow()
        row("ID") = 4 : row("NAME") = "D"
        ds.Tables(0).Rows.Add(row)
        Assert.Equal(1, BD.QueryDelete("DELETE FROM T_BD WHERE ID=1"))
        Assert.Equal(TestDb.Name, BD.getname())
        BD.QueryUpdate("DROP TABLE T_BD")
    End Sub

    <Fact>
    Public Sub NZ_gives_the_default_for_null_only()
        Assert.Equal(5, AccessFunctions.NZ(DBNull.Value, 5))
        Assert.Equal(5, NZ(Nothing, 5))
        Assert.Equal(0, NZ(0, 5))
    End Sub

    <Fact>
    Public Sub DownloadWeb_fetches_a_file_from_a_local_server()
        Dim port = 18000 + New Random().Next(1000)
        Dim body = Text.Encoding.ASCII.GetBytes(New String("x"c, 20000))
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim server As New Thread(Sub()
                                     Dim ctx = listener.GetContext()
                                     ctx.Response.ContentLength64 = body.Length
                                     ctx.Response.OutputStream.Write(body, 0, body.Length)
                                     ctx.Response.Close()
                                 End Sub)
        server.Start()
        Dim dir = Path.Combine(Path.GetTempPath(), "dl" & port)
        Directory.CreateDirectory(dir)
        Dim frm As New frmDownloadWeb
        Dim dialogs As New DialogAnswerer()
        Try
            frm.downloadIT("http://127.0.0.1:" & port & "/data.bin", dir)
        Catch ex As ComponentModel.Win32Exception
            ' No program opens the downloaded file on this machine.
        End Try
        Assert.Equal(body.Length, New FileInfo(Path.Combine(dir, "data.bin")).Length)
        Assert.Equal("19.53 KB", WebFileDownloader.FormatFileSize(body.Length))
        dialogs.Dispose()
        listener.Stop()
    End Sub

End Class
