''' <summary>"Change Routing Method": choose the distance source of a tactic (the TA_Source choices); _Result is ""
''' on cancel.</summary>
Public Class frmRouteMethod
    Inherits Syncfusion.Windows.Forms.MetroForm

    Public _Result As String = ""
    Friend ReadOnly cboMethod As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Top}
    Friend WithEvents btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}

    Public Sub New()
        Text = "Change Routing Method"
        ClientSize = New Size(300, 80)
        cboMethod.Items.AddRange({"ATCF", "CONV_RATE", "AREAS"})
        cboMethod.SelectedIndex = My.Settings.TA_Source
        Controls.Add(cboMethod)
        Controls.Add(btnOK)
        AcceptButton = btnOK
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        _Result = cboMethod.Text
    End Sub

End Class
