Public Class MainWindowTests

    <Fact>
    Public Sub ListShowsColumnsMasksValidDaysAndColours()
        Dim aMain As frmMain = StartMain()
        Dim aSecrets As New Secrets
        Dim oNever As Secret = NewSecret("never", 0)
        oNever.NeverExpires = True
        aSecrets.Add("expired", NewSecret("expired", -3))
        aSecrets.Add("soon", NewSecret("soon", 5))
        aSecrets.Add("never", oNever)
        aMain.Workspace = aSecrets

        Dim lv As ListView = aMain.lvSecrets
        Assert.Equal({"Secret Name", "User Name", "Password", "URL", "Valid Days", "Created", "Last Modified"},
                     lv.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text).ToArray)
        Assert.Equal(3, lv.Items.Count)
        Assert.Equal("expired", lv.Items(0).Text)
        Assert.Equal("********", lv.Items(0).SubItems(2).Text)
        Assert.Equal("-3", lv.Items(0).SubItems(4).Text)
        Assert.Equal("5", lv.Items(1).SubItems(4).Text)
        Assert.Equal("Never", lv.Items(2).SubItems(4).Text)
        Assert.Equal(Format(Now, "yyyy-MM-dd"), lv.Items(2).SubItems(5).Text)
        Assert.Equal(Color.Red.ToArgb, lv.Items(0).ForeColor.ToArgb)
        Assert.Equal(Color.Orange.ToArgb, lv.Items(1).ForeColor.ToArgb)
        Assert.Equal(lv.ForeColor.ToArgb, lv.Items(2).ForeColor.ToArgb)
        Assert.True(aMain.tsMain.Visible And aMain.ssMain.Visible)
        Assert.Equal("The clipboard does not contain any sensitive data.", aMain.tsslMessage.Text)

        g_AppOptions.ShowSensitiveInformation = True
        g_AppOptions.Column_URL = False
        aMain.FillList()
        Assert.Equal(6, lv.Columns.Count)
        Assert.Equal("expired-pass", lv.Items(0).SubItems(2).Text)
        Assert.Equal("-3", lv.Items(0).SubItems(3).Text)
        aMain.Dispose()
    End Sub

End Class
