''' <summary>
''' Lets the user set a window's size, screen position, border style and name, and previews it in
''' PIC1 as a 480-pixel-wide miniature of the GAM_W × GAM_H screen. Load reads the settings, derives
''' the scale factors, fills the controls (DL_DATA) and draws the background and drum frame
''' (Pic1_hyo). Control events write straight into globals such as FormSizeX and FormPlaceX and
''' refresh PIC1; its Paint handler resizes the preview, and the NUM5/NUM6 handlers move it. BT1/BT2
''' step through preset sizes and BT3 through the corners by setting those same controls. CmdUpd
''' copies the controls into the globals and calls KanriSet.
''' </summary>
Public Class k_tr5

    Dim Nmax As Integer
    ''' <summary>
    ''' Size of the preview at full screen, set in Load: PicWW is 480 and PicHH keeps the screen's
    ''' aspect ratio.
    ''' </summary>
    Dim PicWW As Single
    Dim PicHH As Single
    Dim PicLeft As Integer
    Dim PicTop As Integer
    ''' <summary>
    ''' Preview pixels per screen pixel, PicWW / GAM_W, used to move PIC1 when the position changes.
    ''' </summary>
    Dim GKeisuu As Single
    Dim BackImg As Image
    Dim DrmImg As Image


    ''' <summary>
    ''' Drum rectangle in preview coordinates, filled by Gamen_Init and used by Pic1_hyo to place
    ''' the frame.
    ''' </summary>
    Dim xx1 As Integer
    Dim yy1 As Integer
    Dim ww1 As Integer
    Dim hh1 As Integer

    Dim GamKei As Single        '画面拡大比率
    Dim GamKei2 As Single

    Dim Cnt5 As Integer         '最大最小化連打数
    Dim Cnt6 As Integer         '端っこ連打数

    ''' <summary>
    ''' GamKei2 must already be set, so Load calls this only after computing it. The first four
    ''' assignments are overwritten by the scaled drum values.
    ''' </summary>
    Private Sub Gamen_Init()

        xx1 = 0
        yy1 = 0
        ww1 = PIC1.Width
        hh1 = PIC1.Height

        ' With FormSizeX 960, GamKei2 is 0.5, so DrmItchX 100 becomes 50 in the preview.
        xx1 = ChgXX(DrmItchX)
        yy1 = ChgYY(DrmItchY)
        ww1 = DrmSizeXW * GamKei2
        hh1 = DrmSizeXH * GamKei2


    End Sub

    Private Sub Gamen_Set()

        Dim ii As Single
        Dim GKei As Single
        Dim XX As Long


        ii = PIC1.Height
        GKei = GAM_H / GAM_W
        XX = Int(GAM_W / 16 + GAM_W / 4)


    End Sub

    ''' <summary>
    ''' Repaints the background colour and sets the preview's size from FormSizeX/FormSizeY, so
    ''' every PIC1.Refresh from the size and preset handlers lands here.
    ''' </summary>
    Private Sub PIC1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PIC1.Paint

        Dim KeisuuH As Single
        Dim KeisuuW As Single
        Dim SH As Single
        Dim SW As Single
        Dim myBrush As SolidBrush
        Dim Pn As Pen

        KeisuuH = PicHH / GAM_H
        KeisuuW = PicWW / GAM_W

        SH = KeisuuH * DrmSizeXH
        SW = KeisuuW * DrmSizeXW


        ' Only the plain-colour mode fills here; modes 1 and 2 rely on the background already
        ' drawn into PIC1.Image.
        If BackGamUse = 0 Then
            myBrush = New SolidBrush(ColorTranslator.FromWin32(C7_Win1))
            e.Graphics.FillRectangle(myBrush, 0, 0, PIC1.Width, PIC1.Height)
            myBrush.Dispose()
            ' The fill covers the picture of Pic1_hyo, so its frame is drawn again on top.
            If PIC1.Image IsNot Nothing Then e.Graphics.DrawImageUnscaled(PIC1.Image, 0, 0)
        End If

        Pn = New Pen(ColorTranslator.FromWin32(WakuColBase))
        Pn.Width = 1
        Pn.Dispose()

        ' FormSizeA is derived again from the current size, so choosing the full screen size by
        ' hand also counts as full screen.
        If GAM_W = FormSizeX And GAM_H = FormSizeY Then FormSizeA = True Else FormSizeA = False

        If FormSizeA = True Then
            PIC1.Width = PicWW
            PIC1.Height = PicHH
        Else
            ' For a 1920×1080 screen and a 960×540 window, PIC1 becomes 240×135.
            PIC1.Width = PicWW * FormSizeX / GAM_W
            PIC1.Height = PicHH * FormSizeY / GAM_H
        End If

        ' RC1 was placed over the full-screen preview bounds in Load, so it outlines the whole
        ' screen only while the window is smaller.
        If FormSizeA = True Or (FormSizeX = GAM_W And FormSizeY = GAM_H) Then RC1.Visible = False Else RC1.Visible = True


    End Sub

    Private Sub DL_DATA()

        ' Any failing step is skipped and the rest of the controls are still filled.
        On Error Resume Next
        '初期設定ファイル確認
        If IO.File.Exists(CheckGamFnm) = False Then CheckGamFnm = PFNM(0)

        'フォームの大きさ(最大or任意)
        If FormSizeA = True Then OPD1.Checked = True Else OPD2.Checked = True
        'フォームの境目
        If BorderCHG = True Then OPC1.Checked = True Else OPC2.Checked = True
        '位置指定はOPD2のOn/Off(OPD2_CheckedChanged参照)
        'フォームのサイズ
        NUM3.Value = FormSizeY
        ' Each assignment fires its ValueChanged handler, which writes the same value back to the
        ' global and moves or refreshes PIC1.
        NUM4.Value = FormSizeX
        NUM5.Value = FormPlaceX
        NUM6.Value = FormPlaceY
        'フォーム名
        TXT1.Text = SlotFormName
        'ドラム・大きさ
        If DrmSizeCH = False Then LB1.Text = "自動" Else LB1.Text = "任意"
        LB3.Text = "X : " & DrmItchX & " / Y : " & DrmItchY
        LB2.Text = "幅: " & DrmSizeXW & " / 高: " & DrmSizeXH


        '抽選画面背景確認
        If IO.File.Exists(BackGamFnm) = True Then


        Else
            ' A missing custom background file drops the preview back to the plain colour.
            If BackGamUse = 2 Then
                Dim invalue As Long
                invalue = MsgBox("抽選背景のファイルが存在しません。" & vbCrLf & "(" & BackGamFnm & ")", MsgBoxStyle.Information, "ファイル確認")
                BackGamUse = 0
            End If
        End If

        Select Case BackGamUse
            Case 0
                PIC1.BackColor = ColorTranslator.FromWin32(C7_Win1)
            Case 1
                ' FromFile keeps the file open until BackImg is disposed in FormClosed.
                BackImg = Image.FromFile(My.Application.Info.DirectoryPath & "/trans7.png")
            Case 2
                BackImg = Image.FromFile(BackGamFnm)
        End Select

        TXT1.Text = SlotFormName

    End Sub

    Private Sub Pic1_hyo() '抽選画面サンプル表示


        Dim w1 As Integer
        Dim x1 As Integer
        Dim y1 As Integer
        Dim w2 As Integer
        Dim h2 As Integer
        Dim PEN1 As Pen

        ' The bitmap is the size of PIC1 at this moment.
        Dim Bmp As New Bitmap(PIC1.Width, PIC1.Height)
        Dim g As Graphics = Graphics.FromImage(Bmp)

        '抽選画面(背景)
        If BackGamUse >= 1 Then
            g.DrawImage(BackImg, 0, 0, PIC1.Width, PIC1.Height)

        End If

        ' The frame below is still drawn through g onto this same bitmap, so it shows in
        ' PIC1.Image.
        PIC1.Image = Bmp

        If WakuUse >= 1 Then
            PEN1 = New Pen(ColorTranslator.FromWin32(WakuColBase))
            PEN1.Alignment = Drawing2D.PenAlignment.Inset   '枠線をBoundsの内側に描く
            ' Scales the frame width and rounds up unless the fraction is under 0.01; GamKei2 0.5
            ' and WakuW 3 give 1.5 + 0.99, so 2.
            w1 = Fix(0.99 + (GamKei2 * (WakuW)))
            PEN1.Width = Fix(0.99 + (GamKei2 * (WakuW)))         '枠太さ

            ' Grows the drum rectangle by w1 on every side so the inset pen lies outside the drum
            ' area. With xx1 50 and w1 2, x1 is 48 and w2 is ww1 + 4.
            x1 = (xx1 - w1)
            y1 = (yy1 - w1)
            w2 = (ww1 + (w1 * 2))
            h2 = (hh1 + (w1 * 2))
            g.DrawRectangle(PEN1, x1, y1, w2, h2)

            PEN1.Dispose()
        End If
        g.Dispose()

    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click

        Dim invalue As Long

        ' Any error after the Yes answer jumps to Err01, which reports it and closes the form.
        On Error GoTo Err01

        invalue = MsgBox("設定を登録しますか？", MsgBoxStyle.Information + vbYesNo, "確認")

        If invalue = vbNo Then Exit Sub

        'データ更新
        up_data()

        '管理台帳
        KanriSet()

        invalue = MsgBox("登録しました。", MsgBoxStyle.OkOnly)

        Me.Close()

        Exit Sub

        '----------------

Err01:
        invalue = MsgBox("データが不正です。(Update)", MsgBoxStyle.Exclamation)
        Me.Close()

    End Sub

    Private Sub up_data()

        Dim B_OK As Long

        ' Full screen ignores NUM3/NUM4 and forces the size to the screen resolution.
        If OPD1.Checked = True Then
            FormSizeA = True
            FormSizeX = GAM_W
            FormSizeY = GAM_H
        Else
            FormSizeA = False
            FormSizeX = NUM4.Value
            FormSizeY = NUM3.Value
        End If
        FormPlaceX = NUM5.Value
        FormPlaceY = NUM6.Value

        If OPC1.Checked = True Then
            BorderCHG = True
        Else
            BorderCHG = False
        End If

        ' Full screen always overrides the border choice made just above and shows the notice,
        ' even when OPC2 was selected.
        If FormSizeA = True Then
            B_OK = MsgBox("フォームが最大の時はスタイル変更を設定できません。", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "制限")
            BorderCHG = False
        End If

        SlotFormName = TXT1.Text

    End Sub

    '押された場合、ほかの設定は無効化し、PIC1を再描画
    Private Sub OPD1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPD1.CheckedChanged
        If OPD1.Checked = True Then
            FormSizeA = True
            FormSizeX = GAM_W
            FormSizeY = GAM_H
            FormPlaceX = 0
            FormPlaceY = 0

            NUM3.Enabled = False
            NUM4.Enabled = False
            NUM5.Enabled = False
            NUM6.Enabled = False

            ' These assignments fire the NUM handlers, which also move PIC1 back to
            ' PicLeft/PicTop.
            NUM3.Value = GAM_H
            NUM4.Value = GAM_W
            NUM5.Value = 0
            NUM6.Value = 0

            PIC1.Refresh()

        End If


    End Sub

    Private Sub OPD2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPD2.CheckedChanged

        ' Only enables the inputs; the globals change when a NUM value is next edited.
        If OPD2.Checked = True Then
            NUM3.Enabled = True
            NUM4.Enabled = True

            NUM5.Enabled = True
            NUM6.Enabled = True
        End If

    End Sub

    Private Sub NUM5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUM5.ValueChanged
        Dim Frm_X1 As Integer

        FormPlaceX = NUM5.Value

        ' With GKeisuu 0.25 and FormPlaceX 960, Frm_X1 is 16 + 240 = 256, inside 16 + 480, so PIC1
        ' moves there.
        Frm_X1 = PicLeft + Int(GKeisuu * FormPlaceX)

        If Frm_X1 <= PicLeft + PicWW Then PIC1.Left = PicLeft + Int(GKeisuu * FormPlaceX)

    End Sub

    Private Sub NUM6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUM6.ValueChanged

        Dim Frm_Y1 As Integer

        FormPlaceY = NUM6.Value

        Frm_Y1 = PicTop + Int(GKeisuu * FormPlaceY)

        ' PIC1 is left where it is if the new top would pass the bottom of the full-screen
        ' preview.
        If Frm_Y1 <= PicTop + PicHH Then PIC1.Top = PicTop + Int(GKeisuu * FormPlaceY)

    End Sub

    Private Sub k_tr5_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the background image and its file before the form itself is disposed.
        If BackImg IsNot Nothing Then BackImg.Dispose()
        Dispose()

    End Sub

    Private Function ChgXX(ByVal x As Integer) As Integer
        ' Truncates toward zero, so 0.5 × 101 gives 50.
        ChgXX = Fix(GamKei2 * x)
    End Function

    Private Function ChgYY(ByVal y As Integer) As Integer
        ChgYY = Fix(GamKei2 * y)
    End Function

    Private Sub k_tr5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cnt5 = 0
        Cnt6 = 0

        Try

            KanriRead()

            ' Caps the size inputs at the screen resolution, so the preset sizes and OPD1's values
            ' are always within range.
            NUM3.Maximum = GAM_H
            NUM4.Maximum = GAM_W
            PIC1.Height = (PIC1.Width * GAM_H) / GAM_W

            ' For a 1920-wide screen GamKei is 0.25; GamKei2 uses the saved window width instead,
            ' so a 960-wide window gives 0.5.
            GamKei = 480 / GAM_W
            GamKei2 = 480 / FormSizeX

            RC1.Left = PIC1.Left
            RC1.Top = PIC1.Top
            RC1.Width = PIC1.Width
            RC1.Height = PIC1.Height

            PicWW = 480
            PicHH = (480 * GAM_H) / GAM_W
            PicLeft = 16
            PicTop = 38

            GKeisuu = PicWW / GAM_W

            Dim A1 As Integer
            Dim A2 As Integer

            A1 = GAM_W / 3
            A2 = GAM_H / 1.5

            ' For 1920×1080, A1 is 640 and A2 is 720, so Nmax is 640.
            If A1 < A2 Then Nmax = A1 Else Nmax = A2

            LB101.Text = "画面解像度 : " & GAM_W & "×" & GAM_H

            '画面表示。
            Gamen_Init()            '画面初期状態設定
            ' Runs after Gamen_Init, and before Pic1_hyo, which needs the BackImg it loads.
            DL_DATA()               '項目データを読み込んで画面・コントロールをセットする
            Gamen_Set()             '画面表示設定  
            Pic1_hyo()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "LOAD ERR")

        End Try

    End Sub

    Private Sub NUM4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUM4.ValueChanged
        ' Refresh makes the Paint handler resize the preview to the new width.
        FormSizeX = NUM4.Value
        PIC1.Refresh()

    End Sub

    Private Sub NUM3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUM3.ValueChanged
        FormSizeY = NUM3.Value
        PIC1.Refresh()

    End Sub

    Private Sub BT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT1.Click
        ' Cnt5 stays within 0 to 4; 0 is full screen and 1 to 4 divide the screen by 2 to 5.
        If Cnt5 > 0 Then Cnt5 = Cnt5 - 1
        GamenCal_MaxMin()


    End Sub

    Private Sub BT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT2.Click

        If Cnt5 < 4 Then Cnt5 = Cnt5 + 1
        GamenCal_MaxMin()

    End Sub

    Private Sub BT3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT3.Click
        '押されるたびに一番端に渡り歩く
        If Cnt6 < 3 Then Cnt6 = Cnt6 + 1 Else Cnt6 = 0
        GamenCal_itch()

    End Sub

    Private Sub GamenCal_MaxMin()

        Select Case Cnt5
            Case 0
                ' The NUM values and refresh come from OPD1_CheckedChanged; if OPD1 is already
                ' checked, no event fires and nothing changes.
                OPD1.Checked = True
                Exit Sub
            Case 1
                OPD2.Checked = True
                FormSizeA = False
                FormSizeX = GAM_W / 2
                FormSizeY = GAM_H / 2
            Case 2
                OPD2.Checked = True
                FormSizeA = False
                FormSizeX = GAM_W / 3
                FormSizeY = GAM_H / 3
            Case 3
                OPD2.Checked = True
                FormSizeA = False
                FormSizeX = GAM_W / 4
                FormSizeY = GAM_H / 4
            Case 4
                OPD2.Checked = True
                FormSizeA = False
                ' On a 1920×1080 screen this gives 384×216.
                FormSizeX = GAM_W / 5
                FormSizeY = GAM_H / 5
        End Select

        NUM4.Value = FormSizeX
        NUM3.Value = FormSizeY
        PIC1.Refresh()

    End Sub


    Private Sub GamenCal_itch()

        Select Case Cnt6
            Case 0
                FormPlaceX = 0
                FormPlaceY = 0
            Case 1
                ' With GAM_W 1920 and FormSizeX 480, the window's left edge goes to 1440, so its
                ' right edge meets the screen edge.
                FormPlaceX = GAM_W - FormSizeX
                FormPlaceY = 0
            Case 2
                FormPlaceX = GAM_W - FormSizeX
                FormPlaceY = GAM_H - FormSizeY
            Case 3
                FormPlaceX = 0
                FormPlaceY = GAM_H - FormSizeY
        End Select

        ' Setting these fires NUM5/NUM6_ValueChanged, which move PIC1 to the new corner.
        NUM5.Value = FormPlaceX
        NUM6.Value = FormPlaceY
        PIC1.Refresh()

    End Sub

    Private Sub PIC1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PIC1.Click

    End Sub

End Class
