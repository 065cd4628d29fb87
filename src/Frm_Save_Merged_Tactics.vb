' Lets the user save a tactic, either as a new named tactic or as an existing one chosen from a
' folder, and passes the choice back through shared variables (Tactic_File_Name, New_Tactic_id,
' New_Tactic_File, NB_Cancel_Early) that are read after the form closes. Load fills the folder
' list, the option change fills the tactic list for that folder, and Save either inserts a new
' TACTIC row or looks up an existing ID.
Imports DRANENIX.DB
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class Frm_Save_Merged_Tactics
    ''' <summary>
    ''' Folders are the distinct non-blank Level1 values among tactics with a positive TACTIC_ID.
    ''' </summary>
    Private Sub Frm_Migrate_Tactics_Load(sender As Object, e As EventArgs) Handles Me.Load
        DORVANEX_background(Me, "")

        If ApplicationEmpresaUser = "DORVANEX" Then
            cboFolder.FillComboBox(BD.QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' order by Level1"), True, "")
        Else
            ' Only DORVANEX users see the 'DORVANEX PROD' folder.
            cboFolder.FillComboBox(BD.QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' and level1 <> 'DORVANEX PROD' order by Level1"), True, "")
        End If

    End Sub
    ''' <summary>
    ''' Lists every tactic description in the selected folder, ordered by Level1 then Level2.
    ''' </summary>
    Private Sub Táctica_Existente_CheckedChanged(sender As Object, e As EventArgs) Handles Táctica_Existente.CheckedChanged
        If Táctica_Existente.Checked Then
            Dim dt As DataTable
            ' Clearing first keeps repeated toggles from duplicating entries.
            ListBox1.Items.Clear()
            ListBox1.Visible = True
            dt = BD.queryDataTable("Select Tactic_DESC as DESCRIP FROM TACTIC WHERE TACTIC_ID>0 " & " And Level1 Like'" & SqlText(cboFolder.SelectedValue) & "' order by Level1,Level2;")
            For Each dr As DataRow In dt.Rows
                ListBox1.Items.Add(dr.Item("DESCRIP"))
            Next

        ElseIf Nueva_Táctica.Checked Then
            ListBox1.Visible = False
        End If
    End Sub
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        Dim tempdt As New DataTable
        If Nueva_Táctica.Checked Then
            ' A blank name does nothing and leaves the form open.
            If Save_Name_Box.Text <> "" Then
                Tactic_File_Name = Save_Name_Box.Text
                ' The new ID is the largest positive TACTIC_ID plus one; for example, a maximum of
                ' 41 gives 42.
                New_Tactic_id = NZ(BD.queryDataSet("Select MAX(TACTIC_ID) FROM TACTIC WHERE TACTIC_ID>0;").Tables(0).Rows(0).Item(0), 1) + 1
                New_Tactic_File = True
                ' The name is upper-cased before the duplicate check, and the insert runs only
                ' when no row matches.
                tempdt = BD.queryDataTable("Select UPPER(TACTIC_DESC) FROM TACTIC WHERE TACTIC_DESC=""" & SqlText(Tactic_File_Name.ToString.ToUpper) & """;")
                If tempdt.Rows.Count = 0 Then

                    ' Stores the current user, the new ID, the name, and the folder and subfolder
                    ' text as typed.
                    BD.QueryInsert("Insert Into TACTIC (UserID,TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2) Values(" & ApplicationUserID & "," & New_Tactic_id.ToString & ", '" & SqlText(Tactic_File_Name) & "','" & SqlText(cboFolder.Text) & "','" & SqlText(cboSubfolder.Text) & "');")
                    NB_Cancel_Early = False
                    Me.Close()
                Else

                    MsgBox("Tactic name already exists.  Please choose a different name.")
                    ' Keeps the form open and flags the save as cancelled so the user can rename.
                    NB_Cancel_Early = True
                End If

            End If
        ElseIf Táctica_Existente.Checked Then
            If ListBox1.Text <> "" Then
                Tactic_File_Name = ListBox1.Text
                ' Looks up the ID by description and uses the first matching row.
                Dim dt As DataTable = BD.queryDataSet("Select TACTIC_ID FROM TACTIC Where TACTIC_DESC='" & SqlText(ListBox1.Text) & "';").Tables(0)
                If dt.Rows.Count > 0 Then
                    New_Tactic_id = NZ(dt.Rows(0).Item(0), 0)
                Else
                    MsgBox("tactic no exist")
                End If

                New_Tactic_File = False 'So the previously open tactic will not be deleted.

                NB_Cancel_Early = False
                Me.Close()
            Else

                MsgBox("Not able to add tactic. You must indicate a valid tactic name...")
                NB_Cancel_Early = False
            End If
        End If

    End Sub
    Private Sub Exit_btn_Click(sender As Object, e As EventArgs) Handles Exit_btn.Click

        ' Clearing the name tells the caller nothing was chosen.
        Tactic_File_Name = ""
        New_EDS = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing becomes an empty string; other values are escaped with MySqlHelper.EscapeString
    ''' before being placed inside SQL string literals.
    ''' </summary>
    Private Shared Function SqlText(value As Object) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value.ToString())
    End Function
End Class
