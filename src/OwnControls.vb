''' <summary>A radio button of the survey forms: BCGfield names the OUTL column, Tag the code it stands for.</summary>
Public Class RadioButtonDORVANEX
    Inherits RadioButton

    Public Property BCGfield As String = ""
End Class

''' <summary>A look-up combo of the survey forms: LookUp is the LK_GRP_NAME whose items it lists.</summary>
Public Class ComboDORVANEX
    Inherits ComboBox

    Public Property LookUp As String = ""
End Class

''' <summary>The combo box Utilities.FillComboBoxIcon fills (DataSource, ValueMember, DisplayMember).</summary>
Public Class ComboIcon
    Inherits ComboBox
End Class
