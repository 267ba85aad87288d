<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormNewsTate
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormNewsTate))
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.picLed = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuItemTopMost = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItemNewData = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuItemSetting = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.picLed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Black
        Me.lblMessage.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Orange
        Me.lblMessage.Location = New System.Drawing.Point(0, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(43, 344)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "ここにメッセージが表示されます"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picLed
        '
        Me.picLed.BackColor = System.Drawing.Color.Transparent
        Me.picLed.BackgroundImage = My.Resources.Resources.led
        Me.picLed.ContextMenuStrip = Me.ContextMenuStrip1
        Me.picLed.Location = New System.Drawing.Point(7, 0)
        Me.picLed.Name = "picLed"
        Me.picLed.Size = New System.Drawing.Size(16, 50)
        Me.picLed.TabIndex = 1
        Me.picLed.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuItemTopMost, Me.menuItemNewData, Me.ToolStripSeparator1, Me.menuItemSetting})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(166, 76)
        '
        'menuItemTopMost
        '
        Me.menuItemTopMost.Name = "menuItemTopMost"
        Me.menuItemTopMost.Size = New System.Drawing.Size(165, 22)
        Me.menuItemTopMost.Text = "最前面に表示"
        '
        'menuItemNewData
        '
        Me.menuItemNewData.Name = "menuItemNewData"
        Me.menuItemNewData.Size = New System.Drawing.Size(165, 22)
        Me.menuItemNewData.Text = "最新の情報に更新"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(162, 6)
        '
        'menuItemSetting
        '
        Me.menuItemSetting.Name = "menuItemSetting"
        Me.menuItemSetting.Size = New System.Drawing.Size(165, 22)
        Me.menuItemSetting.Text = "設定画面に戻る"
        '
        'FormNewsTate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(43, 261)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.picLed)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(59, 1000)
        Me.MinimumSize = New System.Drawing.Size(59, 300)
        Me.Name = "FormNewsTate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "タイトル"
        CType(Me.picLed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents picLed As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuItemTopMost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuItemNewData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents menuItemSetting As ToolStripMenuItem
End Class
