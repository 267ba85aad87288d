''' <summary>The tickers: scrolling, the vertical layout, the menu, double-click and dragging.</summary>
Public Class TickerTests
    Inherits TestHelpers

    ''' <summary>Moves the text past the window's edge and lets one tick show the next item.</summary>
    Private Shared Sub PassItem(ticker As FormNewsYoko)
        ' Placing the label 200 pixels beyond its own width left of the window puts it wholly off
        ' screen. The next tick then moves on to the next item.
        ticker.lblMessage.Left = -ticker.lblMessage.Width - 200
        InvokeNonPublic(ticker, "Timer_Tick", ticker, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub HorizontalTickerScrollsThroughTheItemsAndFetchesAgainAfterTheLast()
        Dim form = OpenSetting()
        Dim ticker = CType(ShowTicker(form), FormNewsYoko)
        Assert.Equal("NHKニュース", ticker.Text)
        ' The title and description are joined by two spaces.
        Assert.Equal("A1  説明1", ticker.lblMessage.Text)
        Dim left = ticker.lblMessage.Left
        InvokeNonPublic(ticker, "Timer_Tick", ticker, EventArgs.Empty)
        ' One tick moves the text 10 pixels left.
        Assert.Equal(left - 10, ticker.lblMessage.Left)

        PassItem(ticker)
        Assert.Equal("A2", ticker.lblMessage.Text)
        ' A new item starts at the window's right edge.
        Assert.Equal(ticker.Width, ticker.lblMessage.Left)
        PassItem(ticker)
        ' The third item comes from FeedB, so the window title becomes that feed's name.
        Assert.Equal("Yahoo!主要", ticker.Text)
        WriteFeed(FeedA, {"A9", "http://news.example/a9", "説明9"})
        form.ChkDescriptionDontShow.Checked = True
        ' Passing the last item fetches the feeds again, which picks up the rewritten FeedA. The
        ' checkbox hides the description.
        PassItem(ticker)
        Assert.Equal("A9", ticker.lblMessage.Text)

        ticker.Width = 500
        ticker.Location = New Point(30, 40)
        ' Resizing and moving the window update the stored size and position straight away.
        Assert.Equal(500, My.Settings.formWidth_Yoko)
        Assert.Equal(New Point(30, 40), My.Settings.formLocation_Yoko)
    End Sub

    <Fact>
    Public Sub VerticalTickerTurnsLongVowelsAndGivesEachCharacter40Pixels()
        Dim form = OpenSetting(Sub()
                                   My.Settings.landscape = False
                                   My.Settings.show_nhk1 = False
                               End Sub)
        Dim ticker = CType(ShowTicker(form), FormNewsTate)

        ' With NHKニュース unchecked only FeedB is read. The long vowel mark ー is turned into ｜ for
        ' vertical text.
        Assert.Equal("B1  説明｜2", ticker.lblMessage.Text)
        ' "B1  説明｜2" has 8 characters: B, 1, two spaces, 説, 明, ｜ and 2.
        Assert.Equal(8 * 40, ticker.lblMessage.Height)
        ticker.Height = 400
        ticker.Location = New Point(30, 40)
        Assert.Equal(400, My.Settings.formHeight_Tate)
        Assert.Equal(New Point(30, 40), My.Settings.formLocation_Tate)
    End Sub

    <Fact>
    Public Sub MenuTogglesTopMostRefreshesAndGoesBackToTheSettings()
        Dim form = OpenSetting()
        Dim ticker = CType(ShowTicker(form), FormNewsYoko)

        ticker.menuItemTopMost.PerformClick()
        Assert.True(ticker.TopMost)
        Assert.True(form.ChkTopMost.Checked)
        My.Settings.Reload()
        ' The toggle is saved, not just shown: it survives a Reload.
        Assert.True(My.Settings.topMost)

        PassItem(ticker)
        WriteFeed(FeedA, {"A9", "http://news.example/a9", Nothing})
        ' Refreshing re-reads the feeds and restarts at the first item, even mid-list.
        ticker.menuItemNewData.PerformClick()
        Assert.Equal("A9", ticker.lblMessage.Text)

        ticker.menuItemSetting.PerformClick()
        ' Returning to the settings disposes the ticker and shows the settings screen again.
        Assert.True(ticker.IsDisposed)
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub FailedRefreshClosesTheTickerAndShowsTheSettings()
        Dim form = OpenSetting()
        Dim ticker = CType(ShowTicker(form), FormNewsYoko)
        IO.File.Delete(FeedA)

        ' A failed refresh reports the failing feed by name.
        Assert.Contains("読込対象【NHKニュース】", MessageOf(Sub() ticker.menuItemNewData.PerformClick()))
        Assert.True(ticker.IsDisposed)
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub DoubleClickOpensOnlyHttpAndHttpsLinks()
        Dim form = OpenSetting()
        Dim ticker = CType(ShowTicker(form), FormNewsYoko)
        Dim links = {"http://news.example/a1", "ftp://news.example/a2"}

        Assert.Equal("http://news.example/a1", OpenedUrls(links, Sub() InvokeNonPublic(ticker.picLed, "OnDoubleClick", EventArgs.Empty)))
        PassItem(ticker)
        ' After PassItem the current item is A2, whose ftp link is not opened, so nothing is
        ' logged.
        Assert.Equal("", OpenedUrls(links, Sub() InvokeNonPublic(ticker.picLed, "OnDoubleClick", EventArgs.Empty)))
    End Sub

    <Fact>
    Public Sub DraggingMovesTheWindowAndPausesScrolling()
        Dim form = OpenSetting()
        Dim ticker = CType(ShowTicker(form), FormNewsYoko)
        Dim start = ticker.Location
        ' ShowTicker disabled the timer, so it is re-enabled to see the drag pause it.
        ticker.Timer.Enabled = True

        InvokeNonPublic(ticker.picLed, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Assert.False(ticker.Timer.Enabled)
        InvokeNonPublic(ticker.picLed, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 30, 25, 0))
        ' The window moves by the mouse's offset from the press point: 30 − 10 = 20 and 25 − 10 =
        ' 15.
        Assert.Equal(New Point(start.X + 20, start.Y + 15), ticker.Location)
        InvokeNonPublic(ticker.picLed, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 30, 25, 0))
        ' Releasing the button resumes scrolling.
        Assert.True(ticker.Timer.Enabled)
    End Sub
End Class
