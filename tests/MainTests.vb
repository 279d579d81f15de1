Imports PPh42.eSPT

Public Class MainTests
    <Fact>
    Public Sub MainShowsOnlyMenuBeforeALogin()
        ' The id-ID culture is set before Main's default instance is shown, and that instance is
        ' closed in Finally so no window is left open for the next test.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("id-ID")
        Dim f = Global.PPh42.eSPT.My.MyProject.Forms.Main
        Try
            f.Show()
            ' Hidden items stay in Items, so only the visible ones are compared. Before a login,
            ' &Menu must be the only visible one.
            Dim shown = f.MenuStrip1.Items.Cast(Of ToolStripItem).Where(Function(i) i.Visible).Select(Function(i) i.Text)
            Assert.Equal({"&Menu"}, shown)
            Assert.True(IO.File.Exists(IO.Path.Combine(Global.PPh42.eSPT.My.MyProject.Application.Info.DirectoryPath, "Database", "data.accdb")))
        Finally
            f.Close()
        End Try
    End Sub
End Class
