' Shows feed headlines one at a time as a vertical ticker. A timer moves the message label upward
' across the form; once the label has scrolled off the top, the next headline is loaded and the
' label restarts at the bottom edge. Headlines come from the shared rssData array through
' NowIndex, and the array is refilled by GetRss when it runs out. Dragging with the left button
' pauses the timer, and the form's height and position go to settings as they change. The owner
' form stays hidden while this form runs and is shown again when it closes.
Imports System.Windows.Forms

Public Class FormNewsTate

    'マウスクリックした位置を記録するための変数
    Private mousePoint As System.Drawing.Point

    ''' <summary>
    ''' Only the label's text color comes from the caller.
    ''' </summary>
    Public Sub New(ByVal color As Color)
        InitializeComponent()
        Me.lblMessage.ForeColor = color
    End Sub

    Private Sub FormNewsTate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first headline is loaded before anything is sized. picLed then becomes a child of
        ' the label, so it covers the label and moves with it, and clicks and drags land on
        ' picLed.
        ChangeShowData()
        Me.lblMessage.Controls.Add(Me.picLed)
        ChangeTopMostItem()
        Me.Height = My.Settings.formHeight_Tate
        Me.lblMessage.Top = Me.Height
        ' The size and location handlers are attached only after the saved height and location are
        ' applied, so restoring them during load does not write back to settings.
        AddHandler Me.SizeChanged, AddressOf FormNewsTate_SizeChanged
        ' A saved coordinate of -1 on either axis keeps the designer's default location.
        If My.Settings.formLocation_Tate.X > -1 AndAlso
            My.Settings.formLocation_Tate.Y > -1 Then

            Me.Location = My.Settings.formLocation_Tate
        End If
        AddHandler Me.LocationChanged, AddressOf FormNewsTate_LocationChanged
        Timer.Enabled = True
    End Sub

    Private Sub FormNewsTate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Me.Owner IsNot Nothing Then
            Me.Owner.Show()
        End If
    End Sub

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer.Tick
        If Me.Owner IsNot Nothing Then
            Me.Owner.Hide()
        End If

        ' Each tick moves the label up by MoveSpeed pixels, and the owner is hidden again on every
        ' tick.
        Me.lblMessage.Top -= MoveSpeed
        ' For example, a 1000-pixel-tall label is replaced once its Top drops below -1100, which
        ' is 100 pixels after its bottom edge has left the form.
        If Me.lblMessage.Top + Me.lblMessage.Height < -100 Then
            ChangeShowData()
            Me.lblMessage.Top = Me.Height
        End If
    End Sub

    Private Sub ChangeShowData()
        ' Moving past the last headline refetches every selected feed. If that fetch fails or
        ' nothing is selected, the form closes; otherwise GetRss has reset the data and display
        ' restarts at index 0.
        NowIndex = NowIndex + 1
        If NowIndex > rssData.Length - 1 Then
            If Not GetRss() Then
                Me.Close()
                Return
            End If
            NowIndex = 0
        End If

        Me.Text = ""
        ' The description is left out when the settings checkbox is ticked or the item had no
        ' description element.
        If FrmSetting.ChkDescriptionDontShow.Checked = True OrElse rssData(NowIndex).description Is Nothing Then
            Me.lblMessage.Text = rssData(NowIndex).title.Replace("ー", "｜")
        Else
            Me.lblMessage.Text = rssData(NowIndex).title.Replace("ー", "｜") & "  " & rssData(NowIndex).description.Replace("ー", "｜")
        End If
        Me.lblMessage.Tag = rssData(NowIndex).url
        ' Height allows 40 pixels per character, so a 25-character text gives a 1000-pixel label.
        ' picLed is then resized to cover it exactly.
        Me.lblMessage.Height = Me.lblMessage.Text.Length * 40

        Me.picLed.Top = 0
        Me.picLed.Left = 0
        Me.picLed.Height = Me.lblMessage.Height
        Me.picLed.Width = Me.lblMessage.Width
    End Sub

    Private Sub picLed_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLed.DoubleClick
        Try
            ' Only absolute http or https links are passed on to open; other tags are ignored, and
            ' any exception is reported in a message box.
            If Me.lblMessage.Tag.ToString <> "" Then
                Dim link As Uri = Nothing
                If Uri.TryCreate(Me.lblMessage.Tag.ToString, UriKind.Absolute, link) AndAlso
                    (link.Scheme = Uri.UriSchemeHttp OrElse link.Scheme = Uri.UriSchemeHttps) Then
                    System.Diagnostics.Process.Start(link.AbsoluteUri)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ERR_MSG & ex.ToString, ERR_MSG_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub menuItemTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemTopMost.Click
        Me.TopMost = Not Me.TopMost
        My.Settings.topMost = Me.TopMost
        My.Settings.Save()

        ' Keeps the settings form's checkbox in step with the toggled state.
        FrmSetting.ChkTopMost.Checked = Me.TopMost

        ChangeTopMostItem()
    End Sub

    Private Sub ChangeTopMostItem()
        If Me.TopMost = True Then
            Me.menuItemTopMost.Text = "最前面に表示を解除"
        Else
            Me.menuItemTopMost.Text = "最前面に表示"
        End If
    End Sub

    Private Sub menuItemNewData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemNewData.Click
        ' The label restarts at the bottom. GetRss leaves NowIndex at -1, so ChangeShowData
        ' advances to the first fetched headline.
        Me.lblMessage.Top = Me.Height
        If Not GetRss() Then
            Me.Close()
            Return
        End If
        Me.ChangeShowData()
    End Sub

    Private Sub menuItemSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemSetting.Click
        ' Closing the form brings the owner back through FormClosed.
        Me.Close()
    End Sub

    Private Sub picLed_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, picLed.MouseDown
        'マウスの左ボタンが押されているか調べる
        If (e.Button And System.Windows.Forms.MouseButtons.Left) =
            System.Windows.Forms.MouseButtons.Left Then
            'クリック位置の記録
            mousePoint = New Point(e.X, e.Y)
            ' The timer stops while the button is held, so the label does not scroll during a
            ' drag.
            Timer.Enabled = False
        End If
    End Sub

    Private Sub picLed_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, picLed.MouseMove
        '押されているボタンに左ボタンが含まれているか調べる
        If (e.Button And System.Windows.Forms.MouseButtons.Left) = System.Windows.Forms.MouseButtons.Left Then
            ' The offset is measured from the press point in the same control's coordinates, so
            ' the form follows the pointer by the distance it moved.
            Me.Left += e.X - mousePoint.X
            Me.Top += e.Y - mousePoint.Y
        End If
    End Sub

    Private Sub picLed_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, picLed.MouseUp

        Timer.Enabled = True
    End Sub

    Private Sub FormNewsTate_SizeChanged(sender As Object, e As EventArgs)
        My.Settings.formHeight_Tate = Me.Height
    End Sub
    Private Sub FormNewsTate_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        My.Settings.formLocation_Tate = Me.Location
    End Sub
End Class
