Public Class StartTests

    <Fact>
    Public Sub Main_window_opens_on_the_market_with_its_outlets()
        TestDb.Reset()
        Using main As New frmDORVANEXMain
            main.Show()
            Application.DoEvents()
            Assert.Equal(12, Outlet_Overlay.Markers.Count)
            Assert.Same(main.GMapControl1, Outlet_Overlay.Control)
            Assert.Equal(12, main.TS_CBO_EDS.Items.Count)
            Assert.Equal("Base", main.TS_TXT_ACTIVE_CASE.Text)
            Assert.Equal("Colombia - Pereira", Market_Name)
            Assert.Equal("ANDINA.PNG", PhotoListName(Key_Num("ANDINA", 1)))
            Assert.Equal("Marca", Translated_Str("Brand"))
        End Using
    End Sub

End Class
