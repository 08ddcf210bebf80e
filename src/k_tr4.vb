' Lets the user place and size the DrmImg picture on a scaled preview of a GAM_W×GAM_H screen,
' pick a background, and store the result in shared settings. On load, KanriRead and DL_DATA fetch
' the images, Gamen_Init fits the preview, and Gamen_Set applies a stored custom placement when
' DrmSizeCH is set. Each control changes the screen-unit globals (DrmItchX/Y, DrmSizeXW/XH)
' together with the preview rectangle xx1, yy1, ww1, hh1, using GamKei as the factor between them,
' and then calls Pic1_hyo to repaint. CmdUpd_Click saves everything through KanriSet and closes
' the form.
Option Compare Text

Imports System.IO
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.FileIO.FileSystem

Public Class k_tr4
    Dim PreUpGamUse As Boolean

    ''' <summary>
    ''' PreDrm_W and PreDrm_H hold the screen-unit size captured at load. CmdUpd_Click compares the
    ''' final size against them to detect a change.
    ''' </summary>
    Dim PreDrm_W, PreDrm_H, DrmSizeValue As Integer
    Dim DrmPlaceX, DrmPlaceY As Integer
    ''' <summary>
    ''' Gamen_Init sets this to the same value as GamKei.
    ''' </summary>
    Dim KeiSuu As Single

    ''' <summary>
    ''' Set by DL_DATA when the required PFNM(0) picture does not exist.
    ''' </summary>
    Dim PUT_CANCEL As Boolean
    ''' <summary>
    ''' Preview pixels per screen unit, PIC1.Width / GAM_W. For example, 480 / 1920 = 0.25, so
    ''' multiplying a screen value by it gives the matching preview value.
    ''' </summary>
    Dim GamKei As Single
    ''' <summary>
    ''' ww and hh are the preview size in PIC1 pixels, set by Gamen_Init.
    ''' </summary>
    Dim ww, hh, wmax, hmax As Integer

    Dim BackImg As Image
    Dim DrmImg As Image

    Dim x1, y1, w1, h1 As Integer
    ''' <summary>
    ''' The preview rectangle where Pic1_hyo draws DrmImg, in PIC1 pixels. Each handler keeps it in
    ''' step with DrmItchX/Y and DrmSizeXW/XH.
    ''' </summary>
    Dim xx1, yy1, ww1, hh1 As Integer

    Dim Nmax As Integer
    Dim PicWW, PicHH As Single
    Dim PicLeft, PicTop As Integer
    Dim GKeisuu As Single

    ''' <summary>
    ''' Picks a background file. On success it switches to background mode 2, checks OP3, and
    ''' repaints.
    ''' </summary>
    Private Sub CmdS1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdS1.Click
        Dim ofd As New OpenFileDialog()
        With ofd
            .Filter = "画像ﾌｧｲﾙ(BMP/GIF/JPG/PNG)|*.BMP;*.GIF;*.JPG;*.PNG|すべてのファイル(*.*)|*.*"
            .FilterIndex = 1
            .RestoreDirectory = True
        End With

        If ofd.ShowDialog() = DialogResult.OK Then
            ' The picture is read first, so a file that is not one is refused and not kept.
            Try
                Using Img As Image = Image.FromFile(ofd.FileName)
                    ' Copying into a new Bitmap lets the Using block dispose the loaded image, so
                    ' the file on disk is not held open by BackImg.
                    BackImg = New Bitmap(Img)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "LOAD ERR")
                Exit Sub
            End Try
            BackGamFnm = ofd.FileName
            Me.TXT1.Text = BackGamFnm
            ' PICT_CAL1 reads the file length by BackGamFnm, so the name has to be assigned first.
            Call PICT_CAL1()
            BackGamUse = 2
            Me.OP3.Checked = True
            Pic1_hyo()
        End If
        ofd = Nothing
    End Sub

    ''' <summary>
    ''' Same flow as CmdS1_Click, but for DrmImg. The placement is left as it is, so the new picture
    ''' is stretched into the current rectangle.
    ''' </summary>
    Private Sub CmdS2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdS2.Click
        Dim ofd As New OpenFileDialog()

        With ofd
            .Filter = "画像ﾌｧｲﾙ(BMP/GIF/JPG/PNG)|*.BMP;*.GIF;*.JPG;*.PNG|すべてのファイル(*.*)|*.*"
            .FilterIndex = 1
            .RestoreDirectory = True
        End With

        If ofd.ShowDialog() = DialogResult.OK Then
            Try
                Using Img As Image = Image.FromFile(ofd.FileName)
                    DrmImg = New Bitmap(Img)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "LOAD ERR")
                Exit Sub
            End Try
            CheckGamFnm = ofd.FileName
            Me.TXT2.Text = CheckGamFnm
            ' PICT_CAL2 updates DrmRatXW/XH, which Gamen_Zoom and Gamen_Real read later.
            Call PICT_CAL2()
            Call Pic1_hyo()
        End If
        ofd = Nothing

    End Sub

    ''' <summary>
    ''' Writes the background's file size, pixel size and screen-to-picture ratio into LL2.
    ''' </summary>
    Private Sub PICT_CAL1()
        Dim WKws, WKhs As Single
        Dim WKw, WKh As Integer
        Dim WKwsz As String
        Dim WKrat As String

        WKw = BackImg.Width
        WKh = BackImg.Height

        WKwsz = "ファイルサイズ : " & Format(FileLen(BackGamFnm), "#,###") & " Byte"

        WKrat = " 画像サイズ : " & WKw & "×" & WKh & " DOT"

        WKws = 0
        ' A zero dimension leaves the ratio at 0 instead of dividing by zero. For example, GAM_W
        ' 1920 over a 960-wide picture shows 2.00.
        If WKw >= 1 Then WKws = GAM_W / WKw
        WKhs = 0
        If WKh >= 1 Then WKhs = GAM_H / WKh

        WKrat = WKwsz & "  " & WKrat & "  " & "伸縮率 : " & Format(WKws, "0.00") & "×" & Format(WKhs, "0.00") & " (倍)"

        LL2.Text = WKrat
    End Sub

    ''' <summary>
    ''' Works like PICT_CAL1 for DrmImg and writes to LL3. It also records the picture's pixel size
    ''' in DrmRatXW/XH for the fit and actual-size modes.
    ''' </summary>
    Private Sub PICT_CAL2()
        Dim WKws, WKhs As Single
        Dim WKw, WKh As Integer
        Dim WKwsz As String
        Dim WKrat As String
        Dim WKbai As String

        WKw = DrmImg.Width
        WKh = DrmImg.Height

        DrmRatXW = WKw
        DrmRatXH = WKh

        WKwsz = "ファイルサイズ : " & Format(FileLen(CheckGamFnm), "#,###") & " Byte"

        WKrat = " 画像サイズ : " & WKw & "×" & WKh & " DOT"

        WKws = 0
        If WKw >= 1 Then WKws = GAM_W / WKw
        WKhs = 0
        If WKh >= 1 Then WKhs = GAM_H / WKh

        WKbai = "伸縮率 : " & Format(WKws, "0.00") & "×" & Format(WKhs, "0.00") & " (倍)"

        LL3.Text = WKwsz & "  " & WKrat

        DrmRatXW = WKw
        DrmRatXH = WKh

    End Sub

    ''' <summary>
    ''' Order matters here. Settings are read first, then the images are loaded, then the preview is
    ''' sized. The radio buttons and the size baseline are set last.
    ''' </summary>
    Private Sub k_tr4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim HH, MM, SS, SIGMA As Long
            Dim STDATE, HMSD, ANZEN, SKF, cvData As String
            '
            Dim i, Ri, Ci As Integer
            Dim mOPG As Boolean

            PUT_CANCEL = False

            '画面解像度
            LB101.Text = "画面解像度 : " & GAM_W & "×" & GAM_H
            Call KanriRead()

            'データ戻し
            Call DL_DATA()
            ' Gamen_Init resets the preview to the full screen. Only when DrmSizeCH marks a custom
            ' size does Gamen_Set replace that with the stored position and size.
            Call Gamen_Init()

            If DrmSizeCH Then Call Gamen_Set()

            ' Checking a radio button here can fire its CheckedChanged handler. For OP2, that
            ' handler reloads trans7.png.
            Select Case BackGamUse
                Case 0
                    OP1.Checked = True
                Case 1
                    OP2.Checked = True
                Case 2
                    OP3.Checked = True
            End Select

            If TopHyo Then
                OPB1.Checked = True
            Else
                OPB2.Checked = True
            End If

            If GamHyoCtl Then
                OPC1.Checked = True
            Else
                OPC2.Checked = True
            End If

            Me.LWWHH.Text = DrmSizeXW & ":" & DrmSizeXH

            ' This baseline for CmdUpd_Click is taken after any stored placement has been applied.
            PreDrm_W = DrmSizeXW
            PreDrm_H = DrmSizeXH

            Call Pic1_hyo()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "LOAD ERR")
        End Try

    End Sub
    ''' <summary>
    ''' Forces PIC1's height to the screen's aspect ratio so that one factor serves both axes. For
    ''' example, width 480 on 1920×1080 gives height 270; the Double result is rounded when stored
    ''' as Integer.
    ''' </summary>
    Private Sub Gamen_Init()
        Dim wk As Single
        Dim BKeiSuu As Single

        PIC1.Height = (PIC1.Width * GAM_H) / GAM_W

        hh1 = (PIC1.Width * GAM_H) / GAM_W

        ww = PIC1.Width
        hh = PIC1.Height

        GamKei = PIC1.Width / GAM_W
        KeiSuu = PIC1.Width / GAM_W

        xx1 = 0
        yy1 = 0
        ww1 = ww
        hh1 = hh

        LXXYY.Text = DrmItchX & ":" & DrmItchY
        LWWHH.Text = DrmSizeXW & ":" & DrmSizeXH

    End Sub

    ''' <summary>
    ''' Converts the stored screen-unit position and size into the preview rectangle, then repaints.
    ''' </summary>
    Private Sub Gamen_Set()

        xx1 = ChgXX(DrmItchX)
        yy1 = ChgYY(DrmItchY)

        ww1 = GamKei * DrmSizeXW
        hh1 = GamKei * DrmSizeXH

        Call Pic1_hyo()

    End Sub

    ''' <summary>
    ''' Fix truncates, so 0.25 × 101 = 25.25 maps to 25, and several screen units can share one
    ''' preview pixel.
    ''' </summary>
    Private Function ChgXX(ByVal x As Integer) As Integer
        ChgXX = Fix(GamKei * x)
    End Function

    Private Function ChgYY(ByVal y As Integer) As Integer
        ChgYY = Fix(GamKei * y)
    End Function

    ''' <summary>
    ''' Scales DrmImg to fill the screen along one axis while keeping its own aspect ratio, then
    ''' centres it through Gamen_Center.
    ''' </summary>
    Private Sub Gamen_Zoom()
        Dim GamRatY, DrmRatY, DrmRatX As Single
        Dim W1, X1, Y1, Z As Integer

        GamRatY = GAM_H / GAM_W
        DrmRatY = DrmRatXH / DrmRatXW

        ' Cross-multiplying compares the aspect ratios exactly in integers. Equal shapes therefore
        ' take case 0: full screen, with DrmSizeCH cleared.
        If GAM_W * DrmRatXH = GAM_H * DrmRatXW Then
            Z = 0
            DrmSizeCH = False
        Else
            ' A picture proportionally taller than the screen fills the height (case 1); otherwise
            ' it fills the width (case 2).
            If DrmRatY > GamRatY Then
                Z = 1
                DrmRatX = GAM_H / DrmRatXH
            Else
                Z = 2
                DrmRatX = GAM_W / DrmRatXW
            End If
            DrmSizeCH = True
        End If

        Select Case Z
            Case 0
                ww1 = ww
                hh1 = hh
                xx1 = 0
                yy1 = 0
                DrmSizeXW = GAM_W
                DrmSizeXH = GAM_H
            Case 1
                ' For example, a 1000×1000 picture on 1920×1080 with hh 270 gives ww1 = 270 and
                ' DrmSizeXW = 1080. Gamen_Center then sets xx1 = 105 and DrmItchX = 420.
                ww1 = DrmRatXW * (hh / DrmRatXH)
                hh1 = hh
                '
                DrmSizeXW = DrmRatXW * (GAM_H / DrmRatXH)
                DrmSizeXH = GAM_H
            Case 2
                ww1 = ww
                hh1 = DrmRatXH * (ww / DrmRatXW)

                DrmSizeXW = GAM_W
                DrmSizeXH = DrmRatXH * (GAM_W / DrmRatXW)
        End Select

        ' Case 0 already sets the position to 0, and centring leaves it there because nothing is
        ' smaller than the preview.
        Call Gamen_Center()

    End Sub

    ''' <summary>
    ''' Shows DrmImg at its own pixel size, centred, unless it is at least as wide or as tall as the
    ''' screen; then it falls back to Gamen_Zoom. For example, 800×600 on 1920×1080 with GamKei 0.25
    ''' gives ww1 200, hh1 150, xx1 140, yy1 60, DrmItchX 560 and DrmItchY 240.
    ''' </summary>
    Private Sub Gamen_Real()

        If DrmRatXW >= GAM_W Then
            Call Gamen_Zoom()
        ElseIf DrmRatXH >= GAM_H Then
            Call Gamen_Zoom()
        Else
            ww1 = GamKei * DrmRatXW
            hh1 = GamKei * DrmRatXH

            xx1 = (ww - ww1) / 2
            yy1 = (hh - hh1) / 2

            DrmSizeXW = DrmRatXW
            DrmSizeXH = DrmRatXH

            DrmItchX = (GAM_W - DrmRatXW) / 2
            DrmItchY = (GAM_H - DrmRatXH) / 2

            LXXYY.Text = DrmItchX & ":" & DrmItchY
            LWWHH.Text = DrmSizeXW & ":" & DrmSizeXH

        End If
    End Sub

    ''' <summary>
    ''' Centres the current size in both preview pixels and screen units, one axis at a time. An
    ''' axis that already fills or overflows the preview is pinned at 0.
    ''' </summary>
    Private Sub Gamen_Center()
        If ww > ww1 Then
            xx1 = (ww - ww1) / 2
            DrmItchX = (GAM_W - DrmSizeXW) / 2
        Else
            xx1 = 0
            DrmItchX = 0
        End If
        If hh > hh1 Then
            yy1 = (hh - hh1) / 2
            DrmItchY = (GAM_H - DrmSizeXH) / 2
        Else
            yy1 = 0
            DrmItchY = 0
        End If

        LXXYY.Text = DrmItchX & ":" & DrmItchY
        LWWHH.Text = DrmSizeXW & ":" & DrmSizeXH

    End Sub

    Private Sub DL_DATA()
        Dim gSITErr As Long
        Try

            Me.TXT1.Text = BackGamFnm

            ' PFNM(0) is the fallback picture. Without it nothing else is loaded and PUT_CANCEL is
            ' set, leaving DrmImg and BackImg unset; Pic1_hyo checks for both.
            If File.Exists(PFNM(0)) = False Then
                gSITErr = MsgBox("ドラムチェック画像のファイルがありません！" & vbCrLf & _
                           "ドラムの設定ができません。", MsgBoxStyle.Information, "画像ファイル不備")
                PUT_CANCEL = True
                Exit Sub
            End If

            ' A stored DrmImg file name that no longer exists is replaced by the fallback PFNM(0).
            If File.Exists(CheckGamFnm) = False Then
                CheckGamFnm = PFNM(0)
                DrmImg = Image.FromFile(CheckGamFnm)
                Call PICT_CAL2()
            Else
                DrmImg = Image.FromFile(CheckGamFnm)
                Call PICT_CAL2()
            End If

            ' Only mode 2 needs BackGamFnm. If that file is missing, the mode drops to 0 (plain
            ' colour).
            If File.Exists(BackGamFnm) = False Then
                If BackGamUse = 2 Then
                    gSITErr = MsgBox("抽選背景のファイルが存在しません。" & vbCrLf & _
                                 "(" & BackGamFnm & ")", MsgBoxStyle.Information, "ファイル確認")
                    BackGamUse = 0
                End If
            End If

            ' Mode 0 uses the C7_Win1 colour as the preview background. Mode 1 loads trans7.png
            ' from the program folder, and mode 2 loads the chosen file.
            Select Case BackGamUse
                Case 0
                    Me.PIC1.BackColor = System.Drawing.ColorTranslator.FromWin32(C7_Win1)
                Case 1
                    BackImg = Image.FromFile(My.Application.Info.DirectoryPath & "/trans7.png")
                Case 2
                    BackImg = Image.FromFile(BackGamFnm)
                    Call PICT_CAL1()
            End Select

            If GamHyoCtl Then
                OPC1.Checked = True
            Else
                OPC1.Checked = False
            End If

            TXT1.Text = BackGamFnm
            TXT2.Text = CheckGamFnm


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "LOAD ERR")
        End Try

    End Sub

    ''' <summary>
    ''' Any runtime error jumps to the label at the end, which reports the error and closes the form
    ''' without showing the success message.
    ''' </summary>
    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click

        On Error GoTo 読み込み時の処理

        Dim WK_HH, WK_MM, WK_SS, SIGMA As Long
        '
        Dim WK_ERR_MSG, HMSD, ANZEN, KZF_P1, WKERRS As String

        Dim WKN1, WKN2, WKN3, WKdir1, WKdir2, WKdir3 As String
        Dim WKName1, WKName2, WKName3, WKName4 As String
        Dim TimeData As String
        Dim Ri, gSITErr As Integer
        '   WKGENGOS :Ｈ31年　関数 (☆未使用)
        Dim WK_PM1, WKGENGOS As String

        Dim Ci, i, j As Integer
        Dim mOPG As Boolean

        Dim dmax, wmax As Integer

        gSITErr = MsgBox("設定を登録しますか？", MsgBoxStyle.Question + vbYesNo, "確認")
        If gSITErr <> MsgBoxResult.Yes Then Exit Sub

        If Me.OPB1.Checked Then
            TopHyo = True
        Else
            TopHyo = False
        End If
        If Me.OPC1.Checked Then
            GamHyoCtl = True
        Else
            GamHyoCtl = False
        End If

        ' The GamHyoCtl option is kept only with background mode 1, which matches the check in
        ' OPC1_Click.
        If BackGamUse <> 1 And GamHyoCtl = True Then
            gSITErr = MsgBox("表示コントロール[する]はキャンセルされました。" & vbCrLf & _
                                   "透過時の時だけ設定できます。", MsgBoxStyle.Exclamation, "制限")
            GamHyoCtl = False
        End If

        ' Stores the height as a whole percentage of the screen height, truncated. For example,
        ' 540 of 1080 gives 50.
        DrmSizePt = Fix((100 * DrmSizeXH) / GAM_H)

        ' Settings are stored before the size check, so they are saved whether or not the size
        ' changed.
        Call KanriSet()

        ' If the size differs from the load-time baseline, 画面変更 is set and kkk_gamset2 runs
        ' modally before this form closes.
        If (PreDrm_H <> DrmSizeXH Or PreDrm_W <> DrmSizeXW) Then
            HMSD = "ドラムサイズが変更になりました。"
            ANZEN = "[幅] (" & PreDrm_W & "→" & DrmSizeXW & ")"
            KZF_P1 = "[高] (" & PreDrm_H & "→" & DrmSizeXH & ")"
            WK_ERR_MSG = "リールを再作成します。"

            gSITErr = MsgBox(HMSD & vbCrLf & ANZEN & vbCrLf & KZF_P1 & vbCrLf & WK_ERR_MSG, MsgBoxStyle.Information, "リールの作成")
            画面変更 = True
            kkk_gamset2.ShowDialog()
        End If
        gSITErr = MsgBox("登録しました。", MsgBoxStyle.Information, "状態")

        'ウインドー閉じ (☆⑩) ---
        Me.Close()
Exit Sub
'###ERROR_EXIT###
読み込み時の処理:
        gSITErr = MsgBox("データが不正です。(Update)", MsgBoxStyle.Exclamation)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns to full-screen placement with DrmSizeCH cleared, then rebuilds the preview rectangle
    ''' from scratch.
    ''' </summary>
    Private Sub CmdD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdD.Click
        DrmItchX = 0
        DrmItchY = 0
        DrmSizeXW = GAM_W
        DrmSizeXH = GAM_H
        DrmSizeCH = False
        Call Gamen_Init()
        Call Pic1_hyo()
    End Sub

    ''' <summary>
    ''' Fit mode: the largest size with DrmImg's aspect ratio, centred.
    ''' </summary>
    Private Sub CmdE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdE.Click
        DrmSizeCH = True
        Call Gamen_Zoom()
        Call Pic1_hyo()
    End Sub

    ''' <summary>
    ''' Keeps the current size and only recentres it.
    ''' </summary>
    Private Sub CmdG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdG.Click
        Call Gamen_Center()
        Call Pic1_hyo()
    End Sub

    ''' <summary>
    ''' Actual-size mode, which falls back to fit mode for pictures as large as the screen.
    ''' </summary>
    Private Sub CmdF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdF.Click
        DrmSizeCH = True
        Call Gamen_Real()
        Call Pic1_hyo()
    End Sub

    ''' <summary>
    ''' A left click moves 1 screen unit and a right click moves 10. A decreasing step that would go
    ''' below 0 is skipped entirely, so with DrmItchY at 5 a right click does nothing.
    ''' </summary>
    Private Sub BTU1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTU1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If DrmItchY > 0 Then
                DrmItchY = DrmItchY - 1
            End If
            ' The preview position is always recomputed from the screen value rather than stepped,
            ' so the two cannot drift apart.
            yy1 = ChgYY(DrmItchY)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If DrmItchY >= 10 Then
                DrmItchY = DrmItchY - 10
            End If
            yy1 = ChgYY(DrmItchY)
        End If
        LXXYY.Text = DrmItchX & ":" & DrmItchY
        Call Pic1_hyo()
    End Sub

    ''' <summary>
    ''' Same rules as BTU1_MouseDown, applied to the X position.
    ''' </summary>
    Private Sub BTL1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTL1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If DrmItchX > 0 Then
                DrmItchX = DrmItchX - 1
            End If
            xx1 = ChgXX(DrmItchX)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If DrmItchX >= 10 Then
                DrmItchX = DrmItchX - 10
            End If
            xx1 = ChgXX(DrmItchX)
        End If
        LXXYY.Text = DrmItchX & ":" & DrmItchY
        Call Pic1_hyo()
    End Sub

    ''' <summary>
    ''' Increasing steps of 1 or 10. No upper limit is checked here.
    ''' </summary>
    Private Sub BTR1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTR1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            DrmItchX = DrmItchX + 1
            xx1 = ChgXX(DrmItchX)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DrmItchX = DrmItchX + 10
            xx1 = ChgXX(DrmItchX)
        End If
        LXXYY.Text = DrmItchX & ":" & DrmItchY
        Call Pic1_hyo()
    End Sub

    ''' <summary>
    ''' Same as BTR1_MouseDown, applied to the Y position.
    ''' </summary>
    Private Sub BTD1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTD1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            DrmItchY = DrmItchY + 1
            yy1 = ChgYY(DrmItchY)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DrmItchY = DrmItchY + 10
            yy1 = ChgYY(DrmItchY)
        End If
        LXXYY.Text = DrmItchX & ":" & DrmItchY
        Call Pic1_hyo()
    End Sub

    ''' <summary>
    ''' Grows the height by 1 (left click) or 10 (right click). No upper limit is checked, and the
    ''' position is left unchanged.
    ''' </summary>
    Private Sub BHU1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BHU1.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then
            DrmSizeXH = DrmSizeXH + 1
            hh1 = GamKei * DrmSizeXH
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            DrmSizeXH = DrmSizeXH + 10
            hh1 = GamKei * DrmSizeXH
        End If

        LWWHH.Text = DrmSizeXW & ":" & DrmSizeXH
        Call Pic1_hyo()

    End Sub

    ''' <summary>
    ''' Shrinking a left click needs more than 10 and a right click more than 20. These buttons
    ''' therefore never take the height below 10; for example, 21 goes to 11, and from 15 only left
    ''' clicks work.
    ''' </summary>
    Private Sub BHD1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BHD1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If DrmSizeXH > 10 Then
                DrmSizeXH = DrmSizeXH - 1
                hh1 = GamKei * DrmSizeXH
            End If
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If DrmSizeXH > 20 Then
                DrmSizeXH = DrmSizeXH - 10
                hh1 = GamKei * DrmSizeXH
            End If
        End If

        LWWHH.Text = DrmSizeXW & ":" & DrmSizeXH
        Call Pic1_hyo()

    End Sub

    ''' <summary>
    ''' Grows the width, with the same steps as BHU1_MouseDown.
    ''' </summary>
    Private Sub BWL1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BWL1.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then
            DrmSizeXW = DrmSizeXW + 1
            ww1 = GamKei * DrmSizeXW
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            DrmSizeXW = DrmSizeXW + 10
            ww1 = GamKei * DrmSizeXW
        End If

        LWWHH.Text = DrmSizeXW & ":" & DrmSizeXH
        Call Pic1_hyo()

    End Sub

    Private Sub BWR1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BWR1.Click

    End Sub

    ''' <summary>
    ''' Shrinks the width with the same floors as BHD1_MouseDown.
    ''' </summary>
    Private Sub BWR1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BWR1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If DrmSizeXW > 10 Then
                DrmSizeXW = DrmSizeXW - 1
                ww1 = GamKei * DrmSizeXW
            End If
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If DrmSizeXW > 20 Then
                DrmSizeXW = DrmSizeXW - 10
                ww1 = GamKei * DrmSizeXW
            End If
        End If


        LWWHH.Text = DrmSizeXW & ":" & DrmSizeXH
        Call Pic1_hyo()

    End Sub

    ''' <summary>
    ''' Snapshots the four values and lets k_tr43 edit them modally. The preview is re-synced
    ''' through Gamen_Set only when one of them changed.
    ''' </summary>
    Private Sub CmdEdt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdt.Click

        Dim mxx, myy, mww, mhh As Integer

        mxx = DrmItchX
        myy = DrmItchY

        mww = DrmSizeXW
        mhh = DrmSizeXH
        k_tr43.ShowDialog()

        If mxx <> DrmItchX Or myy <> DrmItchY Or mww <> DrmSizeXW Or mhh <> DrmSizeXH Then
            Call Gamen_Set()
            LXXYY.Text = DrmItchX & ":" & DrmItchY
            LWWHH.Text = DrmSizeXW & ":" & DrmSizeXH
        End If

        Call Pic1_hyo()

    End Sub

    ''' <summary>
    ''' Runs when OP3 loses its check. Answering Yes clears the background name and image. Answering
    ''' No re-checks OP3, which re-enters this handler with Checked true and only repaints.
    ''' </summary>
    Private Sub OP3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OP3.CheckedChanged
        Dim ans As Long
        If Not OP3.Checked Then
            ans = MsgBox("背景の設定をクリアします。よろしいですか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認")
            If ans = MsgBoxResult.Yes Then
                PIC1.Image = Nothing
                TXT1.Text = ""
                BackGamFnm = ""
            Else
                OP3.Checked = True
                BackGamUse = 2
            End If
        End If
        Call Pic1_hyo()

    End Sub

    ''' <summary>
    ''' Mode 0 drops the preview image and shows the C7_Win1 colour instead.
    ''' </summary>
    Private Sub OP1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OP1.CheckedChanged
        If OP1.Checked Then
            BackGamUse = 0
            PIC1.Image = Nothing
            PIC1.BackColor = System.Drawing.ColorTranslator.FromWin32(C7_Win1)
        End If
        Call Pic1_hyo()
    End Sub

    ''' <summary>
    ''' Mode 1 loads a copy of trans7.png as BackImg, leaving BackGamFnm untouched.
    ''' </summary>
    Private Sub OP2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OP2.CheckedChanged
        If OP2.Checked Then
            BackGamUse = 1
            Using Img As Image = Image.FromFile(My.Application.Info.DirectoryPath & "/trans7.png")
                BackImg = New Bitmap(Img)
            End Using
            Call Pic1_hyo()
        End If
    End Sub

    Private Sub OPB1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPB1.CheckedChanged
        TopHyo = True

    End Sub

    Private Sub OPB2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPB2.CheckedChanged
        TopHyo = False
    End Sub

    ''' <summary>
    ''' Frame settings in k_tr45 are refused while DrmSizeCH is off, that is, while the picture uses
    ''' the full-screen placement.
    ''' </summary>
    Private Sub CmdWaku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdWaku.Click
        Dim ans As Integer
        If Not DrmSizeCH Then
            ans = MsgBox("ドラムサイズが最大の時は設定できません。", MsgBoxStyle.Information, "制限")
            Exit Sub
        End If
        k_tr45.ShowDialog()
        Call Pic1_hyo()
    End Sub

    Private Sub PIC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIC1.Click

    End Sub
    ''' <summary>
    ''' Rebuilds the whole preview in a fresh bitmap on each call. It layers the background, DrmImg,
    ''' an optional frame and the form outline, then swaps the bitmap into PIC1.
    ''' </summary>
    Private Sub Pic1_hyo()
        Dim g As System.Drawing.Graphics
        Dim p As System.Drawing.Pen

        Dim wb As New Bitmap(PIC1.Width, PIC1.Height)
        g = Graphics.FromImage(wb)

        ' With BackGamUse 0, or a background that could not be read, nothing is drawn, so the
        ' bitmap stays transparent and PIC1.BackColor shows through.
        If BackGamUse >= 1 And BackImg IsNot Nothing Then
            ' With FormSizeA the background stretches over the whole preview. Otherwise it fills
            ' FormSizeX×FormSizeY scaled by GamKei, from the top-left corner.
            If FormSizeA Then
                g.DrawImage(BackImg, 0, 0, PIC1.Width, PIC1.Height)
            Else
                g.DrawImage(BackImg, 0, 0, GamKei * FormSizeX, GamKei * FormSizeY)
            End If
        End If

        ' TXT2_TextChanged clears CheckGamFnm and DrmImg together, so an empty name means there is
        ' no drum to draw. DrmImg is also unset when DL_DATA found no drum picture.
        If CheckGamFnm <> "" And DrmImg IsNot Nothing Then
            g.DrawImage(DrmImg, xx1, yy1, ww1, hh1)
        End If

        Dim iX, iY, iW1, iH1 As Integer
        If WakuUse >= 1 Then
            p = New Pen(System.Drawing.ColorTranslator.FromWin32(WakuColBase))
            p.Alignment = Drawing2D.PenAlignment.Inset
            Dim width As Integer
            ' Frame width in preview pixels, rounded up unless the fraction is below 0.01. For
            ' example, GamKei 0.25 and WakuW 10 give 2.5 + 0.99 = 3.49, truncated to 3, and WakuW
            ' 1 gives 1.
            width = Fix(0.99 + GamKei * WakuW)
            p.Width = Fix(0.99 + GamKei * WakuW)
            ' Inset alignment draws inside the given rectangle. Growing the rectangle by the pen
            ' width on every side therefore places the frame just outside the DrmImg area.
            iX = xx1 - width
            iY = yy1 - width
            iW1 = ww1 + 2 * width
            iH1 = hh1 + 2 * width
            g.DrawRectangle(p, iX, iY, iW1, iH1)
            p.Dispose()
        End If

        ' When the form is not full size, an outline marks its scaled extent on the preview.
        If FormSizeA = False Then
            Dim p1 As Pen
            p1 = New Pen(Color.AliceBlue)
            Dim iM1, iM2 As Integer
            iM1 = FormSizeX * GamKei
            iM2 = FormSizeY * GamKei
            g.DrawRectangle(p1, 0, 0, iM1, iM2)
            p1.Dispose()
        End If

        g.Dispose()
        ' The previous bitmap is disposed before being replaced, so repeated repaints release
        ' their GDI+ bitmaps.
        If PIC1.Image IsNot Nothing Then PIC1.Image.Dispose()
        PIC1.Image = wb

    End Sub

    Private Sub OPC1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPC1.CheckedChanged

    End Sub

    Private Sub BTL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTL1.Click

    End Sub

    Private Sub BHU1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BHU1.Click

    End Sub

    Private Sub PIC1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PIC1.Paint

    End Sub

    ''' <summary>
    ''' Undoes the check and selects OPC2 unless background mode is 1.
    ''' </summary>
    Private Sub OPC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPC1.Click
        Dim ans As Integer
        If BackGamUse <> 1 Then
            ans = MsgBox("透過時の時だけ設定できます。", MsgBoxStyle.Exclamation, "制限")
            OPC1.Checked = False
            OPC2.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Only clearing the box has an effect: it removes DrmImg from the preview. Other edits to the
    ''' text are ignored.
    ''' </summary>
    Private Sub TXT2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT2.TextChanged
        If TXT2.Text = "" Then
            CheckGamFnm = ""
            DrmImg = Nothing
            Call Pic1_hyo()
        End If
    End Sub
End Class
