' Spins a strip of Kind frames and stops it on a chosen index: PIC1 stacks the frames vertically,
' PXC1 side by side, and PIC2 holds two or three frames built for the reach slides. Load sizes
' everything and computes offsets and speeds; Shown runs a speed check or a test mode when a flag
' asks for one. A click or Enter calls DRM_Start, which spins, optionally runs a reach phase until
' RehTime passes, flashes the result through TMR_BK3 and ends in DRM_Stop. Each animation is a
' busy loop pumping Application.DoEvents, and input reaches it through shared fields such as KeySX
' and FcEnd.
Option Compare Text

Public Class KZ_M5
    Private WaitDM As Double
    Private ReachSTP2 As Boolean
    ''' <summary>
    ''' Vertical offset of PIC1 inside PicBack. Every spin step wraps it back into the range above
    ''' -HeGK and at most 0, and the strip rests on frame n exactly when NTop equals -Vdat(n); with
    ''' frames 100 high, NTop -300 shows frame 3.
    ''' </summary>
    Private NTop As Long
    ''' <summary>
    ''' Step size in pixels per loop pass, shared by the vertical and horizontal spins. It is not
    ''' reset between DrmMovAct and the reach functions, so each phase starts from whatever speed
    ''' the previous one left, which is 0 after a full stop.
    ''' </summary>
    Private NTopAdd As Single
    ''' <summary>
    ''' Current offset and per-step change of PIC2 during the reach slides in ReachPt2, ReachPt5 and
    ''' their H_ versions; each of those functions sets both at its start.
    ''' </summary>
    Private Mleft As Long
    Private Madd As Integer
    ''' <summary>
    ''' Index the main spin stops on. DRM_Start fills it from SDX, or for reach types 1 to 5 from a
    ''' random order of SDX, SDX2 and SDX3; TSdx2 and TSdx3 are the other indices the reach phase
    ''' shows.
    ''' </summary>
    Private TSdx As Integer
    Private TSdx2 As Integer
    Private TSdx3 As Integer
    ''' <summary>
    ''' Switches reach type 3 between ReachPt3 and ReachPt1 on each pass. Being a field, its value
    ''' carries over from one draw to the next.
    ''' </summary>
    Private RchFL3 As Integer
    ''' <summary>
    ''' Wrap length and frame size of the vertical strip, set in GamenSet_BOX: HeGK spans Kind
    ''' frames, HeSig one frame.
    ''' </summary>
    Private HeGK As Long
    Private HeSig As Single
    ''' <summary>
    ''' Cruise speed and acceleration step of the vertical spin in pixels per step, derived from the
    ''' frame height and scaled by SPEED_H in GamenSet_BOX; TopDEC is derived the same way.
    ''' </summary>
    Private TopSpeed As Integer
    Private TopSH As Integer
    Private TopINC As Single
    Private TopDEC As Single
    ''' <summary>
    ''' Vdat(n) is n frame heights, the offset at which the strip rests on index n. With 16 entries
    ''' it bounds every index used with it to 0 through 15.
    ''' </summary>
    Private Vdat(15) As Long
    ''' <summary>
    ''' Horizontal counterparts of NTop, HeGK, HeSig, the speeds and Vdat, used for PXC1 with frame
    ''' widths in place of heights.
    ''' </summary>
    Private NTop2 As Long
    Private HeGK2 As Long
    Private HeSig2 As Single
    Private TopSpeed2 As Integer
    Private TopSH2 As Integer
    Private TopINC2 As Single
    Private TopDEC2 As Single
    Private Vdat2(15) As Long
    ''' <summary>
    ''' Cursor stage during a spin: 1 after start, 2 once the stop cursor is shown, 3 once stopping
    ''' has begun and the cursor is back to No.
    ''' </summary>
    Private IconLevel As Integer
    Private TxtNam(15) As String
    ''' <summary>
    ''' True from DRM_Start until DRM_Stop. Escape asks for confirmation only while it is set, and
    ''' the last Enter branch of KZ_M5_KeyDown starts a draw only while it is clear.
    ''' </summary>
    Private DRMACT As Boolean
    Private NMX As Integer
    Private PreNMX As Integer
    ''' <summary>
    ''' Font size per index, measured once in GamemSet_AtaTxt and applied to LB1 when a draw shows
    ''' its result.
    ''' </summary>
    Private PreFTSIZE(15) As Integer
    Private PreTop(15) As Long
    Private PreLeft(15) As Long
    Private PreWidth(15) As Long
    Private PreHeight(15) As Long
    ''' <summary>
    ''' Start, current and elapsed values for the spin, the reach phase and the flash. Each elapsed
    ''' value is the difference of two timeGetTime results divided by 1000, compared with StpTime,
    ''' RehTime and FrhTime in turn.
    ''' </summary>
    Private 開始 As Object
    Private 停止 As Object
    Private 経過 As Object
    Private 開始2 As Object
    Private 停止2 As Object
    Private 経過2 As Object
    Private 開始3 As Object
    Private 停止3 As Object
    Private 経過3 As Object
    ''' <summary>
    ''' Stage of the main spin state machine in DrmMovAct and H_DrmMovAct, 1 through 11;
    ''' DrmActLevel2 is the stage inside whichever reach function is running.
    ''' </summary>
    Private DrmActLevel As Integer
    Private DrmActLevel2 As Integer
    ''' <summary>
    ''' Stop request. Mouse and key handlers set it while UseStop is true, and the spin reads it
    ''' only in its cruise stage.
    ''' </summary>
    Private KeySX As Boolean
    Private Wt_ix As Integer
    Private cnm1 As Integer
    Private cnm2 As Integer
    Private cnm3 As Integer
    Private AD1 As Integer
    Private AD2 As Integer
    Private AD3 As Integer
    Private AD4 As Integer
    Private ADn1 As Single
    Private ADn2 As Single
    Private ADn3 As Single
    Private ADn4 As Single
    Private LOWTOP As Integer
    Private ND1 As Integer
    Private nn1 As Integer
    Private DRMACT1 As Boolean
    Private STP_CNT1 As Integer
    Private RE_START As Boolean
    Private DRMSTR As Long
    Private DRMSTP As Boolean
    Private REACH_STP As Boolean
    Private SND_IK As Integer
    Private SD1 As Integer
    Private SDnum As Integer
    Private SDD1 As Integer
    Private SDD2 As Integer
    Private SDD3 As Integer
    Private Reach As Boolean
    Private RE_CNT As Integer
    Private TEST_cnt As Integer
    Private ReachACT2 As Integer
    Private ReachACT3 As Integer
    Private ReachACT4 As Integer
    Private ReachPer As Integer
    Private BotNow As String
    Private WaitCnt As Long
    Private AtaTxt As Boolean
    ''' <summary>
    ''' Abort flag. Closing the form sets it, and every animation loop checks it on each pass and
    ''' leaves, so no loop keeps stepping a closed form.
    ''' </summary>
    Private FcEnd As Boolean
    Private USETIME As Long
    Private TEST_RUN As Boolean
    Private SyoriNo As Short
    Private N35 As Long
    ''' <summary>
    ''' Input gates: UseStart lets a click or Enter begin a draw, UseStop lets one request a stop.
    ''' DRM_Start clears both and the spin sets UseStop only during cruise.
    ''' </summary>
    Private UseStop As Boolean
    Private UseStart As Boolean
    Private TstWait As Integer
    Private GAM_W2 As Long
    Private GAM_H2 As Long
    ''' <summary>
    ''' DrmForw is the direction of the current draw, 0 to 3. DrmForwKP remembers the last direction
    ''' for the alternating modes, and DrmForwNini holds the region clicked to start, for mode 9.
    ''' </summary>
    Private DrmForw As Short
    Private DrmForwKP As Short
    Private DrmForwNini As Short
    ''' <summary>
    ''' 0 when the vertical strip PIC1 spins, 1 when the horizontal strip PXC1 does; TMR_BK3_Tick
    ''' uses it to choose which strip to flash.
    ''' </summary>
    Private RollSyu As Short
    ''' <summary>
    ''' Set by ReachACT and H_ReachACT when their loop finishes normally; DRM_Start waits on it.
    ''' </summary>
    Private ReachActDone As Boolean
    ''' <summary>
    ''' Rectangle of the frame drawn around the drum, set at the end of KZ_M5_Load and used by every
    ''' frame painting method.
    ''' </summary>
    Private x1 As Integer
    Private y1 As Integer
    Private h1 As Integer
    Private w1 As Integer
    ''' <summary>
    ''' WakuCnt cycles 0, 1, 2 on each WakuTmr tick and WakuFlg is the phase given to Waku_GO;
    ''' together they pick one of three colours per phase.
    ''' </summary>
    Private WakuCnt As Integer
    Private WakuFlg As Integer
    ''' <summary>
    ''' Size of the form itself, either GAM_W and GAM_H or the configured FormSizeX and FormSizeY;
    ''' DrmFF divides this area.
    ''' </summary>
    Private GAM_H3 As Integer
    Private GAM_W3 As Integer

    ''' <summary>
    ''' Walks the control tree depth first and attaches AllControl_MouseDown to every descendant, so
    ''' a click landing on a picture box or label still reaches the start and stop logic. The
    ''' control passed in gets no handler itself; the form's own clicks go to KZ_M5_MouseDown.
    ''' Calling this twice would attach the handler twice.
    ''' </summary>
    Private Sub SetAll_Click(ByVal ctrl As Control)

        If ctrl.HasChildren Then
            For Each childCtrl As Control In ctrl.Controls
                Call SetAll_Click(childCtrl)

                AddHandler childCtrl.MouseDown, AddressOf AllControl_MouseDown

            Next
        End If
    End Sub
    ''' <summary>
    ''' Handles presses on child controls in the same order as KZ_M5_MouseDown: restore a hidden
    ''' drum, close in test mode, swallow one click after AtaTxt, start, request a stop, or open
    ''' Ata_hyo on right click. Each branch exits, so one press does at most one of these; changes
    ''' belong in both handlers.
    ''' </summary>
    Public Sub AllControl_MouseDown(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs)

        If PicBack.Visible = False And e.Button = Windows.Forms.MouseButtons.Right And GamHyoCtl Then
            PicBack.Visible = True
            Call WakuPaintStart()
            Exit Sub
        End If
        If PicBack.Visible = False Then Exit Sub
        ' Control.MousePosition is in screen pixels; DrmFF splits the client area.
        Dim P1 As System.Drawing.Point = Me.PointToClient(Control.MousePosition)

        Dim PosX As Single = P1.X
        Dim PosY As Single = P1.Y

        ' In a GamSpTst run any click ends it: FcEnd stops the running loop and the form closes.
        If GamSpTst = True Then
            FcEnd = True
            Me.Close()
            Exit Sub
        End If
        If AtaTxt = True Then
            AtaTxt = False
            Exit Sub
        End If

        If UseStart = True And e.Button = Windows.Forms.MouseButtons.Left Then
            ' DrmFF maps the click position to a direction 0 to 3; DRM_Start uses it only when
            ' DousaMode is 9.
            DrmForwNini = DrmFF(PosX, PosY)
            Call DRM_Start()
            Exit Sub
        End If

        ' UseStop is true only while the spin is cruising, so this is the only window for a click
        ' stop; the spin reads KeySX on its next pass.
        If UseStop = True And e.Button = Windows.Forms.MouseButtons.Left Then
            KeySX = True
            Exit Sub
        End If
        ' A right click between draws opens Ata_hyo, but only when MSRight allows it.
        If e.Button = Windows.Forms.MouseButtons.Right And UseStart = True And MSRight = True Then
            Ata_hyo.ShowDialog()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Runs whichever path closed the form, including Me.Close from inside a running spin.
    ''' </summary>
    Private Sub KZ_M5_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call SndSTP()
        ' Ends a spin that is still running when the window is closed from its title bar.
        FcEnd = True
        ' Clears every test flag and GamSpTst so that the next opening of the form starts in
        ' normal mode.
        FlgTstBK = False
        FlgTst51 = False
        FlgTst52 = False
        FlgTst53 = False
        FlgTst71 = False
        FlgTst72 = False
        FlgTst73 = False

        GamSpTst = False

        ' Releases the vertical strip, the horizontal strip and the reach image holder.
        PIC1.Dispose()
        PXC1.Dispose()
        PIC2.Dispose()

        ' Disposed once ShowDialog has returned: Mono raises FormClosed at once for a form closed in
        ' Load or Shown, before ShowDialog's loop has used the form.
        Dim TmDsp As New Timer With {.Interval = 100}
        AddHandler TmDsp.Tick, Sub() If Not Me.Modal Then TmDsp.Dispose() : Me.Dispose()
        TmDsp.Start()
    End Sub

    ''' <summary>
    ''' Keyboard control. The first pair of checks toggles the drum when GamHyoCtl is set and the
    ''' second pair the border when BorderCHG is set; since they test Control.ModifierKeys, any key
    ''' pressed with Ctrl held toggles the drum and any key with Shift held toggles the border,
    ''' before any other key handling.
    ''' </summary>
    Private Sub KZ_M5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '---------------------------------
        If PicBack.Visible = False And (e.KeyCode = Keys.Z Or (Control.ModifierKeys And Keys.Control) = Keys.Control) And GamHyoCtl Then
            PicBack.Visible = True
            Exit Sub
        End If
        If PicBack.Visible = True And (e.KeyCode = Keys.Z Or (Control.ModifierKeys And Keys.Control) = Keys.Control) And GamHyoCtl Then
            PicBack.Visible = False
            Exit Sub
        End If

        ' Switching the border style changes the client area, so the still frame is redrawn
        ' straight after.
        If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None And (Control.ModifierKeys And Keys.Shift) = Keys.Shift And BorderCHG Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            Call WakuPaintStart()
            Exit Sub
        End If
        If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable And (Control.ModifierKeys And Keys.Shift) = Keys.Shift And BorderCHG Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Call WakuPaintStart()
            Exit Sub
        End If

        ' All key handling below acts only while the drum is shown.
        If PicBack.Visible = False Then Exit Sub

        If GamSpTst = True Then
            FcEnd = True
            Me.Close()
            Exit Sub
        End If
        If AtaTxt = True Then
            AtaTxt = False
            Exit Sub
        End If

        ' Escape during a draw asks for confirmation and, on Yes, sets FcEnd before closing so the
        ' running loop exits; between draws it closes at once.
        If e.KeyCode = Keys.Escape Then
            If DRMACT = True Then
                Dim Cho As Long
                Cho = MsgBox("強制終了しますか？", vbYesNo Or vbCritical Or vbQuestion, "確認")
                If Cho = vbYes Then
                    FcEnd = True
                    Me.Close()
                    Exit Sub
                End If
            Else
                Me.Close()
                Exit Sub
            End If
        End If
        ' Enter requests a stop only when KeyStpUse allows stopping from the keyboard; the spin
        ' reads KeySX on its next pass.
        If UseStop = True And KeyStpUse = True And e.KeyCode = Keys.Enter Then
            KeySX = True
        End If
        ' Between draws Enter starts a draw and Space opens Ata_hyo.
        If UseStart = True Then
            If e.KeyCode = Keys.Enter Then
                Call DRM_Start()
                Exit Sub
            End If
            If e.KeyCode = Keys.Space Then
                Ata_hyo.ShowDialog()
                Exit Sub
            End If

        End If
        If e.KeyCode = Keys.Enter And DRMACT = False Then
            Call DRM_Start()
        End If

    End Sub

    ''' <summary>
    ''' Prepares the form before it is shown: reads settings, picks the form size, closes if no
    ''' draws are left, chooses the starting index, builds the drum and text, then sets the frame
    ''' rectangle and the scale used by the reach slides. Errors in the Try part are shown and Load
    ''' carries on, so UseStart is still set afterwards.
    ''' </summary>
    Private Sub KZ_M5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TyuSyu = 5

        ' Double buffering with all painting done in WM_PAINT keeps the moving strips from
        ' flickering.
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)

        Dim Cho As Long
        If TopHyo = True Then Me.TopMost = True
        Me.Text = SlotFormName
        System.Windows.Forms.Application.DoEvents()

        Try
            FcEnd = False
            ' KanriRead and DataRead run before any of the globals below, such as Kind, GAM_W and
            ' Zansuu, are read.
            Call KanriRead()
            Call DataRead()
            If BorderCHG = True Then Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable

            ' FormSizeA uses GAM_W by GAM_H as the form size and GamenSet_BOX then places the form
            ' at the origin; otherwise the stored size and place are used.
            If FormSizeA Then
                GAM_W3 = GAM_W
                GAM_H3 = GAM_H
            Else
                GAM_W3 = FormSizeX
                GAM_H3 = FormSizeY
            End If

            ' No draws are left. The form is closed and the rest of Load is skipped: Mono runs
            ' FormClosed at once, which disposes the strips.
            If Zansuu <= 0 Then
                Cho = MsgBox("残り本数がありません。" & vbCrLf _
                 & "データをクリアしてください！" & vbCrLf _
                 & "ソフトを終了します。", vbInformation, "終了")
                Me.Close() : Exit Sub
            End If

            Randomize()
            ' Starting index: with DispStartNo 99 it is random in 0 to Kind-1 because Rnd stays
            ' below 1; Kind 6 and Rnd 0.7 give Int(4.2), index 4. Any other value is taken as
            ' one-based, so DispStartNo 1 shows index 0.
            If DispStartNo = 99 Then
                NMX = Int(Kind * Rnd())
            Else
                NMX = DispStartNo - 1
            End If
            ' Flash interval in tens of milliseconds: DINT9 of 25 gives 250 ms per blink.
            TMR_BK3.Interval = DINT9 * 10

            Randomize()
            If DispStartNo = 99 Then NMX = Int(Kind * Rnd())

            DRMACT = False
            TEST_RUN = False
            ' Start cursor, loaded from go.ico in the application folder; DRM_Stop sets the same
            ' cursor back after each draw.
            Me.Cursor = New System.Windows.Forms.Cursor(My.Application.Info.DirectoryPath & "\go.ico")

            ' Parenting the strips and the label to PicBack makes its bounds clip them, so only
            ' one frame of a strip is visible at a time.
            PIC2.Parent = PicBack
            PXC1.Parent = PicBack
            PIC1.Parent = PicBack
            LB1.Parent = PicBack
            ' GamenSet_BOX sets GAM_W2 and GAM_H2, which GamemSet_AtaTxt needs to size the fonts,
            ' so the order matters. With GamSpTst set and FlgTstBK clear the result label stays
            ' hidden and no font sizes are measured.
            Call GamenSet_BOX()
            If GamSpTst = True And FlgTstBK = False Then
                LB1.Visible = False
            Else
                Call GamemSet_AtaTxt()         '-----当たりテキスト
            End If
            ' Runs after every control is parented and placed, so each child receives the click
            ' handler.
            Call SetAll_Click(Me)

        Catch ex As Exception
            Cho = MsgBox(ex.Message, MsgBoxStyle.Critical, "LOAD ERR")
        End Try

        ' Enables starting and disables stopping for the first draw, even when an error was
        ' reported above.
        UseStart = True
        UseStop = False

        ' Frame rectangle and scale. With DrmSizeCH the frame follows the drum window and
        ' DrmSizePt is its height as a percentage of GAM_H: a drum 240 high in an area 480 high
        ' gives 50. Without it the frame covers the whole area at 100. The result is multiplied by
        ' the active speed factor, and the reach slide speeds come from it.
        If DrmSizeCH Then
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
        System.Windows.Forms.Application.DoEvents()

        '-----------------------------sampleLE用
        If TESTver Then
            ' With TESTver, CmdSample spans the drum width, a tenth of its height, from the drum's
            ' vertical centre down, with a font of a 24th of the drum height; a drum 240 high
            ' gives a button 24 high, 120 below the drum top, with a 10 point font. Otherwise it
            ' is collapsed and hidden.
            CmdSample.Width = DrmSizeXW
            CmdSample.Left = DrmItchX
            CmdSample.Visible = True
            CmdSample.Height = DrmSizeXH / 10
            CmdSample.Top = DrmItchY + DrmSizeXH / 2
            Dim iFontH As Integer
            iFontH = DrmSizeXH / 3 / 8
            CmdSample.Font = New System.Drawing.Font((CmdSample.Font.Name), iFontH, CmdSample.Font.Style)

        Else
            CmdSample.Left = 0
            CmdSample.Top = 0
            CmdSample.Width = 0
            CmdSample.Height = 0
            CmdSample.Visible = False
        End If

    End Sub
    '-------------------------------
    Private Sub GamenSet_BOX()

        ' Builds the drum: places and colours the form, sizes PicBack and both strips, loads the
        ' strip images from drmwork.bmp and drmwork2.bmp in the application folder, and derives
        ' frame sizes, speeds and rest offsets. Any error jumps to ERR00.
        On Error GoTo ERR00

        ' Manual, so that Mono keeps the place set here instead of centring the form after Load.
        Me.StartPosition = FormStartPosition.Manual
        If FormSizeA Then
            Me.Top = 0
            Me.Left = 0
        Else
            Me.Left = FormPlaceX
            Me.Top = FormPlaceY
        End If
        Me.Width = GAM_W3
        Me.Height = GAM_H3

        ' LB2 is centred on the form and stays visible while loading; it is hidden at the end
        ' unless FlgTst53 or FlgTst73 is set.
        LB2.Left = (GAM_W3 - LB2.Width) / 2
        LB2.Top = (GAM_H3 - LB2.Height) / 2
        LB2.Visible = True
        System.Windows.Forms.Application.DoEvents()

        Me.BackColor = System.Drawing.ColorTranslator.FromWin32(C7_Win1)
        PicBack.BackColor = System.Drawing.ColorTranslator.FromWin32(C7_Win1)
        ' BackGamUse 1 makes the background colour see-through via TransparencyKey; 2 loads a
        ' background image further down.
        If BackGamUse = 1 Then Me.TransparencyKey = System.Drawing.ColorTranslator.FromWin32(C7_Win1)

        PicBack.Width = DrmSizeXW
        PicBack.Height = DrmSizeXH
        PicBack.Left = DrmItchX
        PicBack.Top = DrmItchY

        ' Frame width and height are read back from PicBack, and PicBack is then made one pixel
        ' larger each way; PicRchSet and the other image builders draw each frame at an offset of
        ' 1.
        GAM_W2 = PicBack.Width
        GAM_H2 = PicBack.Height

        PicBack.Width = GAM_W2 + 1
        PicBack.Height = GAM_H2 + 1

        PicBack.Visible = True

        PIC1.Visible = False
        PIC1.Top = 0
        PIC1.Left = 0
        ' PIC1 is sized to Kind+2 frames tall and PXC1 Kind+2 frames wide while the wrap length is
        ' only Kind frames, so when the offset sits just above -HeGK the window still has image
        ' below or to the right of the last frame.
        PIC1.Height = GAM_H2 * (Kind + 2)
        PIC1.Width = GAM_W2

        PXC1.Visible = False
        PXC1.Top = 0
        PXC1.Left = 0
        PXC1.Height = GAM_H2
        PXC1.Width = GAM_W2 * (Kind + 2)

        Dim FSR1 As New System.IO.FileStream(My.Application.Info.DirectoryPath + "\" + "drmwork.bmp", System.IO.FileMode.Open)
        PIC1.Image = System.Drawing.Bitmap.FromStream(FSR1)
        FSR1.Close()

        Dim FSR2 As New System.IO.FileStream(My.Application.Info.DirectoryPath & "\" & "drmwork2.bmp", System.IO.FileMode.Open)
        PXC1.Image = System.Drawing.Bitmap.FromStream(FSR2)
        FSR2.Close()

        If BackGamUse = 2 Then
            Me.BackgroundImage = New System.Drawing.Bitmap(System.Drawing.Bitmap.FromFile(BackGamFnm))
        End If
        ' Speeds come from the frame size: frames 300 high give HeGK 300*Kind, TopSpeed
        ' Int(30)=30, TopINC Int(1.5)=1 and TopDEC Int(0.6)=0, raised to 1. With SPEED_H 2 these
        ' become 60, 2 and 2 below. The floor of 1 keeps acceleration from stalling at a step of
        ' 0.
        HeGK = GAM_H2 * Kind
        HeSig = GAM_H2
        TopSpeed = Int(HeSig / 10)
        TopINC = Int(HeSig / 200)
        TopDEC = Int(HeSig / 500)
        If TopINC = 0 Then TopINC = 1
        If TopDEC = 0 Then TopDEC = 1

        HeGK2 = GAM_W2 * Kind
        HeSig2 = GAM_W2
        TopSpeed2 = Int(HeSig2 / 10)
        TopINC2 = Int(HeSig2 / 200)
        TopDEC2 = Int(HeSig2 / 500)
        If TopINC2 = 0 Then TopINC2 = 1
        If TopDEC2 = 0 Then TopDEC2 = 1

        ' In GamSpTst mode the test factors overwrite the global SPEED_H and SPEED_W, so they stay
        ' in force for later uses of those globals.
        If GamSpTst Then
            SPEED_H = TEST_SPEED_H
            SPEED_W = TEST_SPEED_W

        End If
        TopSpeed2 = SPEED_W * TopSpeed2
        TopINC2 = SPEED_W * TopINC2
        TopDEC2 = SPEED_W * TopDEC2

        TopSpeed = SPEED_H * TopSpeed
        TopINC = SPEED_H * TopINC
        TopDEC = SPEED_H * TopDEC

        ' sabun*(Kind+1) * C
        For NM As Integer = 0 To 15
            ' All 16 slots are filled whatever Kind is; only 0 to Kind-1 are rest positions inside
            ' the wrap length.
            Vdat(NM) = GAM_H2 * NM
            Vdat2(NM) = GAM_W2 * NM
        Next
        ' Shows the starting index NMX before any draw.
        NTop = -Vdat(NMX)
        NTop2 = -Vdat2(NMX)

        PIC1.Left = 0
        PIC1.Top = NTop
        PXC1.Top = 0
        PXC1.Left = NTop2

        ' The speed check and the test flags reset NMX to 0, but the strips have already been
        ' placed on the earlier NMX.
        If RollSpeedCheck Then NMX = 0
        If FlgTstBK Or FlgTst51 Or FlgTst52 Or FlgTst71 Or FlgTst72 Then
            NMX = 0
        End If
        ' For FlgTst53 and FlgTst73 both strips stay hidden and LB2 stays up until DrmMovTest3 or
        ' DrmMovTest_H3 hides it and shows PIC2.
        If FlgTst53 Or FlgTst73 Then
            '--------------------------↓↓追加
            NMX = 0
            PIC1.Visible = False
            PXC1.Visible = False
            Exit Sub
        Else
            PIC1.Visible = True
            PXC1.Visible = True
            LB2.Visible = False
        End If
        Exit Sub
' Any failure in GamenSet_BOX lands here; End then terminates the whole application rather than
' just this form.
ERR00:
        Dim Cho As Long
        Cho = MsgBox("画像が見つかりません！" & vbCrLf & _
        "再設定してください。", MsgBoxStyle.Critical, "ERROR")
        End
    End Sub
    ''' <summary>
    ''' Runs a whole draw synchronously inside the handler that called it: checks, 確率ADJ, optional
    ''' LogWrite, direction, spin, result display, optional reach phase, optional flash and
    ''' DRM_Stop. It returns early whenever FcEnd is set, skipping DRM_Stop, because the form is
    ''' closing. Input during the draw arrives through Application.DoEvents in the loops it calls.
    ''' </summary>
    Private Sub DRM_Start()

        ' Clearing UseStart and UseStop first means clicks pumped during the spin neither start a
        ' second draw nor stop it until the spin enables stopping.
        DRMACT = True
        UseStart = False
        UseStop = False

        Me.Cursor = Windows.Forms.Cursors.No
        IconLevel = 1

        Randomize()
        Dim Cho As Long
        Dim RndVal As Single

        ' With TESTver each draw is counted; about one draw in ten shows a message, and once the
        ' count passes 100 the form closes instead of drawing.
        If TESTver Then
            TEST_cnt += 1
            If Rnd() > 0.9 Then
                Cho = MsgBox("試用版の連続使用はできません。ご使用になりたい場合は商品をご購入してください。 " + vbCrLf + "商品の購入方法はヘルプをご覧ください。" + vbCrLf + _
                             "使用しない場合はソフトを消去してください。", MsgBoxStyle.Exclamation, "試用版の制限")
            End If
            If TEST_cnt > 100 Then
                Cho = MsgBox("試用版の連続使用はできません。ご使用になりたい場合は商品をご購入してください。 " + vbCrLf + _
                             "使用しない場合はソフトを消去してください。" + vbCrLf + "処理を終了します。", MsgBoxStyle.Critical, "試用版の制限")
                Me.Close()
                Exit Sub
            End If
        End If


        ' Zansuu is checked on every draw as well as in Load, so running out during a session
        ' closes the form.
        If Zansuu <= 0 Then    '残り数がない場合、メッセージ表示して終了
            Cho = MsgBox("残り本数がなくなりました。" + vbCrLf + _
                         "ソフトを終了します。", MsgBoxStyle.Information, "終了")
            Me.Close()
        Else

            確率ADJ()

            If LogUse Then LogWrite()

            ' DousaMode picks the direction. DrmForw 0 and 1 spin PIC1 (NTop falling or rising),
            ' and 2 and 3 spin PXC1. Mode 5 alternates 1 and 0, mode 6 alternates 2 and 3, and
            ' mode 7 runs 1, 2, 3, 0 and repeats. Mode 8 is random, and mode 9 uses the window
            ' region of the starting click from DrmFF. DrmForwKP carries the alternation between
            ' draws.
            DrmForw = 0
            If DousaMode = 1 Then DrmForw = 1
            If DousaMode = 2 Then DrmForw = 0
            If DousaMode = 3 Then DrmForw = 2
            If DousaMode = 4 Then DrmForw = 3
            If DousaMode = 5 Then
                If DrmForwKP = 1 Then
                    DrmForw = 0
                    DrmForwKP = 0
                Else
                    DrmForw = 1
                    DrmForwKP = 1
                End If
            End If
            If DousaMode = 6 Then
                If DrmForwKP = 2 Then
                    DrmForw = 3
                    DrmForwKP = 3
                Else
                    DrmForw = 2
                    DrmForwKP = 2
                End If
            End If
            If DousaMode = 7 Then
                DrmForwKP += 1
                DrmForw = DrmForwKP
                If DrmForwKP > 3 Then
                    DrmForw = 0
                    DrmForwKP = 0
                End If
            End If
            If DousaMode = 8 Then
                DrmForw = Int(Rnd() * 4)
            End If
            If DousaMode = 9 Then
                DrmForw = DrmForwNini
            End If
            ' Only the strip for the chosen direction is shown; the other one is parked on SDX so
            ' that it also shows the result if it becomes visible later.
            If DrmForw = 0 Or DrmForw = 1 Then
                RollSyu = 0
                PIC1.Visible = True
                PXC1.Visible = False
                PXC1.Left = -Vdat2(SDX)
                NTop2 = -Vdat2(SDX)
            End If
            If DrmForw = 2 Or DrmForw = 3 Then
                RollSyu = 1
                PIC1.Visible = False
                PXC1.Visible = True
                PIC1.Top = -Vdat(SDX)
                NTop = -Vdat(SDX)

            End If
            ' KeySX is cleared so a stop press from before this draw is ignored, and 開始 starts the
            ' cruise timer that stage 2 reads.
            KeySX = False
            開始 = timeGetTime()
            DrmActLevel = 1
            TSdx = SDX
            ' For reach types 1 to 4 the spin stops on SDX or SDX2 with even odds and the reach
            ' alternates with the other one, so the final index SDX is not always the first shown.
            If 1 <= StpReachsyu And StpReachsyu <= 4 Then
                If Rnd() < 0.5 Then
                    TSdx = SDX
                    TSdx2 = SDX2
                Else
                    TSdx = SDX2
                    TSdx2 = SDX
                End If
            End If

            ' Type 5 uses a single draw RndVal: below 0.3 the order is SDX, SDX2, SDX3; from 0.3
            ' to below 0.7 SDX3, SDX, SDX2; from 0.7 SDX2, SDX, SDX3, giving 30, 40 and 30
            ' percent. RndVal 0.5 stops first on SDX3.
            RndVal = Rnd()
            If StpReachsyu = 5 Then
                If RndVal < 0.3 Then
                    TSdx = SDX
                    TSdx2 = SDX2
                    TSdx3 = SDX3
                End If
                If 0.3 <= RndVal And RndVal < 0.7 Then
                    TSdx = SDX3
                    TSdx2 = SDX
                    TSdx3 = SDX2
                End If
                If 0.7 <= RndVal Then
                    TSdx = SDX2
                    TSdx2 = SDX
                    TSdx3 = SDX3
                End If
            End If

            ' Sound and frame flashing start with phase 0 before the spin; the frame phase becomes
            ' 1 for the reach and 2 for the flash below.
            Call SndGO(0)
            Call Waku_GO(0)
            DRMACT = True
            ' RollSyu picks the vertical or horizontal loop; either returns when DrmActLevel
            ' reaches 11 or FcEnd is set.
            If RollSyu = 0 Then
                Call DrmMovAct()
            Else
                Call H_DrmMovAct()
            End If
            If FcEnd Then Exit Sub
            ' The result label is taken from SDX, the final index, even when a reach phase is
            ' about to run; with ATAGAMuse the stretched picture PFNM(SDX) replaces the label, and
            ' the previous picture is disposed first.
            LB1.Font = New System.Drawing.Font(LB1.Font.FontFamily, PreFTSIZE(SDX), LB1.Font.Style)
            LB1.Text = Kcnt1(SDX)
            If ATAGAMuse Then
                PicBack.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch
                If PicBack.BackgroundImage IsNot Nothing Then PicBack.BackgroundImage.Dispose()
                PicBack.BackgroundImage = System.Drawing.Bitmap.FromFile(PFNM(SDX))
                LB1.Visible = False
            Else
                LB1.Visible = True
            End If
            ' Without a reach the draw is already over: the sound for Kcnt2(TSdx)+1 plays, the
            ' frame stops flashing and NMX keeps the index.
            If StpReachsyu = 0 Then
                Call SndSTP()
                Call SndGO(Kcnt2(TSdx) + 1)
                Call Waku_STP()
                NMX = TSdx
            Else
                ' With a reach, ReachActDone is cleared, 開始2 starts the RehTime clock and sound 4
                ' plays. ReachACT returns either after setting ReachActDone or when FcEnd is set,
                ' so the wait loop below ends in both cases.
                ReachActDone = False

                開始2 = timeGetTime()
                PreNMX = TSdx
                Call SndSTP()
                Call SndGO(4)
                Call Waku_GO(1)
                If DrmForw = 0 Or DrmForw = 1 Then
                    Call ReachACT()
                Else
                    Call H_ReachACT()
                End If
                Do Until ReachActDone = True Or FcEnd = True
                    Application.DoEvents()
                Loop
            End If

            ' StpFrsh flashes the result: TMR_BK3_Tick toggles the strip and disables the timer
            ' once FrhTime has passed, which ends this wait.
            If StpFrsh Then
                開始3 = timeGetTime()

                TMR_BK3.Enabled = True
                Call Waku_GO(2)
                Do Until TMR_BK3.Enabled = False Or FcEnd = True
                    Application.DoEvents()
                Loop
            End If
            ' A close during the flash skips DRM_Stop.
            If FcEnd Then Exit Sub
            Call Waku_STP()
            Call DRM_Stop()
        End If
    End Sub
    ''' <summary>
    ''' Pixels the vertical strip still has to travel to rest on index N5, counting wrap-around. FL1
    ''' 0 covers travel where |NTop| grows, FL1 1 travel where it shrinks. Frames 100 high and Kind
    ''' 6 give HeGK 600; with NTop -450 and N5 1, FL1 0 gives 600-450+100 = 250 and FL1 1 gives
    ''' 450-100 = 350.
    ''' </summary>
    Private Function DrmSabun(ByVal N5 As Integer, ByVal FL1 As Integer) As Long

        If FL1 = 0 Then
            If Vdat(N5) - Math.Abs(NTop) >= 0 Then
                DrmSabun = Vdat(N5) - Math.Abs(NTop)
            Else
                DrmSabun = HeGK - Math.Abs(NTop) + Vdat(N5)
            End If
        Else
            If Math.Abs(NTop) - Vdat(N5) >= 0 Then
                DrmSabun = Math.Abs(NTop) - Vdat(N5)
            Else
                DrmSabun = HeGK + Math.Abs(NTop) - Vdat(N5)
            End If
        End If
    End Function
    ''' <summary>
    ''' Runs the vertical spin until it rests exactly on TSdx. Each pass waits GInt5, measures KOSA
    ''' for the direction, advances the stage machine, moves NTop by NTopAdd with wrap, shows it,
    ''' pumps events and updates the cursor. Stages: 1 accelerate, 2 cruise until StpTime or KeySX,
    ''' 3 wait for a fixed spot near the target, 4 to 9 step the speed down, 10 creep to the exact
    ''' offset, 11 done.
    ''' </summary>
    Private Sub DrmMovAct()
        Dim KOSA As Long

        Do
            If FcEnd Then Exit Sub
            ' GInt5 is the pause per step and so sets how fast the spin looks; DrmMovTest measures
            ' a value for it.
            If GInt5 > 0 Then Call TMwaitMM(GInt5)

            If DrmForw = 0 Then KOSA = DrmSabun(TSdx, 0)
            If DrmForw = 1 Then KOSA = DrmSabun(TSdx, 1)

            Select Case DrmActLevel
                Case 1       '加速中
                    If NTopAdd < TopSpeed Then '開始から加速中
                        NTopAdd += TopINC
                    Else
                        NTopAdd = TopSpeed
                        DrmActLevel = 2
                    End If
                Case 2      '定速中
                    停止 = timeGetTime()
                    経過 = (停止 - 開始) / 1000
                    If 経過 > StpTime Or KeySX Then  ' 停止ボタン押された？
                        DRMSTP = True
                        DrmActLevel = 3  '
                    End If
                Case 3      '停止準備
                    ' Stage 3 waits until the strip is within one cruise step of the target with
                    ' |NTop| beyond Vdat(TSdx). Slowing always begins from this spot relative to
                    ' the target; when |NTop| grows, nearly a full turn is left to slow down in.
                    If Math.Abs(NTop + Vdat(TSdx)) <= TopSpeed And Math.Abs(NTop) > Vdat(TSdx) Then
                        DrmActLevel = 4
                    End If
                Case 4     '減速中
                    ' Speed is halved, quartered and cut to an eighth as KOSA drops below 4, 2 and
                    ' 1 frames, then set to 3, 2 and 1 pixels under 150, 100 and 50 pixels. With
                    ' TopSpeed 30 that is 15, 7.5, 3.75, then 3, 2, 1. The pixel thresholds do not
                    ' scale with frame size.
                    If KOSA < 4 * HeSig Then
                        DrmActLevel = 5
                        NTopAdd = TopSpeed / 2
                    End If
                Case 5
                    If KOSA < 2 * HeSig Then
                        NTopAdd = TopSpeed / 4
                        DrmActLevel = 6
                    End If
                Case 6
                    If KOSA < HeSig Then
                        NTopAdd = TopSpeed / 8
                        DrmActLevel = 7
                    End If
                Case 7
                    If KOSA < 150 Then
                        NTopAdd = 3
                        DrmActLevel = 8
                    End If
                Case 8
                    If KOSA < 100 Then
                        NTopAdd = 2
                        DrmActLevel = 9
                    End If
                Case 9
                    If KOSA < 50 Then
                        NTopAdd = 1
                        DrmActLevel = 10
                    End If
                Case 10     '停止中
                    ' At 1 pixel per step NTop must pass through -Vdat(TSdx) exactly, so this
                    ' equality test is bound to end the spin.
                    If NTop = -Vdat(TSdx) Then
                        DrmActLevel = 11
                        NTopAdd = 0
                    End If
            End Select

            ' NTop is Long and NTopAdd Single, so fractional steps such as 7.5 are rounded when
            ' stored. The wrap keeps NTop above -HeGK when falling and at most 0 when rising, in
            ' both cases on the same rest positions.
            If DrmForw = 0 Then
                NTop -= NTopAdd
                If NTop <= -HeGK Then
                    NTop += HeGK
                End If
            End If

            If DrmForw = 1 Then
                NTop += NTopAdd
                If NTop > 0 Then
                    NTop -= HeGK
                End If
            End If
            PIC1.Top = NTop 'TSA

            Application.DoEvents()

            If DrmActLevel = 11 Then Exit Do
            ' The stop cursor appears once cruising begins, and only when KeyStpUse allows
            ' stopping by hand; at stage 3 UseStop is cleared again and the cursor returns to No.
            If DrmActLevel >= 2 And IconLevel = 1 And KeyStpUse = True Then
                IconLevel = 2
                UseStop = True
                Me.Cursor = New System.Windows.Forms.Cursor(My.Application.Info.DirectoryPath + "\stop.ico")
            End If
            If DrmActLevel >= 3 And IconLevel = 2 Then
                Me.Cursor = Windows.Forms.Cursors.No
                IconLevel = 3
                UseStop = False
            End If
        Loop

    End Sub
    ''' <summary>
    ''' Runs the vertical reach phase. Until RehTime has passed since 開始2 it shows TSdx and TSdx2 in
    ''' turn, PreNMX holding the current index and NMX the next, one ReachPt call per pass. Once
    ''' time is up it makes a last pass ending on SDX, waits, and plays the sound for Kcnt2(SDX)+1.
    ''' Types 4 and 5 first build the PIC2 image the slides move.
    ''' </summary>
    Private Sub ReachACT()
        Dim RCHOK As Boolean
        Dim Jikan As Double

        If StpReachsyu = 4 Then
            ' Type 4 puts TSdx then TSdx2 side by side; type 5 puts TSdx2, TSdx, TSdx3, so the
            ' slide starts on the middle frame TSdx.
            Call PicRchSet(TSdx, TSdx2)      'SET REACH IMAGE
        End If
        If StpReachsyu = 5 Then
            Call PicRchSet3(TSdx2, TSdx, TSdx3)
        End If
        PreNMX = TSdx
        NMX = TSdx2

        Do
            If FcEnd Then Exit Sub
            停止2 = timeGetTime()
            経過2 = (停止2 - 開始2) / 1000
            ' The time check comes before each pass, so a pass already begun always finishes and
            ' the phase can run past RehTime by up to one pass.
            If 経過2 >= RehTime Then        ' 停止タイムを超えた場合
                NMX = SDX
                Select Case StpReachsyu
                    Case 1
                        RCHOK = ReachPt1(PreNMX, SDX)
                    Case 2
                        RCHOK = ReachPt3(PreNMX, SDX)
                    Case 3
                        If RchFL3 = 0 Then
                            RchFL3 = 1
                            RCHOK = ReachPt3(PreNMX, SDX)
                        Else
                            RchFL3 = 0
                            RCHOK = ReachPt1(PreNMX, SDX)
                        End If

                    Case 4
                        ' The type 4 image holds TSdx then TSdx2, and TSdx is SDX or SDX2. When
                        ' TSdx is not SDX the second frame is SDX and ReachPt2 with HFStop stops
                        ' there; otherwise SDX is already showing. PIC1 is then parked on SDX and
                        ' shown in place of PIC2.
                        If Not TSdx = SDX Then
                            RCHOK = ReachPt2(PreNMX, SDX, True)
                        Else
                            RCHOK = True
                        End If
                        PIC1.Top = -Vdat(SDX)
                        NTop = -Vdat(SDX)

                        PIC1.Visible = True
                        PIC2.Visible = False
                        Call TMwaitMM(300)
                    Case 5  ' リーチ３使った場合
                        ' Type 5: RStop stops on the right-hand frame TSdx3 and LStop on the
                        ' left-hand frame TSdx2, whichever of them holds SDX; when TSdx is SDX
                        ' nothing moves.
                        If Not TSdx = SDX Then
                            If TSdx3 = SDX Then RCHOK = ReachPt5(True, False)
                            If TSdx2 = SDX Then RCHOK = ReachPt5(False, True)
                        Else
                            RCHOK = True
                        End If
                        PIC1.Top = -Vdat(SDX)
                        NTop = -Vdat(SDX)

                        PIC1.Visible = True
                        PIC2.Visible = False
                        Call TMwaitMM(300)


                End Select
                ' FcEnd is tested before waiting on RCHOK because ReachPt1 and ReachPt3 return
                ' False only when FcEnd is set; every other return is True, so the wait loop ends
                ' at once.
                If FcEnd Then Exit Sub
                Do Until RCHOK = True
                    Application.DoEvents()
                Loop
                Call TMwaitMM(300)
                Call SndSTP()
                Call SndGO(Kcnt2(SDX) + 1)
                Exit Do
            End If

            Select Case StpReachsyu
                Case 1
                    RCHOK = ReachPt1(PreNMX, NMX)
                Case 2
                    RCHOK = ReachPt3(PreNMX, NMX)
                Case 3
                    If RchFL3 = 0 Then
                        RchFL3 = 1
                        RCHOK = ReachPt3(PreNMX, NMX)
                    Else
                        RchFL3 = 0
                        RCHOK = ReachPt1(PreNMX, NMX)
                    End If
                Case 4
                    RCHOK = ReachPt2(PreNMX, NMX, False)
                Case 5
                    RCHOK = ReachPt5(False, False)

            End Select
            If FcEnd Then Exit Sub
            Do Until RCHOK
                Application.DoEvents()
            Loop
            ' Swaps the roles so the next pass heads back to the other index.
            PreNMX = NMX
            If NMX = TSdx Then NMX = TSdx2 Else NMX = TSdx

            Application.DoEvents()

        Loop
        ReachActDone = True
    End Sub
    ''' <summary>
    ''' Builds the two-frame image for the type 4 slide: PFNM2(N1) on the left and PFNM2(N2) on the
    ''' right, each drawn at offset 1 and scaled to one frame. The holder is hidden and set off to
    ''' the right until ReachPt2 moves it into view; the previous image is disposed before it is
    ''' replaced.
    ''' </summary>
    Private Function PicRchSet(ByVal N1 As Integer, ByVal N2 As Integer) As Long  '横向き
        Dim NW As Integer
        Dim NH As Integer
        Dim BM As System.Drawing.Bitmap
        Dim GR As System.Drawing.Graphics

        NW = 2 * GAM_W2
        NH = GAM_H2
        PIC2.Visible = False
        PIC2.Width = NW
        PIC2.Height = NH
        PIC2.Top = 0
        PIC2.Left = 2 * GAM_W2 - 1

        BM = New System.Drawing.Bitmap(NW, NH)
        GR = System.Drawing.Graphics.FromImage(BM)
        Dim IMG1 As System.Drawing.Image
        IMG1 = System.Drawing.Bitmap.FromFile(PFNM2(N1))
        GR.DrawImage(IMG1, 1, 1, GAM_W2, GAM_H2)
        IMG1.Dispose()

        Dim IMG2 As System.Drawing.Image
        IMG2 = System.Drawing.Bitmap.FromFile(PFNM2(N2))
        GR.DrawImage(IMG2, 1 + GAM_W2, 1, GAM_W2, GAM_H2)
        IMG2.Dispose()
        GR.Dispose()
        If PIC2.Image IsNot Nothing Then PIC2.Image.Dispose()
        PIC2.Image = BM

        Return 0

    End Function
    Private Function PicRchSet3(ByVal N1 As Integer, ByVal N2 As Integer, ByVal n3 As Integer) As Long  '横向き
        Dim NW As Integer
        Dim NH As Integer
        Dim BM As System.Drawing.Bitmap
        Dim GR As System.Drawing.Graphics

        NW = 3 * GAM_W2
        NH = GAM_H2
        PIC2.Visible = False
        PIC2.Width = NW
        PIC2.Height = NH

        BM = New System.Drawing.Bitmap(NW, NH)
        GR = System.Drawing.Graphics.FromImage(BM)
        Dim IMG1 As System.Drawing.Image
        IMG1 = System.Drawing.Bitmap.FromFile(PFNM2(N1))
        GR.DrawImage(IMG1, 1, 1, GAM_W2, GAM_H2)
        IMG1.Dispose()

        Dim IMG2 As System.Drawing.Image
        IMG2 = System.Drawing.Bitmap.FromFile(PFNM2(N2))
        GR.DrawImage(IMG2, 1 + GAM_W2, 1, GAM_W2, GAM_H2)
        IMG2.Dispose()

        Dim IMG3 As System.Drawing.Image
        IMG3 = System.Drawing.Bitmap.FromFile(PFNM2(n3))
        GR.DrawImage(IMG3, 1 + 2 * GAM_W2, 1, GAM_W2, GAM_H2)
        IMG3.Dispose()
        GR.Dispose()

        If PIC2.Image IsNot Nothing Then PIC2.Image.Dispose()
        PIC2.Image = BM
        Return 0

    End Function
    ''' <summary>
    ''' One reach pass on the vertical strip in the spin's own direction, ending exactly on N2. It
    ''' follows the accelerate, wait-for-spot and step-down scheme of DrmMovAct without a cruise
    ''' stage, slowing at 2, 1 and half a frame and at 40 and 10 pixels, with GReach5 as the pause
    ''' per step.
    ''' </summary>
    Private Function ReachPt1(ByVal N1 As Integer, ByVal N2 As Integer) As Boolean

        Dim KOSA As Long
        Dim RET As Boolean = False

        DrmActLevel2 = 1
        Do
            If FcEnd Then GoTo ENDS1
            If GReach5 > 0 Then Call TMwaitMM(GReach5)

            If DrmForw = 0 Then KOSA = DrmSabun(N2, 0)
            If DrmForw = 1 Then KOSA = DrmSabun(N2, 1)

            Select Case DrmActLevel2
                Case 1       '加速中
                    If NTopAdd < TopSpeed Then '開始から加速中
                        NTopAdd += TopINC
                    Else
                        NTopAdd = TopSpeed
                        DrmActLevel2 = 2
                    End If
                Case 2
                    ' As in DrmMovAct stage 3, slowing starts only from the spot just beyond N2,
                    ' so every pass stops from the same position relative to its target.
                    If Math.Abs(NTop + Vdat(N2)) <= TopSpeed And Math.Abs(NTop) > Vdat(N2) Then
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If KOSA < 2 * HeSig Then
                        DrmActLevel2 = 4
                        NTopAdd = TopSpeed / 2
                    End If
                Case 4
                    If KOSA < HeSig Then
                        NTopAdd = TopSpeed / 4
                        DrmActLevel2 = 5
                    End If
                Case 5
                    If KOSA < HeSig / 2 Then
                        NTopAdd = TopSpeed / 8
                        DrmActLevel2 = 6
                    End If

                Case 6
                    If KOSA < 40 Then
                        NTopAdd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If KOSA < 10 Then
                        NTopAdd = 1
                        DrmActLevel2 = 8
                    End If

                Case 8     '停止中
                    If NTop = -Vdat(N2) Then
                        DrmActLevel2 = 9
                        NTopAdd = 0
                        Exit Do
                    End If
            End Select

            If DrmForw = 0 Then
                NTop -= NTopAdd
                If NTop <= -HeGK Then
                    NTop += HeGK
                End If
            End If

            If DrmForw = 1 Then
                NTop += NTopAdd
                If NTop > 0 Then
                    NTop -= HeGK
                End If
            End If
            PIC1.Top = NTop

            Application.DoEvents()
        Loop
        Application.DoEvents()
        RET = True
ENDS1:
        Return RET
    End Function
    ''' <summary>
    ''' Slides the two-frame PIC2 left by one frame and back, so the view moves from the first frame
    ''' to the second and, unless HFStop is set, back to the first. At DrmSizePt 100, MaxV is 60 and
    ''' MaxS 10: Madd grows by 3 per step to 60, drops to 3 within 60 pixels of the end and to 1
    ''' within 10. With HFStop it returns while the second frame is shown.
    ''' </summary>
    Private Function ReachPt2(ByVal N1 As Integer, ByVal N2 As Integer, ByVal HFStop As Boolean) As Boolean
        '-------------------------------------------------------リーチ確定　横

        Dim KOSA As Long
        Dim RET As Boolean = False

        Dim MaxV As Integer
        Dim MaxS As Integer
        Dim MinS As Integer

        MaxV = Int(60 * DrmSizePt / 100)
        MaxS = Int(10 * DrmSizePt / 100)
        If MaxS < 2 Then MaxS = 2

        DrmActLevel2 = 1
        Mleft = 0
        Madd = 0
        ' PIC2 starts one pixel to the left so its frames, drawn at offset 1, line up with
        ' PicBack; PIC1 is hidden while PIC2 slides.
        PIC2.Left = -1
        PIC2.Top = 0

        PIC1.Visible = False
        PIC2.Visible = True
        N35 += 1

        Do
            If FcEnd Then
                RET = True
                GoTo ENDS
            End If

            If GReach6 > 0 Then Call TMwaitMM(GReach6)

            ' KOSA is the distance left before the second frame fills the window; it reaches 0
            ' when Mleft is -GAM_W2.
            KOSA = Mleft + GAM_W2
            Select Case DrmActLevel2
                Case 1       '加速中
                    If Madd > (0 - MaxV) Then
                        Madd -= 3
                    Else
                        Madd = 0 - MaxV
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If KOSA < MaxV Then
                        Madd = -3
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If KOSA < MaxS Then
                        DrmActLevel2 = 4
                        Madd = -1
                    End If
                Case 4
                    If KOSA <= 0 Then
                        DrmActLevel2 = 5
                        Madd = 0
                        If HFStop Then
                            RET = True
                            GoTo ENDS
                        End If
                    End If
                Case 5
                    If Madd < MaxV Then
                        Madd += 3
                    Else
                        Madd = MaxV
                        DrmActLevel2 = 6
                    End If
                Case 6
                    ' Return leg: the same speeds mirrored, ending when Mleft reaches 0 and the
                    ' first frame is back in view.
                    If Mleft > -MaxV Then
                        Madd = 3
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If Mleft > -MaxS Then
                        Madd = 1
                        DrmActLevel2 = 8
                    End If
                Case 8     '停止中
                    If Mleft >= 0 Then
                        Madd = 0
                        DrmActLevel2 = 9
                        Application.DoEvents()
                        Exit Do
                    End If
            End Select
            Mleft += Madd
            PIC2.Left = Mleft - 1
            PIC2.Top = 0

            Application.DoEvents()
        Loop
        RET = True
ENDS:
        Return RET
    End Function
    ''' <summary>
    ''' Same scheme as ReachPt1 but running against the spin direction: DrmForw 0 now raises NTop
    ''' and 1 lowers it, and DrmSabun gets the opposite FL1 so KOSA measures the way the strip
    ''' actually moves. Each step also writes the stage and NTop to BT3.
    ''' </summary>
    Private Function ReachPt3(ByVal N1 As Integer, ByVal N2 As Integer) As Boolean

        Dim KOSA As Long
        Dim RET As Boolean = False

        DrmActLevel2 = 1
        Do
            If FcEnd Then
                GoTo ENDS1
            End If

            If GReach5 > 0 Then Call TMwaitMM(GReach5)
            If DrmForw = 0 Then KOSA = DrmSabun(N2, 1)
            If DrmForw = 1 Then KOSA = DrmSabun(N2, 0)

            Select Case DrmActLevel2
                Case 1       '加速中
                    If NTopAdd < TopSpeed Then '開始から加速中
                        NTopAdd += TopINC
                    Else
                        NTopAdd = TopSpeed
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If Math.Abs(NTop + Vdat(N2)) <= TopSpeed And Math.Abs(NTop) > Vdat(N2) Then
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If KOSA < 2 * HeSig Then
                        DrmActLevel2 = 4
                        NTopAdd = TopSpeed / 2
                    End If
                Case 4
                    If KOSA < HeSig Then
                        NTopAdd = TopSpeed / 4
                        DrmActLevel2 = 5
                    End If
                Case 5
                    If KOSA < HeSig / 2 Then
                        NTopAdd = TopSpeed / 8
                        DrmActLevel2 = 6
                    End If

                Case 6
                    If KOSA < 40 Then
                        NTopAdd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If KOSA < 10 Then
                        NTopAdd = 1
                        DrmActLevel2 = 8
                    End If

                Case 8     '停止中
                    If NTop = -Vdat(N2) Then
                        DrmActLevel2 = 9
                        NTopAdd = 0
                        Exit Do
                    End If
            End Select

            BT3.Text = DrmActLevel2 & Str(NTop)
            If DrmForw = 1 Then
                NTop -= NTopAdd
                If NTop <= -HeGK Then
                    NTop += HeGK
                End If
            End If

            If DrmForw = 0 Then
                NTop += NTopAdd
                If NTop > 0 Then
                    NTop -= HeGK
                End If
            End If
            PIC1.Left = 0
            PIC1.Top = NTop

            Application.DoEvents()
        Loop
        Application.DoEvents()
        RET = True
ENDS1:
        Return RET
    End Function
    ''' <summary>
    ''' Slides the three-frame PIC2, starting on the middle frame. It moves left to the right-hand
    ''' frame (Mleft -2*GAM_W2), returning there when RStop is set; back to the middle; right to the
    ''' left-hand frame (Mleft 0), returning there when LStop is set; then left again. At DrmSizePt
    ''' 100 the speed cap is 20 and the zones 40 and 10, with floors of 2, 10 and 5.
    ''' </summary>
    Private Function ReachPt5(ByVal RStop As Boolean, ByVal LStop As Boolean) As Boolean  '--------リーチ止まり確定　横

        Dim KOSA As Long
        Dim KOSB As Long
        Dim RET As Boolean = False

        Dim MaxS1 As Integer
        Dim MaxS2 As Integer
        Dim MaxS3 As Integer

        MaxS1 = Int(20 * DrmSizePt / 100)
        MaxS2 = Int(40 * DrmSizePt / 100)
        MaxS3 = Int(10 * DrmSizePt / 100)

        If MaxS1 < 2 Then MaxS1 = 2
        If MaxS2 < 10 Then MaxS2 = 10
        If MaxS3 < 5 Then MaxS3 = 5

        DrmActLevel2 = 1
        Mleft = -GAM_W2
        Madd = 0
        PIC2.Left = -GAM_W2
        PIC2.Top = 0

        PIC1.Visible = False
        PIC2.Visible = True
        N35 += 1
        If Not PIC2.Visible Then PIC2.Visible = True
        Do
            If FcEnd Then
                RET = True
                GoTo ENDS
            End If
            If GReach6 > 0 Then Call TMwaitMM(GReach6)

            ' KOSA measures the way to the right-hand frame and KOSB the way to the middle one;
            ' each is 0 when its frame exactly fills the window.
            KOSA = Mleft + 2 * GAM_W2
            KOSB = Mleft + GAM_W2
            Select Case DrmActLevel2
                Case 1       '加速中
                    If Madd > (0 - MaxS1) Then
                        Madd -= 1
                    Else
                        Madd = 0 - MaxS1
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If KOSA < MaxS2 Then
                        Madd = -2
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If KOSA < MaxS3 Then
                        DrmActLevel2 = 4
                        Madd = -1
                    End If
                Case 4
                    If KOSA <= 0 Then
                        DrmActLevel2 = 5
                        Madd = 0
                        If RStop Then
                            RET = True
                            GoTo ENDS
                        End If
                    End If
                Case 5
                    If Madd < MaxS1 Then
                        Madd += 1
                    Else
                        Madd = MaxS1
                        DrmActLevel2 = 6
                    End If
                Case 6
                    If KOSB > -MaxS2 Then
                        Madd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If KOSB > -MaxS3 Then
                        Madd = 1
                        DrmActLevel2 = 8
                    End If
                Case 8
                    If KOSB >= 0 Then
                        Madd = 0
                        DrmActLevel2 = 9
                    End If
                Case 9    ''''''-------↑戻り側
                    If Madd < MaxS1 Then
                        Madd += 1
                    Else
                        Madd = MaxS1
                        DrmActLevel2 = 10
                    End If
                Case 10
                    If Mleft > -MaxS2 Then
                        Madd = 2
                        DrmActLevel2 = 11
                    End If
                Case 11
                    If Mleft > -MaxS3 Then
                        Madd = 1
                        DrmActLevel2 = 12
                    End If
                Case 12
                    If Mleft >= 0 Then
                        Madd = 0
                        DrmActLevel2 = 13
                        If LStop Then
                            RET = True
                            GoTo ENDS
                        End If

                    End If
                Case 13
                    If Madd > (0 - MaxS1) Then
                        Madd -= 1
                    Else
                        Madd = 0 - MaxS1
                        DrmActLevel2 = 14
                    End If
                Case 14
                    If KOSB < MaxS2 Then
                        Madd = -2
                        DrmActLevel2 = 15
                    End If
                Case 15
                    If KOSB < MaxS3 Then
                        DrmActLevel2 = 16
                        Madd = -1
                    End If
                ' Stage 16 leaves the loop on its first pass whatever KOSB is, and the lines after
                ' the loop set PIC2 back on the middle frame.
                Case 16
                    If KOSB <= 0 Then
                        DrmActLevel2 = 17
                        Madd = 0
                    End If
                    Application.DoEvents()
                    Exit Do
            End Select

            Mleft += Madd
            PIC2.Left = Mleft - 1
            PIC2.Top = 0

            Application.DoEvents()
        Loop
        PIC2.Left = -GAM_W2 - 1
        PIC2.Top = 0
        RET = True
ENDS:
        Return RET

    End Function
    ''' <summary>
    ''' Ends a draw after a hold, TMwaitMM being given FrzTime times 1000, then re-enables starting,
    ''' drops any pending stop request, and restores the start cursor and, when BackGamUse is 0, the
    ''' background colour.
    ''' </summary>
    Private Sub DRM_Stop()
        Call TMwaitMM(1000 * FrzTime)
        DRMACT = False
        KeySX = False
        DrmActLevel = 0
        UseStart = True

        Me.Cursor = New System.Windows.Forms.Cursor(My.Application.Info.DirectoryPath + "\go.ico")
        If BackGamUse = 0 Then
            Me.BackColor = System.Drawing.ColorTranslator.FromWin32(C7_Win1)
        End If
    End Sub

    ''' <summary>
    ''' Runs one vertical reach pass onto index 3 by hand.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Call ReachPt1(3, 3)
    End Sub

    ''' <summary>
    ''' Shows a two-frame reach image of indices 4 and 3, moved half a frame left so both are partly
    ''' in view.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call PicRchSet(4, 3)      'SET REACH IMAGE

        PIC2.Visible = True
        PIC1.Visible = False
        PIC2.Top = 0
        PIC2.Left = (-GAM_W2) / 2
    End Sub

    ''' <summary>
    ''' Manual single step: adds a twentieth of TopSpeed to the speed up to TopSpeed, moves the
    ''' offset once, places PIC1 horizontally by it, sets the global SDX to 0 and writes the
    ''' distance to frame 0 on BT3.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim KOSA As Long
        If NTopAdd < TopSpeed Then '開始から加速中
            NTopAdd += Int(TopSpeed / 20)
        Else
            NTopAdd = TopSpeed
        End If
        NTop -= NTopAdd
        If NTop < -HeGK Then
            NTop += HeGK
        End If

        PIC1.Top = -1
        PIC1.Left = NTop
        SDX = 0

        KOSA = NTop + Vdat(SDX)
        BT3.Text = Str(KOSA) + " " + Str(SDX)
    End Sub

    ''' <summary>
    ''' For each index, tries fonts from 50 to 800 points in steps of 20 and stops at the first size
    ''' where Kcnt1 reaches the frame height or width, storing the size 20 points lower, the last
    ''' one tried that fitted; reaching it at 170 stores 150. LB1 is measured with AutoSize on and
    ''' is then fixed to one frame and centred.
    ''' </summary>
    Private Sub GamemSet_AtaTxt()
        Dim JPXW As Long
        Dim JPXH As Long
        Dim IDX As Integer
        Dim Wd2 As Integer
        Dim Wd4 As Integer
        Dim Wd3 As Integer
        Dim CHS1 As Integer

        JPXW = GAM_W2
        JPXH = GAM_H2

        Wd2 = 20       '------変更するポイントベース
        If BackGamUse = 0 Then
            Me.BackColor = System.Drawing.ColorTranslator.FromWin32(C7_Win1)
        End If
        LB1.ForeColor = System.Drawing.ColorTranslator.FromWin32(C7_Win2)
        LB1.AutoSize = True
        LB1.TextAlign = Drawing.ContentAlignment.TopLeft
        LB1.Left = 0
        LB1.Top = 0
        If C7_Win_Bold Then
            LB1.Font = New System.Drawing.Font(C7_Win_Name, 8, FontStyle.Bold) '-------------******************
        Else
            LB1.Font = New System.Drawing.Font(C7_Win_Name, 8, FontStyle.Regular)
        End If

        For IDX = 0 To Kind - 1
            LB1.Text = Kcnt1(IDX)
            For Wd3 = 50 To 800 Step 20
                ' An empty text is replaced by * so that an index without text still gets a
                ' measurable size.
                If IsDBNull(LB1.Text) Then LB1.Text = "*"
                If LB1.Text = "" Then LB1.Text = "*"

                LB1.Font = New System.Drawing.Font(LB1.Font.FontFamily, Wd3, LB1.Font.Style)

                If LB1.Height >= JPXH Then
                    CHS1 = Wd3 - Wd2
                    Exit For
                End If
                If LB1.Width >= JPXW Then
                    CHS1 = Wd3 - Wd2
                    Exit For
                End If
            Next Wd3

            LB1.Font = New System.Drawing.Font(LB1.Font.FontFamily, CHS1, LB1.Font.Style)
            PreFTSIZE(IDX) = CHS1
        Next IDX
        LB1.AutoSize = False
        LB1.TextAlign = Drawing.ContentAlignment.MiddleCenter
        LB1.Left = 0
        LB1.Top = 0
        LB1.Width = GAM_W2
        LB1.Height = GAM_H2

    End Sub

    ''' <summary>
    ''' Flashes the result by toggling the active strip on every tick. Once FrhTime has passed since
    ''' 開始3 the strip is left visible and the timer stops, which releases the wait loop in
    ''' DRM_Start. With FlgTstBK set it never stops and blinks until the form closes.
    ''' </summary>
    Private Sub TMR_BK3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMR_BK3.Tick
        If RollSyu = 0 Then
            PIC1.Visible = Not PIC1.Visible
        Else
            PXC1.Visible = Not PXC1.Visible
        End If

        停止3 = timeGetTime()
        経過3 = (停止3 - 開始3) / 1000

        If 経過3 >= FrhTime And FlgTstBK = False Then
            If RollSyu = 0 Then
                PIC1.Visible = True
            Else
                PXC1.Visible = True
            End If
            TMR_BK3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Measures step pauses for the current machine. For each trial pause, vertically from 0 and
    ''' horizontally from 1 in steps of 4 up to 100, it times one frame of travel at a tenth of a
    ''' frame per step, about 11 steps, and keeps the first pause whose pass exceeds 300 timeGetTime
    ''' units. A first such pause of 28 gives GInt5 28, GReach5 Fix(16.8)=16 and GReach6 Fix(8.4)=8.
    ''' </summary>
    Private Sub DrmMovTest()
        Dim KOSB As Object
        Dim KOSA As Object
        Dim TCW2 As Long
        Dim WT As Integer

        PIC1.Visible = True
        PIC2.Visible = False
        PXC1.Visible = False
        Call SndGO(0)
        ' 垂直 ========================
        NTopAdd = Int(HeSig / 10)

        GInt5 = 50
        GReach5 = 30
        GReach6 = 15
        GInt7 = 30
        GReach7 = 12
        GReach8 = 20

        For WT = 0 To 100 Step 4

            PIC1.Left = 0
            PIC1.Top = 0
            NTop = 0

            KOSB = timeGetTime()

            Do
                If WT > 0 Then Call TMwaitMM(WT)
                NTop -= NTopAdd
                If NTop < -Vdat(1) Then Exit Do
                PIC1.Top = NTop
                Application.DoEvents()
            Loop
            KOSA = timeGetTime
            KOSB = KOSA - KOSB
            If KOSB > 300 Then
                GInt5 = WT
                GReach5 = Fix(0.6 * WT)
                GReach6 = Fix(0.3 * WT)
                GoTo SUIHEI
            End If
        Next WT
        ' When no trial pause passed the limit, these values are used instead.
        GInt5 = 100
        GReach5 = 40
        GReach6 = 30

SUIHEI:
        ' 水平 ===================================
        PXC1.Visible = True
        PIC1.Visible = False

        ' The horizontal pass sets GInt7 and GReach7 the same way, but GReach8 copies GReach5 from
        ' the vertical result; its fallbacks are 100, 40 and 60.
        NTopAdd = Int(HeSig2 / 10)
        For WT = 1 To 100 Step 4
            KOSB = timeGetTime()
            PXC1.Left = 0
            PXC1.Top = 0
            NTop2 = 0
            Do
                If WT > 0 Then Call TMwaitMM(WT)
                NTop2 -= NTopAdd
                If NTop2 < -Vdat2(1) Then Exit Do
                PXC1.Left = NTop2
                Application.DoEvents()
            Loop

            PIC2.Left = 0
            KOSA = timeGetTime
            KOSB = KOSA - KOSB

            If KOSB > 300 Then
                GInt7 = WT
                GReach7 = Fix(0.6 * WT)
                GReach8 = GReach5
                GoTo ENDS
            End If
        Next WT
        GInt7 = 100
        GReach7 = 40
        GReach8 = 60
ENDS:
        Call SndSTP()
    End Sub
    ''' <summary>
    ''' Continuous vertical spin for judging a pause setting: TstWait per step, accelerating to
    ''' TopSpeed and never stopping until FcEnd.
    ''' </summary>
    Private Sub DrmMovTest1()


        UseStop = True
        Me.Cursor = New System.Windows.Forms.Cursor(My.Application.Info.DirectoryPath + "\stop.ico")
        PIC2.Visible = False
        PXC1.Visible = False
        NTopAdd = 0
        Do
            If FcEnd Then Exit Sub
            Call TMwaitMM(TstWait)
            If NTopAdd < TopSpeed Then '開始から加速中
                NTopAdd += TopINC
            Else
                NTopAdd = TopSpeed
            End If
            NTop -= NTopAdd

            If NTop <= -HeGK Then NTop += HeGK
            PIC1.Top = NTop   '画面に反映させる
            Application.DoEvents()
        Loop
    End Sub
    ''' <summary>
    ''' Repeats the type 4 slide between frames 0 and 1, with TMwaitMM(300) between slides, until
    ''' the form closes; the slide pause is the GReach6 that KZ_M5_Shown set from TstGreach6.
    ''' </summary>
    Private Sub DrmMovTest3()

        Dim RCHOK As Boolean

        Me.Cursor = New System.Windows.Forms.Cursor(My.Application.Info.DirectoryPath + "\stop.ico")
        PIC2.Left = 0
        PIC2.Top = 0

        Call PicRchSet(0, 1)
        PIC2.Visible = True
        PIC1.Visible = False
        PXC1.Visible = False
        LB2.Visible = False

        Do
            If FcEnd Then Exit Sub
            Call TMwaitMM(300)
            RCHOK = ReachPt2(1, 0, False)
            Do Until RCHOK
                Application.DoEvents()
            Loop
            Application.DoEvents()
        Loop

    End Sub
    ''' <summary>
    ''' Horizontal form of DrmMovTest3, repeating H_ReachPt2 between frames 0 and 1 with GReach8
    ''' from TstGreach8 until the form closes.
    ''' </summary>
    Private Sub DrmMovTest_H3()

        Dim RCHOK As Boolean

        Me.Cursor = New System.Windows.Forms.Cursor(My.Application.Info.DirectoryPath + "\stop.ico")

        PIC2.Left = 0
        PIC2.Top = 0
        Call H_PicRchSet(0, 1) 'SET REACH IMAGE

        PIC2.Visible = True
        PIC1.Visible = False
        PXC1.Visible = False
        LB2.Visible = False

        Do
            If FcEnd Then Exit Sub
            Call TMwaitMM(300)
            RCHOK = H_ReachPt2(1, 0, False)
            Do Until RCHOK
                Application.DoEvents()
            Loop
            Application.DoEvents()
        Loop
    End Sub
    ' ATAGAMのテスト
    Private Sub DrmMovTest9()

        ' Flash test: shows the result for index 0 as picture or text and starts TMR_BK3, whose
        ' interval KZ_M5_Shown set from TstGint10; since FlgTstBK is set the blinking runs until
        ' the form closes.
        PIC1.Visible = True
        PXC1.Visible = False
        PIC2.Visible = False

        PIC1.Top = 0
        LB2.Visible = False
        If ATAGAMuse Then
            '-------------------当たり画像----------------
            PicBack.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch
            PicBack.BackgroundImage = System.Drawing.Bitmap.FromFile(PFNM(0))             '画面初期表示
            LB1.Visible = False
            '----------------当たりテクスト----------------
        Else
            LB1.Text = Kcnt1(0)
            LB1.Visible = True
        End If

        TMR_BK3.Enabled = True

        UseStop = True
        Me.Cursor = New System.Windows.Forms.Cursor(My.Application.Info.DirectoryPath + "\stop.ico")
    End Sub

    ''' <summary>
    ''' Continuous horizontal spin with TstWait per step, accelerating to TopSpeed2 and moving PXC1
    ''' right with wrap until FcEnd.
    ''' </summary>
    Private Sub DrmMovTest_H1()


        UseStop = True

        Me.Cursor = New System.Windows.Forms.Cursor(My.Application.Info.DirectoryPath + "\stop.ico")
        PIC1.Visible = False
        PIC2.Visible = False
        PXC1.Visible = True

        NTopAdd = 0
        Do
            If FcEnd Then Exit Sub
            Call TMwaitMM(TstWait)
            If NTopAdd < TopSpeed2 Then '開始から加速中
                NTopAdd += TopINC2
            Else
                NTopAdd = TopSpeed2
            End If
            NTop2 += NTopAdd

            If NTop2 > 0 Then NTop2 -= HeGK2
            PXC1.Left = NTop2   '画面に反映させる
            Application.DoEvents()
        Loop
    End Sub
    '*****************************************************************VER1.0C 付加 2011/4/22********
    Private Sub KZ_M5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        ' Clicks on the form itself, outside any child control, go through the same checks as
        ' AllControl_MouseDown; the two must be kept alike.
        If PicBack.Visible = False And e.Button = Windows.Forms.MouseButtons.Right And GamHyoCtl Then
            PicBack.Visible = True
            Call WakuPaintStart()
            Exit Sub
        End If
        If PicBack.Visible = False Then Exit Sub

        Dim P1 As System.Drawing.Point = Me.PointToClient(Control.MousePosition)

        Dim PosX As Single = P1.X
        Dim PosY As Single = P1.Y

        If GamSpTst = True Then
            FcEnd = True
            Me.Close()
            Exit Sub
        End If
        If AtaTxt = True Then
            AtaTxt = False
            Exit Sub
        End If

        If UseStart = True And e.Button = Windows.Forms.MouseButtons.Left Then
            DrmForwNini = DrmFF(PosX, PosY)
            Call DRM_Start()
            Exit Sub
        End If

        If UseStop = True And e.Button = Windows.Forms.MouseButtons.Left Then
            KeySX = True
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Right And UseStart = True And MSRight = True Then
            Ata_hyo.ShowDialog()
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Horizontal form of DrmSabun: the pixels PXC1 still has to travel to rest on N5, using NTop2,
    ''' Vdat2 and HeGK2.
    ''' </summary>
    Private Function H_DrmSabun(ByVal N5 As Integer, ByVal FL1 As Integer) As Long

        If FL1 = 0 Then
            If Vdat2(N5) - Math.Abs(NTop2) >= 0 Then
                H_DrmSabun = Vdat2(N5) - Math.Abs(NTop2)
            Else
                H_DrmSabun = HeGK2 - Math.Abs(NTop2) + Vdat2(N5)
            End If
        Else
            If Math.Abs(NTop2) - Vdat2(N5) >= 0 Then
                H_DrmSabun = Math.Abs(NTop2) - Vdat2(N5)
            Else
                H_DrmSabun = HeGK2 + Math.Abs(NTop2) - Vdat2(N5)
            End If
        End If
    End Function
    ''' <summary>
    ''' Horizontal spin with the same stage machine as DrmMovAct on NTop2, GInt7 as the pause, and
    ''' final thresholds of 100, 70 and 30 pixels. DrmForw 2 moves the strip left and 3 right. The
    ''' loop also ends when TMwaitMM returns 7.
    ''' </summary>
    Private Sub H_DrmMovAct()
        Dim Cho As Long
        Dim KOSA As Long

        ' Makes sure PXC1 is the only strip showing, whatever the earlier state.
        If PXC1.Visible = False Then
            PXC1.Visible = True
            PIC1.Visible = False
            PIC2.Visible = False
        End If

        Do
            If FcEnd Then Exit Sub
            If GInt7 > 0 Then Cho = TMwaitMM(GInt7)   '--------列を考慮

            If DrmForw = 2 Then KOSA = H_DrmSabun(TSdx, 0)
            If DrmForw = 3 Then KOSA = H_DrmSabun(TSdx, 1)

            Select Case DrmActLevel
                Case 1       '加速中
                    If NTopAdd < TopSpeed2 Then '開始から加速中
                        NTopAdd += TopINC2
                    Else
                        NTopAdd = TopSpeed2
                        DrmActLevel = 2
                    End If
                Case 2      '定速中
                    停止 = timeGetTime()
                    経過 = (停止 - 開始) / 1000
                    If 経過 > StpTime Or KeySX Then  ' 停止ボタン押された？
                        DRMSTP = True
                        DrmActLevel = 3  '
                    End If
                Case 3      '停止準備
                    If Math.Abs(NTop2 + Vdat2(TSdx)) <= TopSpeed2 And Math.Abs(NTop2) > Vdat2(TSdx) Then
                        DrmActLevel = 4
                    End If
                Case 4     '減速中
                    If KOSA < 4 * HeSig2 Then
                        DrmActLevel = 5
                        NTopAdd = TopSpeed2 / 2
                    End If
                Case 5
                    If KOSA < 2 * HeSig2 Then
                        NTopAdd = TopSpeed2 / 4
                        DrmActLevel = 6
                    End If
                Case 6
                    If KOSA < HeSig2 Then
                        NTopAdd = TopSpeed2 / 8
                        DrmActLevel = 7
                    End If
                Case 7
                    If KOSA < 100 Then
                        NTopAdd = 3
                        DrmActLevel = 8
                    End If
                Case 8
                    If KOSA < 70 Then
                        NTopAdd = 2
                        DrmActLevel = 9
                    End If
                Case 9
                    If KOSA < 30 Then
                        NTopAdd = 1
                        DrmActLevel = 10
                    End If
                Case 10     '停止中
                    If NTop2 = -Vdat2(TSdx) Then
                        DrmActLevel = 11
                        NTopAdd = 0
                    End If
            End Select
            If Cho = 7 Then
                Exit Do
            End If

            If DrmForw = 2 Then
                NTop2 -= NTopAdd
                If NTop2 <= -HeGK2 Then
                    NTop2 += HeGK2
                End If
            End If
            If DrmForw = 3 Then
                NTop2 += NTopAdd
                If NTop2 > 0 Then
                    NTop2 -= HeGK2
                End If
            End If
            PXC1.Top = -1
            PXC1.Left = NTop2

            Application.DoEvents()

            If DrmActLevel = 11 Then Exit Do
            If DrmActLevel >= 2 And IconLevel = 1 And KeyStpUse = True Then
                IconLevel = 2
                UseStop = True
                Me.Cursor = New System.Windows.Forms.Cursor(My.Application.Info.DirectoryPath + "\stop.ico")
            End If
            If DrmActLevel >= 3 And IconLevel = 2 Then
                Me.Cursor = Windows.Forms.Cursors.No
                IconLevel = 3
                UseStop = False
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Horizontal reach phase, the same sequence as ReachACT with the H_ functions moving PXC1 and
    ''' PIC2; types 4 and 5 stack their frames vertically in PIC2.
    ''' </summary>
    Private Sub H_ReachACT()
        Dim RCHOK As Boolean
        Dim Jikan As Double

        If StpReachsyu = 4 Then
            Call H_PicRchSet(TSdx, TSdx2)      'SET REACH IMAGE
        End If
        If StpReachsyu = 5 Then
            Call H_PicRchSet3(TSdx2, TSdx, TSdx3)      'SET REACH IMAGE
        End If

        PreNMX = TSdx
        NMX = TSdx2

        Do
            If FcEnd Then Exit Sub
            停止2 = timeGetTime()
            経過2 = (停止2 - 開始2) / 1000
            If 経過2 >= RehTime Then        ' 停止タイムを超えた場合
                NMX = SDX
                Select Case StpReachsyu
                    Case 1
                        RCHOK = H_ReachPt1(PreNMX, SDX)
                    Case 2
                        RCHOK = H_ReachPt3(PreNMX, SDX)
                    Case 3
                        If RchFL3 = 0 Then
                            RchFL3 = 1
                            RCHOK = H_ReachPt3(PreNMX, SDX)
                        Else
                            RchFL3 = 0
                            RCHOK = H_ReachPt1(PreNMX, SDX)
                        End If

                    Case 4
                        If Not TSdx = SDX Then
                            RCHOK = H_ReachPt2(PreNMX, SDX, True) '----
                        Else
                            RCHOK = True
                        End If
                        ' Here PXC1 is parked on SDX and there is a pause of 300 before it
                        ' replaces PIC2, so the slid image stays on screen during the pause.
                        PXC1.Left = -Vdat2(SDX)
                        NTop2 = -Vdat2(SDX)

                        Call TMwaitMM(300)
                        PXC1.Visible = True
                        PIC2.Visible = False
                    Case 5
                        If Not TSdx = SDX Then
                            If TSdx3 = SDX Then RCHOK = H_ReachPt5(True, False)
                            If TSdx2 = SDX Then RCHOK = H_ReachPt5(False, True)
                        Else
                            RCHOK = True
                        End If
                        PXC1.Left = -Vdat2(SDX)
                        NTop2 = -Vdat2(SDX)

                        Call TMwaitMM(300)
                        PXC1.Visible = True
                        PIC2.Visible = False

                End Select
                If FcEnd Then Exit Sub
                Do Until RCHOK = True
                    Application.DoEvents()
                Loop
                Call TMwaitMM(300)
                Call SndSTP()
                Call SndGO(Kcnt2(SDX) + 1)
                Exit Do
            End If

            Select Case StpReachsyu
                Case 1
                    RCHOK = H_ReachPt1(PreNMX, NMX)
                Case 2
                    RCHOK = H_ReachPt3(PreNMX, NMX)
                Case 3
                    If RchFL3 = 0 Then
                        RchFL3 = 1
                        RCHOK = H_ReachPt3(PreNMX, NMX)
                    Else
                        RchFL3 = 0
                        RCHOK = H_ReachPt1(PreNMX, NMX)
                    End If
                Case 4
                    RCHOK = H_ReachPt2(PreNMX, NMX, False)
                Case 5
                    RCHOK = H_ReachPt5(False, False)

            End Select
            If FcEnd Then Exit Sub
            Do Until RCHOK
                Application.DoEvents()
            Loop
            PreNMX = NMX
            If NMX = TSdx Then NMX = TSdx2 Else NMX = TSdx

            Application.DoEvents()
        Loop

        ReachActDone = True
    End Sub
    ''' <summary>
    ''' Horizontal form of ReachPt1 on NTop2, with GReach7 as the pause per step.
    ''' </summary>
    Private Function H_ReachPt1(ByVal N1 As Integer, ByVal N2 As Integer) As Boolean

        Dim KOSA As Long
        Dim RET As Boolean = False

        DrmActLevel2 = 1
        Do
            If FcEnd Then GoTo ENDS1
            If GReach7 > 0 Then Call TMwaitMM(GReach7)
            If DrmForw = 2 Then KOSA = H_DrmSabun(N2, 0)
            If DrmForw = 3 Then KOSA = H_DrmSabun(N2, 1)

            Select Case DrmActLevel2
                Case 1       '加速中
                    If NTopAdd < TopSpeed2 Then '開始から加速中
                        NTopAdd += TopINC2
                    Else
                        NTopAdd = TopSpeed2
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If Math.Abs(NTop2 + Vdat2(N2)) <= TopSpeed2 And Math.Abs(NTop2) > Vdat2(N2) Then
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If KOSA < 2 * HeSig2 Then
                        DrmActLevel2 = 4
                        NTopAdd = TopSpeed2 / 2
                    End If
                Case 4
                    If KOSA < HeSig2 Then
                        NTopAdd = TopSpeed2 / 4
                        DrmActLevel2 = 5
                    End If
                Case 5
                    If KOSA < HeSig2 / 2 Then
                        NTopAdd = TopSpeed2 / 8
                        DrmActLevel2 = 6
                    End If

                Case 6
                    If KOSA < 40 Then
                        NTopAdd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If KOSA < 10 Then
                        NTopAdd = 1
                        DrmActLevel2 = 8
                    End If

                Case 8     '停止中
                    If NTop2 = -Vdat2(N2) Then
                        DrmActLevel2 = 9
                        NTopAdd = 0
                        Exit Do
                    End If
            End Select

            If DrmForw = 2 Then
                NTop2 -= NTopAdd
                If NTop2 <= -HeGK2 Then
                    NTop2 += HeGK2
                End If
            End If

            If DrmForw = 3 Then
                NTop2 += NTopAdd
                If NTop2 > 0 Then
                    NTop2 -= HeGK2
                End If
            End If
            PXC1.Left = NTop2

            Application.DoEvents()
        Loop
        Application.DoEvents()
        RET = True
ENDS1:
        Return RET
    End Function
    ''' <summary>
    ''' Vertical slide of the two-frame PIC2 built by H_PicRchSet, from the top frame to the bottom
    ''' one and, unless HFStop is set, back. At DrmSizePt 100 the speed cap MaxS is 20, the near
    ''' zone MaxV 40 and the final zone MinS 10, with Madd changing by 1 per step while
    ''' accelerating.
    ''' </summary>
    Private Function H_ReachPt2(ByVal N1 As Integer, ByVal N2 As Integer, ByVal HFStop As Boolean) As Boolean  '横　間延び

        Dim KOSA As Long
        Dim RET As Boolean = False

        Dim MaxV As Integer
        Dim MaxS As Integer
        Dim MinS As Integer

        MaxV = Int(40 * DrmSizePt / 100)
        MaxS = Int(20 * DrmSizePt / 100)
        MinS = Int(10 * DrmSizePt / 100)

        If MinS < 2 Then MinS = 2
        If MaxS < 2 Then MaxS = 2

        RET = False
        DrmActLevel2 = 1
        Mleft = 0
        Madd = 0
        PIC2.Left = 0
        PIC2.Top = -1
        PXC1.Visible = False
        PIC2.Visible = True
        N35 += 1
        Do
            If FcEnd Then
                RET = True
                GoTo ENDS
            End If
            If GReach8 > 0 Then Call TMwaitMM(GReach8)

            KOSA = Mleft + GAM_H2
            Select Case DrmActLevel2
                Case 1       '加速中
                    If Madd > (0 - MaxS) Then
                        Madd -= 1
                    Else
                        Madd = 0 - MaxS
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If KOSA < MaxV Then
                        Madd = -2
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If KOSA < MinS Then
                        DrmActLevel2 = 4
                        Madd = -1
                    End If
                Case 4
                    If KOSA <= 0 Then
                        DrmActLevel2 = 5
                        Madd = 0
                        If HFStop Then
                            RET = True
                            GoTo ENDS
                        End If
                    End If
                Case 5
                    If Madd < MaxS Then
                        Madd += 1
                    Else
                        Madd = MaxS
                        DrmActLevel2 = 6
                    End If
                Case 6
                    If Mleft > -MaxV Then
                        Madd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If Mleft > -MinS Then
                        Madd = 1
                        DrmActLevel2 = 8
                    End If
                Case 8     '停止中
                    If Mleft >= 0 Then
                        Madd = 0
                        DrmActLevel2 = 9
                        Application.DoEvents()
                        Exit Do
                    End If
            End Select

            Mleft += Madd
            PIC2.Top = Mleft - 1


            Application.DoEvents()
        Loop
        PIC2.Left = 0
        PIC2.Top = -1
        RET = True
ENDS:
        Return RET

    End Function
    ''' <summary>
    ''' Horizontal form of ReachPt3: it moves PXC1 against the spin direction, with H_DrmSabun given
    ''' the opposite FL1.
    ''' </summary>
    Private Function H_ReachPt3(ByVal N1 As Integer, ByVal N2 As Integer) As Boolean

        Dim KOSA As Long
        Dim RET As Boolean = False

        DrmActLevel2 = 1
        Do
            If FcEnd Then GoTo ENDS1
            If GReach7 > 0 Then Call TMwaitMM(GReach7)
            If DrmForw = 2 Then KOSA = H_DrmSabun(N2, 1)
            If DrmForw = 3 Then KOSA = H_DrmSabun(N2, 0)

            Select Case DrmActLevel2
                Case 1       '加速中
                    If NTopAdd < TopSpeed2 Then '開始から加速中
                        NTopAdd += TopINC2
                    Else
                        NTopAdd = TopSpeed2
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If Math.Abs(NTop2 + Vdat2(N2)) <= TopSpeed2 And Math.Abs(NTop2) > Vdat2(N2) Then
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If KOSA < 2 * HeSig2 Then
                        DrmActLevel2 = 4
                        NTopAdd = TopSpeed2 / 2
                    End If
                Case 4
                    If KOSA < HeSig2 Then
                        NTopAdd = TopSpeed2 / 4
                        DrmActLevel2 = 5
                    End If
                Case 5
                    If KOSA < HeSig2 / 2 Then
                        NTopAdd = TopSpeed2 / 8
                        DrmActLevel2 = 6
                    End If

                Case 6
                    If KOSA < 40 Then
                        NTopAdd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If KOSA < 10 Then
                        NTopAdd = 1
                        DrmActLevel2 = 8
                    End If

                Case 8     '停止中
                    If NTop2 = -Vdat2(N2) Then
                        DrmActLevel2 = 9
                        NTopAdd = 0
                        Exit Do
                    End If
            End Select

            If DrmForw = 2 Then
                NTop2 += NTopAdd
                If NTop2 > 0 Then
                    NTop2 -= HeGK2
                End If
            End If

            If DrmForw = 3 Then
                NTop2 -= NTopAdd
                If NTop2 <= -HeGK2 Then
                    NTop2 += HeGK2
                End If
            End If
            PXC1.Left = NTop2

            Application.DoEvents()
        Loop
        Application.DoEvents()
        RET = True
ENDS1:
        Return RET
    End Function
    ''' <summary>
    ''' Vertical form of ReachPt5 on the three-frame stack, starting on the middle frame at Mleft
    ''' -GAM_H2; at DrmSizePt 100 the speed cap is 20 pixels and the near and final zones are 40 and
    ''' 10.
    ''' </summary>
    Private Function H_ReachPt5(ByVal RStop As Boolean, ByVal LStop As Boolean) As Boolean   '横　戻り抜き


        Dim KOSA As Long
        Dim KOSB As Long
        Dim RET As Boolean = False

        Dim MaxS1 As Integer
        Dim MaxS2 As Integer
        Dim MaxS3 As Integer

        MaxS1 = Int(40 * DrmSizePt / 100)
        MaxS2 = Int(20 * DrmSizePt / 100)
        MaxS3 = Int(10 * DrmSizePt / 100)

        If MaxS3 < 2 Then MaxS3 = 2
        If MaxS2 < 2 Then MaxS2 = 2

        RET = False

        DrmActLevel2 = 1
        Mleft = -GAM_H2
        Madd = 0
        PIC2.Left = 0
        PIC2.Top = -1 - GAM_H2
        N35 += 1
        PXC1.Visible = False
        PIC2.Visible = True
        Do
            If FcEnd Then
                RET = True
                GoTo ENDS
            End If
            If GReach8 > 0 Then Call TMwaitMM(GReach8)

            KOSA = Mleft + 2 * GAM_H2
            KOSB = Mleft + GAM_H2
            Select Case DrmActLevel2
                Case 1       '加速中
                    If Madd > (0 - MaxS2) Then
                        Madd -= 1
                    Else
                        Madd = 0 - MaxS2
                        DrmActLevel2 = 2
                    End If
                Case 2
                    If KOSA < MaxS1 Then
                        Madd = -2
                        DrmActLevel2 = 3
                    End If
                Case 3
                    If KOSA < MaxS3 Then
                        DrmActLevel2 = 4
                        Madd = -1
                    End If
                Case 4
                    If KOSA <= 0 Then
                        DrmActLevel2 = 5
                        Madd = 0
                        If RStop Then
                            RET = True
                            GoTo ENDS
                        End If
                    End If
                Case 5
                    If Madd < MaxS2 Then
                        Madd += 1
                    Else
                        Madd = MaxS2
                        DrmActLevel2 = 6
                    End If
                Case 6
                    If KOSB > -MaxS1 Then
                        Madd = 2
                        DrmActLevel2 = 7
                    End If
                Case 7
                    If KOSB > -MaxS3 Then
                        Madd = 1
                        DrmActLevel2 = 8
                    End If
                Case 8
                    If KOSB >= 0 Then
                        Madd = 0
                        DrmActLevel2 = 9
                    End If
                Case 9    ''''''-------↑戻り側
                    If Madd < MaxS2 Then
                        Madd += 1
                    Else
                        Madd = MaxS2
                        DrmActLevel2 = 10
                    End If
                Case 10
                    If Mleft > -MaxS1 Then
                        Madd = 2
                        DrmActLevel2 = 11
                    End If
                Case 11
                    If Mleft > -MaxS3 Then
                        Madd = 1
                        DrmActLevel2 = 12
                    End If
                Case 12
                    If Mleft >= 0 Then
                        Madd = 0
                        DrmActLevel2 = 13
                        If LStop Then
                            RET = True
                            GoTo ENDS
                        End If

                    End If
                Case 13
                    If Madd > (0 - MaxS2) Then
                        Madd -= 1
                    Else
                        Madd = 0 - MaxS2
                        DrmActLevel2 = 14
                    End If
                Case 14
                    If KOSB < MaxS1 Then
                        Madd = -2
                        DrmActLevel2 = 15
                    End If
                Case 15
                    If KOSB < MaxS3 Then
                        DrmActLevel2 = 16
                        Madd = -1
                    End If
                Case 16
                    If KOSB <= 0 Then
                        DrmActLevel2 = 17
                        Madd = 0
                    End If
                    Application.DoEvents()
                    Exit Do
            End Select

            Mleft += Madd
            PIC2.Top = Mleft - 1


            Application.DoEvents()
        Loop
        PIC2.Top = -GAM_H2 - 1
        RET = True
ENDS:
        Return RET
    End Function
    ''' <summary>
    ''' Stacks PFNM2(N1) above PFNM2(N2) in a new bitmap one frame wide and two high, disposing the
    ''' previous PIC2 image.
    ''' </summary>
    Private Function H_PicRchSet(ByVal N1 As Integer, ByVal N2 As Integer) As Long  '-------H

        Dim NW As Integer
        Dim NH As Integer
        Dim BM As System.Drawing.Bitmap
        Dim GR As System.Drawing.Graphics

        NW = GAM_W2
        NH = 2 * GAM_H2
        PIC2.Visible = False
        PIC2.Width = NW
        PIC2.Height = NH

        BM = New System.Drawing.Bitmap(NW, NH)
        GR = System.Drawing.Graphics.FromImage(BM)
        Dim IMG1 As System.Drawing.Image
        IMG1 = System.Drawing.Bitmap.FromFile(PFNM2(N1))
        GR.DrawImage(IMG1, 1, 1, GAM_W2, GAM_H2)
        IMG1.Dispose()

        Dim IMG2 As System.Drawing.Image
        IMG2 = System.Drawing.Bitmap.FromFile(PFNM2(N2))
        GR.DrawImage(IMG2, 1, 1 + GAM_H2, GAM_W2, GAM_H2)
        IMG2.Dispose()
        GR.Dispose()
        If PIC2.Image IsNot Nothing Then PIC2.Image.Dispose()
        PIC2.Image = BM

        Return 0

    End Function
    ''' <summary>
    ''' Three-frame vertical stack N1, N2, N3 for the type 5 slide, middle frame N2.
    ''' </summary>
    Private Function H_PicRchSet3(ByVal N1 As Integer, ByVal N2 As Integer, ByVal N3 As Integer) As Long  '横向きＨ

        Dim NW As Integer
        Dim NH As Integer
        Dim BM As System.Drawing.Bitmap
        Dim GR As System.Drawing.Graphics

        NW = GAM_W2
        NH = 3 * GAM_H2
        PIC2.Visible = False
        PIC2.Width = NW
        PIC2.Height = NH

        BM = New System.Drawing.Bitmap(NW, NH)
        GR = System.Drawing.Graphics.FromImage(BM)
        Dim IMG1 As System.Drawing.Image
        IMG1 = System.Drawing.Bitmap.FromFile(PFNM2(N1))
        GR.DrawImage(IMG1, 1, 1, GAM_W2, GAM_H2)
        IMG1.Dispose()

        Dim IMG2 As System.Drawing.Image
        IMG2 = System.Drawing.Bitmap.FromFile(PFNM2(N2))
        GR.DrawImage(IMG2, 1, 1 + GAM_H2, GAM_W2, GAM_H2)
        IMG2.Dispose()

        Dim IMG3 As System.Drawing.Image
        IMG3 = System.Drawing.Bitmap.FromFile(PFNM2(N3))
        GR.DrawImage(IMG3, 1, 1 + 2 * GAM_H2, GAM_W2, GAM_H2)
        IMG3.Dispose()
        GR.Dispose()

        If PIC2.Image IsNot Nothing Then PIC2.Image.Dispose()
        PIC2.Image = BM
        Return 0

    End Function

    ''' <summary>
    ''' Picks a direction by splitting the form along its two diagonals: K1 tells which side of the
    ''' top-left to bottom-right diagonal the point lies on, K2 which side of the other. Top
    ''' triangle gives 0, bottom 1, left 2, right 3. On a form 800 by 600, a click at 400, 100 gives
    ''' ratios of 0.25 under 0.75, so 0.
    ''' </summary>
    Private Function DrmFF(ByVal x1 As Single, ByVal y1 As Single) As Short


        DrmFF = 1

        ' x1 below 1 and x1 equal to the width are answered directly, which keeps both divisions
        ' off a zero divisor.
        If x1 < 1 Then
            DrmFF = 1
            Exit Function
        End If
        If x1 = GAM_W3 Then
            DrmFF = 3
            Exit Function
        End If

        Dim K1, K2 As Short

        If y1 / x1 < GAM_H3 / GAM_W3 Then
            K1 = 0   '0--上方上
        Else
            K1 = 1  '1---下方上
        End If

        If y1 / (GAM_W3 - x1) < GAM_H3 / GAM_W3 Then
            K2 = 0   '0--上方下
        Else
            K2 = 1  '1---下方下
        End If

        If K1 = 0 And K2 = 0 Then DrmFF = 0
        If K1 = 1 And K2 = 1 Then DrmFF = 1
        If K1 = 1 And K2 = 0 Then DrmFF = 2
        If K1 = 0 And K2 = 1 Then DrmFF = 3


    End Function
    '----------------------↑****************************************************************************

    Private Sub KZ_M5_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Runs once the form is on screen, so the frame and the tests draw on a visible window.
        System.Windows.Forms.Application.DoEvents()
        Call WakuPaintStart()
        Dim WT As Integer

        ' Speed check: DrmMovTest runs three times and the last result stands; it is then saved
        ' through KanriSet or copied into the kze504_frs labels and sliders depending on RollCall,
        ' and the form closes.
        If RollSpeedCheck Then
            RollSpeedCheck = False
            For WT = 0 To 2
                Call DrmMovTest()                 '速度設定確認
                Call TMwaitMM(500)
                System.Windows.Forms.Application.DoEvents()
            Next
            If RollCall = 0 Then
                Dim Cho As Long
                Cho = MsgBox("ドラム回転スピードを設定しました。", MsgBoxStyle.Information, "起動時設定")
                Call KanriSet()
            End If
            If RollCall = 1 Then
                Dim Cho As Long
                Cho = MsgBox("ドラム回転スピードを設定しました。", MsgBoxStyle.Information, "自動設定")
                With kze504_frs
                    .LBN1.Text = GInt5
                    .LBN2.Text = GReach5
                    .LBN3.Text = GReach6
                    .TR1.Value = GInt5
                    .TR2.Value = GReach5
                    .TR3.Value = GReach6
                    .LBN10.Text = GInt7
                    .LBN11.Text = GReach7
                    .LBN12.Text = GReach8
                    .TR10.Value = GInt7
                    .TR11.Value = GReach7
                    .TR12.Value = GReach8
                End With
            End If
            Me.Close()
        End If
        ' Each test flag starts its test with the pause taken from the matching test setting;
        ' DrmMovTest1, DrmMovTest3 and the H_ versions loop until FcEnd, so Shown does not return
        ' until the form is closing.
        If FlgTstBK Then
            TMR_BK3.Interval = TstGint10 * 10
            DrmMovTest9()
        End If
        If FlgTst51 Then
            TstWait = TstGint5
            DrmMovTest1()            '速度設定確認
        End If
        If FlgTst52 Then
            TstWait = TstGreach5
            DrmMovTest1()
        End If
        If FlgTst53 Then
            GReach6 = TstGreach6
            DrmMovTest3()
        End If
        If FlgTst71 Then
            TstWait = TstGint7
            DrmMovTest_H1()
        End If
        If FlgTst72 Then
            TstWait = TstGreach7
            DrmMovTest_H1()
        End If
        If FlgTst73 Then
            GReach8 = TstGreach8
            DrmMovTest_H3()
        End If

        Exit Sub
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub LB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB2.Click

    End Sub

    '----------データセータカウンター表示

    Private Sub DISP_TM_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Flashes the frame: each tick moves WakuCnt through 0, 1, 2 and draws the rectangle in
    ''' WakuCol(3*WakuFlg+WakuCnt); phase 1 on its third tick uses WakuCol(5). It draws straight
    ''' onto the form through CreateGraphics.
    ''' </summary>
    Private Sub WakuTmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WakuTmr.Tick

        Dim Gr As System.Drawing.Graphics
        Gr = Me.CreateGraphics()
        If WakuCnt < 2 Then
            WakuCnt = WakuCnt + 1
        Else
            WakuCnt = 0
        End If
        For I As Integer = 0 To 3
            Dim p As New System.Drawing.Pen(System.Drawing.ColorTranslator.FromWin32(WakuCol(3 * WakuFlg + WakuCnt)))
            p.Width = WakuW '太さを指定
            Gr.DrawRectangle(p, x1, y1, w1, h1)
            p.Dispose()
        Next

        Gr.Dispose()

    End Sub
    ''' <summary>
    ''' Starts frame flashing for phase 0 (spin), 1 (reach) or 2 (flash) with that phase's interval
    ''' in tens of milliseconds, and only when WakuUse is 2.
    ''' </summary>
    Private Sub Waku_GO(ByVal NM As Integer)   '-----波打ち用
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
    ''' Stops flashing and puts the still frame back.
    ''' </summary>
    Private Sub Waku_STP()
        If WakuUse <> 2 Then Exit Sub
        WakuTmr.Enabled = False
        Call WakuPaintStart()
    End Sub

    ''' <summary>
    ''' Draws the still frame in WakuColBase with width WakuW when WakuUse is 1 or more.
    ''' </summary>
    Private Sub WakuPaintTrs()
        System.Windows.Forms.Application.DoEvents()
        If WakuUse < 1 Then Exit Sub
        Dim p As New System.Drawing.Pen(System.Drawing.ColorTranslator.FromWin32(WakuColBase))
        p.Width = WakuW '太さを指定
        Dim Gr As System.Drawing.Graphics
        Gr = Me.CreateGraphics()
        Gr.DrawRectangle(p, x1, y1, w1, h1)
        p.Dispose()
        Gr.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the still frame; called after the drum or border is toggled and when flashing stops,
    ''' and KZ_M5_Paint repeats the same drawing.
    ''' </summary>
    Private Sub WakuPaintStart()
        System.Windows.Forms.Application.DoEvents()
        If WakuUse < 1 Then Exit Sub
        Dim p As New System.Drawing.Pen(System.Drawing.ColorTranslator.FromWin32(WakuColBase))
        p.Width = WakuW '太さを指定
        Dim Gr As System.Drawing.Graphics
        Gr = Me.CreateGraphics()
        Gr.DrawRectangle(p, x1, y1, w1, h1)
        p.Dispose()
        Gr.Dispose()
    End Sub
    ''' <summary>
    ''' Mono paints the form after WakuPaintStart has drawn on it, so the still frame is drawn with
    ''' each paint as well; not while WakuTmr flashes it.
    ''' </summary>
    Private Sub KZ_M5_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If WakuUse < 1 Or WakuTmr.Enabled Then Exit Sub
        Using p As New System.Drawing.Pen(System.Drawing.ColorTranslator.FromWin32(WakuColBase), WakuW)
            e.Graphics.DrawRectangle(p, x1, y1, w1, h1)
        End Using
    End Sub


    ''' <summary>
    ''' Runs the speed measurement on demand; its results go only into the global pauses.
    ''' </summary>
    Private Sub BT7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT7.Click
        Call DrmMovTest()                 '速度設定確認
    End Sub

End Class
