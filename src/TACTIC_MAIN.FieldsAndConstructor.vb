Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView
Imports System.Data.OleDb
Imports System.IO.Ports

Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm

    Dim Tactic_Name_Exe As String = ""
    Dim StoreCopiedtoClipboard As Boolean = False
    Dim BCGuser As String = ""
    Dim messageError As String = ""

    ''' <summary>
    ''' Chosen once when the form is constructed, so a later language change leaves these labels as
    ''' they are; any language other than Spanish (in any case) gets the English labels.
    ''' </summary>
    Dim Tac_Des() As String = If(Utilities.Language.ToUpper = "SPANISH", {"Base", "Cambio", "Nueva Estación", "Cierre"}, {"Base", "Alter", "NB", "Closure"})
    Dim Local_Active_TACTIC_ID As Integer = 0
    Dim Local_Estacion As Integer = 0
    Dim root As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv
    Dim Client_Name1 As String = ""

    Dim loadingTree As Boolean = True
    Dim flagCheckNode As Boolean = False

    Public countSelectedTactics As Integer = 0
    Dim CheckedNodest_dt As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
