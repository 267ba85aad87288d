<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSetting
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSetting))
        Me.RdoYellow = New System.Windows.Forms.RadioButton()
        Me.RdoOrange = New System.Windows.Forms.RadioButton()
        Me.RdoGreen = New System.Windows.Forms.RadioButton()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.DgvRss = New System.Windows.Forms.DataGridView()
        Me.ColShow = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColURL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RdoHeight = New System.Windows.Forms.RadioButton()
        Me.RdoWidth = New System.Windows.Forms.RadioButton()
        Me.ChkTopMost = New System.Windows.Forms.CheckBox()
        Me.LinkWebSite = New System.Windows.Forms.LinkLabel()
        Me.LblVer = New System.Windows.Forms.Label()
        Me.PnlColor = New System.Windows.Forms.Panel()
        Me.LblColor = New System.Windows.Forms.Label()
        Me.PnlShowDiscription = New System.Windows.Forms.Panel()
        Me.ChkDescriptionDontShow = New System.Windows.Forms.CheckBox()
        Me.LblShowDiscription = New System.Windows.Forms.Label()
        Me.PnlSpeed = New System.Windows.Forms.Panel()
        Me.LblSppedInfo = New System.Windows.Forms.Label()
        Me.NumericMoveSpeed = New System.Windows.Forms.NumericUpDown()
        Me.LblSpeed = New System.Windows.Forms.Label()
        Me.BtnAllSelect = New System.Windows.Forms.Button()
        Me.BtnAllNonSelect = New System.Windows.Forms.Button()
        Me.LblTitleWidth = New System.Windows.Forms.Label()
        Me.LblTitleHeight = New System.Windows.Forms.Label()
        Me.LblLoading = New System.Windows.Forms.Label()
        Me.PicLedHeight = New System.Windows.Forms.PictureBox()
        Me.PicLedWidth = New System.Windows.Forms.PictureBox()
        CType(Me.DgvRss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlColor.SuspendLayout()
        Me.PnlShowDiscription.SuspendLayout()
        Me.PnlSpeed.SuspendLayout()
        CType(Me.NumericMoveSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLedHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLedWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RdoYellow
        '
        Me.RdoYellow.AutoSize = True
        Me.RdoYellow.Location = New System.Drawing.Point(20, 63)
        Me.RdoYellow.Name = "RdoYellow"
        Me.RdoYellow.Size = New System.Drawing.Size(35, 16)
        Me.RdoYellow.TabIndex = 2
        Me.RdoYellow.Text = "黄"
        Me.RdoYellow.UseVisualStyleBackColor = True
        '
        'RdoOrange
        '
        Me.RdoOrange.AutoSize = True
        Me.RdoOrange.Location = New System.Drawing.Point(20, 41)
        Me.RdoOrange.Name = "RdoOrange"
        Me.RdoOrange.Size = New System.Drawing.Size(60, 16)
        Me.RdoOrange.TabIndex = 1
        Me.RdoOrange.Text = "オレンジ"
        Me.RdoOrange.UseVisualStyleBackColor = True
        '
        'RdoGreen
        '
        Me.RdoGreen.AutoSize = True
        Me.RdoGreen.Checked = True
        Me.RdoGreen.Location = New System.Drawing.Point(20, 19)
        Me.RdoGreen.Name = "RdoGreen"
        Me.RdoGreen.Size = New System.Drawing.Size(35, 16)
        Me.RdoGreen.TabIndex = 0
        Me.RdoGreen.TabStop = True
        Me.RdoGreen.Text = "緑"
        Me.RdoGreen.UseVisualStyleBackColor = True
        '
        'BtnShow
        '
        Me.BtnShow.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnShow.Location = New System.Drawing.Point(446, 257)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(100, 42)
        Me.BtnShow.TabIndex = 0
        Me.BtnShow.Text = "表示"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'DgvRss
        '
        Me.DgvRss.AllowUserToAddRows = False
        Me.DgvRss.AllowUserToDeleteRows = False
        Me.DgvRss.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvRss.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColShow, Me.ColTitle, Me.ColURL})
        Me.DgvRss.Location = New System.Drawing.Point(52, 46)
        Me.DgvRss.Name = "DgvRss"
        Me.DgvRss.RowHeadersWidth = 20
        Me.DgvRss.RowTemplate.Height = 21
        Me.DgvRss.Size = New System.Drawing.Size(322, 211)
        Me.DgvRss.TabIndex = 2
        '
        'ColShow
        '
        Me.ColShow.DataPropertyName = "show"
        Me.ColShow.HeaderText = "対象"
        Me.ColShow.Name = "ColShow"
        Me.ColShow.Width = 50
        '
        'ColTitle
        '
        Me.ColTitle.DataPropertyName = "title"
        Me.ColTitle.HeaderText = "タイトル"
        Me.ColTitle.Name = "ColTitle"
        Me.ColTitle.ReadOnly = True
        Me.ColTitle.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColTitle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColTitle.Width = 230
        '
        'ColURL
        '
        Me.ColURL.DataPropertyName = "url"
        Me.ColURL.HeaderText = "URL"
        Me.ColURL.Name = "ColURL"
        Me.ColURL.ReadOnly = True
        Me.ColURL.Visible = False
        Me.ColURL.Width = 250
        '
        'RdoHeight
        '
        Me.RdoHeight.AutoSize = True
        Me.RdoHeight.Location = New System.Drawing.Point(20, 46)
        Me.RdoHeight.Name = "RdoHeight"
        Me.RdoHeight.Size = New System.Drawing.Size(59, 16)
        Me.RdoHeight.TabIndex = 1
        Me.RdoHeight.Text = "縦表示"
        Me.RdoHeight.UseVisualStyleBackColor = True
        '
        'RdoWidth
        '
        Me.RdoWidth.AutoSize = True
        Me.RdoWidth.Checked = True
        Me.RdoWidth.Location = New System.Drawing.Point(20, 24)
        Me.RdoWidth.Name = "RdoWidth"
        Me.RdoWidth.Size = New System.Drawing.Size(59, 16)
        Me.RdoWidth.TabIndex = 0
        Me.RdoWidth.TabStop = True
        Me.RdoWidth.Text = "横表示"
        Me.RdoWidth.UseVisualStyleBackColor = True
        '
        'ChkTopMost
        '
        Me.ChkTopMost.AutoSize = True
        Me.ChkTopMost.Location = New System.Drawing.Point(109, 36)
        Me.ChkTopMost.Name = "ChkTopMost"
        Me.ChkTopMost.Size = New System.Drawing.Size(84, 16)
        Me.ChkTopMost.TabIndex = 2
        Me.ChkTopMost.Text = "最前面表示"
        Me.ChkTopMost.UseVisualStyleBackColor = True
        '
        'LinkWebSite
        '
        Me.LinkWebSite.AutoSize = True
        Me.LinkWebSite.Location = New System.Drawing.Point(186, 279)
        Me.LinkWebSite.Name = "LinkWebSite"
        Me.LinkWebSite.Size = New System.Drawing.Size(144, 12)
        Me.LinkWebSite.TabIndex = 7
        Me.LinkWebSite.TabStop = True
        Me.LinkWebSite.Text = "https://software.example"
        '
        'LblVer
        '
        Me.LblVer.AutoSize = True
        Me.LblVer.Location = New System.Drawing.Point(186, 268)
        Me.LblVer.Name = "LblVer"
        Me.LblVer.Size = New System.Drawing.Size(49, 12)
        Me.LblVer.TabIndex = 6
        Me.LblVer.Text = "Ver 1.3.0"
        '
        'PnlColor
        '
        Me.PnlColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlColor.Controls.Add(Me.RdoYellow)
        Me.PnlColor.Controls.Add(Me.RdoGreen)
        Me.PnlColor.Controls.Add(Me.RdoOrange)
        Me.PnlColor.Location = New System.Drawing.Point(381, 25)
        Me.PnlColor.Name = "PnlColor"
        Me.PnlColor.Size = New System.Drawing.Size(105, 93)
        Me.PnlColor.TabIndex = 9
        '
        'LblColor
        '
        Me.LblColor.BackColor = System.Drawing.Color.GreenYellow
        Me.LblColor.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblColor.Location = New System.Drawing.Point(386, 14)
        Me.LblColor.Name = "LblColor"
        Me.LblColor.Size = New System.Drawing.Size(96, 22)
        Me.LblColor.TabIndex = 8
        Me.LblColor.Text = "電光色"
        Me.LblColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlShowDiscription
        '
        Me.PnlShowDiscription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlShowDiscription.Controls.Add(Me.ChkDescriptionDontShow)
        Me.PnlShowDiscription.Controls.Add(Me.RdoHeight)
        Me.PnlShowDiscription.Controls.Add(Me.RdoWidth)
        Me.PnlShowDiscription.Controls.Add(Me.ChkTopMost)
        Me.PnlShowDiscription.Location = New System.Drawing.Point(381, 137)
        Me.PnlShowDiscription.Name = "PnlShowDiscription"
        Me.PnlShowDiscription.Size = New System.Drawing.Size(216, 109)
        Me.PnlShowDiscription.TabIndex = 13
        '
        'ChkDescriptionDontShow
        '
        Me.ChkDescriptionDontShow.AutoSize = True
        Me.ChkDescriptionDontShow.Location = New System.Drawing.Point(20, 77)
        Me.ChkDescriptionDontShow.Name = "ChkDescriptionDontShow"
        Me.ChkDescriptionDontShow.Size = New System.Drawing.Size(121, 16)
        Me.ChkDescriptionDontShow.TabIndex = 3
        Me.ChkDescriptionDontShow.Text = "タイトルだけ表示する"
        Me.ChkDescriptionDontShow.UseVisualStyleBackColor = True
        '
        'LblShowDiscription
        '
        Me.LblShowDiscription.BackColor = System.Drawing.Color.GreenYellow
        Me.LblShowDiscription.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblShowDiscription.Location = New System.Drawing.Point(386, 127)
        Me.LblShowDiscription.Name = "LblShowDiscription"
        Me.LblShowDiscription.Size = New System.Drawing.Size(206, 22)
        Me.LblShowDiscription.TabIndex = 12
        Me.LblShowDiscription.Text = "表示内容"
        Me.LblShowDiscription.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlSpeed
        '
        Me.PnlSpeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlSpeed.Controls.Add(Me.LblSppedInfo)
        Me.PnlSpeed.Controls.Add(Me.NumericMoveSpeed)
        Me.PnlSpeed.Location = New System.Drawing.Point(492, 25)
        Me.PnlSpeed.Name = "PnlSpeed"
        Me.PnlSpeed.Size = New System.Drawing.Size(105, 93)
        Me.PnlSpeed.TabIndex = 11
        '
        'LblSppedInfo
        '
        Me.LblSppedInfo.AutoSize = True
        Me.LblSppedInfo.Location = New System.Drawing.Point(19, 45)
        Me.LblSppedInfo.Name = "LblSppedInfo"
        Me.LblSppedInfo.Size = New System.Drawing.Size(63, 12)
        Me.LblSppedInfo.TabIndex = 1
        Me.LblSppedInfo.Text = "※標準は10"
        '
        'NumericMoveSpeed
        '
        Me.NumericMoveSpeed.Location = New System.Drawing.Point(21, 19)
        Me.NumericMoveSpeed.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericMoveSpeed.Name = "NumericMoveSpeed"
        Me.NumericMoveSpeed.Size = New System.Drawing.Size(61, 19)
        Me.NumericMoveSpeed.TabIndex = 0
        Me.NumericMoveSpeed.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'LblSpeed
        '
        Me.LblSpeed.BackColor = System.Drawing.Color.GreenYellow
        Me.LblSpeed.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblSpeed.Location = New System.Drawing.Point(497, 14)
        Me.LblSpeed.Name = "LblSpeed"
        Me.LblSpeed.Size = New System.Drawing.Size(96, 22)
        Me.LblSpeed.TabIndex = 10
        Me.LblSpeed.Text = "表示速度"
        Me.LblSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnAllSelect
        '
        Me.BtnAllSelect.Location = New System.Drawing.Point(52, 268)
        Me.BtnAllSelect.Name = "BtnAllSelect"
        Me.BtnAllSelect.Size = New System.Drawing.Size(58, 23)
        Me.BtnAllSelect.TabIndex = 3
        Me.BtnAllSelect.Text = "全選択"
        Me.BtnAllSelect.UseVisualStyleBackColor = True
        '
        'BtnAllNonSelect
        '
        Me.BtnAllNonSelect.Location = New System.Drawing.Point(116, 268)
        Me.BtnAllNonSelect.Name = "BtnAllNonSelect"
        Me.BtnAllNonSelect.Size = New System.Drawing.Size(58, 23)
        Me.BtnAllNonSelect.TabIndex = 5
        Me.BtnAllNonSelect.Text = "全解除"
        Me.BtnAllNonSelect.UseVisualStyleBackColor = True
        '
        'LblTitleWidth
        '
        Me.LblTitleWidth.BackColor = System.Drawing.Color.Black
        Me.LblTitleWidth.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitleWidth.ForeColor = System.Drawing.Color.Orange
        Me.LblTitleWidth.Location = New System.Drawing.Point(15, 3)
        Me.LblTitleWidth.Name = "LblTitleWidth"
        Me.LblTitleWidth.Size = New System.Drawing.Size(359, 37)
        Me.LblTitleWidth.TabIndex = 0
        Me.LblTitleWidth.Text = "  光ニュース"
        '
        'LblTitleHeight
        '
        Me.LblTitleHeight.BackColor = System.Drawing.Color.Black
        Me.LblTitleHeight.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitleHeight.ForeColor = System.Drawing.Color.Orange
        Me.LblTitleHeight.Location = New System.Drawing.Point(5, 3)
        Me.LblTitleHeight.Name = "LblTitleHeight"
        Me.LblTitleHeight.Size = New System.Drawing.Size(43, 299)
        Me.LblTitleHeight.TabIndex = 1
        Me.LblTitleHeight.Text = "電光ニュ｜ス"
        Me.LblTitleHeight.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblLoading
        '
        Me.LblLoading.BackColor = System.Drawing.Color.GreenYellow
        Me.LblLoading.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLoading.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblLoading.Location = New System.Drawing.Point(148, 109)
        Me.LblLoading.Name = "LblLoading"
        Me.LblLoading.Size = New System.Drawing.Size(352, 48)
        Me.LblLoading.TabIndex = 18
        Me.LblLoading.Text = "ニュース取得中・・・"
        Me.LblLoading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblLoading.Visible = False
        '
        'PicLedHeight
        '
        Me.PicLedHeight.BackColor = System.Drawing.Color.Transparent
        Me.PicLedHeight.BackgroundImage = My.Resources.Resources.led
        Me.PicLedHeight.Location = New System.Drawing.Point(0, 72)
        Me.PicLedHeight.Name = "PicLedHeight"
        Me.PicLedHeight.Size = New System.Drawing.Size(16, 50)
        Me.PicLedHeight.TabIndex = 17
        Me.PicLedHeight.TabStop = False
        '
        'PicLedWidth
        '
        Me.PicLedWidth.BackColor = System.Drawing.Color.Transparent
        Me.PicLedWidth.BackgroundImage = My.Resources.Resources.led
        Me.PicLedWidth.Location = New System.Drawing.Point(0, 68)
        Me.PicLedWidth.Name = "PicLedWidth"
        Me.PicLedWidth.Size = New System.Drawing.Size(16, 50)
        Me.PicLedWidth.TabIndex = 16
        Me.PicLedWidth.TabStop = False
        '
        'FormSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 310)
        Me.Controls.Add(Me.LblLoading)
        Me.Controls.Add(Me.PicLedHeight)
        Me.Controls.Add(Me.PicLedWidth)
        Me.Controls.Add(Me.LblTitleHeight)
        Me.Controls.Add(Me.LblTitleWidth)
        Me.Controls.Add(Me.BtnAllNonSelect)
        Me.Controls.Add(Me.BtnAllSelect)
        Me.Controls.Add(Me.LblSpeed)
        Me.Controls.Add(Me.PnlSpeed)
        Me.Controls.Add(Me.LblShowDiscription)
        Me.Controls.Add(Me.PnlShowDiscription)
        Me.Controls.Add(Me.LblColor)
        Me.Controls.Add(Me.PnlColor)
        Me.Controls.Add(Me.LblVer)
        Me.Controls.Add(Me.LinkWebSite)
        Me.Controls.Add(Me.DgvRss)
        Me.Controls.Add(Me.BtnShow)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "電光ニュース"
        CType(Me.DgvRss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlColor.ResumeLayout(False)
        Me.PnlColor.PerformLayout()
        Me.PnlShowDiscription.ResumeLayout(False)
        Me.PnlShowDiscription.PerformLayout()
        Me.PnlSpeed.ResumeLayout(False)
        Me.PnlSpeed.PerformLayout()
        CType(Me.NumericMoveSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLedHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLedWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RdoOrange As System.Windows.Forms.RadioButton
    Friend WithEvents RdoGreen As System.Windows.Forms.RadioButton
    Friend WithEvents RdoYellow As System.Windows.Forms.RadioButton
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents DgvRss As System.Windows.Forms.DataGridView
    Friend WithEvents RdoHeight As System.Windows.Forms.RadioButton
    Friend WithEvents RdoWidth As System.Windows.Forms.RadioButton
    Friend WithEvents ChkTopMost As System.Windows.Forms.CheckBox
    Friend WithEvents LinkWebSite As System.Windows.Forms.LinkLabel
    Friend WithEvents LblVer As System.Windows.Forms.Label
    Friend WithEvents PnlColor As System.Windows.Forms.Panel
    Friend WithEvents LblColor As System.Windows.Forms.Label
    Friend WithEvents PnlShowDiscription As System.Windows.Forms.Panel
    Friend WithEvents LblShowDiscription As System.Windows.Forms.Label
    Friend WithEvents PnlSpeed As System.Windows.Forms.Panel
    Friend WithEvents LblSpeed As System.Windows.Forms.Label
    Friend WithEvents NumericMoveSpeed As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblSppedInfo As System.Windows.Forms.Label
    Friend WithEvents ChkDescriptionDontShow As System.Windows.Forms.CheckBox
    Friend WithEvents ColShow As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColURL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnAllSelect As System.Windows.Forms.Button
    Friend WithEvents BtnAllNonSelect As System.Windows.Forms.Button
    Friend WithEvents LblTitleWidth As System.Windows.Forms.Label
    Friend WithEvents LblTitleHeight As System.Windows.Forms.Label
    Friend WithEvents PicLedWidth As System.Windows.Forms.PictureBox
    Friend WithEvents PicLedHeight As System.Windows.Forms.PictureBox
    Friend WithEvents LblLoading As System.Windows.Forms.Label
End Class
