<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FmMain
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FmMain))
        Me.PBase = New System.Windows.Forms.Panel
        Me.CMSTop = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.終了ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.サンプリングSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.全て最新の情報に更新RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ランチャーモードLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.プロパティPToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.本ソフトウェアののご購入についてBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.サポートサイトSToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.SitePatrolの情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ファイルFToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMSImage = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.再表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.イメージ保存先ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.サイト画像の登録を削除DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.設定SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.初期化IToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.設定SToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.サンプリングToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.すべて最新の情報に更新RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ランチャーモードRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.プロパティPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.表示DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.すべて最新の情報に更新RToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.バナー広告の消去BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.個々の画像のヘッダの消去HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SiteChannelのご購入についてBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.本ソフトウェアToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.サポートサイトSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.SitePatrolのバージョン情報AToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PHeader = New System.Windows.Forms.Panel
        Me.LblClock = New System.Windows.Forms.Label
        Me.BtnNormal = New System.Windows.Forms.Button
        Me.TmClock = New System.Windows.Forms.Timer(Me.components)
        Me.TmSampling = New System.Windows.Forms.Timer(Me.components)
        Me.PBanner = New System.Windows.Forms.Panel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.WbBanner = New System.Windows.Forms.WebBrowser
        Me.目次CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMSTop.SuspendLayout()
        Me.CMSImage.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.PHeader.SuspendLayout()
        Me.PBanner.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PBase
        '
        Me.PBase.AllowDrop = True
        Me.PBase.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PBase.ContextMenuStrip = Me.CMSTop
        Me.PBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PBase.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PBase.Location = New System.Drawing.Point(0, 64)
        Me.PBase.Name = "PBase"
        Me.PBase.Size = New System.Drawing.Size(884, 557)
        Me.PBase.TabIndex = 3
        '
        'CMSTop
        '
        Me.CMSTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.終了ToolStripMenuItem1, Me.ヘルプToolStripMenuItem, Me.ToolStripSeparator3, Me.ファイルFToolStripMenuItem1})
        Me.CMSTop.Name = "CMSTop"
        Me.CMSTop.Size = New System.Drawing.Size(132, 76)
        '
        '終了ToolStripMenuItem1
        '
        Me.終了ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.サンプリングSToolStripMenuItem, Me.全て最新の情報に更新RToolStripMenuItem, Me.ランチャーモードLToolStripMenuItem, Me.プロパティPToolStripMenuItem1})
        Me.終了ToolStripMenuItem1.Name = "終了ToolStripMenuItem1"
        Me.終了ToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.終了ToolStripMenuItem1.Text = "設定(&S)"
        '
        'サンプリングSToolStripMenuItem
        '
        Me.サンプリングSToolStripMenuItem.Name = "サンプリングSToolStripMenuItem"
        Me.サンプリングSToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.サンプリングSToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.サンプリングSToolStripMenuItem.Text = "自動更新(&S)"
        '
        '全て最新の情報に更新RToolStripMenuItem
        '
        Me.全て最新の情報に更新RToolStripMenuItem.Name = "全て最新の情報に更新RToolStripMenuItem"
        Me.全て最新の情報に更新RToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.全て最新の情報に更新RToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.全て最新の情報に更新RToolStripMenuItem.Text = "すべて最新の情報に更新(&R)"
        '
        'ランチャーモードLToolStripMenuItem
        '
        Me.ランチャーモードLToolStripMenuItem.Name = "ランチャーモードLToolStripMenuItem"
        Me.ランチャーモードLToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.ランチャーモードLToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ランチャーモードLToolStripMenuItem.Text = "ランチャーモード(&L)"
        '
        'プロパティPToolStripMenuItem1
        '
        Me.プロパティPToolStripMenuItem1.Name = "プロパティPToolStripMenuItem1"
        Me.プロパティPToolStripMenuItem1.Size = New System.Drawing.Size(248, 22)
        Me.プロパティPToolStripMenuItem1.Text = "プロパティ(&P)..."
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.本ソフトウェアののご購入についてBToolStripMenuItem, Me.サポートサイトSToolStripMenuItem1, Me.ToolStripSeparator4, Me.SitePatrolの情報ToolStripMenuItem})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        '本ソフトウェアののご購入についてBToolStripMenuItem
        '
        Me.本ソフトウェアののご購入についてBToolStripMenuItem.Name = "本ソフトウェアののご購入についてBToolStripMenuItem"
        Me.本ソフトウェアののご購入についてBToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.本ソフトウェアののご購入についてBToolStripMenuItem.Text = "本ソフトウェアののご購入について(&B)..."
        '
        'サポートサイトSToolStripMenuItem1
        '
        Me.サポートサイトSToolStripMenuItem1.Name = "サポートサイトSToolStripMenuItem1"
        Me.サポートサイトSToolStripMenuItem1.Size = New System.Drawing.Size(298, 22)
        Me.サポートサイトSToolStripMenuItem1.Text = "サポートサイト(&S)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(295, 6)
        '
        'SitePatrolの情報ToolStripMenuItem
        '
        Me.SitePatrolの情報ToolStripMenuItem.Name = "SitePatrolの情報ToolStripMenuItem"
        Me.SitePatrolの情報ToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.SitePatrolの情報ToolStripMenuItem.Text = "SitePatrol のバージョン情報(&A)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(128, 6)
        '
        'ファイルFToolStripMenuItem1
        '
        Me.ファイルFToolStripMenuItem1.Name = "ファイルFToolStripMenuItem1"
        Me.ファイルFToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ファイルFToolStripMenuItem1.Text = "終了(&X)"
        '
        'CMSImage
        '
        Me.CMSImage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.再表示ToolStripMenuItem, Me.ToolStripMenuItem3, Me.イメージ保存先ToolStripMenuItem, Me.サイト画像の登録を削除DToolStripMenuItem, Me.ToolStripSeparator5, Me.設定SToolStripMenuItem})
        Me.CMSImage.Name = "ContextMenuStrip1"
        Me.CMSImage.Size = New System.Drawing.Size(240, 120)
        '
        '再表示ToolStripMenuItem
        '
        Me.再表示ToolStripMenuItem.Name = "再表示ToolStripMenuItem"
        Me.再表示ToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.再表示ToolStripMenuItem.Text = "最新の情報に更新(&R)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem3.Text = "ブラウザで起動(&X)"
        '
        'イメージ保存先ToolStripMenuItem
        '
        Me.イメージ保存先ToolStripMenuItem.Name = "イメージ保存先ToolStripMenuItem"
        Me.イメージ保存先ToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.イメージ保存先ToolStripMenuItem.Text = "イメージ保存先を表示(&F)"
        '
        'サイト画像の登録を削除DToolStripMenuItem
        '
        Me.サイト画像の登録を削除DToolStripMenuItem.Name = "サイト画像の登録を削除DToolStripMenuItem"
        Me.サイト画像の登録を削除DToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.サイト画像の登録を削除DToolStripMenuItem.Text = "サイト画像の登録を削除...(&D)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(236, 6)
        '
        '設定SToolStripMenuItem
        '
        Me.設定SToolStripMenuItem.Name = "設定SToolStripMenuItem"
        Me.設定SToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.設定SToolStripMenuItem.Text = "プロパティ...(&P)"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.設定SToolStripMenuItem1, Me.表示DToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(884, 26)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.初期化IToolStripMenuItem, Me.ToolStripSeparator1, Me.終了ToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        '初期化IToolStripMenuItem
        '
        Me.初期化IToolStripMenuItem.Name = "初期化IToolStripMenuItem"
        Me.初期化IToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.初期化IToolStripMenuItem.Text = "初期化(&I)..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(136, 6)
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.終了ToolStripMenuItem.Text = "終了(&X)"
        '
        '設定SToolStripMenuItem1
        '
        Me.設定SToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.サンプリングToolStripMenuItem, Me.すべて最新の情報に更新RToolStripMenuItem, Me.ランチャーモードRToolStripMenuItem, Me.プロパティPToolStripMenuItem})
        Me.設定SToolStripMenuItem1.Name = "設定SToolStripMenuItem1"
        Me.設定SToolStripMenuItem1.Size = New System.Drawing.Size(62, 22)
        Me.設定SToolStripMenuItem1.Text = "設定(&S)"
        '
        'サンプリングToolStripMenuItem
        '
        Me.サンプリングToolStripMenuItem.Name = "サンプリングToolStripMenuItem"
        Me.サンプリングToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.サンプリングToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.サンプリングToolStripMenuItem.Text = "自動更新(&S)"
        '
        'すべて最新の情報に更新RToolStripMenuItem
        '
        Me.すべて最新の情報に更新RToolStripMenuItem.Name = "すべて最新の情報に更新RToolStripMenuItem"
        Me.すべて最新の情報に更新RToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.すべて最新の情報に更新RToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.すべて最新の情報に更新RToolStripMenuItem.Text = "すべて最新の情報に更新(&R)"
        Me.すべて最新の情報に更新RToolStripMenuItem.Visible = False
        '
        'ランチャーモードRToolStripMenuItem
        '
        Me.ランチャーモードRToolStripMenuItem.Name = "ランチャーモードRToolStripMenuItem"
        Me.ランチャーモードRToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.ランチャーモードRToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ランチャーモードRToolStripMenuItem.Text = "ランチャーモード(&L)"
        '
        'プロパティPToolStripMenuItem
        '
        Me.プロパティPToolStripMenuItem.Name = "プロパティPToolStripMenuItem"
        Me.プロパティPToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.プロパティPToolStripMenuItem.Text = "プロパティ(&P)..."
        '
        '表示DToolStripMenuItem
        '
        Me.表示DToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.すべて最新の情報に更新RToolStripMenuItem1, Me.バナー広告の消去BToolStripMenuItem, Me.個々の画像のヘッダの消去HToolStripMenuItem})
        Me.表示DToolStripMenuItem.Name = "表示DToolStripMenuItem"
        Me.表示DToolStripMenuItem.Size = New System.Drawing.Size(63, 22)
        Me.表示DToolStripMenuItem.Text = "表示(&D)"
        '
        'すべて最新の情報に更新RToolStripMenuItem1
        '
        Me.すべて最新の情報に更新RToolStripMenuItem1.Name = "すべて最新の情報に更新RToolStripMenuItem1"
        Me.すべて最新の情報に更新RToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.すべて最新の情報に更新RToolStripMenuItem1.Size = New System.Drawing.Size(248, 22)
        Me.すべて最新の情報に更新RToolStripMenuItem1.Text = "すべて最新の情報に更新(&R)"
        '
        'バナー広告の消去BToolStripMenuItem
        '
        Me.バナー広告の消去BToolStripMenuItem.Name = "バナー広告の消去BToolStripMenuItem"
        Me.バナー広告の消去BToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.バナー広告の消去BToolStripMenuItem.Text = "バナー広告の消去(&B)"
        '
        '個々の画像のヘッダの消去HToolStripMenuItem
        '
        Me.個々の画像のヘッダの消去HToolStripMenuItem.Name = "個々の画像のヘッダの消去HToolStripMenuItem"
        Me.個々の画像のヘッダの消去HToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.個々の画像のヘッダの消去HToolStripMenuItem.Text = "個々の画像のヘッダの消去(&H)"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.目次CToolStripMenuItem, Me.SiteChannelのご購入についてBToolStripMenuItem, Me.本ソフトウェアToolStripMenuItem, Me.サポートサイトSToolStripMenuItem, Me.ToolStripSeparator2, Me.SitePatrolのバージョン情報AToolStripMenuItem1})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(75, 22)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'SiteChannelのご購入についてBToolStripMenuItem
        '
        Me.SiteChannelのご購入についてBToolStripMenuItem.Name = "SiteChannelのご購入についてBToolStripMenuItem"
        Me.SiteChannelのご購入についてBToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.SiteChannelのご購入についてBToolStripMenuItem.Text = "本ソフトウェアのご購入について(&B)..."
        '
        '本ソフトウェアToolStripMenuItem
        '
        Me.本ソフトウェアToolStripMenuItem.Name = "本ソフトウェアToolStripMenuItem"
        Me.本ソフトウェアToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.本ソフトウェアToolStripMenuItem.Text = "本ソフトウェアについて(&H)..."
        '
        'サポートサイトSToolStripMenuItem
        '
        Me.サポートサイトSToolStripMenuItem.Name = "サポートサイトSToolStripMenuItem"
        Me.サポートサイトSToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.サポートサイトSToolStripMenuItem.Text = "サポートサイト(&S)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(283, 6)
        '
        'SitePatrolのバージョン情報AToolStripMenuItem1
        '
        Me.SitePatrolのバージョン情報AToolStripMenuItem1.Name = "SitePatrolのバージョン情報AToolStripMenuItem1"
        Me.SitePatrolのバージョン情報AToolStripMenuItem1.Size = New System.Drawing.Size(286, 22)
        Me.SitePatrolのバージョン情報AToolStripMenuItem1.Text = "PsinP のバージョン情報(&A)"
        '
        'PHeader
        '
        Me.PHeader.BackColor = System.Drawing.Color.Black
        Me.PHeader.ContextMenuStrip = Me.CMSTop
        Me.PHeader.Controls.Add(Me.LblClock)
        Me.PHeader.Controls.Add(Me.BtnNormal)
        Me.PHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PHeader.Location = New System.Drawing.Point(0, 26)
        Me.PHeader.Name = "PHeader"
        Me.PHeader.Size = New System.Drawing.Size(884, 38)
        Me.PHeader.TabIndex = 6
        '
        'LblClock
        '
        Me.LblClock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblClock.AutoSize = True
        Me.LblClock.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblClock.ForeColor = System.Drawing.Color.White
        Me.LblClock.Location = New System.Drawing.Point(618, 8)
        Me.LblClock.Name = "LblClock"
        Me.LblClock.Size = New System.Drawing.Size(212, 24)
        Me.LblClock.TabIndex = 0
        Me.LblClock.Text = "2008/12/12 23:59:59"
        '
        'BtnNormal
        '
        Me.BtnNormal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNormal.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnNormal.Location = New System.Drawing.Point(860, 9)
        Me.BtnNormal.Name = "BtnNormal"
        Me.BtnNormal.Size = New System.Drawing.Size(16, 16)
        Me.BtnNormal.TabIndex = 1
        Me.BtnNormal.UseVisualStyleBackColor = True
        Me.BtnNormal.Visible = False
        '
        'TmClock
        '
        Me.TmClock.Enabled = True
        Me.TmClock.Interval = 1000
        '
        'TmSampling
        '
        Me.TmSampling.Interval = 1000
        '
        'PBanner
        '
        Me.PBanner.BackColor = System.Drawing.Color.Black
        Me.PBanner.Controls.Add(Me.WbBanner)
        Me.PBanner.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PBanner.Location = New System.Drawing.Point(0, 621)
        Me.PBanner.Name = "PBanner"
        Me.PBanner.Size = New System.Drawing.Size(884, 40)
        Me.PBanner.TabIndex = 7
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 661)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(884, 22)
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(63, 17)
        Me.ToolStripStatusLabel1.Text = "おしらせ＞"
        '
        'WbBanner
        '
        Me.WbBanner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WbBanner.Location = New System.Drawing.Point(0, 0)
        Me.WbBanner.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WbBanner.Name = "WbBanner"
        Me.WbBanner.ScrollBarsEnabled = False
        Me.WbBanner.Size = New System.Drawing.Size(884, 40)
        Me.WbBanner.TabIndex = 0
        Me.WbBanner.Url = New System.Uri("http://www.vendor.example/psinp/banner.html", System.UriKind.Absolute)
        '
        '目次CToolStripMenuItem
        '
        Me.目次CToolStripMenuItem.Name = "目次CToolStripMenuItem"
        Me.目次CToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.目次CToolStripMenuItem.Text = "目次(&C) (Adobe Reader必要)"
        '
        'FmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 683)
        Me.Controls.Add(Me.PBase)
        Me.Controls.Add(Me.PBanner)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PHeader)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SitePatrol"
        Me.CMSTop.ResumeLayout(False)
        Me.CMSImage.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PHeader.ResumeLayout(False)
        Me.PHeader.PerformLayout()
        Me.PBanner.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PBase As System.Windows.Forms.Panel
    Friend WithEvents CMSImage As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定SToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SitePatrolのバージョン情報AToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents サンプリングToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents プロパティPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents イメージ保存先ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PHeader As System.Windows.Forms.Panel
    Friend WithEvents LblClock As System.Windows.Forms.Label
    Friend WithEvents TmClock As System.Windows.Forms.Timer
    Friend WithEvents 再表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TmSampling As System.Windows.Forms.Timer
    Friend WithEvents すべて最新の情報に更新RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnNormal As System.Windows.Forms.Button
    Friend WithEvents CMSTop As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ファイルFToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents サンプリングSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents プロパティPToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全て最新の情報に更新RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SitePatrolの情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 初期化IToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SiteChannelのご購入についてBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents サポートサイトSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PBanner As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ランチャーモードRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ランチャーモードLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 本ソフトウェアののご購入についてBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents サポートサイトSToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 本ソフトウェアToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WbBanner As System.Windows.Forms.WebBrowser
    Friend WithEvents 表示DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents すべて最新の情報に更新RToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バナー広告の消去BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 個々の画像のヘッダの消去HToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents サイト画像の登録を削除DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 目次CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
