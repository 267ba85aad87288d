''' <summary>
''' Shows RSS items one at a time as a horizontal marquee. A timer slides the label left, and once
''' it has scrolled off, ChangeShowData loads the next item, refetching the feed through GetRss when
''' the items run out. The form keeps its owner hidden while it runs and shows it again on close.
''' Dragging the form pauses the scroll. Width and position are restored from settings on load, and
''' later changes are written back to them.
''' </summary>
Public Class FormNewsYoko

    Public Sub New(color As Color)
        InitializeComponent()
        lblMessage.ForeColor = color
    End Sub

#Region "フォームのイベント"
    Private Sub FormNewsYoko_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ChangeShowData()
        ' picLed becomes a child of the label so it lies over the text and takes the double-click
        ' and drag events. ChangeShowData sizes it to match the label.
        lblMessage.Controls.Add(picLed)
        Call ChangeTopMostItem()

        ' The width is restored before the SizeChanged handler is attached, so restoring it does
        ' not write the setting back.
        Width = My.Settings.formWidth_Yoko
        ' The text starts just past the right edge and scrolls in from there.
        lblMessage.Left = Width
        AddHandler SizeChanged, AddressOf FormNewsYoko_SizeChanged

        ' Either coordinate at -1 means no saved position, so the default location is kept.
        If My.Settings.formLocation_Yoko.X > -1 Then
            If My.Settings.formLocation_Yoko.Y > -1 Then
                Location = My.Settings.formLocation_Yoko
            End If
        End If
        AddHandler LocationChanged, AddressOf FormNewsYoko_LocationChanged

        Timer.Enabled = True
    End Sub
    Private Sub FormNewsYoko_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Owner IsNot Nothing Then Owner.Show()
    End Sub
#End Region

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        ' This runs on every tick, so the owner stays hidden for as long as the marquee runs.
        If Owner IsNot Nothing Then Owner.Hide()

        lblMessage.Left -= MoveSpeed

        'マーキー部分を全て行ったら、次のデータを表示する
        If lblMessage.Right < -100 Then
            ' With -100 the text scrolls 100 pixels past the left edge before the next item
            ' starts. For example, a label 500 wide moves on once Left is below -600.
            Call ChangeShowData()
            lblMessage.Left = Width
        End If
    End Sub

    Private Sub ChangeShowData()
        ' The index advances first. When it passes the last element, the feed is fetched again. If
        ' the fetch fails, the form closes.
        NowIndex += 1

        'データがなければ、RSSを取得する
        If NowIndex > rssData.Length - 1 Then
            If Not GetRss() Then
                Me.Close()
                Return
            End If
            NowIndex = 0
        End If

        Text = rssData(NowIndex).item
        ' Only the title is shown when descriptions are turned off in the settings form or the
        ' item has no description.
        If FrmSetting.ChkDescriptionDontShow.Checked OrElse rssData(NowIndex).description Is Nothing Then
            lblMessage.Text = rssData(NowIndex).title
        Else
            lblMessage.Text = rssData(NowIndex).title + "  " + rssData(NowIndex).description
        End If
        ' The URL kept in Tag is what the double-click opens.
        lblMessage.Tag = rssData(NowIndex).url
        picLed.Height = lblMessage.Height
        picLed.Width = lblMessage.Width
    End Sub

#Region "メニュー"
    ''' <summary>
    ''' Webブラウザで開く
    ''' </summary>
    Private Sub picLed_DoubleClick(sender As Object, e As EventArgs) Handles picLed.DoubleClick
        Try
            If lblMessage.Tag.ToString <> "" Then
                Dim linkUri As Uri = Nothing
                ' Only absolute http or https addresses are passed to the shell. Any other Tag
                ' value does nothing.
                If Uri.TryCreate(lblMessage.Tag.ToString, UriKind.Absolute, linkUri) AndAlso
                   (linkUri.Scheme = Uri.UriSchemeHttp OrElse linkUri.Scheme = Uri.UriSchemeHttps) Then
                    Process.Start(linkUri.AbsoluteUri)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ERR_MSG & ex.ToString, ERR_MSG_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>最前面に表示する</summary>
    Private Sub menuItemTopMost_Click(sender As Object, e As EventArgs) Handles menuItemTopMost.Click
        TopMost = Not TopMost
        My.Settings.topMost = TopMost
        My.Settings.Save()
        FrmSetting.ChkTopMost.Checked = TopMost
        Call ChangeTopMostItem()
    End Sub

    ''' <summary>最前面に表示するを切り替え表示する</summary>
    Private Sub ChangeTopMostItem()
        If TopMost Then
            menuItemTopMost.Text = "最前面に表示を解除"
        Else
            menuItemTopMost.Text = "最前面に表示"
        End If
    End Sub

    ''' <summary>最新の情報に更新する</summary>
    Private Sub menuItemNewData_Click(sender As Object, e As EventArgs) Handles menuItemNewData.Click
        ' The scroll restarts at the right edge, and the freshly fetched data is shown through
        ' ChangeShowData.
        lblMessage.Left = Width
        If Not GetRss() Then
            Me.Close()
            Return
        End If
        ChangeShowData()
    End Sub

    ''' <summary>設定画面に戻る</summary>
    Private Sub menuItemSetting_Click(sender As Object, e As EventArgs) Handles menuItemSetting.Click
        Me.Close()
    End Sub
#End Region

#Region "マウスイベント"

    Dim mousePoint As Point
    Private Sub picLed_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles Me.MouseDown, picLed.MouseDown
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' The grab point is in client coordinates. MouseMove moves the form by the cursor's
            ' offset from it, so the form follows the pointer.
            mousePoint = New Point(e.X, e.Y)
            Timer.Enabled = False
        End If
    End Sub

    Private Sub picLed_MouseMove(sender As Object, e As Windows.Forms.MouseEventArgs) Handles Me.MouseMove, picLed.MouseMove
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            Left += (e.X - mousePoint.X)
            Top += (e.Y - mousePoint.Y)
        End If
    End Sub

    Private Sub picLed_MouseUp(sender As Object, e As Windows.Forms.MouseEventArgs) Handles Me.MouseUp, picLed.MouseUp
        ' Scrolling resumes after any button is released, not only the left one.
        Timer.Enabled = True
    End Sub

#End Region
    Private Sub FormNewsYoko_SizeChanged(sender As Object, e As EventArgs)
        My.Settings.formWidth_Yoko = Width
    End Sub
    Private Sub FormNewsYoko_LocationChanged(sender As Object, e As EventArgs)
        My.Settings.formLocation_Yoko = Location
    End Sub

End Class
