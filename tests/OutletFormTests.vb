Imports System.Drawing.Printing

''' <summary>The outlet survey sheet (frm1P_SinGNV_PR) on the sample market. Printing needs a printer queue (CUPS).</summary>
Public Class OutletFormTests

    ''' <summary>The sheet of an outlet opened as a caller does it, after the main window's start-up.</summary>
    Private Shared Function OpenSheet(ByVal main As frmDORVANEXMain, ByVal outlet As Integer) As frm1P_SinGNV_PR
        main.Show()
        Application.DoEvents()
        Dim sheet As New frm1P_SinGNV_PR
        sheet.iniID(outlet)
        sheet.Show()
        Application.DoEvents()
        Return sheet
    End Function

    <Fact>
    Public Sub Outlet_data_shows_the_chosen_outlets_survey_values()
        TestDb.Reset()
        Using main As New frmDORVANEXMain
            main.Show()
            Application.DoEvents()
            main.TS_CBO_EDS.ComboBox.SelectedValue = "104"
            main.TSB_OutletData.PerformClick()
            Application.DoEvents()
            Using sheet = Application.OpenForms.OfType(Of frm1P_SinGNV_PR)().Single()
                Assert.Equal("Atributos EDS: 104 / Ruta Cuba", sheet.Text)
                Assert.Equal("Cuba", sheet.TextBox19.Text)
                Assert.Equal("6", sheet.TextBox14.Text)
                Assert.Equal("4.8008", sheet.TextBox4.Text)
                Assert.True(sheet.CheckBox2.Checked)
                Assert.False(sheet.CheckBox24.Checked)
                Assert.Equal("DODO", sheet.RadioButtonDORVANEX38.Text)
                Assert.True(sheet.RadioButtonDORVANEX38.Checked)
                Assert.Equal("Islas paralelas a la calle", sheet.lblLayout0.Text)
                Assert.True(sheet.RadioButtonDORVANEX2.Checked)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Tactic_mode_marks_the_fields_the_tactic_changed()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TacticTests.OpenTactics(main)
            ' The outlet menu's Edit opens the sheet of the outlet as the tactic has it.
            TacticTests.RightClick(tactics, TacticTests.Outlet(tactics, 1, 104), "TSM_EDIT_TAC")
            Using sheet = TacticTests.Opened(Of frm1P_SinGNV_PR)()
                Assert.Equal("8", sheet.TextBox14.Text)
                Assert.Equal(Color.Chocolate, sheet.TextBox14.ForeColor)
                Assert.Equal("6", sheet.ToolTip1.GetToolTip(sheet.TextBox14))
                Assert.True(sheet.RadioButtonDORVANEX46.Checked)
                Assert.Equal(Color.Chocolate, sheet.RadioButtonDORVANEX46.ForeColor)
                Assert.NotEqual(Color.Chocolate, sheet.TextBox19.ForeColor)
            End Using
            ' Tactic Review opens a sheet for each outlet of the tactic.
            TacticTests.RightClick(tactics, TacticTests.Tactic(tactics, 1), "TacticReviewToolStripMenuItem")
            Dim sheets = Application.OpenForms.OfType(Of frm1P_SinGNV_PR)().ToList()
            Assert.Equal({"Atributos EDS: 104 / Ruta Cuba", "Atributos EDS: 113 / Andina Nueva Av. 30 de Agosto"}, sheets.Select(Function(s) s.Text).OrderBy(Function(t) t))
            sheets.ForEach(Sub(s) s.Close())
        End Using
    End Sub

    <Fact>
    Public Sub Print_preview_renders_the_sheet_as_one_page()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, sheet = OpenSheet(main, 104), answers As New DialogAnswerer()
            Dim jobs = 0, pages = 0
            AddHandler sheet.PrintDocument1.BeginPrint, Sub() jobs += 1
            AddHandler sheet.PrintDocument1.PrintPage, Sub() pages += 1
            sheet.PrintPreviewToolStripMenuItem.PerformClick()
            Assert.True(jobs > 0)
            Assert.Equal(jobs, pages)
        End Using
    End Sub

    <Fact>
    Public Sub Print_prints_the_sheet_to_the_file_it_asks_for()
        TestDb.Reset()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "sheet104.ps")
        IO.File.Delete(file)
        Using main As New frmDORVANEXMain, sheet = OpenSheet(main, 104), answers As New DialogAnswerer("OK", "text:" & file, "Save")
            Dim pages = 0
            AddHandler sheet.PrintDocument1.PrintPage, Sub() pages += 1
            sheet.PrintToolStripMenuItem.PerformClick()
            Assert.Equal(1, pages)
            Assert.StartsWith("%!PS", IO.File.ReadAllText(file))
        End Using
    End Sub

    <Fact>
    Public Sub Print_all_empty_after_a_preview_sends_one_empty_sheet_to_the_printer()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, sheet = OpenSheet(main, 104), answers As New DialogAnswerer("OK", "OK", "OK", "Cancel")
            sheet.PrintPreviewToolStripMenuItem.PerformClick()
            Dim pages = 0, jobs = QueuedJobs()
            AddHandler sheet.PrintDocument1.PrintPage, Sub() pages += 1
            sheet.PrintAllEmptyToolStripMenuItem.PerformClick()
            Assert.Equal(1, pages)
            Assert.Equal(jobs + 1, QueuedJobs())
            Assert.Equal("", sheet.TextBox19.Text)
            Assert.Equal({"DRANENIX | Printed..."}, answers.Seen.Skip(2)) ' after the preview and the print dialog, no error
            sheet.PrintAllEmptyToolStripMenuItem.PerformClick()      ' cancelled: nothing is printed, nor said to be
            Assert.Equal(jobs + 1, QueuedJobs())
            Assert.Equal(4, answers.Seen.Count)
        End Using
    End Sub

    ''' <summary>The jobs CUPS holds or has held, on every queue.</summary>
    Private Shared Function QueuedJobs() As Integer
        Using lpstat = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("lpstat", "-W all -o") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim lines = lpstat.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length
            lpstat.WaitForExit()
            Return lines
        End Using
    End Function

    <Fact>
    Public Sub Blank_form_prints_one_empty_page()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, sheet = OpenSheet(main, 104), answers As New DialogAnswerer()
            Dim preview As New PreviewPrintController
            sheet.PrintDocument1.PrintController = preview
            sheet.PrintBlankFormToolStripMenuItem.PerformClick()
            Assert.Single(preview.GetPreviewPageInfo())
            Assert.Equal("", sheet.TextBox19.Text)
            Assert.False(sheet.RadioButtonDORVANEX10.Checked)
        End Using
    End Sub

End Class
