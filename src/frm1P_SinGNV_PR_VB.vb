' Prints the OUTL form by drawing Panel1 onto each printed page. A menu handler sets formEmpty,
' resets the shared counter IprintAll, loads row ids into dtPrintAll and then calls Print. Each
' PrintPage event fills the form for the next id, advances the counter and asks for another page
' while ids remain. Those three fields must therefore be set before Print is called.
Option Strict Off
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data
Imports Syncfusion.Windows.Forms.Grid

Partial Public Class frm1P_SinGNV_PR
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButtonDORVANEX10 As DRANENIX.RadioButtonDORVANEX


    Private Sub PrintAllEmptyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAllEmptyToolStripMenuItem.Click
        formEmpty = True
        IprintAll = 0
        ' Limit 1 yields at most one id, so the page handler loads it, IprintAll goes from 0 to 1,
        ' 1 < 1 is false, and exactly one page prints.
        dtPrintAll = BD.QueryView("Select * From OUTL Limit 1;")

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
            MsgBox("Printed...", MsgBoxStyle.OkOnly, Nothing)
        End If
    End Sub

    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        ' The background is white only while the panel is captured and goes back to WhiteSmoke
        ' after the page is drawn.
        Me.BackColor = Color.White
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                ' With formEmpty set, the query returns only a blank outl_id instead of the row's
                ' columns.
                setForm_With_Overrides("SELECT '' as outl_id from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            Else
                setForm_With_Overrides("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            End If
            IprintAll += 1
        End If

        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        ' Panel1 is captured at its client size and drawn 20 units from the page's top-left
        ' corner, and the bitmap is disposed on every page.
        Dim bm As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)

        Panel1.DrawToBitmap(bm, Me.Panel1.ClientRectangle)
        e.Graphics.DrawImage(bm, 20, 20)
        bm.Dispose()

        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                ' Blank mode selects two empty columns, outl_id and Outl_Name, where
                ' PrintDocument2 selects only one.
                setForm("SELECT '' as outl_id, '' as Outl_Name from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            Else
                setForm("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            End If
            IprintAll += 1
        End If

        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        Dim bm As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)

        Panel1.DrawToBitmap(bm, Me.Panel1.ClientRectangle)
        e.Graphics.DrawImage(bm, 20, 20)
        bm.Dispose()

        Me.BackColor = Color.WhiteSmoke
    End Sub


    Private Sub PrintBlankFormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintBlankFormToolStripMenuItem.Click

        formEmpty = True

        If formEmpty = True Then
            Fill_Form_Empty()
            Me.PictureBox3.Image = Nothing
        Else
            Fill_Form()
        End If


        IprintAll = 0
        ' Limit 0 returns no rows, so PrintDocument1_PrintPage loads nothing, sets HasMorePages to
        ' False and prints one page of the panel as Fill_Form_Empty left it.
        dtPrintAll = BD.QueryView("SELECT 0 as aa from OUTL order by outl_id desc limit 0")
        Me.RadioButtonDORVANEX10.Checked = False

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub

End Class
