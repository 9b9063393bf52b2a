<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSql
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSql))
        Me.txtSQL = New System.Windows.Forms.TextBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.パラメータ挿入AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.既存項目挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableSelect = New System.Windows.Forms.ToolStripMenuItem
        Me.lblFigure = New System.Windows.Forms.Label
        Me.lblGauge = New System.Windows.Forms.Label
        Me.lblCover = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.新規作成NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.開くOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.上書き保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.名前を付けて保存AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.再ログインRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.終了QToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.編集EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.元に戻すRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.全選択AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.切り取りTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.コピーCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.貼り付けVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.パラメータPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.登録AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.編集EToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ツールTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VBソース変換VToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Excel出力EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.オプション設定OToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.目次ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblMessage = New System.Windows.Forms.Label
        Me.pnlProgress = New System.Windows.Forms.Panel
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSQL
        '
        Me.txtSQL.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtSQL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSQL.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSQL.Location = New System.Drawing.Point(0, 55)
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSQL.Size = New System.Drawing.Size(741, 344)
        Me.txtSQL.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.パラメータ挿入AToolStripMenuItem, Me.既存項目挿入ToolStripMenuItem, Me.mnuTableSelect})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(176, 70)
        '
        'パラメータ挿入AToolStripMenuItem
        '
        Me.パラメータ挿入AToolStripMenuItem.Name = "パラメータ挿入AToolStripMenuItem"
        Me.パラメータ挿入AToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.パラメータ挿入AToolStripMenuItem.Text = "パラメータ挿入(I)"
        '
        '既存項目挿入ToolStripMenuItem
        '
        Me.既存項目挿入ToolStripMenuItem.Name = "既存項目挿入ToolStripMenuItem"
        Me.既存項目挿入ToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.既存項目挿入ToolStripMenuItem.Text = "既存項目挿入(&A)"
        '
        'mnuTableSelect
        '
        Me.mnuTableSelect.Name = "mnuTableSelect"
        Me.mnuTableSelect.Size = New System.Drawing.Size(175, 22)
        Me.mnuTableSelect.Text = "テーブル選択(&T)"
        '
        'lblFigure
        '
        Me.lblFigure.AutoSize = True
        Me.lblFigure.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFigure.Location = New System.Drawing.Point(-4, 0)
        Me.lblFigure.Name = "lblFigure"
        Me.lblFigure.Size = New System.Drawing.Size(1511, 12)
        Me.lblFigure.TabIndex = 1
        Me.lblFigure.Text = resources.GetString("lblFigure.Text")
        '
        'lblGauge
        '
        Me.lblGauge.AutoSize = True
        Me.lblGauge.Location = New System.Drawing.Point(1, 12)
        Me.lblGauge.Name = "lblGauge"
        Me.lblGauge.Size = New System.Drawing.Size(1279, 12)
        Me.lblGauge.TabIndex = 2
        Me.lblGauge.Text = resources.GetString("lblGauge.Text")
        '
        'lblCover
        '
        Me.lblCover.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCover.BackColor = System.Drawing.SystemColors.Control
        Me.lblCover.Location = New System.Drawing.Point(706, 0)
        Me.lblCover.Name = "lblCover"
        Me.lblCover.Size = New System.Drawing.Size(23, 26)
        Me.lblCover.TabIndex = 3
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "CSV to Excel形式 (*.c2e)|*.c2e|TECH-BEE製品形式 (*.*2e)|*.*2e|ＳＱＬ (*.sql)|*.sql|すべ" & _
            "て (*.*)|*.*"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "CSV to Excel形式 (*.c2e)|*.c2e|TECH-BEE製品形式 (*.*2e)|*.*2e|ＳＱＬ (*.sql)|*.sql|すべ" & _
            "て (*.*)|*.*"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.編集EToolStripMenuItem, Me.パラメータPToolStripMenuItem, Me.ツールTToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(725, 26)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規作成NToolStripMenuItem, Me.開くOToolStripMenuItem, Me.上書き保存SToolStripMenuItem, Me.名前を付けて保存AToolStripMenuItem, Me.ToolStripMenuItem2, Me.再ログインRToolStripMenuItem, Me.ToolStripMenuItem5, Me.終了QToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        '新規作成NToolStripMenuItem
        '
        Me.新規作成NToolStripMenuItem.Name = "新規作成NToolStripMenuItem"
        Me.新規作成NToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.新規作成NToolStripMenuItem.Text = "新規作成(&N)"
        '
        '開くOToolStripMenuItem
        '
        Me.開くOToolStripMenuItem.Name = "開くOToolStripMenuItem"
        Me.開くOToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.開くOToolStripMenuItem.Text = "開く(&O)"
        '
        '上書き保存SToolStripMenuItem
        '
        Me.上書き保存SToolStripMenuItem.Name = "上書き保存SToolStripMenuItem"
        Me.上書き保存SToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.上書き保存SToolStripMenuItem.Text = "上書き保存(&S)"
        '
        '名前を付けて保存AToolStripMenuItem
        '
        Me.名前を付けて保存AToolStripMenuItem.Name = "名前を付けて保存AToolStripMenuItem"
        Me.名前を付けて保存AToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.名前を付けて保存AToolStripMenuItem.Text = "名前を付けて保存(&A)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(187, 6)
        '
        '再ログインRToolStripMenuItem
        '
        Me.再ログインRToolStripMenuItem.Name = "再ログインRToolStripMenuItem"
        Me.再ログインRToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.再ログインRToolStripMenuItem.Text = "再ログイン(&R)"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(187, 6)
        '
        '終了QToolStripMenuItem
        '
        Me.終了QToolStripMenuItem.Name = "終了QToolStripMenuItem"
        Me.終了QToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.終了QToolStripMenuItem.Text = "終了(&Q)"
        '
        '編集EToolStripMenuItem
        '
        Me.編集EToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.元に戻すRToolStripMenuItem, Me.全選択AToolStripMenuItem, Me.切り取りTToolStripMenuItem, Me.コピーCToolStripMenuItem, Me.貼り付けVToolStripMenuItem})
        Me.編集EToolStripMenuItem.Name = "編集EToolStripMenuItem"
        Me.編集EToolStripMenuItem.Size = New System.Drawing.Size(61, 22)
        Me.編集EToolStripMenuItem.Text = "編集(&E)"
        '
        '元に戻すRToolStripMenuItem
        '
        Me.元に戻すRToolStripMenuItem.Name = "元に戻すRToolStripMenuItem"
        Me.元に戻すRToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.元に戻すRToolStripMenuItem.Text = "元に戻す(一世代のみ)(&R)"
        '
        '全選択AToolStripMenuItem
        '
        Me.全選択AToolStripMenuItem.Name = "全選択AToolStripMenuItem"
        Me.全選択AToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.全選択AToolStripMenuItem.Text = "全選択(&A)"
        '
        '切り取りTToolStripMenuItem
        '
        Me.切り取りTToolStripMenuItem.Name = "切り取りTToolStripMenuItem"
        Me.切り取りTToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.切り取りTToolStripMenuItem.Text = "切り取り(&T)"
        '
        'コピーCToolStripMenuItem
        '
        Me.コピーCToolStripMenuItem.Name = "コピーCToolStripMenuItem"
        Me.コピーCToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.コピーCToolStripMenuItem.Text = "コピー(&C)"
        '
        '貼り付けVToolStripMenuItem
        '
        Me.貼り付けVToolStripMenuItem.Name = "貼り付けVToolStripMenuItem"
        Me.貼り付けVToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.貼り付けVToolStripMenuItem.Text = "貼り付け(&P)"
        '
        'パラメータPToolStripMenuItem
        '
        Me.パラメータPToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.登録AToolStripMenuItem, Me.編集EToolStripMenuItem1})
        Me.パラメータPToolStripMenuItem.Name = "パラメータPToolStripMenuItem"
        Me.パラメータPToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.パラメータPToolStripMenuItem.Text = "パラメータ(&P)"
        '
        '登録AToolStripMenuItem
        '
        Me.登録AToolStripMenuItem.Name = "登録AToolStripMenuItem"
        Me.登録AToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.登録AToolStripMenuItem.Text = "登録(&A)"
        '
        '編集EToolStripMenuItem1
        '
        Me.編集EToolStripMenuItem1.Name = "編集EToolStripMenuItem1"
        Me.編集EToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.編集EToolStripMenuItem1.Text = "編集(&E)"
        '
        'ツールTToolStripMenuItem
        '
        Me.ツールTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VBソース変換VToolStripMenuItem, Me.Excel出力EToolStripMenuItem, Me.ToolStripMenuItem3, Me.オプション設定OToolStripMenuItem})
        Me.ツールTToolStripMenuItem.Name = "ツールTToolStripMenuItem"
        Me.ツールTToolStripMenuItem.Size = New System.Drawing.Size(74, 22)
        Me.ツールTToolStripMenuItem.Text = "ツール(&T)"
        '
        'VBソース変換VToolStripMenuItem
        '
        Me.VBソース変換VToolStripMenuItem.Name = "VBソース変換VToolStripMenuItem"
        Me.VBソース変換VToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.VBソース変換VToolStripMenuItem.Text = "VBソース変換(&V)"
        '
        'Excel出力EToolStripMenuItem
        '
        Me.Excel出力EToolStripMenuItem.Name = "Excel出力EToolStripMenuItem"
        Me.Excel出力EToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.Excel出力EToolStripMenuItem.Text = "Excel出力(&E)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(176, 6)
        '
        'オプション設定OToolStripMenuItem
        '
        Me.オプション設定OToolStripMenuItem.Name = "オプション設定OToolStripMenuItem"
        Me.オプション設定OToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.オプション設定OToolStripMenuItem.Text = "オプション設定(&O)"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.目次ToolStripMenuItem, Me.ToolStripMenuItem1, Me.バージョン情報ToolStripMenuItem})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(75, 22)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        '目次ToolStripMenuItem
        '
        Me.目次ToolStripMenuItem.Name = "目次ToolStripMenuItem"
        Me.目次ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.目次ToolStripMenuItem.Text = "目次"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(157, 6)
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 401)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(725, 23)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblCover)
        Me.Panel1.Controls.Add(Me.lblFigure)
        Me.Panel1.Controls.Add(Me.lblGauge)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(725, 27)
        Me.Panel1.TabIndex = 7
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(136, 18)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(14, 13)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(77, 21)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "値取得中"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlProgress
        '
        Me.pnlProgress.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pnlProgress.Controls.Add(Me.lblMessage)
        Me.pnlProgress.Location = New System.Drawing.Point(310, 190)
        Me.pnlProgress.Name = "pnlProgress"
        Me.pnlProgress.Size = New System.Drawing.Size(104, 45)
        Me.pnlProgress.TabIndex = 8
        Me.pnlProgress.Visible = False
        '
        'frmSql
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(725, 424)
        Me.Controls.Add(Me.pnlProgress)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmSql"
        Me.Text = "frmSql"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlProgress.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents lblFigure As System.Windows.Forms.Label
    Friend WithEvents lblGauge As System.Windows.Forms.Label
    Friend WithEvents lblCover As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新規作成NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 開くOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 上書き保存SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 名前を付けて保存AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 終了QToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 編集EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全選択AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 切り取りTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents コピーCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼り付けVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents パラメータPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 登録AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 編集EToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ツールTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents パラメータ挿入AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VBソース変換VToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Excel出力EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents オプション設定OToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 再ログインRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 既存項目挿入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 元に戻すRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 目次ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents バージョン情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents mnuTableSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents pnlProgress As System.Windows.Forms.Panel
End Class
