Imports System.IO

''' <summary>
''' The program's main window: the market's outlets on the map, the active tactic, and a button for each screen. Its
''' Load is the start-up: it sets the shared state the modules and screens read.
''' </summary>
Public Class frmDORVANEXMain

    ''' <summary>The outlet auto-complete table (word, brand) that Visualize_Markers fills.</summary>
    Friend tbAutoComplete As New DataTable

    Private Sub frmDORVANEXMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Start_Up()
        For Each overlay In {Outlet_Overlay, polyOverlay, Circle_Overlay, Traffic_Overlay, Demographics_Overlay, Demographics_Overlay_areas,
                             KML_Overlay, Dist_Overlay, Image_Overlay, TMP_LAYER_Overlay, polyHull_Overlay, objects, objectsSquare,
                             routesOverlay, objectsPoi, routes, polygons, objectsMark}
            GMapControl1.Overlays.Add(overlay)
        Next
        Visualize_Markers(Active_Product, tbAutoComplete, TS_CBO_EDS, photoList, "", Active_TACTIC_ID)
        GMapControl1.ZoomAndCenterMarkers(Outlet_Overlay.Id)
        TS_TXT_ACTIVE_CASE.Text = NZ(BD.queryDataTable("Select TACTIC_DESC From TACTIC Where TACTIC_ID=@p0", Active_TACTIC_ID).Rows(0)(0), "")
        Text = "DRANENIX - " & Market_Name
    End Sub

    ''' <summary>The globals the program reads and nothing else sets: market, model, language, active tactic, folders,
    ''' the logo list and the translation tables.</summary>
    Private Sub Start_Up()
        Dim mkt = BD.queryDataTable("Select MKT_NAME, MODEL, LANGUAGE, VERSION From MKT;").Rows(0)
        Market_Name = mkt("MKT_NAME")
        Model = mkt("MODEL")
        Language = mkt("LANGUAGE")
        Version1 = mkt("VERSION")
        _AppID = AppID.Planner
        Active_TACTIC_ID = NZ(BD.queryDataTable("Select MAIN_TACTIC_ID From SETTINGS;").Rows(0)(0), 0)

        Logos_Dir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Images") & Path.DirectorySeparatorChar
        Photos_Dir = Directory.CreateDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Photos")).FullName & Path.DirectorySeparatorChar
        Dim logos = Directory.GetFiles(Logos_Dir).OrderBy(Function(f) f).ToArray()
        ReDim PhotoListName(logos.Length - 1)
        photoList.Images.Clear()
        For i = 0 To logos.Length - 1
            PhotoListName(i) = Path.GetFileName(logos(i)).ToUpper
            photoList.Images.Add(PhotoListName(i), Image.FromFile(logos(i)))
        Next

        Const translations = "Select TRANSLATED, TEXT From TRANSLATION Where LANGUAGE=@p0 And KIND=@p1;"
        tbTranslation = BD.queryDataTable(translations, Language, "TRANSLATION")
        tbHelp = BD.queryDataTable(translations, Language, "HELP")
        tbTranslationLK = BD.queryDataTable(translations, Language, "LK")
    End Sub

    ''' <summary>The outlet chosen in the outlet combo (its OUTL_ID), or 0.</summary>
    Friend ReadOnly Property SelectedOutlet As Integer
        Get
            Return If(TS_CBO_EDS.ComboBox.SelectedValue Is Nothing, 0, CInt(TS_CBO_EDS.ComboBox.SelectedValue))
        End Get
    End Property

End Class
