Imports System.Drawing.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormNewsYoko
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
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(FormNewsYoko))
        lblMessage = New Label()
        Timer = New System.Windows.Forms.Timer(components)
        picLed = New PictureBox()
        ContextMenuStrip1 = New ContextMenuStrip(components)
        menuItemTopMost = New ToolStripMenuItem()
        menuItemNewData = New ToolStripMenuItem()
        ToolStripSeparator1 = New ToolStripSeparator()
        menuItemSetting = New ToolStripMenuItem()
        CType(picLed, ComponentModel.ISupportInitialize).BeginInit()
        ContextMenuStrip1.SuspendLayout()
        SuspendLayout()
        ' 
        ' lblMessage
        ' 
        lblMessage.AutoSize = True
        lblMessage.BackColor = Color.Black
        lblMessage.Font = New Font("MS UI Gothic", 27.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(128))
        lblMessage.ForeColor = Color.Orange
        lblMessage.Location = New Point(3, 6)
        lblMessage.Name = "lblMessage"
        lblMessage.Size = New Size(500, 37)
        lblMessage.TabIndex = 0
        lblMessage.Text = "ここにメッセージが表示されます。"
        ' 
        ' Timer
        ' 
        ' 
        ' picLed
        ' 
        picLed.BackColor = Color.Transparent
        picLed.BackgroundImage = My.Resources.Resources.led
        picLed.ContextMenuStrip = ContextMenuStrip1
        picLed.Location = New Point(0, -1)
        picLed.Name = "picLed"
        picLed.Size = New Size(16, 50)
        picLed.TabIndex = 1
        picLed.TabStop = False
        ' 
        ' ContextMenuStrip1
        ' 
        ContextMenuStrip1.Items.AddRange(New ToolStripItem() {menuItemTopMost, menuItemNewData, ToolStripSeparator1, menuItemSetting})
        ContextMenuStrip1.Name = "ContextMenuStrip1"
        ContextMenuStrip1.Size = New Size(166, 76)
        ContextMenuStrip1.Text = "最前面に表示"
        ' 
        ' menuItemTopMost
        ' 
        menuItemTopMost.Name = "menuItemTopMost"
        menuItemTopMost.Size = New Size(165, 22)
        menuItemTopMost.Text = "最前面に表示"
        ' 
        ' menuItemNewData
        ' 
        menuItemNewData.Name = "menuItemNewData"
        menuItemNewData.Size = New Size(165, 22)
        menuItemNewData.Text = "最新の情報に更新"
        ' 
        ' ToolStripSeparator1
        ' 
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New Size(162, 6)
        ' 
        ' menuItemSetting
        ' 
        menuItemSetting.Name = "menuItemSetting"
        menuItemSetting.Size = New Size(165, 22)
        menuItemSetting.Text = "設定画面に戻る"
        ' 
        ' FormNewsYoko
        ' 
        AutoScaleDimensions = New SizeF(6F, 12F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.Black
        ClientSize = New Size(300, 47)
        ContextMenuStrip = ContextMenuStrip1
        Controls.Add(picLed)
        Controls.Add(lblMessage)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MaximizeBox = False
        MaximumSize = New Size(2000, 86)
        MinimumSize = New Size(300, 86)
        Name = "FormNewsYoko"
        StartPosition = FormStartPosition.CenterScreen
        Text = "タイトル"
        CType(picLed, ComponentModel.ISupportInitialize).EndInit()
        ContextMenuStrip1.ResumeLayout(False)
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents picLed As PictureBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents menuItemTopMost As ToolStripMenuItem
    Friend WithEvents menuItemNewData As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents menuItemSetting As ToolStripMenuItem
End Class
