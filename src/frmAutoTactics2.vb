' Stands in for frmAutoTactics2, the missing auto-tactics form that frmMigrate's handler
' AutomaticTacticSelectedToolStripMenuItem_Click opens with an outlet filter. No menu or Handles clause reaches that
' handler, so the form only keeps the filter it is given.
Public Class frmAutoTactics2
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private _where As String

    Public Sub Ini_(ByVal where As String)
        _where = where
    End Sub

End Class
