' Runs the main window of a site monitor: a grid of up to 16 × 16 cells, each loading a web page
' in an ExWebBrowser that is never placed on the form, and showing a bitmap of that page in a
' PictureBox. Per-cell settings live in parallel arrays indexed by cell number. InitControls loads
' them from My.Settings and FmMain_FormClosed writes them back. InitControls builds the controls,
' then ReDraw runs the FmMain_ResizeEnd layout, which also starts each page loading.
' ExWebBrowser_DocumentCompleted captures each finished page, and while automatic updating is on,
' per-cell timers keep reloading the pages.
Imports System.IO
Imports System.Collections.Specialized

Public Class FmMain

    Public Const CCOLS As Integer = 2                   '初期値：列数
    Public Const CROWS As Integer = 2                   '初期値：行数
    Public Const CMAXCOLS As Integer = 16               '最大：列数
    Public Const CMAXROWS As Integer = 16               '最大：行数

    ''' <summary>
    ''' Default capture size of each browser, used when a cell's CAPSIZEWIDTH or CAPSIZEHEIGHT entry
    ''' is missing, empty or "0".
    ''' </summary>
    Public Const CWBWIDTH As Integer = 800              '初期値：キャプチャサイズ幅
    Public Const CWBHEIGHT As Integer = 768             '初期値：キャプチャサイズ高さ
    Public Const CWMBWIDTH As Integer = 256             '固定：最低解像度
    Public Const CWMBHEIGHT As Integer = 246            '固定：最低解像度
    ''' <summary>
    ''' Fallback cell image size when IMGWIDTH or IMGHEIGHT is missing; with autoresize on, the
    ''' layout code recomputes it from the window size.
    ''' </summary>
    Public Const CIMGWIDTH As Integer = 400             '初期値：イメージサイズ幅
    Public Const CIMGHEIGHT As Integer = 384            '初期値：イメージサイズ高さ

    ''' <summary>
    ''' Height of each cell's header strip; FmMain_ResizeEnd uses 0 instead when NOIMAGEHEADER or
    ''' launcher mode is set.
    ''' </summary>
    Public Const CWBHEADER As Integer = 24              '初期値：ブラウザ稼動部ヘッダーサイズ
    Public Const CAUTORESIZE As Boolean = True          '初期値：自動割り振りサイズ
    ''' <summary>
    ''' Folder names appended to the user's ApplicationData folder when the stored SAVECOMMON or
    ''' DOCCOMMON path is empty.
    ''' </summary>
    Public Const CSAVECOMMON As String = "VellaLix\Images"   '初期値：共通画像ファイルパス
    Public Const CDOCCOMMON As String = "VellaLix\Docs"      '初期値：共通HTMLファイルパス
    ''' <summary>
    ''' Minutes; every timer setting multiplies minutes by 60 × 1000, so 60 becomes 3 600 000 ms.
    ''' </summary>
    Public Const CMINSAMPLING As Integer = 60             '初期値：サンプリング間隔
    Public Const CIMGFORMAT As String = "PNG"           '初期値：画像ファイルフォーマット

    '-----------（公開）
    Public P_Edition As Integer = 0                 '製品版：0-下請け入門　1-自社製品版　2-自社製品統合版
    Public P_SwOk As Boolean = False                '製品版：製品版かどうか
    '-----------設定
    Public cols As Integer                          '設定：列数
    Public rows As Integer                          '設定：行数
    ''' <summary>
    ''' Number of live cells, cols × rows; the per-cell loops stop at PBCount − 1, and slots above
    ''' that keep data but have no controls.
    ''' </summary>
    Public PBCount As Integer = 4                   '設定：同時表示数（列数＊行数）
    ''' <summary>
    ''' 16 × 16 = 256; VB array bounds are inclusive, so every per-slot array declared with
    ''' PBMaxCount has 257 entries, 0 to 256.
    ''' </summary>
    Public PBMaxCount As Integer = CMAXCOLS * CMAXROWS '設定：最大同時表示数（最悪画面これ以上の表示は不能）
    Public wbwidth As Integer                       '設定：Ｗｅｂブラウザ：幅
    Public wbheight As Integer                      '設定：Ｗｅｂブラウザ：高さ
    Public imgwidth As Integer                      '設定：表示イメージ：幅
    Public imgheight As Integer                     '設定：表示イメージ：高さ
    Public imgheight2 As Integer                    '設定：表示イメージ：高さ＋ヘッダ高さ
    Public autoresize As Boolean                    '設定：全体サイズに合わせる
    Public savecommon As String                     '設定：全体イメージファイルパス
    Public doccommon As String                      '設定：全体HTMLファイルパス
    Public minsampling As Integer                   '設定：全体サンプリング間隔
    Public imgformat As String                      '設定：全体ファイルフォーマット
    Public renderimg As Image                       '設定：レンダリングイメージ
    ''' <summary>
    ''' Read by InitControls to start new timers and by ExWebBrowser_DocumentCompleted to decide
    ''' whether captures are saved.
    ''' </summary>
    Public P_Sampling As Boolean = False            '設定：サンプリング実行中
    ''' <summary>
    ''' Set by the reset command so FmMain_FormClosed skips writing the current values back.
    ''' </summary>
    Public P_CloseNormal As Boolean = False         '自動復旧用

    '-----------フォーム情報
    Private P_PBDrag As New PictureBox              'ドラッグ情報

    '-----------メンバへのアクセス用
    Public urls(PBMaxCount) As String
    ''' <summary>
    ''' The arrays from urls down share one index per cell, and PbMulti_DragDrop swaps them
    ''' together; a urls entry that is Nothing or "" means the cell has no site.
    ''' </summary>
    Public dirs(PBMaxCount) As String
    ''' <summary>
    ''' Text "TRUE" keeps every saved capture; "FALSE" keeps one only when its HTML differs from the
    ''' previous capture's.
    ''' </summary>
    Public saveattime(PBMaxCount) As String
    ''' <summary>
    ''' Capture mode 0, 1 or 2, mirrored by the three radio buttons in the cell settings dialog.
    ''' </summary>
    Public S_pcmobile(PBMaxCount) As Integer
    Public S_capsize_width(PBMaxCount) As Integer
    Public S_capsize_height(PBMaxCount) As Integer
    ''' <summary>
    ''' When True the cell's timer uses S_minsamplingkoko minutes; otherwise it uses the global
    ''' minsampling.
    ''' </summary>
    Public S_samplingkoko(PBMaxCount) As Boolean
    Public S_minsamplingkoko(PBMaxCount) As Integer
    Public S_SamplingStart(PBMaxCount) As Boolean

    ''' <summary>
    ''' Layout places column xx at xx × imgwidth + offset_left + int_left × xx + the centring blank,
    ''' and rows the same way with heights.
    ''' </summary>
    Private offset_left As Integer = 3      '外枠からのオフセット（左）
    Private offset_top As Integer = 3       '外枠からのオフセット（上）
    Private int_left As Integer = 3         'ブラウザ間の間隔（左）
    Private int_top As Integer = 3          'ブラウザ間の間隔（上）

    '------------配列宣言
    Private WbMain(PBMaxCount) As ExWebBrowser          'ブラウザ情報
    Public Pmulti(PBMaxCount) As Panel                  'パネル情報
    Public PHDmulti(PBMaxCount) As Panel                'ヘッダパネル情報
    Public PHDLbl1(PBMaxCount) As Label                 'ヘッダパネル内ラベル１（CH）
    Public PHDLbl2(PBMaxCount) As Label                 'ヘッダパネル内ラベル２（・・・）
    ''' <summary>
    ''' Shows "●" from the moment a load is requested until the top-level document completes.
    ''' </summary>
    Public PHDLbl3(PBMaxCount) As Label                 'ヘッダパネル内ラベル３（●）
    ''' <summary>
    ''' Holds "CK-" plus the time of the last capture; PHDLbl5 holds "UD-" plus the time of the last
    ''' kept save.
    ''' </summary>
    Public PHDLbl4(PBMaxCount) As Label                 'ヘッダパネル内ラベル４（ＣＫ）
    Public PHDLbl5(PBMaxCount) As Label                 'ヘッダパネル内ラベル５（ＵＤ）
    Public PbMulti(PBMaxCount) As PictureBox            'イメージブックス情報
    ''' <summary>
    ''' Besides the hover text, each tooltip's Tag keeps the page title that SendMail puts in
    ''' subject and body.
    ''' </summary>
    Public Ptooltip(PBMaxCount) As ToolTip              'ツールチップ
    Public Ptimer(PBMaxCount) As Timer                  'サンプリングタイマ

    '------------
    Private WithEvents WBBase As New ExWebBrowser

    ''' <summary>
    ''' Drag state: P_Drag_Start is armed on a left press over a cell with a URL, and P_Drag_idx
    ''' names the source cell for a swap.
    ''' </summary>
    Private sizDragCenter As Size = Size.Empty
    Private P_Drag_Start As Boolean = False
    Private P_Drag_idx As Integer = 0

    ''' <summary>
    ''' Form size taken in FmMain_ResizeBegin so FmMain_ResizeEnd can tell a move from a real
    ''' resize.
    ''' </summary>
    Public p_width As Integer = 0
    Public p_height As Integer = 0
    Public P_maximised As Boolean = False

    '画面いろいろ

    Private Sub FmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Startup runs in a fixed order. The single-instance and install checks come first, then
        ' the edition and menus are settled. The saved geometry and launcher mode are applied
        ' before InitControls builds the grid, and sampling timers start only once the grid
        ' exists.
        Dim openRemain As Integer  '認証キー
        Dim j As Integer
        Dim res As Integer          'チェック結果
        Dim res2 As Integer         'チェック結果
        Dim res3 As Integer         'チェック結果
        Dim Ret As Integer         'チェック結果
        Dim p_name As String        '現在のプロセス名
        Dim remain As Integer

        Dim p_sw As New Sw          'アクティベーション用クラス
        res = 0                     '有効かどうかフラグを初期化
        res2 = 0                    '有効かどうかフラグを初期化
        res3 = 0                    '有効かどうかフラグを初期化

        '起動チェック
        p_name = Process.GetCurrentProcess().ProcessName
        ' GetProcessesByName counts this process too, so a length above 1 means another copy with
        ' the same process name is running, and this one exits with code 1 before touching
        ' settings.
        If Process.GetProcessesByName(p_name).Length > 1 Then
            Environment.Exit(1)
            Exit Sub
        End If

        '時限クライアント
        If Not p_sw.check_inst Then
            ' When check_inst returns False the user is told to reinstall and the process ends
            ' with code 1.
            MessageBox.Show("インストール環境が正しくありません。インストールしなおしてください。", "チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Environment.Exit(1)
            Exit Sub
        End If

        '日付初期化（１年）
        p_sw.init_date()

        'タイトル
        Me.Text = Application.ProductName

        'おしらせ
        ToolStripStatusLabel1.Text = GetNews()

        'ボタン色
        LblClock.ForeColor = Color.White

        '製品版？
        j = 0
        ' j is handed to check_ok, and when that returns True the value j holds afterwards becomes
        ' P_Edition; the clock colour then marks editions 1, 2 and 3, any other value keeps white.
        If p_sw.check_ok(j) Then
            P_SwOk = True
            P_Edition = j
            If P_Edition = 1 Then
                LblClock.ForeColor = Color.Yellow
            ElseIf P_Edition = 2 Then
                LblClock.ForeColor = Color.LightGreen
            ElseIf P_Edition = 3 Then
                LblClock.ForeColor = Color.Pink
            End If
        End If

        ' Without check_ok success, res becomes 1 when check_time returns nonzero, or when it
        ' returns 0 and check_lastdate also returns 0; otherwise res stays 0 and FmNote shows
        ' remain unless NODISP_NOTE is set.
        If Not P_SwOk Then
            '時限動作チェック
            remain = Nothing
            If p_sw.check_time(remain) = 0 Then
                res = 0
                If p_sw.check_lastdate = 0 Then
                    res = 1
                    res2 = 1
                Else
                    If Not My.Settings.NODISP_NOTE Then
                        Dim FrmNote As New FmNote()
                        FrmNote.P_remain = remain
                        FrmNote.StartPosition = FormStartPosition.CenterScreen
                        FrmNote.ShowDialog(Me)
                    End If
                End If
            Else
                res = 1
            End If
        End If

        'ブート更新
        If p_sw.check_boot = 1 Then
            p_sw.init_boot()
        End If

        '最終起動日初期化
        p_sw.last_date()

        ' res picks the fallback edition: 1 gives edition 0 and 0 gives edition 2, and the menu
        ' rules below then follow from that; both paths force the banner on and hide its toggle.
        If Not P_SwOk Then
            If res <> 0 Then
                P_Edition = 0

                My.Settings.DISPBANNER = True
                バナー広告の消去BToolStripMenuItem.Visible = False
            Else
                P_Edition = 2

                My.Settings.DISPBANNER = True
                バナー広告の消去BToolStripMenuItem.Visible = False
            End If
        End If
        ' Edition 0 also turns IMGSAVE, MAILUSE and FTPUSE off in the stored settings, so values
        ' saved by an earlier run cannot switch saving, upload or mail back on.
        If P_Edition = 0 Then
            イメージ保存先ToolStripMenuItem.Visible = False
            バナー広告の消去BToolStripMenuItem.Visible = False
            バナー広告の消去BToolStripMenuItem.Checked = False
            My.Settings.DISPBANNER = True
            PBanner.Visible = True
            My.Settings.MAILUSE = False
            My.Settings.FTPUSE = False
            My.Settings.IMGSAVE = False
        Else
            If P_Edition = 1 Then
                My.Settings.MAILUSE = False
                My.Settings.FTPUSE = False
            End If
            ' The banner toggle is checked when the banner is hidden, so it is the inverse of
            ' DISPBANNER.
            If My.Settings.DISPBANNER Then
                バナー広告の消去BToolStripMenuItem.Checked = False
                PBanner.Visible = True
            Else
                バナー広告の消去BToolStripMenuItem.Checked = True
                PBanner.Visible = False
            End If
        End If

        個々の画像のヘッダの消去HToolStripMenuItem.Checked = My.Settings.NOIMAGEHEADER

        'フォームのサイズ・位置
        If My.Settings.FRAME_WIDTH <> 0 And My.Settings.FRAME_HEIGHT <> 0 Then
            ' Saved geometry is applied only when both width and height are nonzero; a zero in
            ' either keeps the designer size and position.
            Me.Width = My.Settings.FRAME_WIDTH
            Me.Height = My.Settings.FRAME_HEIGHT
            Me.Left = My.Settings.FRAME_LEFT
            Me.Top = My.Settings.FRAME_TOP
        End If

        'ランチャーモードＳ
        If My.Settings.LAUNCHER_MODE = True Then
            ランチャーモードLToolStripMenuItem.Checked = True
            ランチャーモードRToolStripMenuItem.Checked = True
            ' SetLauncher runs before InitControls, so header, menu and status strip are already
            ' shown or hidden when the layout measures PBase.
            SetLauncher(True)
        Else
            ランチャーモードLToolStripMenuItem.Checked = False
            ランチャーモードRToolStripMenuItem.Checked = False
            SetLauncher(False)
        End If

        minsampling = My.Settings.MINSAMPLING

        '画面構成
        InitControls(True)

        ' InitControls ran while P_Sampling was still False, so its timers were created stopped
        ' and are set up here; a per-cell value of 5 minutes gives 5 × 60 × 1000 = 300 000 ms.
        If My.Settings.SAMPLING Then
            サンプリングSToolStripMenuItem.Checked = True
            サンプリングToolStripMenuItem.Checked = True
            P_Sampling = True
            For j = 0 To PBCount - 1
                If S_samplingkoko(j) Then
                    Ptimer(j).Interval = S_minsamplingkoko(j) * 60 * 1000
                Else
                    Ptimer(j).Interval = minsampling * 60 * 1000
                End If
                Ptimer(j).Enabled = True
                S_SamplingStart(j) = True
            Next
            Me.Text = "PsinP [自動更新中]"
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds every cell from the stored settings: it reads grid, sizes and per-slot lists,
    ''' creates the image and HTML folders, then makes PBCount cells, each with browser, panel,
    ''' header labels, picture box, timer and tooltip. With mode True it ends with ReDraw; the
    ''' callers passing False run ReDraw themselves afterwards.
    ''' </summary>
    Private Sub InitControls(ByVal mode As Boolean)
        Dim i As Integer

        Dim ww As Double
        Dim ratio As Double
        Dim blankw As Double
        Dim blankh As Double

        Dim sc1, sc2, sc3, sc4, sc5, sc6, sc7 As StringCollection

        Dim p_sw As New Sw

        Dim headerheight As Integer = 0

        blankw = 0
        blankh = 0

        '全クリア
        PBase.Controls.Clear()
        ' The cells are made anew below, so the old cells' timers and browsers are released here.
        For i = 0 To PBMaxCount
            If Not IsNothing(Ptimer(i)) Then Ptimer(i).Dispose()
            If Not IsNothing(WbMain(i)) Then WbMain(i).Dispose()
        Next

        ' A COL value below 1 is treated as a broken settings file: the user is told, and Reset
        ' restores every setting to its default before the values are read below.
        If My.Settings.Item("COL") < 1 Then
            MsgBox("設定ファイルが壊れています。初期化して継続します。", MsgBoxStyle.Exclamation, "エラー")
            My.Settings.Reset()
        End If
        If IsNothing(My.Settings.Item("COL")) Then
            cols = CCOLS
        Else
            cols = My.Settings.Item("COL")
        End If
        If IsNothing(My.Settings.Item("ROW")) Then
            rows = CROWS
        Else
            rows = My.Settings.Item("ROW")
        End If
        ' For example 3 columns × 4 rows gives 12, so cells 0 to 11 get controls.
        PBCount = cols * rows

        If IsNothing(My.Settings.Item("WBWIDTH")) Then
            wbwidth = CWBWIDTH
        Else
            wbwidth = My.Settings.Item("WBWIDTH")
        End If
        If IsNothing(My.Settings.Item("WBHEIGHT")) Then
            wbheight = CWBHEIGHT
        Else
            wbheight = My.Settings.Item("WBHEIGHT")
        End If
        If IsNothing(My.Settings.Item("IMGWIDTH")) Then
            imgwidth = CIMGWIDTH
        Else
            imgwidth = My.Settings.Item("IMGWIDTH")
        End If
        If IsNothing(My.Settings.Item("IMGHEIGHT")) Then
            imgheight = CIMGHEIGHT
        Else
            imgheight = My.Settings.Item("IMGHEIGHT")
        End If

        If IsNothing(My.Settings.Item("AUTORESIZE")) Then
            autoresize = True
        Else
            autoresize = My.Settings.Item("AUTORESIZE")
        End If
        If IsNothing(My.Settings.Item("MINSAMPLING")) Then
            minsampling = CMINSAMPLING
        Else
            minsampling = My.Settings.Item("MINSAMPLING")
        End If
        If IsNothing(My.Settings.Item("IMGFORMAT")) Then
            imgformat = CIMGFORMAT
        Else
            imgformat = My.Settings.Item("IMGFORMAT")
        End If

        headerheight = CWBHEADER

        'サイト
        sc1 = My.Settings.URLS
        ' Every per-slot list below loops over the URLS count, so URLS must not be Nothing; slots
        ' beyond its count keep whatever the arrays already held.
        For i = 0 To sc1.Count - 1
            urls(i) = sc1(i)
        Next

        sc2 = My.Settings.DIRS
        For i = 0 To sc1.Count - 1
            If IsNothing(sc2) Then
                ' The default name is "CH" plus the last three characters of "00" and the number:
                ' cell 0 gives "001" → CH001, cell 11 gives "0012" → "012" → CH012, cell 99 gives
                ' "00100" → "100" → CH100.
                dirs(i) = "CH" & Strings.Right("00" + (i + 1).ToString, 3)
            Else
                If IsNothing(sc2(i)) Then
                    dirs(i) = "CH" & Strings.Right("00" + (i + 1).ToString, 3)
                Else
                    If sc2(i) = "" Then
                        dirs(i) = "CH" & Strings.Right("00" + (i + 1).ToString, 3)
                    Else
                        dirs(i) = sc2(i)
                    End If
                End If
            End If
        Next

        sc3 = My.Settings.SAVEATTIME
        For i = 0 To sc1.Count - 1
            If IsNothing(sc3) Then
                saveattime(i) = "FALSE"
            Else
                If IsNothing(sc3(i)) Then
                    saveattime(i) = "FALSE"
                Else
                    If sc3(i) = "" Then
                        saveattime(i) = "FALSE"
                    Else
                        saveattime(i) = sc3(i)
                    End If
                End If
            End If
        Next
        sc6 = My.Settings.SAMPLING_KOKO
        For i = 0 To sc1.Count - 1
            If IsNothing(sc6) Then
                S_samplingkoko(i) = False
            Else
                If IsNothing(sc6(i)) Then
                    S_samplingkoko(i) = False
                Else
                    If sc6(i) = "" Then
                        S_samplingkoko(i) = False
                    Else
                        ' Only an empty entry or a case-insensitive "false" gives False; any other
                        ' text, such as "True", turns the cell's own interval on.
                        If sc6(i).ToLower = "false" Then
                            S_samplingkoko(i) = False
                        Else
                            S_samplingkoko(i) = True
                        End If
                    End If
                End If
            End If
        Next
        sc7 = My.Settings.MINSAMPLING_KOKO
        For i = 0 To sc1.Count - 1
            If IsNothing(sc7) Then
                ' With nothing stored the per-cell interval is 1 minute; it only takes effect once
                ' S_samplingkoko is True.
                S_minsamplingkoko(i) = 1
            Else
                If IsNothing(sc7(i)) Then
                    S_minsamplingkoko(i) = 1
                Else
                    If sc7(i) = "" Then
                        S_minsamplingkoko(i) = 1
                    Else
                        S_minsamplingkoko(i) = sc7(i)
                    End If
                End If
            End If
        Next
        sc4 = My.Settings.PCMOBILE
        For i = 0 To sc1.Count - 1
            If IsNothing(sc4) Then
                S_pcmobile(i) = 0
            Else
                If IsNothing(sc4(i)) Then
                    S_pcmobile(i) = 0
                Else
                    If sc4(i) = "" Then
                        S_pcmobile(i) = 0
                    Else
                        S_pcmobile(i) = sc4(i)
                    End If
                End If
            End If
        Next
        sc5 = My.Settings.CAPSIZEWIDTH
        For i = 0 To sc1.Count - 1
            If IsNothing(sc5) Then
                S_capsize_width(i) = CWBWIDTH
            Else
                If IsNothing(sc5(i)) Then
                    S_capsize_width(i) = CWBWIDTH
                Else
                    If sc5(i) = "" Then
                        S_capsize_width(i) = CWBWIDTH
                    Else
                        ' A stored "0" counts as missing, so a cell gets the 800 × 768 default
                        ' rather than a zero-sized capture browser.
                        If sc5(i) = "0" Then
                            S_capsize_width(i) = CWBWIDTH
                        Else
                            S_capsize_width(i) = sc5(i)
                        End If
                    End If
                End If
            End If
        Next
        sc5 = My.Settings.CAPSIZEHEIGHT
        For i = 0 To sc1.Count - 1
            If IsNothing(sc5) Then
                S_capsize_height(i) = CWBHEIGHT
            Else
                If IsNothing(sc5(i)) Then
                    S_capsize_height(i) = CWBHEIGHT
                Else
                    If sc5(i) = "" Then
                        S_capsize_height(i) = CWBHEIGHT
                    Else
                        If sc5(i) = "0" Then
                            S_capsize_height(i) = CWBHEIGHT
                        Else
                            S_capsize_height(i) = sc5(i)
                        End If
                    End If
                End If
            End If
        Next

        '全体
        If IsNothing(My.Settings.SAVECOMMON) Or My.Settings.SAVECOMMON = "" Then
            ' CreateDirectory makes missing parent folders too and does nothing when the folder
            ' already exists, so this is safe to repeat on every rebuild.
            savecommon = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\" + CSAVECOMMON
        Else
            savecommon = My.Settings.SAVECOMMON
        End If
        System.IO.Directory.CreateDirectory(savecommon)
        If IsNothing(My.Settings.DOCCOMMON) Or My.Settings.DOCCOMMON = "" Then
            doccommon = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\" + CDOCCOMMON
        Else
            doccommon = My.Settings.DOCCOMMON
        End If
        System.IO.Directory.CreateDirectory(doccommon)

        '元となる、全体のサイズ算出
        ww = 0
        ratio = 0
        ' This first sizing compares the grid's aspect ratio with PBase's; FmMain_ResizeEnd
        ' recomputes the sizes with spacing included, and its result is what the cells end up with
        ' once ReDraw runs.
        If autoresize Then
            '今の画面のサイズ
            ww = PBase.Width / PBase.Height

            'ブラウザの比率
            ratio = (wbwidth + int_left) * cols / ((wbheight + int_top + headerheight) * rows)

            If ratio <= ww Then
                imgheight = Int((PBase.Height - offset_top * 2) / rows) - headerheight
                imgwidth = imgheight * Int(wbwidth) / wbheight
            Else
                imgwidth = Int((PBase.Width - offset_left * 2) / cols)
                imgheight = imgwidth * Int(wbheight) / wbwidth
            End If

        End If
        imgheight2 = imgheight + headerheight

        Dim xx As Integer = 0
        Dim yy As Integer = 0

        PBase.Dock = DockStyle.Fill
        renderimg = My.Resources.Rendering

        '全体の空き
        blankw = (PBase.Width - cols * imgwidth) / 2
        If blankw < 0 Then blankw = 0
        blankh = (PBase.Height - rows * imgheight2) / 2
        If blankh < 0 Then blankh = 0

        '新パネル作成
        Dim sourcebmp As New System.Drawing.Bitmap(Me.GetType, "Rendering.png")

        ' The bitmap above, read from the embedded Rendering.png resource beside the form's type,
        ' is loaded once and shared as background by every panel.
        For i = 0 To PBCount - 1

            'WebBrowser初期化
            WbMain(i) = New ExWebBrowser()
            WbMain(i).ScrollBarsEnabled = False
            ' The browser's size is the capture size from the settings, independent of the cell
            ' size; its Tag is the index ExWebBrowser_DocumentCompleted uses.
            WbMain(i).Size = New System.Drawing.Size(S_capsize_width(i), S_capsize_height(i))
            WbMain(i).Tag = i

            'ブラウザを包含するパネルを構成
            Pmulti(i) = New Panel()
            Pmulti(i).Width = imgwidth
            Pmulti(i).Height = imgheight
            ' With a 385-pixel cell, offsets of 3 and no blank, column 2 starts at 2 × 385 + 3 + 3
            ' × 2 = 779.
            Pmulti(i).Left = xx * imgwidth + offset_left + int_left * xx + blankw        '左　初期値
            Pmulti(i).Top = yy * imgheight2 + offset_top + int_top * yy + blankh   '上　初期値
            Pmulti(i).BorderStyle = BorderStyle.FixedSingle
            Pmulti(i).AllowDrop = True
            Pmulti(i).BackgroundImageLayout = ImageLayout.Center
            Pmulti(i).BackgroundImage = sourcebmp
            Pmulti(i).Tag = i


            PHDmulti(i) = New Panel()               'サイトヘッダの初期化
            PHDmulti(i).Width = imgwidth            '幅
            PHDmulti(i).Height = headerheight       '高さ
            PHDmulti(i).Dock = DockStyle.Top        '上にドック
            PHDmulti(i).BackColor = Color.FromArgb(64, 64, 64)  '色

            PHDLbl1(i) = New Label                                  'サイトヘッダ内部の回線名
            PHDLbl1(i).Text = "CH" & (i + 1).ToString & " "         'テキストの初期化
            PHDLbl1(i).Top = 0                                      '上から
            PHDLbl1(i).Left = 0                                     '左から
            PHDLbl1(i).Width = imgwidth                             '
            PHDLbl1(i).ForeColor = Color.Yellow                     '色
            PHDLbl1(i).Font = New Font("Verdana", 7, FontStyle.Bold) 'フォント
            PHDmulti(i).Controls.Add(PHDLbl1(i))                    'サイトヘッダの初期化

            PHDLbl2(i) = New Label                                  'サイトヘッダ内部のサイト名
            ' Under VB string comparison a Nothing entry equals "", so unset and cleared slots
            ' both show the placeholder text.
            If i >= urls.Length Or urls(i) = "" Then             'URLがなければ
                PHDLbl2(i).Text = "URL未設定"                           'テキストを表示
            Else
                PHDLbl2(i).Text = urls(i)                           'テキストを表示
            End If
            PHDLbl2(i).Top = 11                                     '上から
            PHDLbl2(i).Left = 0                                     '左から
            PHDLbl2(i).Width = imgwidth                             '
            PHDLbl2(i).ForeColor = Color.White  '色
            PHDLbl2(i).Font = New Font("Verdana", 7, FontStyle.Bold) 'フォント
            PHDLbl2(i).AutoSize = True
            PHDmulti(i).Controls.Add(PHDLbl2(i))                    'サイトヘッダの初期化

            PHDLbl3(i) = New Label                                  'サイトヘッダ内部のちょんちょん
            'テキストを表示
            If urls(i) <> "" Then
                ' The dot marks a load in progress; ExWebBrowser_DocumentCompleted clears it when
                ' the top-level document finishes.
                PHDLbl3(i).Text = "●"                           'テキストを表示
            End If
            PHDLbl3(i).Top = 3                                      '上から
            ' Placed 14 pixels from the right edge, so in a 385-pixel-wide cell the dot sits at x
            ' = 371, and the right anchor keeps it there when the header widens.
            PHDLbl3(i).Left = imgwidth - 14                         '左から
            PHDLbl3(i).Width = 50                                   '
            PHDLbl3(i).ForeColor = Color.Red                        '色
            PHDLbl3(i).Font = New Font("ＭＳ ゴシック", 8)             'フォント
            PHDLbl3(i).Anchor = AnchorStyles.Right
            PHDmulti(i).Controls.Add(PHDLbl3(i))                    'すとっぱー
            PHDLbl1(i).SendToBack()                                 'ブラウザの前に表示

            PHDLbl4(i) = New Label                                  'サイトヘッダ内部のタイマーをクリア
            PHDLbl4(i).Top = 0                                      '上から
            PHDLbl4(i).Left = 40                                    '左から
            PHDLbl4(i).Width = 75                                   '
            PHDLbl4(i).ForeColor = Color.Yellow                     '色
            PHDLbl4(i).Font = New Font("Verdana", 7, FontStyle.Bold) 'フォント
            PHDmulti(i).Controls.Add(PHDLbl4(i))                    'サイトヘッダの初期化
            PHDLbl1(i).SendToBack()                                 'ブラウザの前に表示

            PHDLbl5(i) = New Label                                  'サイトヘッダ内部のタイマーをクリア
            PHDLbl5(i).Top = 0                                      '上から
            PHDLbl5(i).Left = 40 + 76                                    '左から
            PHDLbl5(i).Width = 80                                   '
            PHDLbl5(i).ForeColor = Color.Cyan                     '色
            PHDLbl5(i).Font = New Font("Verdana", 7, FontStyle.Bold) 'フォント
            PHDmulti(i).Controls.Add(PHDLbl5(i))                    'サイトヘッダの初期化
            PHDLbl1(i).SendToBack()                                 'ブラウザの前に表示

            PbMulti(i) = New PictureBox()                           'テクスチャマッピングスタイル
            PbMulti(i).BackColor = Color.Black                      '背景色
            PbMulti(i).Dock = DockStyle.Fill                        'すとっぱー
            ' The single CMSImage menu learns which cell it belongs to from its own Tag, which the
            ' mouse handlers copy from this picture box's Tag.
            PbMulti(i).ContextMenuStrip = CMSImage                  '専用メニュー
            PbMulti(i).Cursor = Cursors.Hand                        'カーソル
            PbMulti(i).AllowDrop = True                             'ドラッグ許可
            PbMulti(i).Tag = i                                      'タグ設定

            ' Each cell has its own timer whose Tag is the cell index; all share TmSampling_Tick,
            ' which reads the Tag to choose the browser to reload.
            Ptimer(i) = New Timer                                   'タイマーの初期化
            Ptimer(i).Enabled = False                               '停止形
            Ptimer(i).Tag = i
            AddHandler Ptimer(i).Tick, AddressOf TmSampling_Tick
            ' While auto-updating, the new cell's timer runs on at the cell's interval.
            If P_Sampling Then
                Ptimer(i).Interval = IIf(S_samplingkoko(i), S_minsamplingkoko(i), minsampling) * 60 * 1000
                Ptimer(i).Enabled = True
            End If
            Ptooltip(i) = New ToolTip                               'ツールチップの作成

            AddHandler PbMulti(i).MouseDown, AddressOf PbMulti_MouseDown      'Pb用マウスミドル
            AddHandler PbMulti(i).MouseUp, AddressOf PbMulti_MouseUp          'Pb用マウスミドル
            AddHandler PbMulti(i).MouseDoubleClick, AddressOf PbMulti_MouseDoubleClick      'Pb用マウスミドル
            AddHandler PbMulti(i).MouseEnter, AddressOf PbMulti_MouseEnter    'Pb用マウスミドル
            AddHandler PbMulti(i).MouseLeave, AddressOf PbMulti_MouseLeave    'Pb用マウスミドル
            AddHandler PbMulti(i).DragDrop, AddressOf PbMulti_DragDrop        'Pb用ドラッグドロップ
            AddHandler PbMulti(i).DragEnter, AddressOf PbMulti_DragEnter      'Pb用ドラッグドロップ
            AddHandler PbMulti(i).MouseMove, AddressOf PbMulti_MouseMove      'Pb用マウスミドル
            AddHandler Pmulti(i).Paint, AddressOf PbMulti_Paint      'Pb用ドラッグドロップ

            '次のパネル基準
            xx = xx + 1
            ' xx and yy walk the grid row by row: with 3 columns, cells 0 to 2 fill row 0 and cell
            ' 3 wraps to column 0 of row 1.
            If xx >= cols Then
                xx = 0
                yy = yy + 1
            End If

            ' Docking follows z-order from the back, so after SendToBack the header takes the top
            ' strip first and the filled picture box takes only the rest; otherwise the picture
            ' would fill the panel under the header.
            Pmulti(i).Controls.Add(PHDmulti(i))                     'パネルにヘッダ追加
            Pmulti(i).Controls.Add(PbMulti(i))                      'パネルにブラウザ追加
            PBase.Controls.Add(Pmulti(i))                           '追加
            PHDmulti(i).SendToBack()                                'ブラウザの前に表示

            '動的コントロールへのイベント追加
            AddHandler WbMain(i).DocumentCompleted, AddressOf ExWebBrowser_DocumentCompleted

        Next

        ' Controls.Clear at the top removed the drag picture box as well, so it is added again
        ' after the cells.
        P_PBDrag.Visible = False                            'イメージ表示用
        PBase.Controls.Add(P_PBDrag)
        If mode Then
            ReDraw()
        End If

    End Sub

    ''' <summary>
    ''' Draws img2 at half opacity onto a white background in a new bitmap of the same size, then
    ''' paints that bitmap straight onto pb's surface. Matrix33 scales alpha, so an opaque pixel
    ''' blends halfway with the white; drawing through CreateGraphics is not kept, and the next
    ''' repaint of pb covers it.
    ''' </summary>
    Private Sub ImageOpacity(ByRef pb As PictureBox, ByRef img2 As Image)
        Dim img As Image = img2
        Dim img2b As New System.Drawing.Bitmap(img.Width, img.Height)
        Dim g2 As Graphics
        g2 = pb.CreateGraphics
        Dim g As Graphics = Graphics.FromImage(img2b)
        g.Clear(Color.White)

        '不透明度を０．５にしたカラーマトリックスオブジェクトの作成
        Dim cm As New System.Drawing.Imaging.ColorMatrix()
        cm.Matrix00 = 1
        cm.Matrix11 = 1
        cm.Matrix22 = 1
        cm.Matrix33 = 0.5F
        cm.Matrix44 = 1

        'ImageAttributesオブジェクトの作成
        Dim ia As New System.Drawing.Imaging.ImageAttributes()
        'ColorMatrixを設定する
        ia.SetColorMatrix(cm)

        '黒地へ描画する
        g.DrawImage(img, New Rectangle(0, 0, img.Width, img.Height), _
             0, 0, img.Width, img.Height, GraphicsUnit.Pixel, ia)

        g2.DrawImage(img2b, 0, 0)
        g.Dispose()

    End Sub

    ''' <summary>
    ''' Records the cell for the context menu and resets the drag display state when the button is
    ''' released.
    ''' </summary>
    Private Sub PbMulti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim idx As Integer
        idx = CType(sender, PictureBox).Tag
        CMSImage.Tag = idx                                   'タグを保存（コンテキストメニュー用）
        sizDragCenter = Size.Empty
        P_PBDrag.Visible = False
    End Sub

    ''' <summary>
    ''' A drag begins on the first left-button move after PbMulti_MouseDown armed it. The cell's URL
    ''' goes out as a one-item FileDrop array, which PbMulti_DragDrop on the target cell treats as a
    ''' swap. DoDragDrop blocks until the drop ends, and the flag is then cleared, so one press
    ''' starts one drag.
    ''' </summary>
    Private Sub PbMulti_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim idx As Integer
        idx = CType(sender, PictureBox).Tag
        CMSImage.Tag = idx                                   'タグを保存（コンテキストメニュー用）

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            If P_Drag_Start Then
                Dim URLstr(0) As String
                URLstr(0) = urls(idx)
                Dim dobj As New System.Windows.Forms.DataObject( _
                            System.Windows.Forms.DataFormats.FileDrop, _
                            URLstr)
                PbMulti(idx).DoDragDrop(dobj, _
                    System.Windows.Forms.DragDropEffects.Copy)
                P_Drag_Start = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' A left press arms a drag only for a cell that has a URL; P_Drag_idx keeps the source cell
    ''' for the swap.
    ''' </summary>
    Private Sub PbMulti_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim idx As Integer
        idx = CType(sender, PictureBox).Tag
        CMSImage.Tag = idx  'タグを保存（コンテキストメニュー用）
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            If urls(idx) = "" Then Exit Sub
            P_Drag_Start = True
            P_Drag_idx = idx
        End If

    End Sub

    ''' <summary>
    ''' Opens the cell's site in a separate process through Browse; empty cells are ignored.
    ''' </summary>
    Private Sub PbMulti_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim idx As Integer
        idx = CType(sender, PictureBox).Tag
        If urls(idx) = "" Then Exit Sub
        Browse(idx)
    End Sub

    ''' <summary>
    ''' Runs when a cell's browser finishes loading. It puts a cell-sized snapshot into the picture
    ''' box and stamps the header. For editions above 0, with automatic updating on and IMGSAVE set,
    ''' it also saves a full-page image and the body HTML, keeps or drops them by comparing with the
    ''' previous HTML, and hands kept files to FTP and mail.
    ''' </summary>
    Private Sub ExWebBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WBBase.DocumentCompleted

        'イメージキャプチャ
        Dim dtt As DateTime = Now()                                    '時刻ミリ秒
        Dim wb As ExWebBrowser = sender                                 'ブラウザ
        Dim idx As Integer = wb.Tag
        Dim captureBmp As Bitmap = New Bitmap(imgwidth, imgheight)      'ビットマップイメージ作成
        Dim savepath As String
        Dim savedoc As String

        '全てのフレーム内イメージが読み込まれた時だけイメージ保存
        If wb.ReadyState <> WebBrowserReadyState.Complete Then
            ' DocumentCompleted is raised for frames as well; until the browser is fully ready the
            ' unused bitmap is freed and the call ends.
            captureBmp.Dispose()
            Exit Sub
        End If

        ' A completion for a frame or an earlier navigation carries a different Url; it clears the
        ' dot and returns without capturing.
        If e.Url <> wb.Url Then
            PHDLbl3(idx).Text = ""
            captureBmp.Dispose()
            Exit Sub
        End If

        PHDLbl3(idx).Text = ""
        Ptooltip(idx).SetToolTip(PbMulti(idx), urls(idx) + vbCrLf + wb.DocumentTitle)
        Ptooltip(idx).Tag = wb.DocumentTitle

        wb.DrawToBitmap(captureBmp)                                     'ブラウザをビットマップに描画
        ' The old snapshot is disposed before replacement so repeated reloads do not keep old
        ' bitmaps alive.
        If Not IsNothing(PbMulti(idx).Image) Then PbMulti(idx).Image.Dispose()
        PbMulti(idx).Image = captureBmp
        PHDLbl1(idx).Text = "CH" + (idx + 1).ToString + "  - "
        PHDLbl4(idx).Text = "CK-" + dtt.ToString("HH:mm:ss")

        If P_Edition > 0 And P_Sampling And My.Settings.IMGSAVE Then          '製品版は、画像保存オプション
            Dim savewidth As Integer
            Dim saveheight As Integer
            Dim savebmp As Bitmap
            Dim sw As StreamWriter
            ' The saved bitmap is sized to the body's scroll rectangle, so it can be larger than
            ' the browser and the cell.
            savewidth = wb.Document.Body.ScrollRectangle.Width
            saveheight = wb.Document.Body.ScrollRectangle.Height
            savebmp = New Bitmap(savewidth, saveheight)                               'ビットマップイメージ作成
            wb.DrawToBitmapF(savebmp, wb)

            System.IO.Directory.CreateDirectory(savecommon + "\" + dirs(idx))
            ' Files are named <folder>_yyyyMMddHHmmss.<ext> inside savecommon\<folder>, the
            ' extension being the format name in lower case ("JPG" gives .jpg, "TIF" gives .tif);
            ' the fixed-width stamp makes name order match time order, which LastDocument relies
            ' on.
            savepath = savecommon + "\" + dirs(idx) + "\" + dirs(idx) + "_" + dtt.ToString("yyyyMMddHHmmss") + "." + imgformat.ToLower
            ' The format name must match one of these upper-case names exactly for an image to be
            ' written.
            If imgformat = "PNG" Then
                savebmp.Save(savepath, System.Drawing.Imaging.ImageFormat.Png)
            ElseIf imgformat = "BMP" Then
                savebmp.Save(savepath, System.Drawing.Imaging.ImageFormat.Bmp)
            ElseIf imgformat = "GIF" Then
                savebmp.Save(savepath, System.Drawing.Imaging.ImageFormat.Gif)
            ElseIf imgformat = "TIF" Then
                savebmp.Save(savepath, System.Drawing.Imaging.ImageFormat.Tiff)
            ElseIf imgformat = "JPG" Then
                savebmp.Save(savepath, System.Drawing.Imaging.ImageFormat.Jpeg)
            ElseIf imgformat = "ICON" Then
                savebmp.Save(savepath, System.Drawing.Imaging.ImageFormat.Icon)
            ElseIf imgformat = "EMF" Then
                savebmp.Save(savepath, System.Drawing.Imaging.ImageFormat.Emf)
            ElseIf imgformat = "EXIF" Then
                savebmp.Save(savepath, System.Drawing.Imaging.ImageFormat.Exif)
            ElseIf imgformat = "WMF" Then
                savebmp.Save(savepath, System.Drawing.Imaging.ImageFormat.Wmf)
            ElseIf imgformat = "MBMP" Then
                savebmp.Save(savepath, System.Drawing.Imaging.ImageFormat.MemoryBmp)
            End If
            savebmp.Dispose()

            System.IO.Directory.CreateDirectory(doccommon + "\" + dirs(idx))
            savedoc = doccommon + "\" + dirs(idx) + "\" + dirs(idx) + "_" + dtt.ToString("yyyyMMddHHmmss") + ".html"
            ' Code page 932 is Shift_JIS; the HTML copy is written with that encoding and the file
            ' is overwritten if it exists.
            sw = New StreamWriter(savedoc, False, System.Text.Encoding.GetEncoding(932))
            sw.Write(wb.Document.Body.OuterHtml)
            sw.Close()

            ' In "FALSE" mode LastDocument compares the new HTML with the one before; in "TRUE"
            ' mode every capture is kept and forwarded.
            If saveattime(idx) = "FALSE" Then
                If LastDocument(doccommon + "\" + dirs(idx), idx) Then
                    PHDLbl5(idx).Text = "UD-" + dtt.ToString("HH:mm:ss")
                    If P_Sampling Then
                        FtpUploadFiles(savepath, savedoc, idx)
                        SendMail(savepath, savedoc, idx)
                    End If
                Else
                    ' An unchanged page deletes both new files and returns, so the UD time, FTP
                    ' and mail are skipped and only the CK time shows the check.
                    System.IO.File.Delete(savepath)
                    System.IO.File.Delete(savedoc)
                    Exit Sub
                End If
            Else
                PHDLbl5(idx).Text = "UD-" + dtt.ToString("HH:mm:ss")
                If P_Sampling Then
                    FtpUploadFiles(savepath, savedoc, idx)
                    SendMail(savepath, savedoc, idx)
                End If
            End If
        End If
        ' DoEvents lets the new picture and labels paint before the next message is handled.
        Application.DoEvents()
    End Sub

    Private Sub FmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing while automatic updating is stored as on asks first; Yes cancels the close, No
        ' lets FmMain_FormClosed save and end the process.
        If My.Settings.SAMPLING Then
            If MsgBox("自動更新中です。イメージの保存やメール、ＦＴＰを設定している場合は、処理が中止されます。" + vbCrLf + "終了をキャンセルしますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "メッセージ") = MsgBoxResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes grid, folders, sizes, window geometry and all per-slot arrays back to My.Settings,
    ''' then ends the process with code 0. The per-slot lists cover all 257 slots, not only the
    ''' visible cells, so sites outside a smaller grid are kept and come back when the grid grows.
    ''' </summary>
    Private Sub FmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim urlst As StringCollection = New StringCollection
        Dim dirst As StringCollection = New StringCollection
        Dim atstr As StringCollection = New StringCollection
        Dim mobst As StringCollection = New StringCollection
        Dim scwst As StringCollection = New StringCollection
        Dim schst As StringCollection = New StringCollection
        Dim skst As StringCollection = New StringCollection
        Dim msst As StringCollection = New StringCollection
        Dim j As Integer

        '多重起動時に使用する
        If P_CloseNormal Then
            Exit Sub
        End If

        '設定の保存
        My.Settings.COL = cols
        My.Settings.ROW = rows

        My.Settings.SAVECOMMON = savecommon
        My.Settings.DOCCOMMON = doccommon
        My.Settings.MINSAMPLING = minsampling
        My.Settings.IMGFORMAT = imgformat

        My.Settings.WBHEIGHT = wbheight
        My.Settings.WBWIDTH = wbwidth
        My.Settings.IMGHEIGHT = imgheight
        My.Settings.IMGWIDTH = imgwidth

        'フォームのサイズ・位置
        My.Settings.FRAME_WIDTH = Me.Width
        My.Settings.FRAME_HEIGHT = Me.Height
        My.Settings.FRAME_TOP = Me.Top
        My.Settings.FRAME_LEFT = Me.Left

        For j = 0 To urls.Length - 1
            If IsNothing(urls(j)) Then
                urlst.Add("")
            Else
                urlst.Add(urls(j))
            End If
            If IsNothing(urls(j)) Then
                ' A slot without a URL stores the default folder name, e.g. slot 4 gives CH005,
                ' whatever dirs held.
                dirst.Add("CH" + Strings.Right("00" + (j + 1).ToString, 3))
            Else
                dirst.Add(dirs(j))
            End If
            If IsNothing(saveattime(j)) Then
                atstr.Add("FALSE")
            Else
                atstr.Add(saveattime(j))
            End If
            If IsNothing(S_samplingkoko(j)) Then
                skst.Add("FALSE")
            Else
                skst.Add(S_samplingkoko(j))
            End If
            If IsNothing(S_minsamplingkoko(j)) Then
                msst.Add("1")
            Else
                msst.Add(S_minsamplingkoko(j))
            End If
            If IsNothing(S_pcmobile(j)) Then
                mobst.Add("0")
            Else
                mobst.Add(S_pcmobile(j).ToString)
            End If
            If IsNothing(S_capsize_width(j)) Then
                scwst.Add("0")
            Else
                scwst.Add(S_capsize_width(j).ToString)
            End If
            If IsNothing(S_capsize_height(j)) Then
                schst.Add("0")
            Else
                schst.Add(S_capsize_height(j).ToString)
            End If
        Next

        My.Settings.URLS = urlst
        My.Settings.DIRS = dirst
        ' URLs and folders are saved first, then the remaining per-slot lists are assigned and
        ' saved in a second call.
        My.Settings.Save()

        My.Settings.SAVEATTIME = atstr
        My.Settings.PCMOBILE = mobst
        My.Settings.CAPSIZEWIDTH = scwst
        My.Settings.CAPSIZEHEIGHT = schst
        My.Settings.SAMPLING_KOKO = skst
        My.Settings.MINSAMPLING_KOKO = msst
        My.Settings.Save()

        ' Environment.Exit ends the process at once, timers and browsers included, without
        ' returning to the message loop.
        Environment.Exit(0)
    End Sub

    Private Sub FmMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

    End Sub

    ''' <summary>
    ''' Remembers the size at the start of a user drag so FmMain_ResizeEnd can skip relayout after a
    ''' plain move.
    ''' </summary>
    Private Sub FmMain_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        p_width = Me.Width
        p_height = Me.Height
    End Sub

    ''' <summary>
    ''' Lays out all cells for the current PBase size and reloads every cell that has a URL. ReDraw,
    ''' FmMain_ClientSizeChanged and the end of a user resize all come here. Header height is 0 with
    ''' NOIMAGEHEADER or launcher mode, so cells then use the full height.
    ''' </summary>
    Private Sub FmMain_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim blankw As Integer = 0
        Dim blankh As Integer = 0

        Dim xx As Integer = 0
        Dim yy As Integer = 0

        Dim headerheight As Integer = 0
        Dim j As Integer

        Dim ww As Double
        Dim ratio As Double

        ' An unchanged size since ResizeBegin means the window was only moved, so no relayout is
        ' needed. The saved width is cleared, so that the next ReDraw still lays out.
        If p_width = Me.Width And p_height = Me.Height Then
            p_width = 0
            Exit Sub
        End If

        ww = 0
        ratio = 0
        ' Before InitControls has made any browser there is nothing to lay out.
        If IsNothing(WbMain(0)) Then Exit Sub
        If My.Settings.NOIMAGEHEADER Or My.Settings.LAUNCHER_MODE Then
            headerheight = 0
        Else
            headerheight = CWBHEADER
        End If

        '全部消してから
        For j = 0 To PBCount - 1
            ' Cells are hidden while they move so the grid is not repainted piece by piece; the
            ' last loop shows them again.
            PbMulti(j).Visible = False
            PHDmulti(j).Visible = False
            PbMulti(j).BorderStyle = BorderStyle.None
        Next

        If autoresize Then
            '今の画面のサイズ
            ww = PBase.Width / PBase.Height

            'ブラウザの比率
            ratio = (wbwidth + int_left) * cols / ((wbheight + int_top + headerheight) * rows)

            ' Example: PBase 1000 × 800, 2 × 2 grid, 800 × 768 browser, header 24: ratio = 803 × 2
            ' / (795 × 2) ≈ 1.01, below 1000 / 800 = 1.25, so height decides: imgheight = Int(794
            ' / 2) − 24 − 3 = 370 and imgwidth = Int(370 × 800 / 768) = 385.
            If ratio <= ww Then
                '縦方向に合わせる
                imgheight = Int((PBase.Height - offset_top * 2) / rows) - headerheight - int_top
                imgwidth = Int(imgheight * wbwidth / wbheight)
            Else
                '横方向に合わせる
                imgwidth = Int((PBase.Width - offset_left * 2) / cols) - int_left
                imgheight = Int(imgwidth * wbheight / wbwidth)
            End If
        End If

        imgheight2 = imgheight + headerheight

        '全体の空き
        blankw = ((PBase.Width - cols * (imgwidth + int_left) - offset_left * 2) / 2)
        ' Continuing the example, blankw = (1000 − 2 × 388 − 6) / 2 = 109 and blankh = (800 − 2 ×
        ' 397 − 6) / 2 = 0, so column 1 starts at 385 + 3 + 3 + 109 = 500.
        If blankw < 0 Then blankw = 0
        blankh = ((PBase.Height - rows * (imgheight2 + int_top) - offset_top * 2) / 2)
        If blankh < 0 Then blankh = 0

        For j = 0 To PBCount - 1
            '新しい幅と高さを設定してから
            Pmulti(j).Width = imgwidth
            Pmulti(j).Height = imgheight2
            Pmulti(j).Left = xx * imgwidth + offset_left + int_left * xx + blankw '左　初期値
            Pmulti(j).Top = yy * imgheight2 + offset_top + int_top * yy + blankh  '上　初期値
            '次のパネル基準

            xx = xx + 1
            If xx >= cols Then
                xx = 0
                yy = yy + 1
            End If
            ' Empty cells are still positioned, and the skip comes after xx and yy advance, so
            ' later cells land in the right grid place.
            If urls(j) = "" Then Continue For
            ' Resizing and then setting Url starts a fresh load, so every layout also recaptures
            ' every site; the dot set below is cleared by ExWebBrowser_DocumentCompleted.
            WbMain(j).Size = New System.Drawing.Size(S_capsize_width(j), S_capsize_height(j))
            If j < urls.Length And Not IsNothing(urls(j)) Then
                WbMain(j).Url = New Uri(urls(j))
                PHDLbl3(j).Text = "●"                           'テキストを表示
            End If
        Next

        For j = 0 To PBCount - 1
            PbMulti(j).Visible = True
            ' Headers follow the same rule that set headerheight, so a hidden header never leaves
            ' an empty strip.
            If My.Settings.NOIMAGEHEADER Or My.Settings.LAUNCHER_MODE Then
                PHDmulti(j).Visible = False
            Else
                PHDmulti(j).Visible = True
            End If
        Next

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Relayout for everything other than a user resize; it needs the browsers made by
    ''' InitControls, and DoEvents afterwards lets the moved cells paint.
    ''' </summary>
    Private Sub ReDraw()
        If IsNothing(WbMain(0)) Then Exit Sub
        FmMain_ResizeEnd(Nothing, Nothing)
        Application.DoEvents()
    End Sub

    Private Sub 終了ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The menu item's Owner is CMSImage, whose Tag the mouse handlers set to the clicked cell.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Me.Browse(CType(CType(sender, ToolStripMenuItem).Owner.Tag.ToString, Integer))
    End Sub

    ''' <summary>
    ''' Starts a separate process with the cell's URL as its only argument and does not wait for it;
    ''' indexes past the array end are ignored.
    ''' </summary>
    Private Sub Browse(ByVal idx As Integer)
        If idx >= urls.Length Then Exit Sub
        Dim p As New System.Diagnostics.Process()
        p.EnableRaisingEvents = True
        p.StartInfo.FileName = "IEXPLORE.EXE"
        p.StartInfo.Arguments = urls(idx)
        p.Start()
    End Sub

    ''' <summary>
    ''' Opens the cell's image folder in the shell; the folder is created only when the first image
    ''' is saved, so before that the user gets the message instead.
    ''' </summary>
    Private Sub Explorer(ByVal idx As Integer)
        If idx >= urls.Length Then Exit Sub
        Dim dir As String = savecommon + "\" + dirs(idx)
        If Not System.IO.Directory.Exists(dir) Then
            MsgBox("フォルダが存在しません。" + vbCrLf + "「設定」メニューの「自動更新」で、画像保存されると自動的にフォルダを作成します。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim p As New System.Diagnostics.Process()
        p.EnableRaisingEvents = True
        p.StartInfo.FileName = "EXPLORER.EXE"
        p.StartInfo.Arguments = dir
        p.Start()
    End Sub


    ''' <summary>
    ''' Accepts a copy for URL, text or file data, which includes the FileDrop that
    ''' PbMulti_MouseMove sends between cells; PbMulti_DragDrop decides what the data means.
    ''' </summary>
    Private Sub PbMulti_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent("UniformResourceLocator") Then
            e.Effect = DragDropEffects.Copy
        ElseIf e.Data.GetDataPresent(DataFormats.Text) Or e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub PbMulti_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        Dim i As Integer
        Dim str As String

        Dim urlover As Boolean = True
        str = ""

        If Not e.Data.GetDataPresent(DataFormats.Text) And Not e.Data.GetDataPresent(DataFormats.FileDrop) Then Exit Sub

        i = CType(sender, PictureBox).Tag

        'ドラッグ元の取得
        If e.Data.GetDataPresent(DataFormats.Text) Then
            ' Text wins over the URL format when both are present; FileDrop is read last and marks
            ' the drop as a swap by clearing urlover.
            str = CType(e.Data.GetData(DataFormats.Text, False), String)
        ElseIf e.Data.GetDataPresent("UniformResourceLocator") Then
            str = CType(e.Data.GetData("UniformResourceLocator", False), String)
            'otherwise, get the file name if that is the data
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
            str = CType(e.Data.GetData(DataFormats.FileDrop, True), Array)(0)
            urlover = False
        End If

        If Not str.ToLower.StartsWith("http://") And Not str.ToLower.StartsWith("https://") Then Exit Sub
        If str = "" Then Exit Sub
        If urlover Then
            ' Drops on this cell are refused while the dialog is open, and allowed again on No or
            ' at the end of the handler.
            CType(sender, PictureBox).AllowDrop = False
            If urls(i) <> "" Then
                ' The default button is No, so pressing Enter keeps the current URL.
                If MessageBox.Show("指定したURLに置き換えますか？" + vbCrLf + vbCrLf +
                            str, "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                            MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    '置き換えない
                    CType(sender, PictureBox).AllowDrop = True
                    Exit Sub
                End If
            End If
            urls(i) = str
            WbMain(i).Url = New Uri(urls(i))
            PHDLbl2(i).Text = urls(i)
        Else
            'ファイル移動
            Dim m_url As String
            Dim m_dir As String
            Dim m_atime As String
            Dim m_pcmo As Integer
            Dim m_capw As Integer
            Dim m_caph As Integer
            Dim m_samplingkoko As Boolean
            Dim m_minsamplingkoko As Integer
            Dim m_SamplingStart As Boolean

            ' The target's values are set aside first so the source's can overwrite them and then
            ' be given back to the source slot.
            m_url = urls(i)
            m_dir = dirs(i)
            m_atime = saveattime(i)
            m_pcmo = S_pcmobile(i)
            m_capw = S_capsize_width(i)
            m_caph = S_capsize_height(i)

            m_samplingkoko = S_samplingkoko(i)
            m_minsamplingkoko = S_minsamplingkoko(i)
            m_SamplingStart = S_SamplingStart(i)

            ' A swap needs URLs in both cells; dropping onto an empty cell leaves everything
            ' unchanged.
            If urls(i) = "" Or urls(P_Drag_idx) = "" Then Exit Sub

            '移動先
            urls(i) = str
            WbMain(i).Url = New Uri(urls(i))
            PHDLbl2(i).Text = str
            dirs(i) = dirs(P_Drag_idx)
            saveattime(i) = saveattime(P_Drag_idx)
            S_pcmobile(i) = S_pcmobile(P_Drag_idx)
            S_capsize_width(i) = S_capsize_width(P_Drag_idx)
            S_capsize_height(i) = S_capsize_height(P_Drag_idx)

            S_samplingkoko(i) = S_samplingkoko(P_Drag_idx)
            S_minsamplingkoko(i) = S_minsamplingkoko(P_Drag_idx)
            S_SamplingStart(i) = S_SamplingStart(P_Drag_idx)

            '移動元
            urls(P_Drag_idx) = m_url
            WbMain(P_Drag_idx).Url = New Uri(urls(P_Drag_idx))
            PHDLbl2(P_Drag_idx).Text = m_url
            dirs(P_Drag_idx) = m_dir
            saveattime(P_Drag_idx) = m_atime
            S_pcmobile(P_Drag_idx) = m_pcmo
            S_capsize_width(P_Drag_idx) = m_capw
            S_capsize_height(P_Drag_idx) = m_caph

            S_samplingkoko(P_Drag_idx) = m_samplingkoko
            S_minsamplingkoko(P_Drag_idx) = m_minsamplingkoko
            S_SamplingStart(P_Drag_idx) = m_SamplingStart

            ' Browser sizes are not swapped here; ReDraw resizes each browser to its slot's new
            ' capture size and reloads, which is only needed when the two sizes differ.
            If (m_capw <> S_capsize_width(i)) Or (m_caph <> S_capsize_height(i)) Then ReDraw()

        End If
        CType(sender, PictureBox).AllowDrop = True
    End Sub

    ''' <summary>
    ''' Highlights the hovered cell with a red header and sunken border, unless the context menu is
    ''' open; the URL and dot labels are brought above the channel label, which overlaps them.
    ''' </summary>
    Private Sub PbMulti_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        i = CType(sender, PictureBox).Tag
        If CMSImage.Visible Then Exit Sub

        PHDmulti(i).BackColor = Color.Red
        Pmulti(i).BorderStyle = BorderStyle.Fixed3D
        PHDLbl2(i).BringToFront()
        PHDLbl3(i).BringToFront()

    End Sub

    Private Sub PbMulti_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        i = CType(sender, PictureBox).Tag
        ' Mono recreates the cell's window when its border changes, and raises MouseLeave for the
        ' old one while the pointer is still on the cell. A leave to the cell menu is a real one,
        ' and MouseEnter waits until the menu closes.
        If PbMulti(i).ClientRectangle.Contains(PbMulti(i).PointToClient(Cursor.Position)) And Not CMSImage.Visible Then Exit Sub

        PHDmulti(i).BackColor = Color.FromArgb(64, 64, 64)
        Pmulti(i).BorderStyle = BorderStyle.FixedSingle
        PHDLbl2(i).BringToFront()
        PHDLbl3(i).BringToFront()

    End Sub

    ''' <summary>
    ''' Toggles automatic updating for all cells, with a prompt worded by edition since higher
    ''' editions also save, upload and mail. Starting calls TmSampling_Tick once per cell so every
    ''' page reloads at once, then sets each timer to the cell's own minutes or minsampling;
    ''' stopping only disables the timers. SAMPLING stores the state for FmMain_Load.
    ''' </summary>
    Private Sub サンプリングToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles サンプリングToolStripMenuItem.Click
        Dim msg As String
        Dim i As Integer

        If P_Edition = 0 Then
            msg = "自動更新を開始しますか？" + vbCrLf +
                             "更新時間間隔は、個々の画面ごとに指定できますが、指定がない場合は、全体で共通の設定値になります。" + vbCrLf +
                             "サンプリング間隔が極端に短いと正しく更新処理ができない場合があります。"
        ElseIf P_Edition = 1 Then
            msg = "自動更新を開始しますか？" + vbCrLf +
                             "画像保存の設定がされている場合は同時に開始します。" + vbCrLf +
                             "更新時間間隔は、個々の画面ごとに指定できますが、指定がない場合は、全体で共通の設定値になります。" + vbCrLf +
                             "サンプリング間隔が短いと大量に画像の保存がされる恐れがあります。十分に配慮してください。"
        Else
            msg = "自動更新を開始しますか？" + vbCrLf +
                             "画像保存、メールおよびFTPの設定がされている場合は同時に開始します。" + vbCrLf +
                             "更新時間間隔は、個々の画面ごとに指定できますが、指定がない場合は、全体で共通の設定値になります。" + vbCrLf +
                             "サンプリング間隔が短いと大量に画像の保存が発生したり、FTP転送やメール送信がされる恐れがあります。スパムとなりかねませんので、十分に配慮してください。"
        End If

        If サンプリングToolStripMenuItem.Checked Then
            If MessageBox.Show(Me, "自動更新を停止しますか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                サンプリングToolStripMenuItem.Checked = False
                サンプリングSToolStripMenuItem.Checked = False
                P_Sampling = False
                For i = 0 To PBCount - 1
                    Ptimer(i).Enabled = False
                Next
            End If
        Else
            If MessageBox.Show(Me, msg, "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                サンプリングToolStripMenuItem.Checked = True
                サンプリングSToolStripMenuItem.Checked = True
                P_Sampling = True
                For i = 0 To PBCount - 1
                    ' TmSampling_Tick reads the timer's Tag to find the cell, so it is set before
                    ' the direct call.
                    Ptimer(i).Tag = i
                    TmSampling_Tick(Ptimer(i), e)
                    If S_samplingkoko(i) Then
                        Ptimer(i).Interval = S_minsamplingkoko(i) * 1000 * 60
                    Else
                        Ptimer(i).Interval = minsampling * 60 * 1000
                    End If
                    Ptimer(i).Enabled = True
                    S_SamplingStart(i) = True
                Next
            End If
        End If
        My.Settings.SAMPLING = サンプリングToolStripMenuItem.Checked
        If My.Settings.SAMPLING Then
            Me.Text = "PsinP [自動更新中]"
        Else
            Me.Text = "PsinP"
        End If

    End Sub

    ''' <summary>
    ''' Applies the column and row counts from FmSetting. A changed grid is saved, every cell is
    ''' rebuilt with InitControls(False) and launcher mode is reapplied before the ReDraw that
    ''' follows every OK. Both combo texts must be numeric, as the conversion to Integer throws
    ''' otherwise.
    ''' </summary>
    Private Sub プロパティPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles プロパティPToolStripMenuItem.Click
        Dim FrmSetting As New FmSetting
        Dim cols_n As Integer = 0
        Dim rows_n As Integer = 0

        FrmSetting.StartPosition = FormStartPosition.CenterParent
        If FrmSetting.ShowDialog = Windows.Forms.DialogResult.OK Then
            cols_n = CType(FrmSetting.CBColumns.Text, Integer)
            rows_n = CType(FrmSetting.CBRows.Text, Integer)
            If cols_n <> cols Or rows_n <> rows Then
                cols = cols_n
                rows = rows_n
                My.Settings.COL = cols
                My.Settings.ROW = rows
                PBCount = My.Settings.COL * My.Settings.ROW
                InitControls(False)
                If My.Settings.LAUNCHER_MODE Then
                    SetLauncher(True)
                Else
                    SetLauncher(False)
                End If

            End If
            ReDraw()
        End If

    End Sub

    Private Sub イメージ保存先ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles イメージ保存先ToolStripMenuItem.Click
        Me.Explorer(CType(CType(sender, ToolStripMenuItem).Owner.Tag.ToString, Integer))
    End Sub

    ''' <summary>
    ''' Right-aligns the clock in the header, e.g. header 800 and label 200 put it at 600; when
    ''' BtnNormal shows in the maximized view it moves a further button width plus 10 to the left.
    ''' </summary>
    Private Sub TmClock_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmClock.Tick
        Dim dts As DateTime
        dts = Now()
        LblClock.Text = dts.ToLongDateString() + " " + dts.ToLongTimeString()
        LblClock.Left = PHeader.Width - LblClock.Width
        If BtnNormal.Visible Then LblClock.Left = LblClock.Left - BtnNormal.Width - 10
    End Sub

    ''' <summary>
    ''' Reloads the cell the context menu was opened on, first resetting its browser to the capture
    ''' size.
    ''' </summary>
    Private Sub 再表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再表示ToolStripMenuItem.Click
        Dim i As Integer

        i = CType(CType(sender, ToolStripMenuItem).Owner.Tag.ToString, Integer)
        WbMain(i).Size = New System.Drawing.Size(S_capsize_width(i), S_capsize_height(i))
        PHDLbl3(i).Text = "●"                           'テキストを表示
        WbMain(i).Url = New Uri(urls(i))
    End Sub

    ''' <summary>
    ''' Reloads the cell named by the timer's Tag, skipping Nothing and "" URLs. The dot is set and
    ''' DoEvents runs before navigation so the mark is painted first. Other handlers also call this
    ''' directly with a cell's timer as sender to reload at once.
    ''' </summary>
    Private Sub TmSampling_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmSampling.Tick
        Dim idx As Integer
        idx = CType(sender, Timer).Tag.ToString

        If idx < urls.Length And Not IsNothing(urls(idx)) Then
            If urls(idx) <> "" Then
                PHDLbl3(idx).Text = "●"                           'テキストを表示
            End If
        End If
        Application.DoEvents()
        If idx < urls.Length And Not IsNothing(urls(idx)) Then
            If urls(idx) <> "" Then
                WbMain(idx).Url = New Uri(urls(idx))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows FmImgSetting for the context-menu cell, filled from the per-slot arrays. On OK it
    ''' writes back interval, URL, save mode, capture mode and capture size, reloading the cell
    ''' where these change.
    ''' </summary>
    Private Sub 設定SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定SToolStripMenuItem.Click
        Dim i As Integer
        Dim tempurl As String

        i = CType(CType(sender, ToolStripMenuItem).Owner.Tag.ToString, Integer)
        Dim FrmImgSetting As New FmImgSetting
        FrmImgSetting.StartPosition = FormStartPosition.CenterParent

        FrmImgSetting.Tag = i.ToString

        tempurl = urls(i)
        FrmImgSetting.TbUrl.Text = urls(i)
        FrmImgSetting.GBSave.Text = "CH" + (i + 1).ToString

        FrmImgSetting.CbUpdate.Checked = S_samplingkoko(i)
        FrmImgSetting.TBSec.Text = S_minsamplingkoko(i)
        If FrmImgSetting.CbUpdate.Checked Then
            FrmImgSetting.TBSec.Enabled = True
            FrmImgSetting.LblSampling.Enabled = True
            FrmImgSetting.LblSec.Enabled = True
        Else
            FrmImgSetting.TBSec.Enabled = False
            FrmImgSetting.LblSampling.Enabled = False
            FrmImgSetting.LblSec.Enabled = False
        End If

        If saveattime(i) = "TRUE" Then
            FrmImgSetting.RbType1.Checked = True
            FrmImgSetting.RbType2.Checked = False
        Else
            FrmImgSetting.RbType1.Checked = False
            FrmImgSetting.RbType2.Checked = True
        End If
        If S_pcmobile(i) = 0 Then
            FrmImgSetting.RbCapPC.Checked = True
            FrmImgSetting.RbCapMobile.Checked = False
            FrmImgSetting.RbCapOther.Checked = False
        ElseIf S_pcmobile(i) = 1 Then
            FrmImgSetting.RbCapPC.Checked = False
            FrmImgSetting.RbCapMobile.Checked = True
            FrmImgSetting.RbCapOther.Checked = False
        ElseIf S_pcmobile(i) = 2 Then
            FrmImgSetting.RbCapPC.Checked = False
            FrmImgSetting.RbCapMobile.Checked = False
            FrmImgSetting.RbCapOther.Checked = True
        End If
        FrmImgSetting.TbCWidth.Text = S_capsize_width(i).ToString
        FrmImgSetting.TbCHeight.Text = S_capsize_height(i).ToString
        FrmImgSetting.Tag = i

        Dim OldPcMobile As Integer
        If FrmImgSetting.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The new minutes are taken only when the checkbox is on; otherwise the old value
            ' stays stored but unused.
            If FrmImgSetting.CbUpdate.Checked Then S_minsamplingkoko(i) = CType(FrmImgSetting.TBSec.Text, Integer)
            ' With updating running the cell reloads now and its timer restarts; the dialog's
            ' checkbox is read directly because S_samplingkoko is updated only further down.
            If P_Sampling Then
                Ptimer(i).Tag = i.ToString
                TmSampling_Tick(Ptimer(i), e)
                If FrmImgSetting.CbUpdate.Checked Then
                    Ptimer(i).Interval = S_minsamplingkoko(i) * 1000 * 60
                Else
                    Ptimer(i).Interval = minsampling * 60 * 1000
                End If
                Ptimer(i).Enabled = True
                S_SamplingStart(i) = True
            End If

            ' The URL is compared after trimming, so added spaces alone do not reload the cell.
            If tempurl <> FrmImgSetting.TbUrl.Text.Trim Then
                urls(i) = FrmImgSetting.TbUrl.Text.Trim
                PHDLbl3(i).Text = "●"                           'テキストを表示
                WbMain(i).Size = New System.Drawing.Size(S_capsize_width(i), S_capsize_height(i))
                Application.DoEvents()
                WbMain(i).Url = New Uri(urls(i))
                Ptooltip(i).SetToolTip(PbMulti(i), urls(i))
            End If

            If FrmImgSetting.RbType1.Checked Then
                saveattime(i) = "TRUE"
            Else
                saveattime(i) = "FALSE"
            End If

            If FrmImgSetting.CbUpdate.Checked Then
                S_samplingkoko(i) = True
            Else
                S_samplingkoko(i) = False
            End If

            OldPcMobile = S_pcmobile(i)
            If FrmImgSetting.RbCapPC.Checked Then
                S_pcmobile(i) = 0
            ElseIf FrmImgSetting.RbCapMobile.Checked Then
                S_pcmobile(i) = 1
            ElseIf FrmImgSetting.RbCapOther.Checked Then
                S_pcmobile(i) = 2
            End If

            ' Only a change of capture mode resizes and reloads right away, using the dialog's
            ' sizes; a size change alone is stored below and applied at the next reload that
            ' resizes.
            If OldPcMobile <> S_pcmobile(i) Then
                WbMain(i).Size = New System.Drawing.Size(FrmImgSetting.TbCWidth.Text, FrmImgSetting.TbCHeight.Text)
                PHDLbl3(i).Text = "●"
                WbMain(i).Url = New Uri(urls(i))
            End If
            S_capsize_width(i) = CType(FrmImgSetting.TbCWidth.Text, Integer)
            S_capsize_height(i) = CType(FrmImgSetting.TbCHeight.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Tells whether the newest HTML in folder differs from the one before it. Names end in a
    ''' fixed-width time stamp, so sorting and reversing puts the newest first: with stamps A &lt; B
    ''' &lt; C, file1 is C and file2 is B. With fewer than two files nothing is compared and True is
    ''' returned.
    ''' </summary>
    Private Function LastDocument(ByVal folder As String, ByVal idx As Integer) As Boolean
        Dim file1 As String = ""
        Dim file2 As String = ""

        Dim files As String() = System.IO.Directory.GetFiles(folder, "*.html", System.IO.SearchOption.TopDirectoryOnly)
        Dim doc1 As String
        Dim doc2 As String

        file1 = ""
        file2 = ""
        System.Array.Sort(files)
        System.Array.Reverse(files)
        For i = 0 To files.Length - 1
            If i = 0 Then
                file1 = files(i)
            ElseIf i = 1 Then
                file2 = files(i)
                Exit For
            End If
        Next

        If file2 = "" Then Return True

        doc1 = My.Computer.FileSystem.ReadAllText(file1)
        doc2 = My.Computer.FileSystem.ReadAllText(file2)

        ' String.Compare uses culture rules; 0 means the pages match, and the caller then deletes
        ' the new image and HTML.
        If String.Compare(doc1, doc2) = 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Reloads every cell of the current grid that has a URL. The first pass sets the dot and
    ''' blanks the picture surface, and DoEvents paints that before the second pass resizes the
    ''' browsers and starts the loads. CreateGraphics drawing is temporary, so a repaint can bring
    ''' the old image back until the new capture arrives.
    ''' </summary>
    Private Sub すべて最新の情報に更新RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles すべて最新の情報に更新RToolStripMenuItem.Click
        Dim i As Integer

        For i = 0 To urls.Length - 1
            ' All 257 slots are scanned. Slots beyond PBCount have no cell in the current grid.
            If i < PBCount And Not IsNothing(urls(i)) And Not IsNothing(PHDLbl3(i)) Then
                If urls(i) <> "" Then
                    PHDLbl3(i).Text = "●"                           'テキストを表示
                End If
                Dim s As Graphics
                s = PbMulti(i).CreateGraphics
                s.Clear(Color.Black)
                s.Dispose()
            End If
        Next
        Application.DoEvents()
        For i = 0 To urls.Length - 1
            If i < PBCount And Not IsNothing(urls(i)) And Not IsNothing(PHDLbl3(i)) Then
                WbMain(i).Size = New System.Drawing.Size(S_capsize_width(i), S_capsize_height(i))
                If urls(i) <> "" Then
                    WbMain(i).Url = New Uri(urls(i))
                End If
            End If
        Next

    End Sub

    Private Sub SitePatrolのバージョン情報AToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SitePatrolのバージョン情報AToolStripMenuItem1.Click
        FpAboutBox.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Maximizing makes the form borderless, hides the menu and shows BtnNormal, and returning to
    ''' Normal restores them. Maximize and restore do not raise ResizeBegin or ResizeEnd, so the
    ''' layout is called from here. P_maximised makes each switch run once, since the border change
    ''' itself raises ClientSizeChanged again.
    ''' </summary>
    Private Sub FmMain_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Dim FrmMain As FmMain = sender
        If FrmMain.WindowState = FormWindowState.Maximized And Not P_maximised Then
            P_maximised = True
            FrmMain.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            FrmMain.MenuStrip1.Visible = False
            Me.BtnNormal.Visible = True

            FmMain_ResizeEnd(sender, e)

        ElseIf FrmMain.WindowState = FormWindowState.Normal And P_maximised Then
            P_maximised = False
            FrmMain.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            FrmMain.MenuStrip1.Visible = True
            Me.BtnNormal.Visible = False
            FmMain_ResizeEnd(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Restoring the window state leads to the Normal branch of FmMain_ClientSizeChanged.
    ''' </summary>
    Private Sub BtnNormal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNormal.Click
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub 設定SToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        終了ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub サンプリングSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles サンプリングSToolStripMenuItem.Click
        Me.サンプリングToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Uploads one saved image and HTML pair when FTPUSE is on: it connects with the stored
    ''' account, creates Images and Docs with a per-channel folder under each, uploads both files
    ''' and disconnects. The channel folder has two digits, so cell 0 gives CH01 and cell 99 gives
    ''' CH100, unlike the three-digit local defaults. The function returns 0 every time.
    ''' </summary>
    Function FtpUploadFiles(ByVal imgfile As String, ByVal htmlfile As String, ByVal idx As Integer)
        Dim dirname As String = (idx + 1).ToString("D2")
        Dim errstr As String
        If My.Settings.FTPUSE = False Then Return 0
        errstr = ""

        FtpConnection(My.Settings.FTPUSER, My.Settings.FTPPW, My.Settings.FTPSERVER, My.Settings.FTPDIR, My.Settings.FTPPASV, errstr)
        FtpMkDir("Images", errstr)
        FtpMkDir("Docs", errstr)
        FtpMkDir("Images/CH" & dirname, errstr)
        FtpMkDir("Docs/CH" & dirname, errstr)
        FtpUpload2(imgfile, "Images/CH" & dirname, errstr)
        FtpUpload2(htmlfile, "Docs/CH" & dirname, errstr)
        FTPdisconnection(errstr)
        Return 0
    End Function

    ''' <summary>
    ''' Sends one mail with both files when MAILUSE is on; the body lists channel, URL and page
    ''' title, and the subject is MAILSUBJECT, the channel and the title, e.g. cell 2 with title T
    ''' gives "&lt;subject&gt; CH03 T". Returns 0 whatever the outcome.
    ''' </summary>
    Function SendMail(ByVal imgfile As String, ByVal htmlfile As String, ByVal idx As Integer)
        Dim errstr As String = ""
        Dim dirname As String = (idx + 1).ToString("D2")
        Dim bodystr As String
        Dim subjectstr As String

        bodystr = "CH : " & dirname & vbCrLf &
                        "URL : " & urls(idx) & vbCrLf &
                        "TITLE : " & Ptooltip(idx).Tag

        subjectstr = My.Settings.MAILSUBJECT & " " & "CH" & dirname & " " & Ptooltip(idx).Tag

        If My.Settings.MAILUSE = True Then
            SmtpSendMail(My.Settings.MAILSMTP, subjectstr, My.Settings.MAILTO, My.Settings.MAILFROM, My.Settings.MAILCC, My.Settings.MAILBCC, bodystr, imgfile, htmlfile, errstr, My.Settings.MAILUSER, My.Settings.MAILPASSWORD)
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Restores every setting to its default, saves and closes; P_CloseNormal stops
    ''' FmMain_FormClosed from writing the current values back over the defaults.
    ''' </summary>
    Private Sub 初期化IToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 初期化IToolStripMenuItem.Click
        If MsgBox("全ての設定をインストール時に戻して終了します。続行しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "メッセージ") <> MsgBoxResult.Yes Then Exit Sub
        My.Settings.Reset()
        My.Settings.Save()

        P_CloseNormal = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes the support page address to the shell, which opens it with the default handler.
    ''' </summary>
    Private Sub サポートサイトSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles サポートサイトSToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.vendor.example/index5.html")
    End Sub

    ''' <summary>
    ''' Shows the dialog that matches P_SwOk; afterwards the save-folder menu item is shown when
    ''' P_SwOk is True and otherwise stays as startup set it.
    ''' </summary>
    Private Sub SiteChannelのご購入についてBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SiteChannelのご購入についてBToolStripMenuItem.Click
        Dim FmSwOk1 As New FmSwOk
        Dim FmSwMi1 As New FmSwMi
        If P_SwOk Then
            FmSwOk1.ShowDialog()
        Else
            FmSwMi1.ShowDialog()
        End If
        If P_SwOk Then イメージ保存先ToolStripMenuItem.Visible = True
    End Sub

    ''' <summary>
    ''' Downloads a text notice for the status bar and returns it whole. The download is synchronous
    ''' and runs during FmMain_Load, so startup waits for it; only WebException is caught and gives
    ''' a fixed hint, and any other exception reaches the caller.
    ''' </summary>
    Private Function GetNews() As String
        Dim res As String = ""
        Try
            Dim wDownload As New System.Net.WebClient
            Dim stream As IO.Stream = wDownload.OpenRead("http://www.vendor.example/psinp/GetNews.txt")
            Dim sw As New IO.StreamReader(stream)
            Dim whtml As String = sw.ReadToEnd
            sw.Close()
            wDownload.Dispose()
            res = whtml
        Catch ex As System.Net.WebException
            res = "? check your network..."
        End Try
        Return res

    End Function

    ''' <summary>
    ''' The two launcher menu items mirror each other; the new state is stored in LAUNCHER_MODE and
    ''' ReDraw lays out again, without per-cell headers in launcher mode.
    ''' </summary>
    Private Sub ランチャーモードRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ランチャーモードRToolStripMenuItem.Click
        If ランチャーモードRToolStripMenuItem.Checked Then
            ランチャーモードRToolStripMenuItem.Checked = False
            ランチャーモードLToolStripMenuItem.Checked = False
            SetLauncher(False)
        Else
            ランチャーモードRToolStripMenuItem.Checked = True
            ランチャーモードLToolStripMenuItem.Checked = True
            SetLauncher(True)
        End If
        My.Settings.LAUNCHER_MODE = ランチャーモードRToolStripMenuItem.Checked
        ReDraw()
    End Sub

    ''' <summary>
    ''' True hides header, banner, status strip and menu and uses a tool-window border, leaving only
    ''' the grid; False shows them again, with the banner only when DISPBANNER is set.
    ''' </summary>
    Private Sub SetLauncher(ByVal mode As Boolean)
        If Not mode Then
            PHeader.Visible = True
            If My.Settings.DISPBANNER Then
                PBanner.Visible = True
            End If
            StatusStrip1.Visible = True
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            MenuStrip1.Visible = True

        Else
            PHeader.Visible = False
            PBanner.Visible = False
            StatusStrip1.Visible = False
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
            MenuStrip1.Visible = False
        End If
    End Sub

    Private Sub ランチャーモードLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ランチャーモードLToolStripMenuItem.Click
        ランチャーモードRToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub 全て最新の情報に更新RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全て最新の情報に更新RToolStripMenuItem.Click
        すべて最新の情報に更新RToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub プロパティPToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles プロパティPToolStripMenuItem1.Click
        プロパティPToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub SitePatrolの情報ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SitePatrolの情報ToolStripMenuItem.Click
        SitePatrolのバージョン情報AToolStripMenuItem1_Click(sender, e)
    End Sub

    Private Sub 本ソフトウェアののご購入についてBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 本ソフトウェアののご購入についてBToolStripMenuItem.Click
        SiteChannelのご購入についてBToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub サポートサイトSToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles サポートサイトSToolStripMenuItem1.Click
        サポートサイトSToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub 本ソフトウェアToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 本ソフトウェアToolStripMenuItem.Click
        ' Opens FmNote as an information window, hiding the label and checkbox that the startup
        ' notice uses.
        Dim FrmNote As New FmNote()
        FrmNote.LblRemanTitle.Visible = False
        FrmNote.CbNoteDisplay.Visible = False
        FrmNote.StartPosition = FormStartPosition.CenterScreen
        FrmNote.ShowDialog(Me)
    End Sub

    Private Sub PbMulti_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub ファイルFToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ファイルFToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub すべて最新の情報に更新RToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles すべて最新の情報に更新RToolStripMenuItem1.Click
        すべて最新の情報に更新RToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub バナー広告の消去BToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バナー広告の消去BToolStripMenuItem.Click
        ' Checked means the banner is hidden; the choice is saved at once rather than at close.
        If バナー広告の消去BToolStripMenuItem.Checked Then
            バナー広告の消去BToolStripMenuItem.Checked = False
            My.Settings.DISPBANNER = True
            PBanner.Visible = True
        Else
            バナー広告の消去BToolStripMenuItem.Checked = True
            My.Settings.DISPBANNER = False
            PBanner.Visible = False
        End If
        My.Settings.Save()
    End Sub

    Private Sub 個々の画像のヘッダの消去HToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 個々の画像のヘッダの消去HToolStripMenuItem.Click
        ' FmMain_ResizeEnd reads NOIMAGEHEADER to set the header height, so ReDraw applies the new
        ' choice straight away.
        If 個々の画像のヘッダの消去HToolStripMenuItem.Checked Then
            個々の画像のヘッダの消去HToolStripMenuItem.Checked = False
            My.Settings.NOIMAGEHEADER = False
        Else
            個々の画像のヘッダの消去HToolStripMenuItem.Checked = True
            My.Settings.NOIMAGEHEADER = True
        End If
        ReDraw()
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' After confirmation, clears the context-menu cell's URL and saves the URL list of all slots
    ''' before InitControls(False), because InitControls rebuilds every cell from the stored URLS.
    ''' The cell's other per-slot values stay as they were.
    ''' </summary>
    Private Sub サイト画像の登録を削除DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles サイト画像の登録を削除DToolStripMenuItem.Click
        Dim i As Integer
        If MsgBox("サイトの登録を抹消しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "メッセージ") = MsgBoxResult.No Then Exit Sub
        i = CType(CType(sender, ToolStripMenuItem).Owner.Tag.ToString, Integer)
        urls(i) = vbNullString
        PHDLbl2(i).Text = "URL未設定"
        Dim urlst As StringCollection = New StringCollection
        For j = 0 To urls.Length - 1
            If IsNothing(urls(j)) Then
                urlst.Add("")
            Else
                urlst.Add(urls(j))
            End If
        Next
        My.Settings.URLS = urlst
        My.Settings.Save()
        InitControls(False)
        ReDraw()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens the PDF guide beside the executable for the current edition: editions 0 and 1 have
    ''' their own, every other edition gets guide 2. Any failure, such as a missing file or no
    ''' program for PDF, shows the error message.
    ''' </summary>
    Private Sub 目次CToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 目次CToolStripMenuItem.Click
        Try
            Dim startuppath As String = System.Windows.Forms.Application.StartupPath
            If P_Edition = 0 Then
                System.Diagnostics.Process.Start(startuppath & "\PsinP使い方ガイド0.pdf")
            ElseIf P_Edition = 1 Then
                System.Diagnostics.Process.Start(startuppath & "\PsinP使い方ガイド1.pdf")
            Else
                System.Diagnostics.Process.Start(startuppath & "\PsinP使い方ガイド2.pdf")
            End If
        Catch ex As Exception
            MessageBox.Show("Adobe Readerがインストールされていないか、マニュアルがみつかりません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Question)
        End Try
    End Sub
End Class
