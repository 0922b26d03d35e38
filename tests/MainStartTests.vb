Public Class MainStartTests
    Inherits MainTestBase

    ' The viewer starts with its history, the 7-segment speed font, the graph lines and the
    ' map page.
    <Fact>
    Public Sub StartShowsHistoryFontGraphsAndMap()
        Folder.AddLog("20240101", #1/1/2024 10:00:00 AM#, LogFolder.Speeds(3, 30))
        Settings.DirectoryHistory1 = Folder.Path
        Settings.DirectoryHistory2 = Folder.Path & "-gone"
        frm = StartMain()
        Assert.Equal(New Object() {Folder.Path}, frm.cmbOpenFileName.Items.Cast(Of Object).ToArray())
        Assert.StartsWith("DSEG7", frm.lblSpeed.Font.FontFamily.Name)
        Assert.Equal(30, frm.ShapeContainer1.Shapes.Count)
        Assert.Equal(90, frm.ShapeContainer2.Shapes.Count)
        Assert.Contains("setMapCenter", ValneLin.My.Resources.form)
        Assert.Empty(Messages)
    End Sub
End Class
