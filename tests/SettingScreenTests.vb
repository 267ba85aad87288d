Public Class SettingScreenTests

    <Fact>
    Public Sub StartListsFeedsAndVersion()
        Dim form As New FormSetting()
        form.Show()
        Assert.Equal(17, form.DgvRss.Rows.Count)
        Assert.Equal("バージョン：1.3.0", form.LblVer.Text)
        form.Dispose()
    End Sub
End Class
