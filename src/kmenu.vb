' Main menu form for the くじらだ program: on load it runs the startup checks, reads the settings and
' data files, and decides between trial and registered mode. Each menu item then opens another
' form as a modal dialog. State is shared through module-level globals rather than members:
' TESTver is set in Load and read in Activated, DisPlayMode picks the title and the draw screen,
' and Gamupd5 and InitEndFlg gate menu actions. Option Compare Text makes every string comparison
' here case-insensitive, including the file-name check and the "SampleID" test.
Option Compare Text
Public Class kmenu

    Dim BackGamName As String

    ''' <summary>
    ''' Runs each time the form regains activation, including after each modal dialog closes, so the
    ''' trial label and the title track the current TESTver and DisPlayMode.
    ''' </summary>
    Private Sub kmenu_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        '-------------------------
        If TESTver Then
            LB6.Visible = True
        Else
            LB6.Visible = False
        End If
        '[1] 表示モードスイッチ
        Select Case DisPlayMode
            Case 0
                Me.Text = "くじらだ"
            Case 1
                Me.Text = "くじらだ  [DisPlay Mode]"
            Case 2
                Me.Text = "くじらだ  [DisPlay Auto Mode]"
            Case 3
                Me.Text = "くじらだ  [DisPlay Auto Repeat Mode]"
            Case 4
                Me.Text = "くじらだ  [DisPlay Auto Repeat Mode2]"
            ' Out-of-range modes fall back to the same plain title as mode 0.
            Case Else
                Me.Text = "くじらだ"
        End Select

    End Sub
    Private Sub kmenu_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub
    Private Sub MN202_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN202.Click
        k_rnd1.ShowDialog()
    End Sub
    Private Sub MN201_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN201.Click
        kza_data.ShowDialog()
    End Sub
    Private Sub MN203_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN203.Click
        kza_kan.ShowDialog()
    End Sub
    Private Sub MN204_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN204.Click
        kza_snd.ShowDialog()
    End Sub
    Private Sub MN801_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN801.Click
        '[0] 変数定義
        '[1] PDFファイル
        Dim fn As String = My.Application.Info.DirectoryPath & "\kzrhlp.pdf"

        ' If launching the help file raises an error, the message is shown and Resume jumps to the
        ' plain Return, so the menu stays open.
        On Error GoTo ERRJMP

        '[3] PDFファイル実行
        ' start takes its first quoted argument as a window title, so the empty "" keeps the PDF
        ' path from being read as the title.
        Shell(Environ("ComSpec") & " /c start """" """ & fn & """", AppWinStyle.MinimizedFocus)

        '[4] 終了
EndSUIKUI:
        Return

        '[5] エラー
ERRJMP:
        MsgBox("ヘルプファイルが見つかりません！")
        Resume EndSUIKUI
    End Sub
    Private Sub MN106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN106.Click

        Ata_hyo.ShowDialog()

        Return

    End Sub
    Private Sub MN105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN105.Click

        ' When Gamupd5 is False, the draw screen is refused with a warning and the menu stays
        ' shown.
        If Gamupd5 = False Then
            MsgBox("種類数と画像が一致しない可能性があります。" & vbCrLf & "抽選5の画像を再登録してください。", MsgBoxStyle.Exclamation, "注意")
        Else
            Me.Hide()
            ' Any mode of 1 or more (for example 2, auto mode) opens the display variant; mode 0
            ' opens the normal one.
            If DisPlayMode >= 1 Then
                KZ_M5_Disp.ShowDialog()
            Else
                KZ_M5.ShowDialog()
            End If
            ' The menu is hidden only while the modal draw screen is open and returns when that
            ' screen closes.
            Me.Show()
        End If
        Return
    End Sub
    Private Sub MN802_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN802.Click
        kz_ver.ShowDialog()
    End Sub
    Private Sub MN903_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN903.Click

        ' InitEndFlg is reset first, so only a True set while kza_init is open closes the menu,
        ' not one left over from an earlier run.
        InitEndFlg = False
        kza_init.ShowDialog()
        If InitEndFlg Then
            Me.Close()
        End If

    End Sub
    Private Sub MN108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN108.Click
        Me.Close()
    End Sub
    Private Sub MN901_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN901.Click
        k_tr1.ShowDialog()
    End Sub
    Private Sub MN902_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN902.Click
        k_tr2.ShowDialog()
    End Sub
    Private Sub MN905_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN905.Click
        k_tr3.ShowDialog()
    End Sub
    Private Sub MN107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN107.Click
        kz_sok.ShowDialog()
    End Sub
    Private Sub kmenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' er_MSG is updated before each stage, so the error handler reports which stage failed.
        On Error GoTo ERRJP

        Dim er_MSG As String
        Dim girechk As Boolean
        girechk = True

        '[00] コンピュータ環境チェック
        er_MSG = "WIN参照"
        Call bbwmm.Get_WMI()

        '[0] 識別コードチェック
        er_MSG = "識別コード設定"
        ' Both identification failures jump to SikiMSGOUT, which skips every later step, including
        ' the duplicate-start check and the data loading.
        If bbwmm.SikiSet() = False Then
            MsgBox("本製品はこのパソコンではご利用できません！", MsgBoxStyle.Information, "制限")
            GoTo SikiMSGOUT
        End If

        '[YA] ボリューム設定
        er_MSG = "ボリューム設定"
        girechk = bbwmm.VolSet()
        If girechk = False Then
            GoTo SikiMSGOUT
        End If

        '[1] 画像関係テーブル設定
        er_MSG = "画像設定"
        GazouReadFlg = False
        GAM_W = GetSystemMetrics(SM_CXSCREEN)
        GAM_H = GetSystemMetrics(SM_CYSCREEN)
        '-------------------
        ' Aspect ratio times 100, rounded. For example, 1920x1080 gives Fix(177.78 + 0.5) = 178.
        DrmHLSOK = Fix(100 * GAM_W / GAM_H + 0.5)

        '[2] 二重起動チェック
        If PrevInstance() Then
            MsgBox("くじらだは既に起動されています！", MsgBoxStyle.Information, "二重起動の禁止")
            End
        End If

        '[4] データ読込
        er_MSG = "データ読込"
        Dim fn As String

        '--------------------

        '[4-1] 管理ファイル読み込み
        fn = My.Application.Info.DirectoryPath & "\KANKYOU.REC"
        ' Dir$ returns the file's name only when it exists, so any other result is treated as a
        ' missing settings file and a new one is created.
        Dim exist As String = UCase(Dir$(fn, vbNormal))
        If exist <> "KANKYOU.REC" Then
            MsgBox("環境設定ファイルが見つかりません!" & vbCrLf & "新規に作成します。", MsgBoxStyle.Exclamation, "環境ファイルがない")
            Call KanriInit()
        End If


        '[4-2] 識別モード
        IDRead()

        '[4-3] 試用期間/期限切れフラグ
        '[4-4-1] 通常
        girechk = bbwmm.wakuwaku2(DemID, UserID)
        If girechk = True Then
            ' A True result from wakuwaku2 marks the registered version; anything else runs in
            ' trial mode.
            TESTver = False
        Else
            TESTver = True
        End If

        '[5] 登録済みならID変更チェック
        If Not TESTver And UserID <> "SampleID" Then
            ' The identification-code mismatch only produces a warning; TESTver stays False and
            ' loading continues.
            If PreSikicode <> DemID Then
                MsgBox("登録時と識別コードが変わりました。" & vbCrLf _
                     & "現在のIDはご利用できません。", vbExclamation, _
                       "注意")
            End If
        End If


        '[7] 管理ファイル読み込み
        Call KanriRead()
        Call DataRead()

        If TESTver Then
            ' Activated later sets this label's visibility again from TESTver; in registered mode
            ' the label is emptied rather than hidden here.
            LB6.Visible = True
            LB6.Text = "試用版"
        Else
            LB6.Text = ""
        End If

        '[10] 画面表示
        System.Windows.Forms.Application.DoEvents()


        '-------------[20]
        '[20] セットアップ初期設定
        Dim msgb, msga As String
        er_MSG = "ソフトウェア設定"
        ' On a first registration, the full initialization chain runs in this order and ends with
        ' DataSet; otherwise only GamenHWChek runs. If the settings file was missing, KanriInit
        ' runs a second time here.
        If 初回登録 = True Then
            msga = "<< インストール / 初期設定要求 >>"
            msgb = "パソコンの環境にソフトウェアの設定を合わせます。"
            MsgBox(msga & vbCrLf & msgb, MsgBoxStyle.Information, "くじらだ")
            Call KanriInit()
            Call DataInit()
            Call CL_KEISAN_SOK()
            Call LogClr()

            Call DataSet()

        Else
            Call GamenHWChek()
        End If

        '-------------
EndJP:
        Return

' Any runtime error in Load lands here, shows the current stage name as a critical message, and
' resumes at the Return.
ERRJP:
        MsgBox(er_MSG, vbCritical, "起動エラー")
        Resume EndJP

' Reached only by GoTo. No further setup is done, but the form itself is not closed here.
SikiMSGOUT:

    End Sub

    Private Sub MN805_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN805.Click
        k_id.ShowDialog()
    End Sub

    Private Sub NM916_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NM916.Click
        k_tr4.ShowDialog()
    End Sub

    Private Sub MN740_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN740.Click
        kze504_frs.ShowDialog()
    End Sub
    Private Sub MN730_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN730.Click
        kkk_gamset3.ShowDialog()
    End Sub

    Private Sub MN720_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN720.Click
        kzd301_gam.ShowDialog()
    End Sub

    Private Sub MN710_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN710.Click
        kkk_gamset2.ShowDialog()
    End Sub

    Private Sub 設定ファイルDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定ファイルDToolStripMenuItem.Click

        k_f1.ShowDialog()


        Return
    End Sub

    Private Sub NM950_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NM950.Click
        k_tr5.ShowDialog()
    End Sub

    Private Sub LB3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB3.Click

    End Sub

    Private Sub LB7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB7.Click

    End Sub
End Class
