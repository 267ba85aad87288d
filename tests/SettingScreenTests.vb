''' <summary>The settings screen: start, feed selection, colour, 表示, the web-site link and saving.</summary>
Public Class SettingScreenTests
    Inherits TestHelpers

    <Fact>
    Public Sub StartShowsTheSavedChoicesAndWaitsOnAFirstStart()
        ' SaveSettings first checks NHKニュース and Yahoo!主要, so after this block the checked feeds
        ' are show_nhk2 and show_yahoo1 and show_yahoo9. firstStartUp is left at its reset value.
        SaveSettings(Sub()
                         My.Settings.show_nhk1 = False
                         My.Settings.show_nhk2 = True
                         My.Settings.show_yahoo9 = True
                         My.Settings.color = ORANGE
                         My.Settings.landscape = False
                         My.Settings.topMost = True
                         My.Settings.moveSpeed = 20
                         My.Settings.descDontShow = True
                     End Sub)
        Dim app As New My.MyApplication()
        ' Creating the main form this way avoids running the application loop. The form lands in
        ' the base class's non-public MainForm property, which the next line reads back by
        ' reflection.
        InvokeNonPublic(app, "OnCreateMainForm")
        Dim form = CType(GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(app), FormSetting)
        form.Show()

        Assert.Equal(17, Rows(form).Count)
        ' The indices follow the settings: show_nhk2 is row 1, show_yahoo1 is row 8 and
        ' show_yahoo9 is row 16. So rows 8 to 16 hold show_yahoo1 to show_yahoo9.
        Assert.Equal({1, 8, 16}, Enumerable.Range(0, 17).Where(Function(i) CBool(Rows(form)(i)("show"))))
        Assert.True(form.RdoOrange.Checked)
        Assert.Equal(ORANGE, form.LblTitleWidth.ForeColor)
        ' landscape False selects the height option.
        Assert.True(form.RdoHeight.Checked)
        Assert.True(form.ChkTopMost.Checked)
        Assert.Equal(20D, form.NumericMoveSpeed.Value)
        Assert.True(form.ChkDescriptionDontShow.Checked)
        Assert.Equal("バージョン：1.3.0", form.LblVer.Text)
        Assert.True(form.Visible)
        ' On a first start no ticker is owned by the form, so the screen only waits.
        Assert.Empty(form.OwnedForms)
    End Sub

    <Fact>
    Public Sub LaterStartOpensTheChosenTickerAtOnce()
        Dim form = OpenSetting(Sub()
                                   My.Settings.firstStartUp = False
                                   My.Settings.landscape = False
                               End Sub)
        ' With firstStartUp False the ticker opens without pressing 表示. Because landscape is
        ' False, it is the vertical FormNewsTate.
        Assert.IsType(Of FormNewsTate)(form.OwnedForms.Single())
    End Sub

    <Fact>
    Public Sub SelectAllAndClearAllSetEveryFeed()
        Dim form = OpenSetting()
        form.BtnAllSelect.PerformClick()
        Assert.All(Rows(form).Cast(Of DataRow)(), Sub(row) Assert.True(CBool(row("show"))))
        form.BtnAllNonSelect.PerformClick()
        Assert.All(Rows(form).Cast(Of DataRow)(), Sub(row) Assert.False(CBool(row("show"))))
    End Sub

    <Fact>
    Public Sub ColourButtonRepaintsBothTitles()
        Dim form = OpenSetting()
        form.RdoYellow.PerformClick()
        Assert.Equal(YELLOW, form.LblTitleWidth.ForeColor)
        Assert.Equal(YELLOW, form.LblTitleHeight.ForeColor)
    End Sub

    <Fact>
    Public Sub ShowOpensTheChosenTickerWithTheChosenSettings()
        Dim form = OpenSetting()
        form.RdoOrange.Checked = True
        form.ChkTopMost.Checked = True
        form.NumericMoveSpeed.Value = 15

        ' ShowTicker stops the ticker's timer so later checks see no scrolling. The cast holds
        ' because landscape is not turned off, which gives the horizontal ticker.
        Dim ticker = CType(ShowTicker(form), FormNewsYoko)

        Assert.Equal(ORANGE, ticker.lblMessage.ForeColor)
        Assert.True(ticker.TopMost)
        ' Pressing 表示 copies the spinner value into MoveSpeed.
        Assert.Equal(15, MoveSpeed)
        Assert.False(form.Visible)
    End Sub

    <Fact>
    Public Sub ShowOpensNothingWhenNothingIsCheckedOrAFeedFails()
        Dim form = OpenSetting()
        form.BtnAllNonSelect.PerformClick()
        ' With no row checked, pressing 表示 only shows this box. MessageOf collects the box's text,
        ' which the helper timer closed.
        Assert.Equal("どれか１つは必ず対象を選択してください。", MessageOf(Sub() form.BtnShow.PerformClick()))
        Assert.Empty(form.OwnedForms)

        ' Unchecking everything also cleared row 8, so it is checked again here and pointed at a
        ' file that does not exist.
        Rows(form)(8)("show") = True
        Rows(form)(8)("url") = IO.Path.Combine(Folder, "missing.xml")
        Dim message = MessageOf(Sub() form.BtnShow.PerformClick())

        ' The failure message names both the feed and its URL. The settings screen stays up with
        ' no ticker.
        Assert.Contains("読込対象【Yahoo!主要】", message)
        Assert.Contains("URL【" & IO.Path.Combine(Folder, "missing.xml") & "】", message)
        Assert.Empty(form.OwnedForms)
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub GetRssReadsTheItemsOfTheCheckedFeedsInOrder()
        Dim form = OpenSetting()
        ' Row 1 is unchecked, so its URL must not be read. Only rows 0 (FeedA) and 8 (FeedB) are
        ' read, in row order.
        Rows(form)(1)("url") = IO.Path.Combine(Folder, "unchecked.xml")

        Assert.True(GetRss())

        Assert.Equal({"NHKニュース", "NHKニュース", "Yahoo!主要"}, rssData.Select(Function(d) d.item))
        Assert.Equal({"A1", "A2", "B1"}, rssData.Select(Function(d) d.title))
        Assert.Equal({"http://news.example/a1", "ftp://news.example/a2", "https://news.example/b1"}, rssData.Select(Function(d) d.url))
        ' FeedA's second item has no description element, which comes through as Nothing rather
        ' than an empty string.
        Assert.Equal({"説明1", Nothing, "説明ー2"}, rssData.Select(Function(d) d.description))
    End Sub

    <Fact>
    Public Sub WebSiteLinkOpensInTheBrowser()
        Dim form = OpenSetting()
        Dim opened = OpenedUrls({"https://software.example"},
                                Sub() InvokeNonPublic(form.LinkWebSite, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkWebSite.Links(0))))
        Assert.Equal("https://software.example", opened)
    End Sub

    <Fact>
    Public Sub ClosingSavesEveryChoice()
        Dim form = OpenSetting()
        Rows(form)(9)("show") = True
        Rows(form)(16)("show") = True
        form.RdoYellow.Checked = True
        form.RdoHeight.Checked = True
        form.ChkTopMost.Checked = True
        form.NumericMoveSpeed.Value = 25
        form.ChkDescriptionDontShow.Checked = True

        ' Closing must save without showing any message box.
        Assert.Null(MessageOf(Sub() form.Close()))
        ' Reload discards in-memory values, so the asserts below see what was persisted.
        My.Settings.Reload()

        Assert.True(My.Settings.show_nhk1)
        Assert.False(My.Settings.show_nhk2)
        ' Rows 8, 9 and 16 map to show_yahoo1, show_yahoo2 and show_yahoo9.
        Assert.Equal({True, True, False, False, False, False, False, False, True},
                     Enumerable.Range(1, 9).Select(Function(i) CBool(My.Settings.Item("show_yahoo" & i))))
        Assert.Equal(YELLOW, My.Settings.color)
        ' Choosing RdoHeight is stored as landscape False.
        Assert.False(My.Settings.landscape)
        Assert.True(My.Settings.topMost)
        Assert.Equal(25D, My.Settings.moveSpeed)
        Assert.True(My.Settings.descDontShow)
        ' After one close, the next start counts as a later start.
        Assert.False(My.Settings.firstStartUp)
    End Sub
End Class
