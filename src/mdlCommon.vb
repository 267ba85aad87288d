' Fetches headlines from the feeds ticked in the settings grid into the shared rssData array,
' saves the settings form's choices, and holds the state the ticker forms share. GetRss first
' rebuilds rssURL from the grid rows whose show column is true. It then reads each feed URL as XML
' and appends one RssInfo per title element, filling link and description into the latest entry.
' It sets NowIndex to -1, so the caller's next increment lands on the first headline. Both
' functions report any exception in a message box and return False.
Imports System.Xml
Imports System.Windows.Forms

Module mdlCommon

    Public Function GetRss() As Boolean
        Dim i As Integer = 0
        Dim titleFlag As Integer = 0
        Dim noneChecked As Boolean
        Dim nowTarget As String = ""
        Dim nowURL As String = ""
        Try
            'フィールドのデータをきれいにする
            NowIndex = -1
            ' rssURL is recreated with one empty slot, which the first selected row overwrites;
            ' each further selected row grows it by one.
            ReDim rssURL(i)

            rssData = Nothing
            noneChecked = True
            Dim row As DataRow
            For Each row In CType(FrmSetting.DgvRss.DataSource, DataTable).Rows
                ' The show column is parsed from its string form, so a value other than True or
                ' False raises an exception that the Catch below handles.
                If Boolean.Parse(row("show").ToString) = True Then
                    ReDim Preserve rssURL(i)
                    rssURL(i).title = row("title").ToString
                    rssURL(i).url = row("url").ToString

                    i += 1
                    noneChecked = False
                End If
            Next
            '何も選択していない場合
            If noneChecked = True Then
                MessageBox.Show("どれか１つは必ず対象を選択してください。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Returning here leaves rssData as Nothing.
                Return False
            End If

            'XMLファイルなどからRSSを読み込む

            For i = 0 To rssURL.Length - 1
                'タグの始まりと開始チェック
                titleFlag = 0
                nowURL = rssURL(i).url
                nowTarget = rssURL(i).title
                ' TLS 1.2 is set process-wide before each feed request.
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
                Using reader As XmlReader = XmlReader.Create(rssURL(i).url)
                    'titleタグを検出する
                    reader.ReadToFollowing("item")

                    'itemがある間
                    Do While reader.Read
                        If reader.NodeType = XmlNodeType.Element Then
                            Select Case reader.LocalName
                                Case "title"
                                    ' Each title starts a new entry tagged with the feed name from
                                    ' rssURL. The link and description that follow are written
                                    ' into that last entry, so an item without a description keeps
                                    ' Nothing, which ChangeShowData checks. For example, two feeds
                                    ' with 3 and 2 items give 5 entries, the first three tagged
                                    ' with the first feed's name.
                                    If rssData Is Nothing Then
                                        ReDim rssData(0)
                                    Else
                                        ReDim Preserve rssData(rssData.Length)
                                    End If
                                    titleFlag = 1
                                    rssData(rssData.Length - 1).item = rssURL(i).title
                                    rssData(rssData.Length - 1).title = reader.ReadString
                                Case "link"
                                    titleFlag = 2
                                    rssData(rssData.Length - 1).url = reader.ReadString
                                Case "description"
                                    titleFlag = 3
                                    rssData(rssData.Length - 1).description = reader.ReadString
                            End Select
                        End If

                        If titleFlag = 3 Then
                            titleFlag = 0
                        End If
                    Loop
                End Using
            Next
        Catch ex As Exception
            ' The message names the feed and URL that were being read when the error occurred.
            ' rssData keeps any entries appended before the error.
            MessageBox.Show(ERR_MSG & vbCrLf &
                            "RSSデータが読み込めませんでした。インターネットに接続可能か確認してください。" &
                            "時間を空けて再度実行してください。" & vbCrLf &
                            "(インターネットに接続できているにもかかわらずこのエラーが表示されている場合は、" &
                            "Readme.txtの連絡先までご連絡ください。)" & vbCrLf &
                             "読込対象【" & nowTarget & "】" & vbCrLf &
                             "URL【" & nowURL & "】" & ex.ToString,
                             ERR_MSG_TITLE,
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 新聞・ＴＶニュース選択・色・左か上か・移動速度の設定・
    '''　的な情報を保存する。成功ならTrue、失敗ならFalse
    ''' </summary>
    Public Function SetRssSetting() As Boolean
        Dim i As Integer = 1
        Try
            ' Row positions map to setting names: rows 1 to 8 go to show_nhk1 to show_nhk8, and
            ' later rows go to show_yahoo counting from 1, so row 10 sets show_yahoo2.
            For i = 1 To CType(FrmSetting.DgvRss.DataSource, DataTable).Rows.Count
                Select Case i
                    Case Is < 9
                        My.Settings.Item("show_nhk" & i.ToString) = Boolean.Parse(CType(FrmSetting.DgvRss.DataSource, DataTable).Rows(i - 1)("show").ToString)
                    Case Is > 8
                        My.Settings.Item("show_yahoo" & (i - 8).ToString) = Boolean.Parse(CType(FrmSetting.DgvRss.DataSource, DataTable).Rows(i - 1)("show").ToString)
                End Select
            Next
            ' The green and orange radio buttons map to their colors; any other state saves
            ' yellow.
            If FrmSetting.RdoGreen.Checked = True Then
                My.Settings.color = GREEN
            ElseIf FrmSetting.RdoOrange.Checked = True Then
                My.Settings.color = ORANGE
            Else
                My.Settings.color = YELLOW
            End If

            ' landscape is True only when RdoWidth is checked.
            My.Settings.landscape = FrmSetting.RdoWidth.Checked
            My.Settings.topMost = FrmSetting.ChkTopMost.Checked
            My.Settings.moveSpeed = FrmSetting.NumericMoveSpeed.Value
            My.Settings.descDontShow = FrmSetting.ChkDescriptionDontShow.Checked

            ' Save writes every setting assigned above, together with any other pending setting
            ' changes.
            My.Settings.firstStartUp = False
            My.Settings.Save()
            Return True
        Catch ex As Exception
            MessageBox.Show(ERR_MSG & ex.ToString, ERR_MSG_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 色々する構造体
    ''' </summary>
    Public Structure RssInfo

        ''' <summary>
        ''' Holds the name of the feed an entry came from and is set only on rssData entries; rssURL
        ''' entries use title and url only.
        ''' </summary>
        Public item As String
        Public title As String
        Public url As String

        Public description As String

    End Structure
    '項目一覧のインスタンス
    Public rssURL() As RssInfo
    ''' <summary>
    ''' Entries are stored in feed order, then in item order within each feed.
    ''' </summary>
    Public rssData() As RssInfo 'Rssから持ってきたデータ

    ''' <summary>
    ''' 配列の何番目かを持つ
    ''' </summary>
    Public NowIndex As Integer

    Public FrmSetting As FormSetting

    Public Const ERR_MSG_TITLE As String = "エラー"
    Public Const ERR_MSG As String = "エラーが発生しました。" & vbCrLf & "----------------------" & vbCrLf
    ''' <summary>
    ''' The number of pixels the ticker label moves on each timer tick.
    ''' </summary>
    Public MoveSpeed As Integer


    ''' <summary>
    ''' These are the colors offered by the settings radio buttons; SetRssSetting stores one of them
    ''' as My.Settings.color.
    ''' </summary>
    Public GREEN As Color = Color.Lime
    Public ORANGE As Color = Color.Orange
    Public YELLOW As Color = Color.Yellow
End Module
