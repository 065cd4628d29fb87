Public Class OtherStandInsTests

    <Fact>
    Public Sub FRMintemedio_opens_with_its_layout()
        Using frm As New FRMintemedio
            frm.Show()
            Application.DoEvents()
            Assert.True(frm.Visible)
            Assert.Equal("FRMintemedio", frm.Text)
        End Using
    End Sub

End Class
