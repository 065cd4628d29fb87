' Lets the user pick a tactic folder and subfolder and then either name a new tactic or choose an
' existing one, passing the result back through shared globals before the form closes. Callers set
' an outlet id with setOutl or coordinates with setLatLon before showing the form, because saving
' into an existing tactic uses them to detect an outlet already in it. Loading fills the folder
' combo. Changing the folder refills the subfolders and the tactic list, and changing the
' subfolder narrows that list. The save button is the only handler that sets New_Tactic_id and
' New_Tactic_File.
Imports MySql.Data.MySqlClient

Public Class Save_Tac_Frm
    ''' <summary>
    ''' Zero or less means no outlet id was given, so the save falls back to the coordinate check.
    ''' </summary>
    Dim outl_id_form As Integer = 0
    Dim laty = 0
    Dim lonx As Single = 0

    ''' <summary>
    ''' A positive id makes the save look up OUTL_TAC by outlet id rather than by coordinates.
    ''' </summary>
    Sub setOutl(ByVal id As Integer)
        outl_id_form = id
    End Sub

    ''' <summary>
    ''' These coordinates are only read when no positive outlet id was set.
    ''' </summary>
    Sub setLatLon(ByVal y As Single, ByVal x As Single)
        laty = y
        lonx = x
    End Sub

    ''' <summary>
    ''' Every user or combo value placed inside a quoted SQL literal passes through here;
    ''' Convert.ToString turns Nothing into an empty string first.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return MySqlHelper.EscapeString(Convert.ToString(value))
    End Function

    Private Sub RO_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DORVANEX_background(Me, "")
        ' Only the DORVANEX user is offered the 'DORVANEX PROD' folder.
        If ApplicationEmpresaUser = "DORVANEX" Then
            FillComboBox(cboFolder, QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' order by Level1"), True, "")
        Else
            FillComboBox(cboFolder, QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' and level1 <> 'DORVANEX PROD' order by Level1"), True, "")
        End If

    End Sub

    Private Sub Táctica_Existente_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Táctica_Existente.CheckedChanged
        ' Fills the list with every tactic description in the selected folder; Like without
        ' wildcards matches as equality unless the folder name contains % or _.
        If Táctica_Existente.Checked Then
            Dim tac_data As DataTable
            ListBox1.Items.Clear()
            ListBox1.Visible = True
            tac_data = queryDataTable("Select Tactic_DESC as DESCRIP FROM TACTIC WHERE TACTIC_ID>0 " & " And Level1 Like'" & SqlText(cboFolder.SelectedValue) & "' order by Level1,Level2;")
            For Each row As DataRow In tac_data.Rows
                ListBox1.Items.Add(row("DESCRIP"))
            Next
        ElseIf Nueva_Táctica.Checked Then
            ListBox1.Visible = False
        End If
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub Exit_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Tactic_File_Name = ""
        NB_Cancel_Early = True
        New_EDS = False
        Me.Close()
    End Sub


    Private Sub cboFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFolder.SelectedValueChanged
        ' While a combo is being bound, SelectedValue can briefly be the DataRowView row instead
        ' of the plain value, so no query runs until a real value arrives.
        If TypeOf cboFolder.SelectedValue Is DataRowView Then
            ' do nothing
        Else
            Dim dt As DataTable
            ' Subfolders are reloaded for the new folder, and the tactic list is rebuilt only when
            ' the existing-tactic option is chosen.
            FillComboBox(cboSubfolder, QueryView("select distinct Level2, Level2 from TACTIC where  TACTIC_ID>0 " & " And Level1 Like '" & SqlText(cboFolder.SelectedValue) & "' order by Level2"), True, "")
            If Táctica_Existente.Checked Then
                ListBox1.Items.Clear()
                ListBox1.Visible = True
                dt = queryDataTable("Select Tactic_DESC as DESCRIP FROM TACTIC WHERE TACTIC_ID>0" & " And Level1 Like'" & SqlText(cboFolder.SelectedValue) & "' order by Level1,Level2;")
                For Each row As DataRow In dt.Rows
                    ListBox1.Items.Add(row("DESCRIP"))
                Next
            Else
                ListBox1.Visible = False
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SaveTac.Click
        Dim dt As New DataTable
        If Nueva_Táctica.Checked Then

            '*** if don't put any name or if click cancel
            If Save_Name_Box.Text = "" Then
            Else
                Tactic_File_Name = Save_Name_Box.Text
                ' The new id is one more than the highest positive TACTIC_ID, so a highest id of
                ' 41 gives 42.
                New_Tactic_id = NZ(queryDataSet("Select MAX(TACTIC_ID) FROM TACTIC WHERE TACTIC_ID>0;").Tables(0).Rows(0).Item(0), 1) + 1
                New_Tactic_File = True
                ' Any returned row means the name is taken, and the form stays open with
                ' NB_Cancel_Early True.
                dt = queryDataTable("Select UPPER(TACTIC_DESC) FROM TACTIC WHERE TACTIC_DESC=" & """" & SqlText(Tactic_File_Name.ToString.ToUpper) & """" & ";")
                If dt.Rows.Count = 0 Then
                    '***** Add to the tac table:  
                    QueryInsert("Insert Into TACTIC (UserID,TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2) Values(" & ApplicationUserID & "," & New_Tactic_id.ToString & ", '" & SqlText(Tactic_File_Name) & "','" & SqlText(cboFolder.Text) & "','" & SqlText(cboSubfolder.Text) & "');")
                    NB_Cancel_Early = False
                    Me.Close()
                Else
                    MsgBox("Tactic name already exists.  Please choose a different name.")
                    NB_Cancel_Early = True
                End If
            End If
        ElseIf Táctica_Existente.Checked Then
            If ListBox1.Text <> "" Then
                Tactic_File_Name = ListBox1.Text
                ' The id comes from the first tactic whose description matches the selected list
                ' text.
                Dim tacdt As DataTable = queryDataSet("Select TACTIC_ID FROM TACTIC Where TACTIC_DESC='" & SqlText(ListBox1.Text) & "';").Tables(0)
                If tacdt.Rows.Count > 0 Then
                    New_Tactic_id = NZ(tacdt.Rows(0).Item(0), 0)
                Else
                    MsgBox("Tactic does not exist")
                End If
                New_Tactic_File = False
                NB_Cancel_Early = False
                ' Each duplicate check sets NB_Cancel_Early True and shows a message, but the form
                ' still closes below.
                If (outl_id_form > 0) Then
                    Dim outl_exist As DataTable = QueryView("select count(*) from OUTL_TAC where tactic_id=" & New_Tactic_id & " and outl_id=" & outl_id_form)
                    If outl_exist.Rows(0).Item(0) > 0 Then
                        NB_Cancel_Early = True
                        MsgBox("Error: ---- Cannot Add this Outlet(Store) as it already exists in the current tactic...")
                    End If
                Else
                    ' Compares the stored coordinates by exact equality with the values from
                    ' setLatLon.
                    Dim count_coor_out As DataTable = QueryView("select count(*) from OUTL_TAC where tactic_id=" & New_Tactic_id & " and laty_num=" & laty & " and lonx_num=" & lonx)
                    If count_coor_out.Rows(0).Item(0) > 0 Then
                        NB_Cancel_Early = True
                        MsgBox("This Outlet(Store) has duplicate coordinates...")
                    End If
                End If
                Me.Close()
            Else
                ' Nothing is selected, so the form stays open for another choice.
                MsgBox("Not able to add tactic.  A valid tactic name must indicated...")
                NB_Cancel_Early = False
            End If
        End If
    End Sub

    Private Sub cboSubfolder_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubfolder.SelectedValueChanged
        ' Same binding guard as the folder combo.
        If TypeOf cboSubfolder.SelectedValue Is DataRowView Then
            'do nothing
        Else
            Dim dt As DataTable
            If Táctica_Existente.Checked Then
                ListBox1.Items.Clear()
                ListBox1.Visible = True
                ' Narrows the list to tactics matching both the selected folder and the selected
                ' subfolder.
                dt = queryDataTable("Select Tactic_DESC as DESCRIP FROM TACTIC WHERE TACTIC_ID>0" & " And Level1 Like'" & SqlText(cboFolder.SelectedValue) & "' And Level2 Like '" & SqlText(cboSubfolder.SelectedValue) & "' order by Level1,Level2;")
                For Each row As DataRow In dt.Rows
                    ListBox1.Items.Add(row("DESCRIP"))
                Next
            Else
                ListBox1.Visible = False
            End If
        End If
    End Sub
End Class
