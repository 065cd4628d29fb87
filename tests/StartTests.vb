Imports System.Diagnostics
Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub Main_window_opens_on_the_market_with_its_outlets()
        TestDb.Reset()
        Using main As New frmDORVANEXMain
            main.Show()
            Application.DoEvents()
            Assert.Equal(12, Outlet_Overlay.Markers.Count)
            Assert.Same(main.GMapControl1, Outlet_Overlay.Control)
            Assert.Equal(12, main.TS_CBO_EDS.Items.Count)
            Assert.Equal("Base", main.TS_TXT_ACTIVE_CASE.Text)
            Assert.Equal("Colombia - Pereira", Market_Name)
            Assert.Equal("ANDINA.PNG", PhotoListName(Key_Num("ANDINA", 1)))
            Assert.Equal("Marca", Translated_Str("Brand"))
        End Using
    End Sub

    <Fact>
    Public Sub Active_tactic_box_shows_the_tactic_at_start_and_after_Visualize_inside_the_window()
        TestDb.Reset()
        Using main As New frmDORVANEXMain
            Dim shows = Sub(name As String)
                            Dim box = main.TS_TXT_ACTIVE_CASE.TextBox
                            Assert.Equal(name, box.Text)
                            Dim seen = main.RectangleToClient(box.RectangleToScreen(box.ClientRectangle))
                            Assert.True(main.ClientRectangle.Contains(seen) AndAlso seen.Width >= TextRenderer.MeasureText("Base", box.Font).Width, seen.ToString())
                        End Sub
            main.Show()
            Application.DoEvents()
            shows("Base")
            Dim tactics = TacticTests.OpenTactics(main)
            TacticTests.Press(tactics, "TSBtn_Visualize", TacticTests.Tactic(tactics, 1))
            shows("Nueva EDS Av. 30 de Agosto")
        End Using
    End Sub

    <Fact>
    Public Sub Program_opens_the_database_its_DRANENIX_exe_config_names()
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        Dim dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "DRANENIX_config")).FullName
        File.Copy(Path.Combine(bin, "DRANENIX.exe"), Path.Combine(dir, "DRANENIX.exe"), True)
        File.WriteAllText(Path.Combine(dir, "DRANENIX.exe.config"),
                          File.ReadAllText(Path.Combine(bin, "DRANENIX.exe.config")).Replace("database=dranenix;", "database=dx_absent;"))
        Dim start As New ProcessStartInfo("mono", Path.Combine(dir, "DRANENIX.exe")) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        start.EnvironmentVariables("MONO_PATH") = bin
        Using program = Process.Start(start)
            Dim output = program.StandardOutput.ReadToEndAsync(), errors = program.StandardError.ReadToEndAsync()
            If Not program.WaitForExit(20000) Then program.Kill()
            Assert.Contains("Unknown database 'dx_absent'", output.Result & errors.Result)
        End Using
    End Sub

End Class
