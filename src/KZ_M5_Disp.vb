' Plays a slot-reel style draw on a form. A tall strip of frame images (PIC1) or a wide one (PXC1)
' is moved by its Top or Left inside the PicBack viewport, so one of Kind frames shows at a time.
' A run begins in DRM_Start from a click, the Enter key or the DISP_TM timer, and takes its result
' and motion style from row KzKKK of Dtktsk or from 確率ADJ. It then spins and slows onto a frame in
' DrmMovAct or H_DrmMovAct, may run a reach that moves between candidate frames before settling,
' may blink the result with TMR_BK3, and ends in DRM_Stop. All of this runs on the UI thread in
' busy loops that call DoEvents, so the input handlers keep firing: DRMACT marks a run in
' progress, KeySX carries a stop request into the loop, and FcEnd, set on close or a confirmed
' Escape, makes every loop return.
Option Compare Text
Option Explicit On
Imports System.Windows.Forms
Public Class KZ_M5_Disp

    Dim WaitDM As Double                  ' 変動時の数値
    Dim ReachSTP2 As Boolean              ' リーチ時の座標
    ''' <summary>
    ''' Kept above -HeGK and at most 0 by the wrap steps in the spin loops; PIC1.Top is set from it
    ''' on each pass.
    ''' </summary>
    Dim NTop As Long                      ' 移動開始座標：上の座標
    ''' <summary>
    ''' Pixels NTop or NTop2 moves per pass, shared by the spin loops and by ReachPt1/ReachPt3 and
    ''' their horizontal versions; each landing leaves it at 0, so the next acceleration starts from
    ''' rest.
    ''' </summary>
    Dim NTopAdd As Single
    ''' <summary>
    ''' Offset of the PIC2 composite during a slide reach, applied as PIC2.Left or PIC2.Top minus 1
    ''' because the composite's frames are drawn one pixel in.
    ''' </summary>
    Dim Mleft As Long
    ''' <summary>
    ''' Pixels Mleft moves per pass: negative values slide toward later frames of the composite,
    ''' positive values back toward earlier ones.
    ''' </summary>
    Dim Madd As Integer
    ''' <summary>
    ''' Frame the main spin lands on; during a reach it is the frame the reel rests on between
    ''' moves.
    ''' </summary>
    Dim TSdx As Integer
    ''' <summary>
    ''' Frame a reach moves to and from; for reach kind 5 it sits before TSdx in the composite.
    ''' </summary>
    Dim TSdx2 As Integer
    ''' <summary>
    ''' Third frame of reach kind 5, placed after TSdx in the composite.
    ''' </summary>
    Dim TSdx3 As Integer
    ''' <summary>
    ''' Flips between 0 and 1 on each move of reach kind 3 to switch between the backward move
    ''' (ReachPt3) and the forward one (ReachPt1); it keeps its value from run to run.
    ''' </summary>
    Dim RchFL3 As Integer '3用
    ''' <summary>
    ''' Equals Kind × GAM_H2, the travel after which NTop wraps; PIC1 is two frames taller than
    ''' this.
    ''' </summary>
    Dim HeGK As Long                      ' ねんねこの縦幅 
    ''' <summary>
    ''' One frame's height, so the slow-down thresholds of the spin are counted in frames.
    ''' </summary>
    Dim HeSig As Single                   ' １こまの縦幅 
    ''' <summary>
    ''' Full speed in pixels per pass: a tenth of a frame, scaled by SPEED_H.
    ''' </summary>
    Dim TopSpeed As Integer               ' ねんねこのスピード
    Dim TopSH As Integer
    ''' <summary>
    ''' Speed added per pass while accelerating: frame height / 200, at least 1, scaled by SPEED_H.
    ''' </summary>
    Dim TopINC As Single
    Dim TopDEC As Single
    ''' <summary>
    ''' Vdat(i) = i × GAM_H2, so setting NTop to -Vdat(i) puts frame i at the top of the viewport;
    ''' with 16 entries, frame numbers run from 0 to 15.
    ''' </summary>
    Dim Vdat(15) As Long                  ' 始点までの距離（上下動）

    Dim NTop2 As Long         ' 移動開始座標：左の座標
    ''' <summary>
    ''' Kind × GAM_W2, the wrap length for NTop2 on the horizontal strip.
    ''' </summary>
    Dim HeGK2 As Long         ' ねんねこの横幅 
    Dim HeSig2 As Single      ' １こまの横幅 
    Dim TopSpeed2 As Integer  ' ねんねこのスピード
    Dim TopSH2 As Integer
    Dim TopINC2 As Single
    Dim TopDEC2 As Single
    ''' <summary>
    ''' Vdat2(i) = i × GAM_W2; setting NTop2 to -Vdat2(i) shows frame i in PXC1.
    ''' </summary>
    Dim Vdat2(15) As Long     ' 始点までの距離（左右動）

    ''' <summary>
    ''' Cursor phase of a run: 1 after the start, 2 once the stop cursor is shown, 3 once it has
    ''' been withdrawn.
    ''' </summary>
    Dim IconLevel As Integer
    Dim TxtNam(15) As String                ' データー設定メモ

    Private DRMACT As Boolean               ' 処理中の制御フラグ
    Dim NMX As Integer                      ' 処理中の画面№
    Dim PreNMX As Integer                   ' 前画面№の記憶用(1)
    ''' <summary>
    ''' Font size per frame text, measured once in GamemSet_AtaTxt so LB1 can be set to it without
    ''' measuring again.
    ''' </summary>
    Dim PreFTSIZE(15) As Integer
    Dim PreTop(15) As Long                  ' 前画面プロパティ
    Dim PreLeft(15) As Long                 ' 前画面プロパティ
    Dim PreWidth(15) As Long                ' 前画面プロパティ
    Dim PreHeight(15) As Long               ' 前画面プロパティ

    Dim 開始, 停止, 経過                     ' 処理時間の計測用
    Dim 開始2, 停止2, 経過2                 ' リーチ処理時間の計測用
    Dim 開始3, 停止3, 経過3                 ' 　　　　    〃　 　
    ''' <summary>
    ''' Phase 1 to 11 of the main spin; DRM_Stop sets it back to 0.
    ''' </summary>
    Dim DrmActLevel As Integer              ' ディスプレイドラム：動作レベル
    ''' <summary>
    ''' Phase of the current reach move; each ReachPt function resets it to 1.
    ''' </summary>
    Dim DrmActLevel2 As Integer
    Dim KeySX As Boolean                    ' 処理中に停止コマンドが来たかを記憶(1)
    Dim Wt_ix As Integer                     ' ウェイトカウンター用

    Dim cnm1, cnm2, cnm3, AD1, AD2, AD3, AD4 As Integer ' 抽選ルーチン用
    Dim ADn1, ADn2, ADn3, ADn4 As Single                ' 抽選ルーチン用
    Dim LOWTOP As Integer                               '   〃  
    Dim ND1 As Integer                                  '   〃 
    Dim nn1 As Integer                                  '   〃 
    Dim DRMACT1 As Boolean                  ' 処理中の制御フラグ
    Dim STP_CNT1 As Integer                 ' 演出の個数演算用
    Dim RE_START As Boolean                 ' 演出スタートスイッチ
    Private DRMSTR As Long                  ' 処理開始時刻秒数
    Private DRMSTP As Boolean               ' 処理中停止フラグ
    Dim REACH_STP As Boolean                ' 動画停止フラグ
    Private SND_IK As Integer               ' カレント演出の記録
    Dim SD1 As Integer                      ' 選択データー
    Dim SDnum As Integer                    ' 選択個数（レーチを除く）
    Dim SDD1 As Integer                     ' 選択対象（レーチの動作対象）
    Dim SDD2 As Integer                     ' 選択対象（レーチの動作対象）
    Dim SDD3 As Integer                     ' 選択対象（レーチの動作対象）
    Dim Reach As Boolean                    ' リーチ存在フラグ
    Dim RE_CNT As Integer                   ' リーチ回数
    Dim TEST_cnt As Integer                 ' テスト回数規制カウンター
    Dim ReachACT2 As Integer                ' リーチ動作の蓄積
    Dim ReachACT3 As Integer                ' リーチ動作の蓄積
    Dim ReachACT4 As Integer                ' リーチ動作の蓄積
    Dim ReachPer As Integer                 ' リーチ発生の率
    Dim BotNow As String                    ' 現在の枠値
    Dim WaitCnt As Long                     ' スロットウェイト用カウンター
    Dim DispCnt As Long                     ' DisPlayModeカウンター

    Dim AtaTxt As Boolean                   ' 当り枠のテキストモード
    Dim FcEnd As Boolean                    ' 強制終了
    Dim USETIME As Long
    Dim TEST_RUN As Boolean
    Dim SyoriNo As Short
    ''' <summary>
    ''' Incremented on each entry to ReachPt2, ReachPt5 and their horizontal versions.
    ''' </summary>
    Dim N35 As Long
    ''' <summary>
    ''' True only during the stop-cursor phase (IconLevel 2); the input handlers turn a stop click
    ''' or Enter into KeySX only while it is set.
    ''' </summary>
    Dim UseStop As Boolean

    Dim TstWait As Integer
    ''' <summary>
    ''' Viewport size read from PicBack before it is widened by one pixel; each frame in the strips
    ''' and composites has this size.
    ''' </summary>
    Dim GAM_W2, GAM_H2 As Long

    ''' <summary>
    ''' Motion style taken from DousaMode: 0 and 1 move PIC1 vertically (NTop falling or rising), 2
    ''' and 3 move PXC1 horizontally (NTop2 falling or rising).
    ''' </summary>
    Private DrmForw As Short
    Private DrmForwKP As Short    '3用
    ''' <summary>
    ''' 0 when the vertical strip PIC1 is in use, 1 for the horizontal strip PXC1; TMR_BK3 blinks
    ''' whichever it names.
    ''' </summary>
    Private RollSyu As Short
    ''' <summary>
    ''' Set by ReachACT or H_ReachACT when a reach ends normally; DRM_Start waits on it.
    ''' </summary>
    Private ReachActDone As Boolean

    ''' <summary>
    ''' Row of Dtktsk for the current run, counted from 1; it is 0 before the first run.
    ''' </summary>
    Dim KzKKK As Integer
    ''' <summary>
    ''' Row count from TaskRead, or 9999999 in mode 4, where the table is not read.
    ''' </summary>
    Dim KzKKKMax As Integer
    ''' <summary>
    ''' Set by the first start click or Enter in modes 2 and up; from then on DISP_TM starts the
    ''' runs.
    ''' </summary>
    Dim StartFlg As Boolean

#Region ""
    '***   指定されたコントロール内にあるコントロールにイベントを設定する   ***

    '   使い方：

    '   1 指定されたコントロール内のコントロールにイベントを設定する   

    '         HasChildrenがTrueならSetAllを再帰

    '         再帰によりすべての子コントロールを処理   

    '   2 MouseDownイベントを指定   
    Dim snd_cnt As Long
    ''' <summary>
    ''' Number of Tmr_Snd ticks the result sound is given: SndLength / 100, truncated. snd_cnt
    ''' counts the ticks toward it.
    ''' </summary>
    Dim snd_max As Long

    ''' <summary>
    ''' Walks the control tree depth first and attaches AllControl_MouseDown to every descendant of
    ''' ctrl, so clicks on the strips, the label or the viewport act like clicks on the form itself,
    ''' which KZ_M5_Disp_MouseDown handles. AddHandler adds one more handler on each call, so a
    ''' second call would make each click run the handler twice.
    ''' </summary>
    Private Sub SetAll_Click(ByVal ctrl As Control)

        If ctrl.HasChildren Then
            '子コントロールあり
            For Each ctl As Control In ctrl.Controls
                '子コントロールを再帰的に処理
                SetAll_Click(ctl)
                'イベントを追加
                AddHandler ctl.MouseDown, AddressOf AllControl_MouseDown
            Next ctl
        End If

    End Sub

    ''' <summary>
    ''' Click handler for child controls. While PicBack is hidden, only a right click in GamHyoCtl
    ''' mode does anything. Otherwise a pending AtaTxt swallows the click; else a left click arms
    ''' the auto timer once in modes 2 and up, starts a run in mode 1 or below when idle, or asks a
    ''' running spin to stop while the stop phase is open.
    ''' </summary>
    Public Sub AllControl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Shows the viewport again and redraws the still border.
        If Me.PicBack.Visible = False And e.Button = MouseButtons.Right And GamHyoCtl = True Then
            Me.PicBack.Visible = True
            WakuPaintStart()
        ElseIf Me.PicBack.Visible = False Then
            Exit Sub
        Else
            ' The click only clears the flag and does nothing else.
            If AtaTxt = True Then
                AtaTxt = False
            Else
                ' The first left click in modes 2 and up only enables DISP_TM; its ticks then
                ' start the runs.
                If DRMACT = False And e.Button = MouseButtons.Left And DisPlayMode >= 2 Then
                    If StartFlg = False Then
                        StartFlg = True
                        DISP_TM.Enabled = True
                        Exit Sub
                    End If
                End If
                ' DRM_Start runs the whole draw inside this handler. DRMACT, set True at its top,
                ' makes clicks during the run skip this branch and reach only the stop check.
                If DRMACT = False And e.Button = MouseButtons.Left And DisPlayMode <= 1 Then
                    DRM_Start()
                ElseIf UseStop = True And e.Button = MouseButtons.Left Then
                    KeySX = True
                Else
                    Exit Sub
                End If
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Stops the sound and frees the strip and composite PictureBoxes; a polling timer disposes of
    ''' the form itself.
    ''' </summary>
    Private Sub KZ_M5_Disp_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SndSTP()
        ' Ends a spin that is still running when the window is closed from its title bar.
        FcEnd = True
        Me.PIC1.Dispose()
        Me.PXC1.Dispose()
        Me.PIC2.Dispose()
        ' Disposed once ShowDialog has returned: Mono raises FormClosed at once for a form closed in
        ' Load or Shown, before ShowDialog's loop has used the form.
        Dim TmDsp As New Timer With {.Interval = 100}
        ' Every 100 ms the tick checks Modal; when it reads False the timer disposes of itself
        ' first and then of the form, so no later tick touches the disposed form.
        AddHandler TmDsp.Tick, Sub() If Not Me.Modal Then TmDsp.Dispose() : Me.Dispose()
        TmDsp.Start()
    End Sub
    ''' <summary>
    ''' Sizes the form and the viewport from the settings, loads the two strip images, and works out
    ''' the speed constants and frame offsets the spin loops use. It must run before any draw
    ''' because it sets GAM_W2, GAM_H2, HeGK, HeGK2, Vdat and Vdat2. Load calls it after moving the
    ''' strips into PicBack.
    ''' </summary>
    Private Sub GamenSet_BOX()
        ' Any error here, such as a missing strip or background file, shows the message at L0 and
        ' ends the whole application with End.
        On Error GoTo L0
        ' Manual, so that Mono keeps the place set here instead of centring the form after Load.
        Me.StartPosition = FormStartPosition.Manual
        If FormSizeA = True Then
            Me.Top = 0
            Me.Left = 0
        Else
            Me.Left = FormPlaceX
            Me.Top = FormPlaceY
        End If
        Me.Width = GAM_W3
        Me.Height = GAM_H3
        ' Centres the LB2 label, shown while loading, and lets it paint before the images are
        ' read.
        Me.LB2.Left = (GAM_W3 - Me.LB2.Width) / 2
        Me.LB2.Top = (GAM_H3 - Me.LB2.Height) / 2
        Me.LB2.Visible = True
        System.Windows.Forms.Application.DoEvents()

        Me.BackColor = System.Drawing.ColorTranslator.FromWin32(C7_Win1)
        Me.PicBack.BackColor = System.Drawing.ColorTranslator.FromWin32(C7_Win1)


        ' With BackGamUse 1, the form's own colour becomes the transparency key, so the form
        ' background is see-through.
        If BackGamUse = 1 Then
            Me.TransparencyKey = System.Drawing.ColorTranslator.FromWin32(C7_Win1)
        End If


        Me.PicBack.Width = DrmSizeXW
        Me.PicBack.Height = DrmSizeXH
        Me.PicBack.Left = DrmItchX
        Me.PicBack.Top = DrmItchY

        ' Read back before the one-pixel growth below, so GAM_W2 × GAM_H2 is the frame size while
        ' PicBack ends up one pixel larger each way.
        GAM_W2 = PicBack.Width
        GAM_H2 = PicBack.Height

        Me.PicBack.Width = GAM_W2 + 1
        Me.PicBack.Height = GAM_H2 + 1
        Me.PicBack.Visible = True


        Me.PIC1.Visible = False
        Me.PIC1.Top = 0
        Me.PIC1.Left = 0
        ' PIC1 is Kind + 2 frames tall while NTop wraps after Kind frames, so the frame-high
        ' window below -NTop stays on the image. For example, Kind 10 and GAM_H2 300 give a
        ' 3600-pixel strip that wraps at 3000.
        Me.PIC1.Height = GAM_H2 * (Kind + 2)
        Me.PIC1.Width = GAM_W2

        Me.PXC1.Visible = False
        Me.PXC1.Top = 0
        Me.PXC1.Left = 0
        Me.PXC1.Height = GAM_H2
        ' Horizontal counterpart: Kind + 2 frames wide, moved by Left.
        Me.PXC1.Width = GAM_W2 * (Kind + 2)

        Dim IStrm1 As New IO.FileStream(My.Application.Info.DirectoryPath & "\drmwork.bmp", IO.FileMode.Open)
        Me.PIC1.Image = Image.FromStream(IStrm1)
        IStrm1.Close()

        Dim IStrm11 As New IO.FileStream(My.Application.Info.DirectoryPath & "\drmwork2.bmp", IO.FileMode.Open)
        Me.PXC1.Image = Image.FromStream(IStrm11)
        IStrm11.Close()

        If BackGamUse = 2 Then
            Me.BackgroundImage = New System.Drawing.Bitmap(System.Drawing.Image.FromFile(BackGamFnm))
        End If

        HeGK = GAM_H2 * Kind
        HeSig = GAM_H2
        ' Example for GAM_H2 = 300 and SPEED_H = 1: TopSpeed = 30 px per pass, TopINC = Int(1.5) =
        ' 1, TopDEC = Int(0.6) = 0, raised to 1 below.
        TopSpeed = Int(HeSig / 10)   ' reelのスピード
        TopINC = Int(HeSig / 200)
        TopDEC = Int(HeSig / 500)
        ' A zero step would stop acceleration from ever reaching TopSpeed, so frames shorter than
        ' 200 px still get a step of 1.
        If TopINC = 0 Then TopINC = 1
        If TopDEC = 0 Then TopDEC = 1

        HeGK2 = GAM_W2 * Kind
        HeSig2 = GAM_W2
        TopSpeed2 = Int(HeSig2 / 10)   ' reelのスピード
        TopINC2 = Int(HeSig2 / 200)
        TopDEC2 = Int(HeSig2 / 500)
        If TopINC2 = 0 Then TopINC2 = 1
        If TopDEC2 = 0 Then TopDEC2 = 1

        ' SPEED_W and SPEED_H scale the horizontal and vertical reels separately.
        TopSpeed2 = SPEED_W * TopSpeed2
        TopINC2 = SPEED_W * TopINC2
        TopDEC2 = SPEED_W * TopDEC2

        TopSpeed = SPEED_H * TopSpeed
        TopINC = SPEED_H * TopINC
        TopDEC = SPEED_H * TopDEC

        For i As Integer = 0 To 15
            Vdat(i) = GAM_H2 * i
            Vdat2(i) = GAM_W2 * i
        Next

        ' Puts the start frame NMX, chosen in Load before this call, in view on both strips.
        NTop = -Vdat(Me.NMX)
        NTop2 = -Vdat2(Me.NMX)

        Me.PIC1.Left = 0
        Me.PIC1.Top = NTop

        Me.PXC1.Top = 0
        Me.PXC1.Left = NTop2

        Me.PIC1.Visible = True
        Me.PXC1.Visible = True

        Me.LB2.Visible = False
        Exit Sub
L0:
        MsgBox("画像が見つかりません！" & vbCrLf & "再設定してください。", MsgBoxStyle.Critical, "ERROR")
        End
    End Sub
    ''' <summary>
    ''' Runs one whole draw and returns only after DRM_Stop or an FcEnd exit. The steps are: pick
    ''' the table row, read the result and style, wait WStrTime in auto modes, choose the landing
    ''' order, spin, load the result text or picture, then stop at once or run a reach, blink if
    ''' StpFrsh is set, and end in DRM_Stop. An FcEnd exit skips DRM_Stop and leaves DRMACT True.
    ''' </summary>
    Private Sub DRM_Start()
        Dim DRMV_NM As Long
        Dim Nsabun As Single
        ' Steps KzKKK through 1 to KzKKKMax. With KzKKKMax 3, the runs use rows 1, 2 and 3. The
        ' fourth call finds 3 >= 3 and sets 1: in modes 1 and 2 this closes the display, and in
        ' other modes row 1 plays again.
        If KzKKK >= KzKKKMax Then
            KzKKK = 1
            If DisPlayMode = 1 Or DisPlayMode = 2 Then
                DISP_TM.Enabled = False
                DRMACT = False
                DRMV_NM = MsgBox("ディスプレイデータが終了しました。" & vbCrLf & "処理を終了します。", MsgBoxStyle.Information, "確認")
                Me.Close()
                Exit Sub
            End If

        Else
            KzKKK = KzKKK + 1
        End If
        '=============================================================================
        DRMACT = True
        UseStop = False
        Me.Cursor = Cursors.No
        IconLevel = 1
        '=============================================================================
        Randomize()
        ' Trial build: CmdSample shows on about 70 % of runs, the 50th run brings a warning, and
        ' the 101st and any later run close the form.
        If TESTver = True Then
            If Rnd() > 0.3 Then
                CmdSample.Visible = True
            Else
                CmdSample.Visible = False
            End If
            TEST_cnt = TEST_cnt + 1
            If TEST_cnt = 50 Then
                DRMV_NM = MsgBox("試用版の連続使用はできません。ご使用になりたい場合は商品をご購入してください。 " & vbCrLf &
                                 "商品の購入方法はヘルプをご覧ください。" & vbCrLf &
                                 "使用しない場合はソフトを消去してください。", MsgBoxStyle.Exclamation, "試用版の制限")
            End If
            If TEST_cnt > 100 Then
                DRMV_NM = MsgBox("試用版の連続使用はできません。ご使用になりたい場合は商品をご購入してください。 " & vbCrLf &
                                 "使用しない場合はソフトを消去してください。" & vbCrLf &
                                 "処理を終了します。", MsgBoxStyle.Critical, "試用版の制限")
                Me.Close()
                Exit Sub
            End If
        End If
        ' In mode 4 the table is not read, so SDX, DousaMode, StpReachsyu, SDX2 and SDX3 keep
        ' whatever values they hold after 確率ADJ.
        If DisPlayMode = 4 Then
            Call 確率ADJ()
        End If
        ' Columns 1, 4 and 5 count frames from 1, hence the -1: a table value of 3 selects frame
        ' 2, shown at -Vdat(2). Column 2 is the motion style and column 3 the reach kind (0 for
        ' none, 1 to 5 below).
        If DisPlayMode <= 3 Then
            SDX = Dtktsk(KzKKK, 1) - 1
            DousaMode = Dtktsk(KzKKK, 2)
            StpReachsyu = Dtktsk(KzKKK, 3)
            SDX2 = Dtktsk(KzKKK, 4) - 1
            SDX3 = Dtktsk(KzKKK, 5) - 1
        End If

        ' Kcnt3 marks the result frames that are blinked after landing.
        If Kcnt3(SDX) = True Then
            StpFrsh = True
        Else
            StpFrsh = False
        End If
        ' WStrTime × 1000 goes to TMwaitMM before each auto spin; DRMACT is already True, so input
        ' during the wait cannot start another run.
        If DisPlayMode >= 2 Then
            DRMV_NM = TMwaitMM(1000 * WStrTime)
        End If
        '=============================================================================

        DrmForw = 0
        If DousaMode = 1 Then DrmForw = 1
        If DousaMode = 2 Then DrmForw = 0
        If DousaMode = 3 Then DrmForw = 2
        If DousaMode = 4 Then DrmForw = 3

        ' The strip not in use is hidden and parked on the result frame SDX.
        If (DrmForw = 0 Or DrmForw = 1) Then
            RollSyu = 0
            Me.PIC1.Visible = True
            Me.PXC1.Visible = False
            Me.PXC1.Left = -Vdat2(SDX)
            NTop2 = -Vdat2(SDX)
        End If
        If (DrmForw = 2 Or DrmForw = 3) Then
            RollSyu = 1
            Me.PIC1.Visible = False
            Me.PXC1.Visible = True
            Me.PIC1.Top = -Vdat(SDX)
            NTop = -Vdat(SDX)
        End If
        KeySX = False                               ' 停止強制スイッチ
        開始 = timeGetTime()          ' 開始時刻の記録
        ' Phase 1 of the spin; 開始, recorded just above, is the start time for the StpTime check in
        ' phase 2.
        DrmActLevel = 1             '' ドラムの動作開始レベル
        ' With no reach the spin lands directly on SDX.
        TSdx = SDX
        ' For reach kinds 1 to 4, the spin first lands on SDX or SDX2 with equal odds and the
        ' reach then moves between the two. SDX3 = 98, which comes from a table value of 99,
        ' forces the first stop onto SDX2.
        If (1 <= StpReachsyu And StpReachsyu <= 4) Then
            Randomize()
            If Rnd() < 0.5 Then
                TSdx = SDX
                TSdx2 = SDX2
            Else
                TSdx = SDX2
                TSdx2 = SDX
            End If
            If SDX3 = 98 Then '3用
                TSdx = SDX2
                TSdx2 = SDX
            End If
        End If
        Dim Rndn As Single
        Rndn = Rnd()
        ' Kind 5 uses three frames: Rndn < 0.3 lands on SDX, 0.3 up to 0.7 on SDX3, and 0.7 or
        ' more on SDX2. For example, Rndn 0.5 gives TSdx = SDX3, TSdx2 = SDX and TSdx3 = SDX2.
        If StpReachsyu = 5 Then
            If Rndn < 0.3 Then
                TSdx = SDX
                TSdx2 = SDX2
                TSdx3 = SDX3
            End If
            If 0.3 <= Rndn And Rndn < 0.7 Then
                TSdx = SDX3
                TSdx2 = SDX
                TSdx3 = SDX2
            End If
            If 0.7 <= Rndn Then
                TSdx = SDX2
                TSdx2 = SDX
                TSdx3 = SDX3
            End If
        End If
        ' Sound 0 and border mode 0 go with the spin.
        Call SndGO(0)
        Call Waku_GO(0)
        DRMACT = True
        ' Returns only after the reel has landed on TSdx or FcEnd is set.
        If RollSyu = 0 Then
            Call DrmMovAct()
        Else
            Call H_DrmMovAct()
        End If

        '=============================================================================
        '　1.ドラムの表示
        '=============================================================================

        If FcEnd = True Then
            Exit Sub
        End If
        '=============================================================================
        '　２－１．絵の基本停止
        'Basic Color Set
        '=============================================================================

        Me.LB1.Font = New System.Drawing.Font(Me.LB1.Font.FontFamily, PreFTSIZE(SDX), Me.LB1.Font.Style)
        ' LB1 gets the text and premeasured size of SDX, the final result, even when a reach will
        ' show other frames first.
        Me.LB1.Text = Kcnt1(SDX)

        ' ATAGAMuse shows the result as PicBack's background picture from PFNM(SDX) instead of the
        ' label; the previous picture is disposed before the new one replaces it.
        If ATAGAMuse = True Then
            PicBack.BackgroundImageLayout = ImageLayout.Stretch
            If PicBack.BackgroundImage IsNot Nothing Then PicBack.BackgroundImage.Dispose()
            PicBack.BackgroundImage = Image.FromFile(PFNM(SDX))
            LB1.Visible = False
        Else
            LB1.Visible = True
        End If

        ' No reach: the result sound Kcnt2(TSdx) + 1 plays (TSdx is SDX here), border flashing
        ' stops, and NMX records the frame shown.
        If StpReachsyu = 0 Then
            Call SndSTP()
            Call SndGO(Kcnt2(TSdx) + 1)
            Call Waku_STP()
            NMX = TSdx
        Else
            ' Reach: 開始2 starts the RehTime clock read inside ReachACT, and sound 4 with border
            ' mode 1 runs through the reach.
            ReachActDone = False
            開始2 = timeGetTime()
            PreNMX = TSdx
            Call SndSTP()
            Call SndGO(4)
            Call Waku_GO(1)
            If DrmForw = 0 Or DrmForw = 1 Then Call ReachACT()
            If DrmForw = 2 Or DrmForw = 3 Then Call H_ReachACT()

            ' ReachACT returns only once the reach has ended or FcEnd is set, so this wait ends at
            ' once either way; FcEnd is tested because an interrupted reach never sets
            ' ReachActDone.
            Do
                If ReachActDone = True Or FcEnd = True Then Exit Do
                System.Windows.Forms.Application.DoEvents()
            Loop
        End If


        ' TMR_BK3 blinks the strip and switches itself off after FrhTime; the loop keeps messages
        ' moving until then.
        If StpFrsh = True Then
            Call Waku_GO(2)
            開始3 = timeGetTime()
            TMR_BK3.Enabled = True
            Do
                If TMR_BK3.Enabled = False Or FcEnd = True Then Exit Do
                System.Windows.Forms.Application.DoEvents()
            Loop
        End If
        ' After a close request DRM_Stop is skipped, so DRMACT stays True and no new run can
        ' start.
        If FcEnd = True Then Exit Sub
        Call Waku_STP()
        Call DRM_Stop()
    End Sub
    ''' <summary>
    ''' Pixels the vertical reel must still travel to bring frame N5 into view, wrapping through
    ''' HeGK when the frame lies behind. FL1 is 0 for NTop falling and 1 for NTop rising. Example
    ''' with HeGK 3000 (Kind 10, GAM_H2 300): NTop -2700 and N5 2 (Vdat 600). With FL1 0, 600 - 2700
    ''' &lt; 0, so the result is 3000 - 2700 + 600 = 900; with FL1 1 it is 2700 - 600 = 2100. The
    ''' result is 0 when the frame is exactly in view.
    ''' </summary>
    Private Function DrmSabun(ByVal N5 As Integer, ByVal FL1 As Integer) As Long
        If FL1 = 0 Then
            '                     動作方向が0 上→下
            If Vdat(N5) - Math.Abs(NTop) >= 0 Then
                DrmSabun = Vdat(N5) - Math.Abs(NTop)
            Else
                DrmSabun = HeGK - Math.Abs(NTop) + Vdat(N5)
            End If
        Else
            '                     動作方向が1  下→上
            If Math.Abs(NTop) - Vdat(N5) >= 0 Then
                DrmSabun = Math.Abs(NTop) - Vdat(N5)
            Else
                DrmSabun = HeGK + Math.Abs(NTop) - Vdat(N5)
            End If
        End If
    End Function
    ''' <summary>
    ''' Main vertical spin. Each pass may pause for GInt5, measures the distance to TSdx, advances
    ''' DrmActLevel, moves NTop by NTopAdd with wrap-around, sets PIC1.Top and pumps messages.
    ''' Phases: 1 accelerates, 2 holds full speed until StpTime or KeySX, 3 waits for the target, 4
    ''' to 6 cut speed to 1/2, 1/4 and 1/8 within 4, 2 and 1 frames, 7 to 9 use 3, 2 and 1 px within
    ''' 150, 100 and 50 px, 10 creeps onto -Vdat(TSdx), and 11 ends.
    ''' </summary>
    Private Sub DrmMovAct()
        Dim Nsabun As Long
        Do
            If FcEnd = True Then Exit Do
            If GInt5 > 0 Then
                Call TMwaitMM(GInt5)
            End If
            If DrmForw = 0 Then
                Nsabun = DrmSabun(TSdx, 0)
            End If
            If DrmForw = 1 Then
                Nsabun = DrmSabun(TSdx, 1)
            End If
            ' Example with TopSpeed 30 and GAM_H2 300: 15 px under 1200 px to go, 7.5 under 600,
            ' 3.75 under 300, then 3, 2 and 1 px under 150, 100 and 50.
            Select Case DrmActLevel
                Case 1
                    If NTopAdd < TopSpeed Then
                        NTopAdd = NTopAdd + TopINC
                    Else
                        NTopAdd = TopSpeed
                        DrmActLevel = 2
                    End If
                Case 2
                    停止 = timeGetTime()       ' 停止時刻の記録
                    経過 = (停止 - 開始) / 1000
                    ' Ends full speed when StpTime has passed since 開始 or a stop click or Enter
                    ' has set KeySX; either way the landing phases still follow.
                    If 経過 > StpTime Or KeySX = True Then
                        DRMSTP = True
                        DrmActLevel = 3
                    End If
                Case 3
                    ' Fires once NTop is within one full-speed step of -Vdat(TSdx), on the side
                    ' where |NTop| exceeds Vdat(TSdx). For DrmForw 0 that is just past the target,
                    ' so DrmSabun then gives almost a full turn to go. For DrmForw 1 it is just
                    ' before the target, with only a short distance left.
                    If (Math.Abs(NTop + Vdat(TSdx)) <= TopSpeed) And Math.Abs(NTop) > Vdat(TSdx) Then
                        DrmActLevel = 4
                    End If
                Case 4
                    If Nsabun < 4 * HeSig Then
                        DrmActLevel = 5
                        NTopAdd = TopSpeed / 2
                    End If
                Case 5
                    If Nsabun < 2 * HeSig Then
                        NTopAdd = TopSpeed / 4
                        DrmActLevel = 6
                    End If
                Case 6
                    If Nsabun < HeSig Then
                        NTopAdd = TopSpeed / 8
                        DrmActLevel = 7
                    End If
                Case 7
                    If Nsabun < 150 Then
                        NTopAdd = 3
                        DrmActLevel = 8
                    End If
                Case 8
                    If Nsabun < 100 Then
                        NTopAdd = 2
                        DrmActLevel = 9
                    End If
                Case 9
                    If Nsabun < 50 Then
                        NTopAdd = 1
                        DrmActLevel = 10
                    End If
                Case 10
                    ' Exact equality can be reached because the step is now 1 px and NTop holds
                    ' whole numbers.
                    If NTop = -Vdat(TSdx) Then
                        DrmActLevel = 11
                        NTopAdd = 0
                    End If
            End Select
            If DrmForw = 0 Then
                '                     動作方向が上→下
                NTop = NTop - NTopAdd
                ' Keeps NTop in (-HeGK, 0], so frame i always sits at -Vdat(i) whatever the turn.
                If NTop <= -HeGK Then
                    NTop = NTop + HeGK
                End If
            End If
            If DrmForw = 1 Then
                '                     動作方向が下→上
                NTop = NTop + NTopAdd
                ' Same range kept while NTop rises.
                If NTop > 0 Then
                    NTop = NTop - HeGK
                End If
            End If

            Me.PIC1.Top = NTop
            System.Windows.Forms.Application.DoEvents()
            ' Tested after drawing so the final landing position is on screen before the loop
            ' ends.
            If DrmActLevel = 11 Then Exit Do
            ' With KeyStpUse set, the stop cursor appears once full speed is reached, and phase 3
            ' withdraws it, so a stop request is accepted only during phase 2.
            If DrmActLevel >= 2 And IconLevel = 1 And KeyStpUse = True Then
                IconLevel = 2
                UseStop = True
                Me.Cursor = New Cursor(My.Application.Info.DirectoryPath & "\stop.ico")
            End If
            If DrmActLevel >= 3 And IconLevel = 2 Then
                Me.Cursor = Cursors.No
                IconLevel = 3
                UseStop = False
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Vertical reach. After the spin has landed on TSdx, the reel moves back and forth between
    ''' TSdx and TSdx2 (kinds 4 and 5 slide the PIC2 composite instead) until RehTime has passed
    ''' since 開始2. It then makes a last move onto SDX, plays the result sound and starts Tmr_Snd for
    ''' its length. Each move runs to the end inside a ReachPt function; PreNMX is the frame in view
    ''' and NMX the one being moved to.
    ''' </summary>
    Private Sub ReachACT()
        Dim RchPtJDG As Boolean
        ' Kinds 4 and 5 need their candidate frames drawn into PIC2 before any slide.
        If StpReachsyu = 4 Then
            Call PicRchSet(TSdx, TSdx2)
        End If
        If StpReachsyu = 5 Then
            Call PicRchSet3(TSdx2, TSdx, TSdx3)
        End If
        PreNMX = TSdx
        NMX = TSdx2
        Do
            If FcEnd = True Then Exit Sub

            停止2 = timeGetTime() ' 停止時刻の記録
            経過2 = (停止2 - 開始2) / 1000
            ' Time is checked only between moves, so the last move starts only after the current
            ' one ends.
            If 経過2 >= RehTime Then
                NMX = SDX

                Select Case StpReachsyu
                    Case 1
                        ' The last move goes to SDX from whichever candidate is in view.
                        RchPtJDG = ReachPt1(PreNMX, SDX)        '   1=リーチの動作処理      (Reach)
                    Case 2
                        RchPtJDG = ReachPt3(PreNMX, SDX)        '   1-1=リーチの動作処理      (Reach)
                    Case 3  '3用
                        If RchFL3 = 0 Then
                            RchFL3 = 1
                            RchPtJDG = ReachPt3(PreNMX, SDX)        '   1=リーチの動作処理      (Reach)
                        Else
                            RchFL3 = 0
                            RchPtJDG = ReachPt1(PreNMX, SDX)        '   1=リーチの動作処理      (Reach)
                        End If
                    Case 4
                        ' The kind 4 slide always comes back to TSdx between passes, so when the
                        ' result is the other frame a half pass (HFStop) stops on it; when TSdx is
                        ' the result, nothing moves. PIC1 is then placed on SDX and shown in place
                        ' of PIC2.
                        If TSdx <> SDX Then
                            RchPtJDG = ReachPt2(PreNMX, SDX, True)  '   2=リーチの動作処理      (Reach)
                        Else
                            RchPtJDG = True
                        End If
                        Me.PIC1.Top = -Vdat(SDX)
                        NTop = -Vdat(SDX)
                        Me.PIC1.Visible = True
                        Me.PIC2.Visible = False
                        Call TMwaitMM(300)
                    Case 5
                        ' Kind 5 rests on the middle frame TSdx; the result is reached by stopping
                        ' part way through a pass, on the later frame TSdx3 or the earlier frame
                        ' TSdx2.
                        If TSdx <> SDX Then
                            If TSdx3 = SDX Then RchPtJDG = ReachPt5(True, False)  '   2=リーチの動作処理      (Reach)
                            If TSdx2 = SDX Then RchPtJDG = ReachPt5(False, True)  '   2=リーチの動作処理      (Reach)
                        Else
                            RchPtJDG = True
                        End If
                        Me.PIC1.Top = -Vdat(SDX)
                        NTop = -Vdat(SDX)
                        Me.PIC1.Visible = True
                        Me.PIC2.Visible = False
                        Call TMwaitMM(300)
                End Select
                ' Tested before the wait because ReachPt1 and ReachPt3 return False when FcEnd
                ' cuts them short, and the wait below would then never end.
                If FcEnd = True Then
                    Exit Sub
                End If
                Do
                    If RchPtJDG = True Then Exit Do
                    System.Windows.Forms.Application.DoEvents()
                Loop
                ' Kcnt2(SDX) + 1 picks the result sound. For example, SndLength 2350 gives snd_max
                ' 23, and Tmr_Snd switches off on its 24th tick, which DRM_Stop waits for.
                Call TMwaitMM(300)
                Call SndSTP()
                Call SndGO(Kcnt2(SDX) + 1)
                snd_max = Fix(SndLength(Kcnt2(SDX) + 1) / 100)
                Me.Tmr_Snd.Enabled = True
                Exit Do
            End If

            ' Ordinary move from the frame in view to the other candidate.
            Select Case StpReachsyu
                Case 1
                    RchPtJDG = ReachPt1(PreNMX, NMX)        '   1=リーチの動作処理      (Reach)
                Case 2
                    RchPtJDG = ReachPt3(PreNMX, NMX)        '   1-1=リーチの動作処理      (Reach)
                Case 3
                    If RchFL3 = 0 Then
                        RchFL3 = 1
                        RchPtJDG = ReachPt3(PreNMX, NMX)        '   1=リーチの動作処理      (Reach)
                    Else
                        RchFL3 = 0
                        RchPtJDG = ReachPt1(PreNMX, NMX)        '   1=リーチの動作処理      (Reach)
                    End If
                Case 4
                    RchPtJDG = ReachPt2(PreNMX, NMX, False) '   2=リーチの動作処理      (Reach)
                Case 5
                    RchPtJDG = ReachPt5(False, False) '   2=リーチの動作処理      (Reach)
            End Select
            If FcEnd = True Then
                Exit Sub
            End If
            Do
                If RchPtJDG = True Then Exit Do
                System.Windows.Forms.Application.DoEvents()
            Loop

            ' Swaps the target so the next move goes back: TSdx, TSdx2, TSdx and so on.
            PreNMX = NMX
            If NMX = TSdx Then
                NMX = TSdx2
            Else
                NMX = TSdx
            End If
            System.Windows.Forms.Application.DoEvents()
        Loop
        ' Reached only through the last move's Exit Do; FcEnd exits skip it.
        ReachActDone = True
    End Sub
    ''' <summary>
    ''' Builds the kind 4 composite: frames N1 and N2 from PFNM2, side by side, each GAM_W2 × GAM_H2
    ''' and drawn one pixel in from the top-left corner, in a bitmap two frames wide that PIC2 gets.
    ''' PIC2 is parked hidden to the right of the viewport until ReachPt2 shows it. The old image is
    ''' disposed first, and the return value is always 0.
    ''' </summary>
    Private Function PicRchSet(ByVal N1 As Integer, ByVal N2 As Integer) As Long
        Dim ww As Integer
        Dim hh As Integer
        ww = 2 * GAM_W2
        hh = GAM_H2
        Me.PIC2.Visible = False
        Me.PIC2.Width = ww
        Me.PIC2.Height = hh
        Me.PIC2.Top = 0
        Me.PIC2.Left = (2 * GAM_W2 - 1)
        Dim bm1 As Bitmap = New Bitmap(ww, hh)
        Dim gr1 As Graphics = Graphics.FromImage(bm1)
        Dim i1, i2 As Image
        i1 = Image.FromFile(PFNM2(N1))
        gr1.DrawImage(i1, 1, 1, GAM_W2, GAM_H2)
        i1.Dispose()
        i2 = Image.FromFile(PFNM2(N2))
        gr1.DrawImage(i2, 1 + GAM_W2, 1, GAM_W2, GAM_H2)
        i2.Dispose()
        gr1.Dispose()
        If Me.PIC2.Image IsNot Nothing Then Me.PIC2.Image.Dispose()
        Me.PIC2.Image = bm1
        PicRchSet = 0
    End Function
    ''' <summary>
    ''' Three-frame version for kind 5, with N1, N2 and N3 from left to right. ReachACT passes
    ''' TSdx2, TSdx and TSdx3, so the spin result sits in the middle; ReachPt5 positions PIC2.
    ''' </summary>
    Private Function PicRchSet3(ByVal N1 As Integer, ByVal N2 As Integer, ByVal n3 As Integer) As Long
        Dim ww As Integer
        Dim hh As Integer
        ww = 3 * GAM_W2
        hh = GAM_H2
        Me.PIC2.Visible = False
        Me.PIC2.Width = ww
        Me.PIC2.Height = hh
        Dim bm1 As Bitmap = New Bitmap(ww, hh)
        Dim gr1 As Graphics = Graphics.FromImage(bm1)
        Dim i1 As Image
        i1 = Image.FromFile(PFNM2(N1))
        gr1.DrawImage(i1, 1, 1, GAM_W2, GAM_H2)
        i1.Dispose()
        Dim i2 As Image
        i2 = Image.FromFile(PFNM2(N2))
        gr1.DrawImage(i2, 1 + GAM_W2, 1, GAM_W2, GAM_H2)
        i2.Dispose()
        Dim i3 As Image
        i3 = Image.FromFile(PFNM2(n3))
        gr1.DrawImage(i3, 1 + 2 * GAM_W2, 1, GAM_W2, GAM_H2)
        i3.Dispose()
        gr1.Dispose()
        If Me.PIC2.Image IsNot Nothing Then Me.PIC2.Image.Dispose()
        Me.PIC2.Image = bm1
        PicRchSet3 = 0
    End Function
    ''' <summary>
    ''' One forward reach move of the vertical reel, in the DrmForw direction, onto frame N2.
    ''' Phases: 1 accelerates, 2 waits until the reel is within a full-speed step of N2 (as in
    ''' DrmMovAct phase 3), 3 to 5 cut speed to 1/2, 1/4 and 1/8 within 2, 1 and ½ frames, 6 and 7
    ''' use 2 and 1 px within 40 and 10 px, and 8 stops on -Vdat(N2). Returns True on landing and
    ''' False when FcEnd cuts the move short.
    ''' </summary>
    Private Function ReachPt1(ByVal N1 As Integer, ByVal N2 As Integer) As Boolean
        Dim Nsabun As Long
        DrmActLevel2 = 1
        ReachPt1 = False
        Do
            If FcEnd = True Then Exit Function
            If GReach5 > 0 Then
                Call TMwaitMM(GReach5)
            End If
            If DrmForw = 0 Then
                Nsabun = DrmSabun(N2, 0)
            End If
            If DrmForw = 1 Then
                Nsabun = DrmSabun(N2, 1)
            End If
            Select Case DrmActLevel2
                Case 1
                    If NTopAdd < TopSpeed Then
                        NTopAdd = NTopAdd + TopINC
                    Else
                        NTopAdd = TopSpeed
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If (Math.Abs(NTop + Vdat(N2)) <= TopSpeed) And Math.Abs(NTop) > Vdat(N2) Then
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If Nsabun < 2 * HeSig Then
                        DrmActLevel2 = 4
                        NTopAdd = TopSpeed / 2
                    End If
                Case 4
                    If Nsabun < HeSig Then
                        NTopAdd = TopSpeed / 4
                        DrmActLevel2 = 5
                    End If
                Case 5
                    If Nsabun < HeSig / 2 Then
                        NTopAdd = TopSpeed / 8
                        DrmActLevel2 = 6
                    End If
                Case 6
                    If Nsabun < 40 Then
                        NTopAdd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If Nsabun < 10 Then
                        NTopAdd = 1
                        DrmActLevel2 = 8
                    End If
                Case 8
                    If NTop = -Vdat(N2) Then
                        DrmActLevel2 = 9
                        NTopAdd = 0
                        Exit Do
                    End If
            End Select
            If DrmForw = 0 Then
                '                     動作方向が上→下
                NTop = NTop - NTopAdd
                If NTop <= -HeGK Then
                    NTop = NTop + HeGK
                End If
            End If
            If DrmForw = 1 Then
                '                     動作方向が下→上
                NTop = NTop + NTopAdd
                If NTop > 0 Then
                    NTop = NTop - HeGK
                End If
            End If
            Me.PIC1.Top = NTop
            System.Windows.Forms.Application.DoEvents()
        Loop
        System.Windows.Forms.Application.DoEvents()
        ReachPt1 = True

    End Function
    ''' <summary>
    ''' Kind 4 slide pass, with PIC2 shown in place of PIC1. Mleft goes down from 0 (left frame in
    ''' view) until wRight, the left edge of the right frame, reaches 0, then back up to 0. The
    ''' speed ramps in steps of 3 to IPT3, drops to 3 px once wRight &lt; IPT3 and to 1 px once
    ''' wRight &lt; IPT4, and the way back mirrors this. With HFStop the pass ends on the right
    ''' frame. Every exit, FcEnd included, returns True.
    ''' </summary>
    Private Function ReachPt2(ByVal N1 As Integer, ByVal N2 As Integer, ByVal HFStop As Boolean) As Boolean
        ReachPt2 = False
        DrmActLevel2 = 1
        Mleft = 0
        Madd = 0
        Dim IPT3 As Integer
        Dim IPT4 As Integer
        ' Example: DrmSizePt 100 gives IPT3 60 and IPT4 10; DrmSizePt 15 gives IPT3 9 and IPT4 1,
        ' raised to 2.
        IPT3 = Int(60 * DrmSizePt / 100)
        IPT4 = Int(10 * DrmSizePt / 100)
        If IPT4 < 2 Then IPT4 = 2
        ' Left stays at Mleft - 1 throughout because PicRchSet draws its frames one pixel in.
        Me.PIC2.Left = -1
        Me.PIC2.Top = 0
        Me.PIC1.Visible = False
        Me.PIC2.Visible = True
        N35 = N35 + 1

        Do
            If FcEnd = True Then
                ReachPt2 = True
                Exit Function
            End If
            If GReach6 > 0 Then
                Call TMwaitMM(GReach6)
            End If
            Dim wRight As Long
            wRight = Mleft + GAM_W2
            Select Case DrmActLevel2
                Case 1
                    ' Madd moves in steps of 3, so an IPT3 that is not a multiple of 3 passes it
                    ' once and is then set to -IPT3.
                    If Madd > -IPT3 Then
                        Madd = Madd - 3
                    Else
                        Madd = -IPT3
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If wRight < IPT3 Then
                        Madd = -3
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If wRight < IPT4 Then
                        DrmActLevel2 = 4
                        Madd = -1
                    End If
                Case 4
                    If wRight <= 0 Then
                        DrmActLevel2 = 5
                        Madd = 0
                        If HFStop = True Then
                            ReachPt2 = True
                            Exit Function
                        End If
                    End If
                Case 5
                    If Madd < IPT3 Then
                        Madd = Madd + 3
                    Else
                        Madd = IPT3
                        DrmActLevel2 = 6
                    End If
                Case 6
                    If Mleft > -IPT3 Then
                        Madd = 3
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If Mleft > -IPT4 Then
                        Madd = 1
                        DrmActLevel2 = 8
                    End If
                Case 8
                    If Mleft >= 0 Then
                        Madd = 0
                        DrmActLevel2 = 9
                        System.Windows.Forms.Application.DoEvents()
                        Exit Do
                    End If
            End Select
            Mleft = Mleft + Madd
            Me.PIC2.Left = Mleft - 1
            Me.PIC2.Top = 0
            System.Windows.Forms.Application.DoEvents()
        Loop

        ReachPt2 = True

    End Function
    ''' <summary>
    ''' Same phases and thresholds as ReachPt1, but the reel runs against DrmForw: DrmSabun is asked
    ''' with the opposite flag and NTop moves the other way. Kind 2 reaches therefore turn the reel
    ''' backwards, and kind 3 alternates this with ReachPt1.
    ''' </summary>
    Private Function ReachPt3(ByVal N1 As Integer, ByVal N2 As Integer) As Boolean
        Dim Nsabun As Long
        DrmActLevel2 = 1
        ReachPt3 = False
        Do
            If FcEnd = True Then Exit Function
            If GReach5 > 0 Then
                Call TMwaitMM(GReach5)
            End If
            If DrmForw = 0 Then
                Nsabun = DrmSabun(N2, 1)
            End If
            If DrmForw = 1 Then
                Nsabun = DrmSabun(N2, 0)
            End If
            Select Case DrmActLevel2
                Case 1
                    If NTopAdd < TopSpeed Then
                        NTopAdd = NTopAdd + TopINC
                    Else
                        NTopAdd = TopSpeed
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If (Math.Abs(NTop + Vdat(N2)) <= TopSpeed) And Math.Abs(NTop) > Vdat(N2) Then
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If Nsabun < 2 * HeSig Then
                        DrmActLevel2 = 4
                        NTopAdd = TopSpeed / 2
                    End If
                Case 4
                    If Nsabun < HeSig Then
                        NTopAdd = TopSpeed / 4
                        DrmActLevel2 = 5
                    End If
                Case 5
                    If Nsabun < HeSig / 2 Then
                        NTopAdd = TopSpeed / 8
                        DrmActLevel2 = 6
                    End If
                Case 6
                    If Nsabun < 40 Then
                        NTopAdd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If Nsabun < 10 Then
                        NTopAdd = 1
                        DrmActLevel2 = 8
                    End If
                Case 8
                    If NTop = -Vdat(N2) Then
                        DrmActLevel2 = 9
                        NTopAdd = 0
                        Exit Do
                    End If
            End Select
            If DrmForw = 1 Then
                '                     動作方向が上→下
                NTop = NTop - NTopAdd
                If NTop <= -HeGK Then
                    NTop = NTop + HeGK
                End If
            End If
            If DrmForw = 0 Then
                '                     動作方向が下→上
                NTop = NTop + NTopAdd
                If NTop > 0 Then
                    NTop = NTop - HeGK
                End If
            End If
            Me.PIC1.Left = 0
            Me.PIC1.Top = NTop
            System.Windows.Forms.Application.DoEvents()
        Loop
        System.Windows.Forms.Application.DoEvents()
        ReachPt3 = True
    End Function
    ''' <summary>
    ''' Kind 5 slide pass over the three-frame composite (TSdx2, TSdx, TSdx3 from left to right),
    ''' starting with the middle frame in view (Mleft = -GAM_W2). Phases 1 to 4 slide until the
    ''' right frame is in view (wRight ≤ 0, where RStop ends), 5 to 8 come back to the middle (wLeft
    ''' ≥ 0), 9 to 12 go on to the left frame (Mleft ≥ 0, where LStop ends), and 13 to 16 return
    ''' toward the middle. The speed ramps by 1 px to IPT3, then drops to 2 px inside IPT4 and 1 px
    ''' inside IPT5. Every exit returns True.
    ''' </summary>
    Private Function ReachPt5(ByVal RStop As Boolean, ByVal LStop As Boolean) As Boolean
        ReachPt5 = False
        DrmActLevel2 = 1
        Mleft = -GAM_W2
        Madd = 0
        Dim IPT3 As Integer
        Dim IPT4 As Integer
        Dim IPT5 As Integer
        IPT3 = Int(20 * DrmSizePt / 100)
        IPT4 = Int(40 * DrmSizePt / 100)
        IPT5 = Int(10 * DrmSizePt / 100)
        ' The floors keep small viewports moving: DrmSizePt 30 gives IPT3 6 and IPT4 12, and IPT5
        ' is raised from 3 to 5.
        If IPT3 < 2 Then IPT3 = 2
        If IPT4 < 10 Then IPT4 = 10
        If IPT5 < 5 Then IPT5 = 5
        Me.PIC2.Left = -GAM_W2
        Me.PIC2.Top = 0
        Me.PIC1.Visible = False
        Me.PIC2.Visible = True
        N35 = N35 + 1
        If PIC2.Visible = False Then
            Me.PIC2.Visible = True
        End If

        Do
            If FcEnd = True Then
                ReachPt5 = True
                Exit Function
            End If

            If GReach6 > 0 Then
                Call TMwaitMM(GReach6)
            End If
            Dim wRight As Long
            Dim wLeft As Long
            wRight = Mleft + 2 * GAM_W2
            wLeft = Mleft + GAM_W2
            Select Case DrmActLevel2
                Case 1
                    If Madd > -IPT3 Then
                        Madd = Madd - 1
                    Else
                        Madd = -IPT3
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If wRight < IPT4 Then
                        Madd = -2
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If wRight < IPT5 Then
                        DrmActLevel2 = 4
                        Madd = -1
                    End If
                Case 4
                    If wRight <= 0 Then
                        DrmActLevel2 = 5
                        Madd = 0
                        If RStop = True Then
                            ReachPt5 = True
                            Exit Function
                        End If
                    End If
                Case 5
                    If Madd < IPT3 Then
                        Madd = Madd + 1
                    Else
                        Madd = IPT3
                        DrmActLevel2 = 6
                    End If
                Case 6
                    If wLeft > -IPT4 Then
                        Madd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If wLeft > -IPT5 Then
                        Madd = 1
                        DrmActLevel2 = 8
                    End If
                Case 8
                    If wLeft >= 0 Then
                        Madd = 0
                        DrmActLevel2 = 9
                    End If
                Case 9
                    If Madd < IPT3 Then
                        Madd = Madd + 1
                    Else
                        Madd = IPT3
                        DrmActLevel2 = 10
                    End If
                Case 10
                    If Mleft > -IPT4 Then
                        Madd = 2
                        DrmActLevel2 = 11
                    End If
                Case 11
                    If Mleft > -IPT5 Then
                        Madd = 1
                        DrmActLevel2 = 12
                    End If
                Case 12
                    If Mleft >= 0 Then
                        Madd = 0
                        DrmActLevel2 = 13
                        If LStop = True Then
                            ReachPt5 = True
                            Exit Function
                        End If
                    End If
                Case 13
                    If Madd > -IPT3 Then
                        Madd = Madd - 1
                    Else
                        Madd = -IPT3
                        DrmActLevel2 = 14
                    End If
                Case 14
                    If wLeft < IPT4 Then
                        Madd = -2
                        DrmActLevel2 = 15
                    End If
                Case 15
                    If wLeft < IPT5 Then
                        DrmActLevel2 = 16
                        Madd = -1
                    End If
                ' The loop ends as soon as phase 16 is entered; the lines after the loop then set
                ' PIC2 so the middle frame is exactly in view.
                Case 16
                    If wLeft <= 0 Then
                        DrmActLevel2 = 17
                        Madd = 0
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    Exit Do
            End Select
            Mleft = Mleft + Madd
            Me.PIC2.Left = Mleft - 1
            Me.PIC2.Top = 0
            System.Windows.Forms.Application.DoEvents()
        Loop
        ' Middle frame in view, the resting place between passes that ReachACT relies on.
        Me.PIC2.Left = -GAM_W2 - 1
        Me.PIC2.Top = 0
        ReachPt5 = True
    End Function
    ''' <summary>
    ''' Auto and repeat modes: a tick starts a run when none is active. DRM_Start runs to the end
    ''' inside this handler, so ticks during a run find DRMACT True and do nothing, and the next run
    ''' starts on the first tick after DRM_Stop clears it.
    ''' </summary>
    Private Sub DISP_TM_Tick(sender As Object, e As EventArgs) Handles DISP_TM.Tick
        If Me.DRMACT = False Then
            Call DRM_Start()
        End If
    End Sub

    ''' <summary>
    ''' Ends a run. It holds the result for FrzTime × 1000 through TMwaitMM, waits until Tmr_Snd has
    ''' switched itself off or FcEnd is set, then clears DRMACT, KeySX and DrmActLevel so the next
    ''' start is accepted, and shows the go cursor.
    ''' </summary>
    Private Sub DRM_Stop()
        Call TMwaitMM(1000 * FrzTime)
        ' Only ReachACT starts Tmr_Snd, so after other runs this loop passes straight through.
        Do
            If Tmr_Snd.Enabled = False Or FcEnd = True Then Exit Do
            System.Windows.Forms.Application.DoEvents()
        Loop
        DRMACT = False
        KeySX = False
        DrmActLevel = 0
        Me.Cursor = New Cursor(My.Application.Info.DirectoryPath & "\go.ico")
        If BackGamUse = 0 Then
            Me.BackColor = System.Drawing.ColorTranslator.FromWin32(C7_Win1)
        End If
    End Sub
    ''' <summary>
    ''' Finds, for each frame text Kcnt1(i), the largest font that fits one frame. LB1 sizes itself
    ''' to its text, and the font size rises from 50 in steps of 20 until the label is as tall as
    ''' GAM_H2 or as wide as GAM_W2; 20 is then taken off and the size stored in PreFTSIZE(i). For
    ''' example, if 130 is the first size to reach a limit, 110 is stored. If no size up to 800
    ''' reaches one, FT2 keeps the previous frame's value (0 for the first). LB1 then goes back to a
    ''' fixed, centred, frame-sized label.
    ''' </summary>
    Private Sub GamemSet_AtaTxt()
        Dim FT2 As Integer
        Dim ii As Integer
        Dim iJJ As Integer
        Dim ITK As Integer
        Dim Tx_S As Long
        Dim Ty_S As Long
        Tx_S = GAM_W2
        Ty_S = GAM_H2
        ITK = 20
        If BackGamUse = 0 Then
            Me.BackColor = System.Drawing.ColorTranslator.FromWin32(C7_Win1)
        End If
        LB1.ForeColor = System.Drawing.ColorTranslator.FromWin32(C7_Win2)
        LB1.AutoSize = True
        LB1.TextAlign = ContentAlignment.TopLeft
        LB1.Left = 0
        LB1.Top = 0
        If C7_Win_Bold = True Then
            LB1.Font = New System.Drawing.Font(C7_Win_Name, 8, FontStyle.Bold)
        Else
            LB1.Font = New System.Drawing.Font(C7_Win_Name, 8, FontStyle.Regular)
        End If

        For iJJ = 0 To Kind - 1
            LB1.Text = Kcnt1(iJJ)
            For ii = 50 To 800 Step 20
                ' Empty text becomes * so the label still has a size to measure.
                If IsDBNull(LB1.Text) = True Then LB1.Text = "*"
                If LB1.Text = "" Then LB1.Text = "*"
                LB1.Font = New System.Drawing.Font(LB1.Font.FontFamily, ii, LB1.Font.Style)
                If LB1.Height >= Ty_S Then
                    FT2 = ii - ITK
                    Exit For
                ElseIf LB1.Width >= Tx_S Then
                    FT2 = ii - ITK
                    Exit For
                End If
            Next
            LB1.Font = New System.Drawing.Font(LB1.Font.FontFamily, FT2, LB1.Font.Style)
            PreFTSIZE(iJJ) = FT2
        Next
        LB1.AutoSize = False
        LB1.TextAlign = ContentAlignment.MiddleCenter
        LB1.Left = 0
        LB1.Top = 0
        LB1.Width = GAM_W2
        LB1.Height = GAM_H2

    End Sub

    ''' <summary>
    ''' Blinks the active strip by toggling its visibility each tick (interval DINT9 × 10 ms, set in
    ''' Load). Once FrhTime has passed since 開始3, it leaves the strip visible and disables itself,
    ''' the signal DRM_Start waits for. For example, DINT9 25 gives 250 ms ticks, so an FrhTime of 2
    ''' ends after about eight toggles.
    ''' </summary>
    Private Sub TMR_BK3_Tick(sender As Object, e As EventArgs) Handles TMR_BK3.Tick
        If Me.RollSyu = 0 Then
            Me.PIC1.Visible = Not Me.PIC1.Visible
        Else
            Me.PXC1.Visible = Not Me.PXC1.Visible
        End If
        停止3 = timeGetTime()
        経過3 = (停止3 - 開始3) / 1000
        If 経過3 >= FrhTime Then
            If Me.RollSyu = 0 Then
                Me.PIC1.Visible = True
            Else
                Me.PXC1.Visible = True
            End If

            TMR_BK3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keyboard counterpart of the mouse handlers. In GamHyoCtl mode, Z or a held Ctrl toggles
    ''' PicBack; with BorderCHG, Shift toggles the window border; while PicBack is hidden other keys
    ''' are ignored. Otherwise a pending AtaTxt swallows the key. Escape closes the form, asking
    ''' first during a run. Enter requests a stop during the stop phase, arms DISP_TM once in modes
    ''' 2 and up, or starts a run in mode 1 or below.
    ''' </summary>
    Private Sub KZ_M5_Disp_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' (ModifierKeys And Keys.Control) = Keys.Control holds for any key pressed while Ctrl is
        ' down, Ctrl itself included.
        If Me.PicBack.Visible = False And (e.KeyCode = Keys.Z Or (Control.ModifierKeys And Keys.Control) = Keys.Control) And GamHyoCtl = True Then
            Me.PicBack.Visible = True
            WakuPaintStart()
            Exit Sub
        ElseIf Me.PicBack.Visible = True And (e.KeyCode = Keys.Z Or (Control.ModifierKeys And Keys.Control) = Keys.Control) And GamHyoCtl = True Then
            Me.PicBack.Visible = False
            Exit Sub
        ElseIf Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None And (Control.ModifierKeys And Keys.Shift) = Keys.Shift And BorderCHG = True Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            WakuPaintStart()
            Exit Sub
        ElseIf Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable And (Control.ModifierKeys And Keys.Shift) = Keys.Shift And BorderCHG = True Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            WakuPaintStart()
            Exit Sub
        ElseIf Me.PicBack.Visible = False Then
            Exit Sub
        End If
        If AtaTxt = True Then
            AtaTxt = False
        Else
            If e.KeyCode = Keys.Escape Then
                If DRMACT = True Then
                    Dim msg As Long
                    msg = MsgBox("強制終了しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "確認")
                    If msg = vbYes Then
                        ' FcEnd is set before Close so the loops of the run still on the call
                        ' stack return and do not keep moving a closing form.
                        FcEnd = True
                        Me.Close()
                        Exit Sub
                    End If
                Else
                    Me.Close()
                    Exit Sub
                End If
            End If
            If UseStop = True And KeyStpUse = True And e.KeyCode = Keys.Enter Then
                KeySX = True
            End If
            ' The first Enter in modes 2 and up arms DISP_TM; its ticks then start the runs.
            If e.KeyCode = Keys.Enter And DisPlayMode >= 2 And DRMACT = False Then
                If StartFlg = False Then
                    StartFlg = True
                    DISP_TM.Enabled = True
                    Exit Sub
                End If
            End If
            If e.KeyCode = Keys.Enter And DRMACT = False And DisPlayMode <= 1 Then
                Call DRM_Start()
            Else

            End If
        End If

    End Sub

    ''' <summary>
    ''' Horizontal counterpart of DrmSabun on NTop2, Vdat2 and HeGK2; FL1 is 0 for NTop2 falling and
    ''' 1 for NTop2 rising.
    ''' </summary>
    Private Function H_DrmSabun(ByVal N5 As Integer, ByVal FL1 As Integer) As Long
        If FL1 = 0 Then
            '                     動作方向が0 上→下
            If Vdat2(N5) - Math.Abs(NTop2) >= 0 Then
                H_DrmSabun = Vdat2(N5) - Math.Abs(NTop2)
            Else
                H_DrmSabun = HeGK2 - Math.Abs(NTop2) + Vdat2(N5)
            End If
        Else
            '                     動作方向が1  下→上
            If Math.Abs(NTop2) - Vdat2(N5) >= 0 Then
                H_DrmSabun = Math.Abs(NTop2) - Vdat2(N5)
            Else
                H_DrmSabun = HeGK2 + Math.Abs(NTop2) - Vdat2(N5)
            End If
        End If
    End Function
    ''' <summary>
    ''' Horizontal spin on PXC1 with the same eleven phases as DrmMovAct, using NTop2, TopSpeed2,
    ''' TopINC2 and the GInt7 pause. Its fixed-pixel phases use 100, 70 and 30 px instead of 150,
    ''' 100 and 50. Style 2 lowers NTop2 and style 3 raises it.
    ''' </summary>
    Private Sub H_DrmMovAct()
        Dim Nsabun As Long
        Dim Wt_Added As Long
        ' If PXC1 is hidden on entry, it becomes the only strip shown.
        If PXC1.Visible = False Then
            PXC1.Visible = True
            PIC1.Visible = False
            PIC2.Visible = False
        End If
        Do
            If FcEnd = True Then Exit Do
            If GInt7 > 0 Then
                Wt_Added = TMwaitMM(GInt7)
            End If
            If DrmForw = 2 Then
                Nsabun = H_DrmSabun(TSdx, 0)
            End If
            If DrmForw = 3 Then
                Nsabun = H_DrmSabun(TSdx, 1)
            End If
            Select Case DrmActLevel
                Case 1
                    If NTopAdd < TopSpeed2 Then
                        NTopAdd = NTopAdd + TopINC2
                    Else
                        NTopAdd = TopSpeed2
                        DrmActLevel = 2
                    End If
                Case 2
                    停止 = timeGetTime()       ' 停止時刻の記録
                    経過 = (停止 - 開始) / 1000
                    If 経過 > StpTime Or KeySX = True Then
                        DRMSTP = True
                        DrmActLevel = 3
                    End If
                Case 3
                    ' Same trigger as DrmMovAct phase 3, on the horizontal strip.
                    If (Math.Abs(NTop2 + Vdat2(TSdx)) <= TopSpeed2) And Math.Abs(NTop2) > Vdat2(TSdx) Then
                        DrmActLevel = 4
                    End If
                Case 4
                    If Nsabun < 4 * HeSig2 Then
                        DrmActLevel = 5
                        NTopAdd = TopSpeed2 / 2
                    End If
                Case 5
                    If Nsabun < 2 * HeSig2 Then
                        NTopAdd = TopSpeed2 / 4
                        DrmActLevel = 6
                    End If
                Case 6
                    If Nsabun < HeSig2 Then
                        NTopAdd = TopSpeed2 / 8
                        DrmActLevel = 7
                    End If
                Case 7
                    If Nsabun < 100 Then
                        NTopAdd = 3
                        DrmActLevel = 8
                    End If
                Case 8
                    If Nsabun < 70 Then
                        NTopAdd = 2
                        DrmActLevel = 9
                    End If
                Case 9
                    If Nsabun < 30 Then
                        NTopAdd = 1
                        DrmActLevel = 10
                    End If
                Case 10
                    If NTop2 = -Vdat2(TSdx) Then
                        DrmActLevel = 11
                        NTopAdd = 0
                    End If
            End Select
            ' A TMwaitMM result of 7 ends the spin at once, before this pass's move, leaving the
            ' strip where it is.
            If Wt_Added = 7 Then Exit Do

            If DrmForw = 2 Then
                '                     動作方向が上→下
                NTop2 = NTop2 - NTopAdd
                If NTop2 <= -HeGK2 Then
                    NTop2 = NTop2 + HeGK2
                End If
            End If
            If DrmForw = 3 Then
                '                     動作方向が下→上
                NTop2 = NTop2 + NTopAdd
                If NTop2 > 0 Then
                    NTop2 = NTop2 - HeGK2
                End If
            End If
            PXC1.Top = 0
            PXC1.Left = NTop2
            System.Windows.Forms.Application.DoEvents()
            If DrmActLevel = 11 Then Exit Do
            If DrmActLevel >= 2 And IconLevel = 1 And KeyStpUse = True Then
                IconLevel = 2
                UseStop = True
                Me.Cursor = New Cursor(My.Application.Info.DirectoryPath & "\stop.ico")
            End If
            If DrmActLevel >= 3 And IconLevel = 2 Then
                Me.Cursor = Cursors.No
                IconLevel = 3
                UseStop = False
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Horizontal counterpart of ReachACT, using the H_ functions and PXC1. The last step plays the
    ''' result sound but sets neither snd_max nor Tmr_Snd.
    ''' </summary>
    Private Sub H_ReachACT()
        Dim RchPtJDG As Boolean

        If StpReachsyu = 4 Then
            Call H_PicRchSet(TSdx, TSdx2)
        End If
        If StpReachsyu = 5 Then
            Call H_PicRchSet3(TSdx2, TSdx, TSdx3)
        End If
        PreNMX = TSdx
        NMX = TSdx2
        Do
            If FcEnd = True Then Exit Sub
            停止2 = timeGetTime() ' 停止時刻の記録
            経過2 = (停止2 - 開始2) / 1000
            If 経過2 >= RehTime Then
                NMX = SDX

                Select Case StpReachsyu
                    Case 1
                        RchPtJDG = H_ReachPt1(PreNMX, SDX)        '   1=リーチの動作処理      (Reach)
                    Case 2
                        RchPtJDG = H_ReachPt3(PreNMX, SDX)        '   1-1=リーチの動作処理      (Reach)
                    Case 3  '3用
                        If RchFL3 = 0 Then
                            RchFL3 = 1
                            RchPtJDG = H_ReachPt3(PreNMX, SDX)        '   1=リーチの動作処理      (Reach)
                        Else
                            RchFL3 = 0
                            RchPtJDG = H_ReachPt1(PreNMX, SDX)        '   1=リーチの動作処理      (Reach)
                        End If
                    Case 4
                        If TSdx <> SDX Then
                            RchPtJDG = H_ReachPt2(PreNMX, SDX, True)  '   2=リーチの動作処理      (Reach)
                        Else
                            RchPtJDG = True
                        End If
                        ' PXC1 is placed on SDX before the pause and shown after it, in place of
                        ' PIC2.
                        Me.PXC1.Left = -Vdat2(SDX)
                        NTop2 = -Vdat2(SDX)
                        Call TMwaitMM(300)
                        Me.PXC1.Visible = True
                        Me.PIC2.Visible = False
                    Case 5
                        If TSdx <> SDX Then
                            If TSdx3 = SDX Then RchPtJDG = H_ReachPt5(True, False)  '   2=リーチの動作処理      (Reach)
                            If TSdx2 = SDX Then RchPtJDG = H_ReachPt5(False, True)  '   2=リーチの動作処理      (Reach)
                        Else
                            RchPtJDG = True
                        End If
                        Me.PXC1.Left = -Vdat2(SDX)
                        NTop2 = -Vdat2(SDX)
                        Call TMwaitMM(300)
                        Me.PXC1.Visible = True
                        Me.PIC2.Visible = False
                End Select
                If FcEnd = True Then
                    Exit Sub
                End If
                Do
                    If RchPtJDG = True Then Exit Do
                    System.Windows.Forms.Application.DoEvents()
                Loop
                Call TMwaitMM(300)
                Call SndSTP()
                Call SndGO(Kcnt2(SDX) + 1)
                Exit Do
            End If
            Select Case StpReachsyu
                Case 1
                    RchPtJDG = H_ReachPt1(PreNMX, NMX)        '   1=リーチの動作処理      (Reach)
                Case 2
                    RchPtJDG = H_ReachPt3(PreNMX, NMX)        '   1-1=リーチの動作処理      (Reach)
                Case 3
                    If RchFL3 = 0 Then
                        RchFL3 = 1
                        RchPtJDG = H_ReachPt3(PreNMX, NMX)        '   1=リーチの動作処理      (Reach)
                    Else
                        RchFL3 = 0
                        RchPtJDG = H_ReachPt1(PreNMX, NMX)        '   1=リーチの動作処理      (Reach)
                    End If
                Case 4
                    RchPtJDG = H_ReachPt2(PreNMX, NMX, False) '   2=リーチの動作処理      (Reach)
                Case 5
                    RchPtJDG = H_ReachPt5(False, False) '   2=リーチの動作処理      (Reach)
            End Select


            If FcEnd = True Then
                Exit Sub
            End If
            Do
                If RchPtJDG = True Then Exit Do
                System.Windows.Forms.Application.DoEvents()
            Loop

            PreNMX = NMX
            If NMX = TSdx Then
                NMX = TSdx2
            Else
                NMX = TSdx
            End If
            System.Windows.Forms.Application.DoEvents()
        Loop
        ReachActDone = True
    End Sub
    ''' <summary>
    ''' Horizontal counterpart of ReachPt1 on PXC1 and NTop2, with the GReach7 pause and the same
    ''' thresholds counted in frame widths.
    ''' </summary>
    Private Function H_ReachPt1(ByVal N1 As Integer, ByVal N2 As Integer) As Boolean
        Dim Nsabun As Long
        DrmActLevel2 = 1
        H_ReachPt1 = False
        Do
            If FcEnd = True Then Exit Function
            If GReach7 > 0 Then
                Call TMwaitMM(GReach7)
            End If
            If DrmForw = 2 Then
                Nsabun = H_DrmSabun(N2, 0)
            End If
            If DrmForw = 3 Then
                Nsabun = H_DrmSabun(N2, 1)
            End If
            Select Case DrmActLevel2
                Case 1
                    If NTopAdd < TopSpeed2 Then
                        NTopAdd = NTopAdd + TopINC2
                    Else
                        NTopAdd = TopSpeed2
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If (Math.Abs(NTop2 + Vdat2(N2)) <= TopSpeed2) And Math.Abs(NTop2) > Vdat2(N2) Then
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If Nsabun < 2 * HeSig2 Then
                        DrmActLevel2 = 4
                        NTopAdd = TopSpeed2 / 2
                    End If
                Case 4
                    If Nsabun < HeSig2 Then
                        NTopAdd = TopSpeed2 / 4
                        DrmActLevel2 = 5
                    End If
                Case 5
                    If Nsabun < HeSig2 / 2 Then
                        NTopAdd = TopSpeed2 / 8
                        DrmActLevel2 = 6
                    End If
                Case 6
                    If Nsabun < 40 Then
                        NTopAdd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If Nsabun < 10 Then
                        NTopAdd = 1
                        DrmActLevel2 = 8
                    End If
                Case 8
                    If NTop2 = -Vdat2(N2) Then
                        DrmActLevel2 = 9
                        NTopAdd = 0
                        Exit Do
                    End If
            End Select
            If DrmForw = 2 Then
                '                     動作方向が上→下
                NTop2 = NTop2 - NTopAdd
                If NTop2 <= -HeGK2 Then
                    NTop2 = NTop2 + HeGK2
                End If
            End If
            If DrmForw = 3 Then
                '                     動作方向が下→上
                NTop2 = NTop2 + NTopAdd
                If NTop2 > 0 Then
                    NTop2 = NTop2 - HeGK2
                End If
            End If
            Me.PXC1.Left = NTop2
            System.Windows.Forms.Application.DoEvents()
        Loop
        System.Windows.Forms.Application.DoEvents()
        H_ReachPt1 = True

    End Function
    ''' <summary>
    ''' Kind 4 slide for the horizontal style. H_PicRchSet stacks its two frames vertically, so
    ''' Mleft drives PIC2.Top, and wRight is the top edge of the lower frame. Here IPT4 (at least 2)
    ''' is the top speed, reached in 1-px steps; inside IPT3 the step drops to 2, and inside IPT5
    ''' (at least 2) to 1. At DrmSizePt 100 that is a ramp to 20 px, then 2 px inside 40 and 1 px
    ''' inside 10. HFStop ends on the lower frame; otherwise the pass returns to the upper one.
    ''' Every exit returns True.
    ''' </summary>
    Private Function H_ReachPt2(ByVal N1 As Integer, ByVal N2 As Integer, ByVal HFStop As Boolean) As Boolean
        Dim IPT3 As Integer
        Dim IPT4 As Integer
        Dim IPT5 As Integer
        IPT3 = Int(40 * DrmSizePt / 100)
        IPT4 = Int(20 * DrmSizePt / 100)
        IPT5 = Int(10 * DrmSizePt / 100)
        If IPT5 < 2 Then IPT5 = 2
        If IPT4 < 2 Then IPT4 = 2
        H_ReachPt2 = False
        DrmActLevel2 = 1
        Mleft = 0
        Madd = 0
        ' The composite's frames start one pixel down, hence Top = Mleft - 1 throughout.
        Me.PIC2.Left = 0
        Me.PIC2.Top = -1
        Me.PXC1.Visible = False
        Me.PIC2.Visible = True
        N35 = N35 + 1

        Do
            If FcEnd = True Then
                H_ReachPt2 = True
                Exit Function
            End If

            If GReach8 > 0 Then
                Call TMwaitMM(GReach8)
            End If

            Dim wRight As Long
            wRight = Mleft + GAM_H2
            Select Case DrmActLevel2
                Case 1
                    If Madd > -IPT4 Then
                        Madd = Madd - 1
                    Else
                        Madd = -IPT4
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If wRight < IPT3 Then
                        Madd = -2
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If wRight < IPT5 Then
                        DrmActLevel2 = 4
                        Madd = -1
                    End If
                Case 4
                    If wRight <= 0 Then
                        DrmActLevel2 = 5
                        Madd = 0
                        If HFStop = True Then
                            H_ReachPt2 = True
                            Exit Function
                        End If
                    End If
                Case 5
                    If Madd < IPT4 Then
                        Madd = Madd + 1
                    Else
                        Madd = IPT4
                        DrmActLevel2 = 6
                    End If
                Case 6
                    If Mleft > -IPT3 Then
                        Madd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If Mleft > -IPT5 Then
                        Madd = 1
                        DrmActLevel2 = 8
                    End If
                Case 8
                    If Mleft >= 0 Then
                        Madd = 0
                        DrmActLevel2 = 9
                        System.Windows.Forms.Application.DoEvents()
                        Exit Do
                    End If
            End Select
            Mleft = Mleft + Madd
            Me.PIC2.Top = Mleft - 1
            System.Windows.Forms.Application.DoEvents()
        Loop

        Me.PIC2.Left = 0
        Me.PIC2.Top = -1
        H_ReachPt2 = True

    End Function
    ''' <summary>
    ''' Backward counterpart of H_ReachPt1, as ReachPt3 is of ReachPt1.
    ''' </summary>
    Private Function H_ReachPt3(ByVal N1 As Integer, ByVal N2 As Integer) As Boolean
        Dim Nsabun As Long
        DrmActLevel2 = 1
        H_ReachPt3 = False
        Do
            If FcEnd = True Then Exit Function
            If GReach7 > 0 Then
                Call TMwaitMM(GReach7)
            End If
            If DrmForw = 2 Then
                Nsabun = H_DrmSabun(N2, 1)
            End If
            If DrmForw = 3 Then
                Nsabun = H_DrmSabun(N2, 0)
            End If
            Select Case DrmActLevel2
                Case 1
                    If NTopAdd < TopSpeed2 Then
                        NTopAdd = NTopAdd + TopINC2
                    Else
                        NTopAdd = TopSpeed2
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If (Math.Abs(NTop2 + Vdat2(N2)) <= TopSpeed2) And Math.Abs(NTop2) > Vdat2(N2) Then
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If Nsabun < 2 * HeSig2 Then
                        DrmActLevel2 = 4
                        NTopAdd = TopSpeed2 / 2
                    End If
                Case 4
                    If Nsabun < HeSig2 Then
                        NTopAdd = TopSpeed2 / 4
                        DrmActLevel2 = 5
                    End If
                Case 5
                    If Nsabun < HeSig2 / 2 Then
                        NTopAdd = TopSpeed2 / 8
                        DrmActLevel2 = 6
                    End If
                Case 6
                    If Nsabun < 40 Then
                        NTopAdd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If Nsabun < 10 Then
                        NTopAdd = 1
                        DrmActLevel2 = 8
                    End If
                Case 8
                    If NTop2 = -Vdat2(N2) Then
                        DrmActLevel2 = 9
                        NTopAdd = 0
                        Exit Do
                    End If
            End Select
            If DrmForw = 2 Then
                '                     動作方向が上→下
                NTop2 = NTop2 + NTopAdd
                If NTop2 > 0 Then
                    NTop2 = NTop2 - HeGK2
                End If
            End If
            If DrmForw = 3 Then
                '                     動作方向が下→上
                NTop2 = NTop2 - NTopAdd
                If NTop2 <= -HeGK2 Then
                    NTop2 = NTop2 + HeGK2
                End If
            End If
            Me.PXC1.Left = NTop2
            System.Windows.Forms.Application.DoEvents()
        Loop
        System.Windows.Forms.Application.DoEvents()
        H_ReachPt3 = True
    End Function
    ''' <summary>
    ''' Vertical-slide counterpart of ReachPt5 for the stacked composite (TSdx2 on top, TSdx in the
    ''' middle, TSdx3 at the bottom). It starts with the middle frame in view and ends with PIC2 set
    ''' back to it. The speed follows H_ReachPt2: a ramp by 1 px to IPT4, then 2 px inside IPT3 and
    ''' 1 px inside IPT5. RStop ends on the bottom frame, LStop on the top one.
    ''' </summary>
    Private Function H_ReachPt5(ByVal RStop As Boolean, ByVal LStop As Boolean) As Boolean
        Dim IPT3 As Integer
        Dim IPT4 As Integer
        Dim IPT5 As Integer
        IPT3 = Int(40 * DrmSizePt / 100)
        IPT4 = Int(20 * DrmSizePt / 100)
        IPT5 = Int(10 * DrmSizePt / 100)
        If IPT5 < 2 Then IPT5 = 2
        If IPT4 < 2 Then IPT4 = 2
        H_ReachPt5 = False
        DrmActLevel2 = 1
        Mleft = -GAM_H2
        Madd = 0
        Me.PIC2.Left = 0
        Me.PIC2.Top = -1 - GAM_H2
        N35 = N35 + 1

        Me.PXC1.Visible = False
        Me.PIC2.Visible = True
        Do
            If FcEnd = True Then
                H_ReachPt5 = True
                Exit Function
            End If
            If GReach8 > 0 Then
                Call TMwaitMM(GReach8)
            End If
            Dim wRight As Long
            Dim wLeft As Long
            wRight = Mleft + 2 * GAM_H2
            wLeft = Mleft + GAM_H2
            Select Case DrmActLevel2
                Case 1
                    If Madd > -IPT4 Then
                        Madd = Madd - 1
                    Else
                        Madd = -IPT4
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If wRight < IPT3 Then
                        Madd = -2
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If wRight < IPT5 Then
                        DrmActLevel2 = 4
                        Madd = -1
                    End If
                Case 4
                    If wRight <= 0 Then
                        DrmActLevel2 = 5
                        Madd = 0
                        If RStop = True Then
                            H_ReachPt5 = True
                            Exit Function
                        End If
                    End If
                Case 5
                    If Madd < IPT4 Then
                        Madd = Madd + 1
                    Else
                        Madd = IPT4
                        DrmActLevel2 = 6
                    End If
                Case 6
                    If wLeft > -IPT3 Then
                        Madd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If wLeft > -IPT5 Then
                        Madd = 1
                        DrmActLevel2 = 8
                    End If
                Case 8
                    If wLeft >= 0 Then
                        Madd = 0
                        DrmActLevel2 = 9
                    End If
                Case 9
                    If Madd < IPT4 Then
                        Madd = Madd + 1
                    Else
                        Madd = IPT4
                        DrmActLevel2 = 10
                    End If
                Case 10
                    If Mleft > -IPT3 Then
                        Madd = 2
                        DrmActLevel2 = 11
                    End If
                Case 11
                    If Mleft > -IPT5 Then
                        Madd = 1
                        DrmActLevel2 = 12
                    End If
                Case 12
                    If Mleft >= 0 Then
                        Madd = 0
                        DrmActLevel2 = 13
                        If LStop = True Then
                            H_ReachPt5 = True
                            Exit Function
                        End If
                    End If
                Case 13
                    If Madd > -IPT4 Then
                        Madd = Madd - 1
                    Else
                        Madd = -IPT4
                        DrmActLevel2 = 14
                    End If
                Case 14
                    If wLeft < IPT3 Then
                        Madd = -2
                        DrmActLevel2 = 15
                    End If
                Case 15
                    If wLeft < IPT5 Then
                        DrmActLevel2 = 16
                        Madd = -1
                    End If
                Case 16
                    If wLeft <= 0 Then
                        DrmActLevel2 = 17
                        Madd = 0
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    Exit Do
            End Select
            Mleft = Mleft + Madd
            Me.PIC2.Top = Mleft - 1
            System.Windows.Forms.Application.DoEvents()
        Loop
        Me.PIC2.Top = -GAM_H2 - 1
        H_ReachPt5 = True
    End Function
    ''' <summary>
    ''' Stacked version of PicRchSet for the horizontal style: N1 above N2 in a GAM_W2 × 2·GAM_H2
    ''' bitmap, each drawn one pixel in; returns 0.
    ''' </summary>
    Private Function H_PicRchSet(ByVal N1 As Integer, ByVal N2 As Integer) As Long
        Dim ww As Integer
        Dim hh As Integer
        ww = GAM_W2
        hh = 2 * GAM_H2
        Me.PIC2.Visible = False
        Me.PIC2.Width = ww
        Me.PIC2.Height = hh
        Dim bm1 As Bitmap = New Bitmap(ww, hh)
        Dim gr1 As Graphics = Graphics.FromImage(bm1)
        Dim i1, i2 As Image
        i1 = Image.FromFile(PFNM2(N1))
        gr1.DrawImage(i1, 1, 1, GAM_W2, GAM_H2)
        i1.Dispose()
        i2 = Image.FromFile(PFNM2(N2))
        gr1.DrawImage(i2, 1, 1 + GAM_H2, GAM_W2, GAM_H2)
        i2.Dispose()
        gr1.Dispose()
        If Me.PIC2.Image IsNot Nothing Then Me.PIC2.Image.Dispose()
        Me.PIC2.Image = bm1
        H_PicRchSet = 0
    End Function

    ''' <summary>
    ''' Three frames stacked from top to bottom; H_ReachACT passes TSdx2, TSdx and TSdx3, so the
    ''' spin result sits in the middle.
    ''' </summary>
    Private Function H_PicRchSet3(ByVal N1 As Integer, ByVal N2 As Integer, ByVal N3 As Integer) As Long
        Dim ww As Integer
        Dim hh As Integer
        ww = GAM_W2
        hh = 3 * GAM_H2
        Me.PIC2.Visible = False
        Me.PIC2.Width = ww
        Me.PIC2.Height = hh
        Dim bm1 As Bitmap = New Bitmap(ww, hh)
        Dim gr1 As Graphics = Graphics.FromImage(bm1)
        Dim i1, i2, i3 As Image
        i1 = Image.FromFile(PFNM2(N1))
        gr1.DrawImage(i1, 1, 1, GAM_W2, GAM_H2)
        i1.Dispose()
        i2 = Image.FromFile(PFNM2(N2))
        gr1.DrawImage(i2, 1, 1 + GAM_H2, GAM_W2, GAM_H2)
        i2.Dispose()
        i3 = Image.FromFile(PFNM2(N3))
        gr1.DrawImage(i3, 1, 1 + 2 * GAM_H2, GAM_W2, GAM_H2)
        i3.Dispose()
        gr1.Dispose()
        If Me.PIC2.Image IsNot Nothing Then Me.PIC2.Image.Dispose()
        Me.PIC2.Image = bm1
        H_PicRchSet3 = 0
    End Function

    ''' <summary>
    ''' Sorts a point in the GAM_W3 × GAM_H3 form by the two diagonals: 0 for the top triangle, 1
    ''' bottom, 2 left, 3 right. A00 is 1 when the point is on or below the line from the top-left
    ''' to the bottom-right corner; A11 is 1 when it is on or below the line from the top-right to
    ''' the bottom-left corner. x1 below 1 returns 1, and x1 equal to GAM_W3 returns 3, which keeps
    ''' both divisions off zero. Example at 800 × 600: the point (400, 100) gives ratios 0.25 and
    ''' 0.25, both under 0.75, so the result is 0.
    ''' </summary>
    Private Function DrmFF(ByVal x1 As Single, ByVal y1 As Single) As Short
        Dim A00, A11 As Short
        DrmFF = 1
        If x1 < 1 Then
            DrmFF = 1
        ElseIf x1 = GAM_W3 Then
            DrmFF = 3
        Else
            If y1 / x1 < GAM_H3 / GAM_W3 Then
                A00 = 0
            Else
                A00 = 1
            End If
            If y1 / (GAM_W3 - x1) < GAM_H3 / GAM_W3 Then
                A11 = 0
            Else
                A11 = 1
            End If
            If A00 = 0 And A11 = 0 Then
                DrmFF = 0
            End If
            If A00 = 1 And A11 = 1 Then
                DrmFF = 1
            End If
            If A00 = 1 And A11 = 0 Then
                DrmFF = 2
            End If
            If A00 = 0 And A11 = 1 Then
                DrmFF = 3
            End If
        End If
    End Function
    ''' <summary>
    ''' Prepares the form before it shows. It reads the settings and the task table, picks the start
    ''' frame, moves the strips into PicBack, lays everything out, measures the fonts and hooks
    ''' child clicks. It then announces the mode and works out the border rectangle and DrmSizePt.
    ''' An error in the main block is shown as a message and loading goes on.
    ''' </summary>
    Private Sub KZ_M5_Disp_Load(sender As Object, e As EventArgs) Handles Me.Load
        TyuSyu = 5
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        If TopHyo = True Then
            Me.TopMost = True
        End If
        Me.Text = SlotFormName
        System.Windows.Forms.Application.DoEvents()
        Dim jj, DRMV_NM1 As Long
        Try
            FcEnd = False
            Call KanriRead()
            DataRead()
            If BorderCHG = True Then Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            If FormSizeA = True Then
                ' GAM_W3 × GAM_H3 is the form size: the full GAM_W × GAM_H when FormSizeA is set,
                ' otherwise the stored form size.
                GAM_W3 = GAM_W
                GAM_H3 = GAM_H
            Else
                GAM_W3 = FormSizeX
                GAM_H3 = FormSizeY
            End If

            If DisPlayMode <= 3 Then
                ' TaskRead gives the number of table rows, the upper bound for KzKKK in DRM_Start.
                KzKKKMax = TaskRead(SgFlName)
                Call TaskCHeck(KzKKKMax, Kind)
            Else
                KzKKKMax = 9999999
            End If

            Randomize()
            ' DispStartNo 99 picks a random start frame from 0 to Kind - 1; other values count
            ' from 1. NMX must be set here, before GamenSet_BOX positions the strips on it.
            If DispStartNo = 99 Then
                NMX = Int(Kind * Rnd())
            Else
                NMX = DispStartNo - 1
            End If

            ' The blink interval is DINT9 × 10 ms.
            TMR_BK3.Interval = DINT9 * 10
            DRMACT = False
            TEST_RUN = False
            ' GamHyoCtl starts with the viewport hidden; right click, Z or Ctrl shows it.
            If GamHyoCtl = True Then
                PicBack.Visible = False
                WakuPaintTrs()
                Dim msg1 As String
                Dim Msg2 As String
                Dim Msg3 As String
                msg1 = "画面表示コントロールモードで起動します。"
                Msg2 = "表示 : Key Ctrl or z / Mouse 右クリック"
                Msg3 = "非表示 : Key Ctrl or z"
                DRMV_NM1 = MsgBox(msg1 & vbCrLf & Msg2 & vbCrLf & Msg3, MsgBoxStyle.Information, "起動状況の確認")
            End If
            If BorderCHG = True Then Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            Me.Cursor = New Cursor(My.Application.Info.DirectoryPath & "\go.ico")
            ' As children of PicBack, the strips and the label take their Top and Left in viewport
            ' coordinates and are clipped to it, which is what lets a moving strip show one frame
            ' at a time.
            PIC2.Parent = Me.PicBack
            PXC1.Parent = Me.PicBack
            PIC1.Parent = Me.PicBack
            LB1.Parent = Me.PicBack
            Call GamenSet_BOX()
            Call GamemSet_AtaTxt()
            ' Hooks every descendant, including the strips just moved into PicBack.
            Call SetAll_Click(Me)
        Catch ex As Exception
            DRMV_NM1 = MsgBox(ex.Message, MsgBoxStyle.Critical, "LOAD ERR")
        End Try
        ' Placed after the Try so the flags are set even when loading failed.
        StartFlg = False
        DRMACT = False
        Select Case DisPlayMode
            Case 1
                DRMV_NM1 = MsgBox("ディスプレイモード(手動)で実行します。", MsgBoxStyle.Information, "動作モード")
            Case 2
                DRMV_NM1 = MsgBox("ディスプレイモード(自動)で実行します。", MsgBoxStyle.Information, "動作モード")
            Case 3
                DRMV_NM1 = MsgBox("ディスプレイモード(リピート)で実行します。", MsgBoxStyle.Information, "動作モード")
        End Select
        UseStop = False
        Dim II As Integer
        ' x1 to h1 frame the viewport for the border (or the whole GAM_W × GAM_H area). DrmSizePt
        ' is the viewport height as a percentage of GAM_H, for example 300 of 600 gives 50, then
        ' scaled by the speed factor; the slide reaches size their speeds from it.
        If DrmSizeCH = True Then
            x1 = DrmItchX
            y1 = DrmItchY
            w1 = DrmSizeXW + 1
            h1 = DrmSizeXH
            DrmSizePt = Fix(100 * h1 / GAM_H)
        Else
            x1 = 0
            y1 = 0
            w1 = GAM_W
            h1 = GAM_H
            DrmSizePt = 100
        End If
        If GamSpTst = True Then
            DrmSizePt = TEST_SPEED_H * DrmSizePt
        Else
            DrmSizePt = SPEED_H * DrmSizePt
        End If


        ' Trial build: CmdSample spans the viewport width, is a tenth of its height tall and
        ' starts at its middle, with a font of height / 24. For example, 480 px gives a 48 px
        ' button and a font of 20.
        If TESTver = True Then
            Me.CmdSample.Width = DrmSizeXW
            Me.CmdSample.Left = DrmItchX
            CmdSample.Height = CInt(DrmSizeXH / 10)
            CmdSample.Top = CInt(DrmItchY + DrmSizeXH / 2)
            Dim FT2 As Integer
            FT2 = CInt(DrmSizeXH / 3 / 8)
            CmdSample.Font = New System.Drawing.Font(CmdSample.Font.Name, FT2, CmdSample.Font.Style)
        Else
            Me.CmdSample.Left = 0
            Me.CmdSample.Top = 0
            Me.CmdSample.Width = 0
            Me.CmdSample.Height = 0
            Me.CmdSample.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Form-level click handler with the same actions as AllControl_MouseDown, except that a
    ''' pending AtaTxt is cleared only when the click neither started nor armed a run.
    ''' </summary>
    Private Sub KZ_M5_Disp_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If Me.PicBack.Visible = False And e.Button = MouseButtons.Right And GamHyoCtl = True Then
            Me.PicBack.Visible = True
            WakuPaintStart()
            Exit Sub
        ElseIf Me.PicBack.Visible = False Then
            Exit Sub
        End If
        If e.Button = MouseButtons.Left And DisPlayMode >= 2 And DRMACT = False Then
            If StartFlg = False Then
                StartFlg = True
                DISP_TM.Enabled = True
                Exit Sub
            End If
        End If
        If e.Button = MouseButtons.Left And DisPlayMode <= 1 And DRMACT = False Then
            Call DRM_Start()
        ElseIf AtaTxt = True Then
            AtaTxt = False
        ElseIf UseStop = True And e.Button = MouseButtons.Left Then
            KeySX = True
        Else
        End If
    End Sub

    ''' <summary>
    ''' Counts ticks until snd_cnt passes snd_max, then switches the timer off and resets the count,
    ''' which frees the wait in DRM_Stop.
    ''' </summary>
    Private Sub Tmr_Snd_Tick(sender As Object, e As EventArgs) Handles Tmr_Snd.Tick
        snd_cnt = snd_cnt + 1
        If snd_cnt > snd_max Then
            Me.Tmr_Snd.Enabled = False
            snd_cnt = 0
        End If
    End Sub

    ''' <summary>
    ''' Border rectangle around the viewport, set near the end of Load.
    ''' </summary>
    Private x1, y1, h1, w1 As Integer
    Private WakuCnt As Integer
    ''' <summary>
    ''' Flash mode 0, 1 or 2 set by Waku_GO; it picks the group of three colours in WakuCol.
    ''' </summary>
    Private WakuFlg As Integer
    ''' <summary>
    ''' Form size chosen in Load and used by GamenSet_BOX and DrmFF.
    ''' </summary>
    Private GAM_H3, GAM_W3 As Integer
    ''' <summary>
    ''' Flashes the border: WakuCnt cycles through 0, 1 and 2, and the pen colour is WakuCol(3 ×
    ''' WakuFlg + WakuCnt), so mode 1 uses entries 3, 4 and 5. The drawing goes straight onto the
    ''' form through CreateGraphics and is not kept.
    ''' </summary>
    Private Sub WakuTmr_Tick(sender As Object, e As EventArgs) Handles WakuTmr.Tick
        Dim MyGrf As Graphics
        Dim MyPen As System.Drawing.Pen
        Dim ii As Integer

        MyGrf = Me.CreateGraphics()
        If WakuCnt < 2 Then
            WakuCnt = WakuCnt + 1
        Else
            WakuCnt = 0
        End If
        For ii = 0 To 3
            MyPen = New System.Drawing.Pen(System.Drawing.ColorTranslator.FromWin32(WakuCol(3 * WakuFlg + Me.WakuCnt)))
            MyPen.Width = WakuW
            MyGrf.DrawRectangle(MyPen, x1, y1, w1, h1)
            MyPen.Dispose()
        Next
        MyGrf.Dispose()
    End Sub
    ''' <summary>
    ''' Starts border flashing in mode NM (0 for the spin, 1 for a reach, 2 for the result blink),
    ''' but only when WakuUse is 2. The interval is the matching WakuInt × 10 ms, so 5 gives 50 ms;
    ''' any other NM keeps the previous interval.
    ''' </summary>
    Private Sub Waku_GO(ByVal NM As Integer)
        If WakuUse <> 2 Then Exit Sub
        WakuFlg = NM
        Select Case NM
            Case 0
                WakuTmr.Interval = WakuInt1 * 10
            Case 1
                WakuTmr.Interval = WakuInt2 * 10
            Case 2
                WakuTmr.Interval = WakuInt3 * 10
        End Select
        WakuTmr.Enabled = True
    End Sub
    ''' <summary>
    ''' Stops the flashing and redraws the border in its base colour.
    ''' </summary>
    Private Sub Waku_STP()
        If WakuUse <> 2 Then Exit Sub
        WakuTmr.Enabled = False
        Call WakuPaintStart()
    End Sub
    ''' <summary>
    ''' Draws the border once in WakuColBase when WakuUse is 1 or more, after DoEvents has let
    ''' pending messages run.
    ''' </summary>
    Private Sub WakuPaintTrs()
        System.Windows.Forms.Application.DoEvents()
        Dim MyGrf As Graphics
        Dim MyPen As System.Drawing.Pen
        If WakuUse < 1 Then Exit Sub
        MyPen = New System.Drawing.Pen(System.Drawing.ColorTranslator.FromWin32(WakuColBase))
        MyPen.Width = WakuW
        MyGrf = Me.CreateGraphics()
        MyGrf.DrawRectangle(MyPen, x1, y1, w1, h1)
        MyPen.Dispose()
        MyGrf.Dispose()
    End Sub
    ''' <summary>
    ''' Same drawing as WakuPaintTrs.
    ''' </summary>
    Private Sub WakuPaintStart()
        System.Windows.Forms.Application.DoEvents()
        Dim MyGrf As Graphics
        Dim MyPen As System.Drawing.Pen
        If WakuUse < 1 Then Exit Sub
        MyPen = New System.Drawing.Pen(System.Drawing.ColorTranslator.FromWin32(WakuColBase))
        MyPen.Width = WakuW
        MyGrf = Me.CreateGraphics()
        MyGrf.DrawRectangle(MyPen, x1, y1, w1, h1)
        MyPen.Dispose()
        MyGrf.Dispose()
    End Sub
    ''' <summary>
    ''' Mono paints the form after WakuPaintStart has drawn on it, so the still frame is drawn with
    ''' each paint as well; not while WakuTmr flashes it.
    ''' </summary>
    Private Sub KZ_M5_Disp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If WakuUse < 1 Or WakuTmr.Enabled Then Exit Sub
        Using p As New System.Drawing.Pen(System.Drawing.ColorTranslator.FromWin32(WakuColBase), WakuW)
            e.Graphics.DrawRectangle(p, x1, y1, w1, h1)
        End Using
    End Sub

    ''' <summary>
    ''' Draws the still border once the form is on screen, since anything drawn through
    ''' CreateGraphics before that is not kept.
    ''' </summary>
    Private Sub KZ_M5_Disp_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        System.Windows.Forms.Application.DoEvents()
        Call WakuPaintStart()
    End Sub
End Class
