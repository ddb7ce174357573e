<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetZip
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
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGetZip))
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuQuit = New System.Windows.Forms.ToolStripMenuItem
        Me.オプションOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectPref = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuContents = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDemand = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.lstZip = New ZenvaVex.CustomControl.cctListView
        Me.ddlPref = New ZenvaVex.CustomControl.DataBase.SQLite.cctComboBoxSQLite
        Me.txtZip = New ZenvaVex.CustomControl.cctTextBox
        Me.txtAddress = New ZenvaVex.CustomControl.cctTextBox
        Me.txtRuby = New ZenvaVex.CustomControl.cctTextBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblGetCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdZip1 = New System.Windows.Forms.Button
        Me.cmdZip2 = New System.Windows.Forms.Button
        Me.cmdZip3 = New System.Windows.Forms.Button
        Me.cmdZip0 = New System.Windows.Forms.Button
        Me.cmdPref = New System.Windows.Forms.Button
        Me.cmdCity = New System.Windows.Forms.Button
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdClear
        '
        Me.cmdClear.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdClear.Location = New System.Drawing.Point(50, 53)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(39, 23)
        Me.cmdClear.TabIndex = 5
        Me.cmdClear.Text = "ｸﾘｱ"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'cmdSelect
        '
        Me.cmdSelect.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSelect.Location = New System.Drawing.Point(3, 53)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(45, 23)
        Me.cmdSelect.TabIndex = 4
        Me.cmdSelect.Text = "検索"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.オプションOToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(677, 24)
        Me.MenuStrip1.TabIndex = 11
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuQuit})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(96, 20)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        'mnuQuit
        '
        Me.mnuQuit.Name = "mnuQuit"
        Me.mnuQuit.Size = New System.Drawing.Size(152, 22)
        Me.mnuQuit.Text = "終了(&Q)"
        '
        'オプションOToolStripMenuItem
        '
        Me.オプションOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectPref})
        Me.オプションOToolStripMenuItem.Name = "オプションOToolStripMenuItem"
        Me.オプションOToolStripMenuItem.Size = New System.Drawing.Size(110, 20)
        Me.オプションOToolStripMenuItem.Text = "オプション(&O)"
        '
        'mnuSelectPref
        '
        Me.mnuSelectPref.Name = "mnuSelectPref"
        Me.mnuSelectPref.Size = New System.Drawing.Size(207, 22)
        Me.mnuSelectPref.Text = "対象都道府県指定(&P)"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContents, Me.mnuDemand, Me.ToolStripMenuItem1, Me.mnuAbout})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(82, 20)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'mnuContents
        '
        Me.mnuContents.Name = "mnuContents"
        Me.mnuContents.Size = New System.Drawing.Size(193, 22)
        Me.mnuContents.Text = "目次(C)"
        '
        'mnuDemand
        '
        Me.mnuDemand.Name = "mnuDemand"
        Me.mnuDemand.Size = New System.Drawing.Size(193, 22)
        Me.mnuDemand.Text = "ご意見ご要望(&D)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(190, 6)
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(193, 22)
        Me.mnuAbout.Text = "バージョン情報(&A)"
        '
        'lstZip
        '
        Me.lstZip.AdjustColumn = -1
        Me.lstZip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstZip.Fields = Nothing
        Me.lstZip.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lstZip.FullRowSelect = True
        Me.lstZip.Location = New System.Drawing.Point(3, 79)
        Me.lstZip.MultiSelect = False
        Me.lstZip.Name = "lstZip"
        Me.lstZip.Size = New System.Drawing.Size(671, 120)
        Me.lstZip.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstZip.TabIndex = 13
        Me.lstZip.UseCompatibleStateImageBehavior = False
        Me.lstZip.View = System.Windows.Forms.View.Details
        '
        'ddlPref
        '
        Me.ddlPref.BackColor = System.Drawing.Color.LightYellow
        Me.ddlPref.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlPref.FormattingEnabled = True
        Me.ddlPref.Location = New System.Drawing.Point(3, 29)
        Me.ddlPref.Name = "ddlPref"
        Me.ddlPref.Size = New System.Drawing.Size(77, 21)
        Me.ddlPref.TabIndex = 0
        '
        'txtZip
        '
        Me.txtZip.BlackList = ""
        Me.txtZip.clrError = System.Drawing.Color.Pink
        Me.txtZip.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtZip.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtZip.FormatString = ""
        Me.txtZip.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZip.Location = New System.Drawing.Point(102, 29)
        Me.txtZip.MaxFigure = 7
        Me.txtZip.MaxLength = 8
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(62, 20)
        Me.txtZip.StyleMode = ZenvaVex.CustomControl.cctTextBox.g_enmStallMode.Value
        Me.txtZip.TabIndex = 1
        Me.txtZip.Value = ""
        Me.txtZip.WhiteList = ""
        '
        'txtAddress
        '
        Me.txtAddress.BlackList = ""
        Me.txtAddress.clrError = System.Drawing.Color.Pink
        Me.txtAddress.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtAddress.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAddress.FormatString = ""
        Me.txtAddress.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAddress.Location = New System.Drawing.Point(204, 29)
        Me.txtAddress.MaxFigure = 7
        Me.txtAddress.MaxLength = 30
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(209, 20)
        Me.txtAddress.StyleMode = ZenvaVex.CustomControl.cctTextBox.g_enmStallMode.Value
        Me.txtAddress.TabIndex = 2
        Me.txtAddress.Value = ""
        Me.txtAddress.WhiteList = ""
        '
        'txtRuby
        '
        Me.txtRuby.BlackList = ""
        Me.txtRuby.clrError = System.Drawing.Color.Pink
        Me.txtRuby.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtRuby.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRuby.FormatString = ""
        Me.txtRuby.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtRuby.Location = New System.Drawing.Point(465, 29)
        Me.txtRuby.MaxFigure = 7
        Me.txtRuby.MaxLength = 30
        Me.txtRuby.Name = "txtRuby"
        Me.txtRuby.Size = New System.Drawing.Size(209, 20)
        Me.txtRuby.StyleMode = ZenvaVex.CustomControl.cctTextBox.g_enmStallMode.Value
        Me.txtRuby.TabIndex = 3
        Me.txtRuby.Value = ""
        Me.txtRuby.WhiteList = ""
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.lblGetCount})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 202)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(677, 22)
        Me.StatusStrip1.TabIndex = 18
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(77, 17)
        Me.ToolStripStatusLabel1.Text = "抽出件数："
        '
        'lblGetCount
        '
        Me.lblGetCount.Name = "lblGetCount"
        Me.lblGetCount.Size = New System.Drawing.Size(49, 17)
        Me.lblGetCount.Text = "未検索"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(83, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "〒"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(170, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "地名"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(420, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "ﾌﾘｶﾞﾅ"
        '
        'cmdZip1
        '
        Me.cmdZip1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdZip1.Location = New System.Drawing.Point(188, 53)
        Me.cmdZip1.Name = "cmdZip1"
        Me.cmdZip1.Size = New System.Drawing.Size(76, 23)
        Me.cmdZip1.TabIndex = 7
        Me.cmdZip1.Text = "123-4567"
        Me.cmdZip1.UseVisualStyleBackColor = True
        '
        'cmdZip2
        '
        Me.cmdZip2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdZip2.Location = New System.Drawing.Point(267, 53)
        Me.cmdZip2.Name = "cmdZip2"
        Me.cmdZip2.Size = New System.Drawing.Size(37, 23)
        Me.cmdZip2.TabIndex = 8
        Me.cmdZip2.Text = "123"
        Me.cmdZip2.UseVisualStyleBackColor = True
        '
        'cmdZip3
        '
        Me.cmdZip3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdZip3.Location = New System.Drawing.Point(307, 53)
        Me.cmdZip3.Name = "cmdZip3"
        Me.cmdZip3.Size = New System.Drawing.Size(45, 23)
        Me.cmdZip3.TabIndex = 9
        Me.cmdZip3.Text = "4567"
        Me.cmdZip3.UseVisualStyleBackColor = True
        '
        'cmdZip0
        '
        Me.cmdZip0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdZip0.Location = New System.Drawing.Point(93, 53)
        Me.cmdZip0.Name = "cmdZip0"
        Me.cmdZip0.Size = New System.Drawing.Size(92, 23)
        Me.cmdZip0.TabIndex = 6
        Me.cmdZip0.Text = "〒123-4567"
        Me.cmdZip0.UseVisualStyleBackColor = True
        '
        'cmdPref
        '
        Me.cmdPref.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdPref.Location = New System.Drawing.Point(354, 53)
        Me.cmdPref.Name = "cmdPref"
        Me.cmdPref.Size = New System.Drawing.Size(153, 23)
        Me.cmdPref.TabIndex = 10
        Me.cmdPref.Text = "都道府県から"
        Me.cmdPref.UseVisualStyleBackColor = True
        '
        'cmdCity
        '
        Me.cmdCity.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCity.Location = New System.Drawing.Point(509, 53)
        Me.cmdCity.Name = "cmdCity"
        Me.cmdCity.Size = New System.Drawing.Size(165, 23)
        Me.cmdCity.TabIndex = 11
        Me.cmdCity.Text = "市区町村から"
        Me.cmdCity.UseVisualStyleBackColor = True
        '
        'frmGetZip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 224)
        Me.Controls.Add(Me.cmdCity)
        Me.Controls.Add(Me.cmdPref)
        Me.Controls.Add(Me.cmdZip0)
        Me.Controls.Add(Me.cmdZip3)
        Me.Controls.Add(Me.cmdZip2)
        Me.Controls.Add(Me.cmdZip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtRuby)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.txtZip)
        Me.Controls.Add(Me.ddlPref)
        Me.Controls.Add(Me.lstZip)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmGetZip"
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents lstZip As ZenvaVex.CustomControl.cctListView
    Friend WithEvents ddlPref As ZenvaVex.CustomControl.DataBase.SQLite.cctComboBoxSQLite
    Friend WithEvents txtZip As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents txtAddress As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents txtRuby As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblGetCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オプションOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelectPref As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDemand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdZip1 As System.Windows.Forms.Button
    Friend WithEvents cmdZip2 As System.Windows.Forms.Button
    Friend WithEvents cmdZip3 As System.Windows.Forms.Button
    Friend WithEvents cmdZip0 As System.Windows.Forms.Button
    Friend WithEvents cmdPref As System.Windows.Forms.Button
    Friend WithEvents cmdCity As System.Windows.Forms.Button

End Class
