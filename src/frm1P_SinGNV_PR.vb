' Partial Windows Forms form that declares its labels, text boxes, check boxes, group boxes, a
' picture box and custom radio buttons as WithEvents fields, and keeps two integer IDs plus a flag
' set through two setter methods, so callers should call the setters after constructing the form
' and before relying on those values.
Partial Public Class frm1P_SinGNV_PR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls, and WithEvents lets
    ''' methods bind to their events through Handles clauses.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX30 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX31 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX32 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX1 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX3 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX6 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX21 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX22 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX23 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX7 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX19 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX20 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX24 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX25 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX26 As DRANENIX.RadioButtonDORVANEX
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Holds 0 until set_is_a_Tactic runs, so a 0 here is only meaningful together with
    ''' IS_THIS_A_TACTIC.
    ''' </summary>
    Private myTacticID As Integer
    ''' <summary>
    ''' Starts False, and no shown code sets it back to False, so once a form is marked as a tactic
    ''' it stays marked.
    ''' </summary>
    Private IS_THIS_A_TACTIC As Boolean
    ''' <summary>
    ''' Holds 0 until iniID is called.
    ''' </summary>
    Private myOutlID As Integer
    ''' <summary>
    ''' Sets the flag and the ID together; a second call replaces the ID, e.g. 5 then 9 leaves 9,
    ''' and the flag stays True.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub
    ''' <summary>
    ''' Stores the value as given with no range check, so 0 or a negative ID is kept unchanged.
    ''' </summary>
    Sub iniID(ByVal ID As Integer)
        myOutlID = ID
    End Sub

End Class
