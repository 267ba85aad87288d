''' <summary>
''' Settings window for a scrolling news display. The constructor copies saved user settings into
''' the controls: a feed table bound to DgvRss, the colour and orientation radio buttons, the
''' top-most flag, the move speed and the title-only flag. It then publishes itself through
''' mdlCommon.FrmSetting. On Load it clicks BtnShow by itself unless this is the first start-up.
''' BtnShow fetches feeds through mdlCommon.GetRss, stores the speed in mdlCommon.MoveSpeed, opens
''' one of two news forms owned by this window and hides itself. Closing the window calls
''' SetRssSetting.
''' </summary>
Public Class FormSetting

    ''' <summary>
    ''' Any exception inside the Try shows the error box and skips the remaining steps. This
    ''' includes the final assignment to mdlCommon.FrmSetting, through which both select buttons
    ''' reach the grid.
    ''' </summary>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Try
            '設定をアップグレードする
            My.Settings.Upgrade()

            'バージョン情報を表示する
            Dim version As String() = My.Application.Info.Version.ToString.Split("."c)    '# バージョンを分割

            LblVer.Text = "バージョン：" & version(0) & "." & version(1) & "." & version(2)

            '分割Lablelにピクチャーを乗せる
            LblTitleWidth.Controls.Add(PicLedWidth)
            ' The picture now lives inside the label, so its Transparent back colour shows the
            ' label, and its coordinates are relative to the label. A Top of 0 puts it on the
            ' label's top edge.
            PicLedWidth.Top = 0
            ' The picture is stretched to the label's width, but its height stays as designed. The
            ' height picture below gets both dimensions from its label.
            PicLedWidth.Width = LblTitleWidth.Width
            LblTitleHeight.Controls.Add(PicLedHeight)
            PicLedHeight.Top = 0
            PicLedHeight.Width = LblTitleHeight.Width
            PicLedHeight.Height = LblTitleHeight.Height

            'データテーブル作成
            Dim table As New DataTable
            ' The grid auto-generates its columns from these three. Because "show" is Boolean, it
            ' appears as a check box column. The select buttons write that column by its name.
            table.Columns.Add("show", System.Type.GetType("System.Boolean"))
            table.Columns.Add("title", System.Type.GetType("System.String"))
            table.Columns.Add("url", System.Type.GetType("System.String"))
            Dim row As DataRow

            ' Each row pairs one saved show flag with a fixed title and feed address. Rows appear
            ' in the grid in the order they are added here.
            row = table.NewRow()
            row.Item("show") = My.Settings.show_nhk1
            row.Item("title") = "NHKニュース"
            row.Item("url") = "http://www3.nhk.or.jp/rss/news/cat0.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_nhk2
            row.Item("title") = "NHKニュース|社会"
            row.Item("url") = "http://www3.nhk.or.jp/rss/news/cat1.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_nhk3
            row.Item("title") = "NHKニュース|科学・医療"
            row.Item("url") = "http://www3.nhk.or.jp/rss/news/cat3.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_nhk4
            row.Item("title") = "NHKニュース|政治"
            row.Item("url") = "http://www3.nhk.or.jp/rss/news/cat4.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_nhk5
            row.Item("title") = "NHKニュース|経済"
            row.Item("url") = "http://www3.nhk.or.jp/rss/news/cat5.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_nhk6
            row.Item("title") = "NHKニュース|国際"
            row.Item("url") = "http://www3.nhk.or.jp/rss/news/cat6.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_nhk7
            row.Item("title") = "NHKニュース|スポーツ"
            row.Item("url") = "http://www3.nhk.or.jp/rss/news/cat7.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_nhk8
            row.Item("title") = "NHKニュース|文化・エンタメ"
            row.Item("url") = "http://www3.nhk.or.jp/rss/news/cat2.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_yahoo1
            row.Item("title") = "Yahoo!主要"
            row.Item("url") = "https://news.yahoo.co.jp/rss/topics/top-picks.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_yahoo2
            row.Item("title") = "Yahoo!国内"
            row.Item("url") = "https://news.yahoo.co.jp/rss/topics/domestic.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_yahoo3
            row.Item("title") = "Yahoo!国際"
            row.Item("url") = "https://news.yahoo.co.jp/rss/topics/world.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_yahoo4
            row.Item("title") = "Yahoo!経済"
            row.Item("url") = "https://news.yahoo.co.jp/rss/topics/business.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_yahoo5
            row.Item("title") = "Yahoo!エンタメ"
            row.Item("url") = "https://news.yahoo.co.jp/rss/topics/entertainment.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_yahoo6
            row.Item("title") = "Yahoo!スポーツ"
            row.Item("url") = "https://news.yahoo.co.jp/rss/topics/sports.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_yahoo7
            row.Item("title") = "Yahoo!IT"
            row.Item("url") = "https://news.yahoo.co.jp/rss/topics/it.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_yahoo8
            row.Item("title") = "Yahoo!科学"
            row.Item("url") = "https://news.yahoo.co.jp/rss/topics/science.xml"
            table.Rows.Add(row)

            row = table.NewRow()
            row.Item("show") = My.Settings.show_yahoo9
            row.Item("title") = "Yahoo!地域"
            row.Item("url") = "https://news.yahoo.co.jp/rss/topics/local.xml"
            table.Rows.Add(row)
            '表示データをセット
            DgvRss.DataSource = table
            ' Every other grid row gets a lavender background so adjacent feeds are easier to tell
            ' apart.
            DgvRss.AlternatingRowsDefaultCellStyle.BackColor = Color.Lavender

            ' Yellow is checked first so that checking green next is a real change. Provided the
            ' buttons share one group, RdoGreen_CheckedChanged then fires and colours the title
            ' labels even when the designer already had green checked.
            RdoYellow.Checked = True    'デフォルト
            ' Checking green unchecks yellow within the group, so green becomes the fallback
            ' colour.
            RdoGreen.Checked = True
            '保存色を設定する
            ' If the saved colour equals none of the three, the green chosen above stays.
            Select Case My.Settings.color
                ' Each case checks one button, and that button's CheckedChanged handler recolours
                ' both title labels to match.
                Case GREEN
                    RdoGreen.Checked = True
                Case ORANGE
                    RdoOrange.Checked = True
                Case YELLOW
                    RdoYellow.Checked = True
            End Select

            '表示タイプの設定
            If My.Settings.landscape Then
                ' The landscape setting picks the width layout. Otherwise the height layout is
                ' used, and BtnShow later reads RdoWidth to choose the news form.
                RdoWidth.Checked = True
            Else
                RdoHeight.Checked = True
            End If

            '最前面表示
            ChkTopMost.Checked = My.Settings.topMost

            '移動速度
            NumericMoveSpeed.Value = My.Settings.moveSpeed

            'タイトルのみ表示
            ChkDescriptionDontShow.Checked = My.Settings.descDontShow

            'フォーム設定
            mdlCommon.FrmSetting = Me

        Catch ex As Exception
            'エラー時の処理
            MessageBox.Show(ERR_MSG & ex.ToString, ERR_MSG_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub FormSetting_Load(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                                 Handles MyBase.Load
        ' On first start-up the window stays open so the user can choose feeds. On later starts it
        ' goes straight to the news display.
        If Not My.Settings.firstStartUp Then
            ' PerformClick runs BtnShow_Click exactly as a user click would, including its error
            ' handling.
            BtnShow.PerformClick()
        End If
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles BtnShow.Click
        ' If GetRss returns False, Exit Sub leaves early but Finally still restores the cursor and
        ' hides LblLoading. This window then stays visible and no news form opens.
        Try

            Cursor = Cursors.WaitCursor
            LblLoading.Show()
            ' DoEvents lets the wait cursor and the loading label paint before the fetch blocks
            ' the UI thread.
            Application.DoEvents()


            'ニュース取得
            If Not mdlCommon.GetRss() Then Exit Sub
            '設定内容の取得

            '表示色の取得
            Dim selcolor As Color
            ' The Else branch covers yellow and also the case where no colour button is checked,
            ' so selcolor always gets a value.
            If RdoGreen.Checked Then
                selcolor = GREEN
            ElseIf RdoOrange.Checked Then
                selcolor = ORANGE
            Else
                selcolor = YELLOW
            End If

            '移動速度の取得
            mdlCommon.MoveSpeed = Convert.ToInt32(NumericMoveSpeed.Value)


            ' Only RdoWidth is tested, so whenever it is not checked the other form class is
            ' created.
            If RdoWidth.Checked Then
                '横幅表示の場合
                Dim fmNewsYoko = New FormNewsYoko(selcolor)
                ' Making this window the owner ties the news form's lifetime to it, so closing
                ' this window also closes the news form.
                fmNewsYoko.Owner = Me
                fmNewsYoko.TopMost = ChkTopMost.Checked
                fmNewsYoko.Show()
            Else
                '縦幅表示
                Dim fmNewsTate = New FormNewsTate(selcolor)
                fmNewsTate.Owner = Me
                fmNewsTate.TopMost = ChkTopMost.Checked
                fmNewsTate.Show()
            End If
            ' The window is hidden rather than closed, so FormClosed and SetRssSetting do not run
            ' yet and the owned news form stays open.
            Me.Hide()
        Catch ex As Exception
            'エラー時の処理
            MessageBox.Show(ERR_MSG & ex.ToString, ERR_MSG_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This runs on success, on error and on the early exit after GetRss.
            Cursor = Cursors.Default
            LblLoading.Hide()
        End Try
    End Sub

    Private Sub FormSetting_FormClosed(sender As Object, _
                                       e As FormClosedEventArgs) _
                                       Handles MyBase.FormClosed
        ' SetRssSetting runs on every close of this window, after any check-box edits in the grid.
        SetRssSetting()
    End Sub

    Private Sub BtnAllSelect_Click(sender As Object, e As EventArgs) Handles BtnAllSelect.Click

        ' The table is reached through mdlCommon.FrmSetting rather than Me. Changing the bound
        ' rows updates the grid's check boxes through data binding.
        For Each dr As DataRow In (CType(mdlCommon.FrmSetting.DgvRss.DataSource, DataTable)).Rows
            dr.Item("show") = True
        Next

    End Sub

    Private Sub BtnAllNonSelect_Click(sender As Object, e As EventArgs) Handles BtnAllNonSelect.Click
        ' This mirrors the all-select loop, clearing every feed's show flag instead of setting it.
        For Each dr As DataRow In (CType(mdlCommon.FrmSetting.DgvRss.DataSource, DataTable)).Rows
            dr.Item("show") = False
        Next

    End Sub

    Private Sub LinkWebSite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkWebSite.LinkClicked
        Try
            ' The link text itself is passed to Process.Start, so the text has to be something the
            ' system can open. A failure only shows the error box.
            Process.Start(LinkWebSite.Text)
        Catch ex As Exception
            'エラー時の処理
            MessageBox.Show(ERR_MSG & ex.ToString, ERR_MSG_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires for the button being unchecked, so the If limits recolouring to
    ''' the newly checked button. Without it, the label colour could depend on event order.
    ''' </summary>
    Private Sub RdoGreen_CheckedChanged(sender As Object, e As EventArgs) Handles RdoGreen.CheckedChanged
        If RdoGreen.Checked Then
            LblTitleWidth.ForeColor = GREEN
            LblTitleHeight.ForeColor = GREEN
        End If
    End Sub

    ''' <summary>
    ''' The labels preview the chosen colour, the same value BtnShow passes to the news form.
    ''' </summary>
    Private Sub RdoOrange_CheckedChanged(sender As Object, e As EventArgs) Handles RdoOrange.CheckedChanged
        If RdoOrange.Checked Then
            LblTitleWidth.ForeColor = ORANGE
            LblTitleHeight.ForeColor = ORANGE
        End If
    End Sub

    ''' <summary>
    ''' This is the same pattern as the other two handlers. Yellow is also the value BtnShow falls
    ''' back to.
    ''' </summary>
    Private Sub RdoYellow_CheckedChanged(sender As Object, e As EventArgs) Handles RdoYellow.CheckedChanged
        If RdoYellow.Checked Then
            LblTitleWidth.ForeColor = YELLOW
            LblTitleHeight.ForeColor = YELLOW
        End If
    End Sub

End Class
