' Lets the user place and resize a check image over a background inside a full-screen picture box,
' then passes the resulting rectangle back through shared variables. On load the form sizes
' itself, loads the images and builds a composite bitmap. Mouse moves over PIC1 pick a corner or
' interior handle with CSSet; a press freezes that handle, and release applies it to x1, y1, w1,
' h1 and rebuilds the bitmap. PIC1_Paint draws the current rectangle and, during a drag, a red
' preview from wakuRect. Closing writes the rectangle to DrmItchX, DrmItchY, DrmSizeXW and
' DrmSizeXH, which Gamen_Init reads back when DrmSizeCH is set.
Imports System.IO
Imports System.Drawing.Drawing2D


Public Class k_tr43
    Private msStartP As Point  'ＭＯＵＳＥ地点
    ''' <summary>
    ''' Press point in PIC1 coordinates, recorded on every press; MouseUp and wakuRect measure a
    ''' move as the offset from it.
    ''' </summary>
    Private mouseDownPosition As Point  '左クリック地点
    ''' <summary>
    ''' Latest pointer position over PIC1, used as the moving end of the drag preview.
    ''' </summary>
    Private mouseDragPosition As Point  'エントリーポイント
    ''' <summary>
    ''' True only between a press made on a handle (SZFLG at least 1) and the following release;
    ''' while it is set, SZFLG is not recomputed, so the handle chosen before the press stays in
    ''' force.
    ''' </summary>
    Private isMouseDown As Boolean
    Private selectPen As Pen
    Private DrPen As Pen
    Private MainPen As Pen
    ''' <summary>
    ''' Current rectangle of the check image in PIC1 coordinates: it is read from the shared values
    ''' on open, changed on mouse release and written back on close.
    ''' </summary>
    Private x1, y1, w1, h1 As Integer
    ''' <summary>
    ''' SZFLG is the handle code from CSSet: 0 none, 1 to 4 the corners, 5 the interior; SZFLGE
    ''' keeps the code used by the last release.
    ''' </summary>
    Private SZFLG, SZFLGE As Integer
    Private wakuPosition As Point

    Private DrmImg As Image
    Private BackImg As Image

    Private Sub k_tr43_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saving here means any way of closing, Escape included, keeps the last rectangle for the
        ' next opening.
        DrmItchX = x1
        DrmItchY = y1
        DrmSizeXW = w1
        DrmSizeXH = h1
    End Sub

    Private Sub k_tr43_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, which triggers FormClosed and so saves the rectangle.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
        End If
    End Sub
    Private Sub k_tr43_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Order matters: Gamen_Init sets PIC1's size and the rectangle that PicPicMk uses, and
        ' DL_DATA must load the images before PicPicMk draws them.
        Call Gamen_Init()
        Call DL_DATA()
        Call PicPicMk()
    End Sub
    Private Sub Gamen_Init()
        Me.Left = 0 : Me.Top = 0
        Me.Width = GAM_W : Me.Height = GAM_H
        PIC1.Left = 0 : PIC1.Top = 0
        PIC1.Width = GAM_W : PIC1.Height = GAM_H
        ' With DrmSizeCH set, the rectangle saved at the last close is reused; otherwise the image
        ' fills the whole screen area.
        If DrmSizeCH Then
            x1 = DrmItchX : y1 = DrmItchY : w1 = DrmSizeXW : h1 = DrmSizeXH
        Else
            x1 = 0 : y1 = 0 : w1 = GAM_W : h1 = GAM_H
        End If
    End Sub
    Private Sub DL_DATA()
        Try
            ' Without the base file PFNM2(0) nothing is loaded, so DrmImg stays Nothing and
            ' PicPicMk draws only the background.
            If Not System.IO.File.Exists(PFNM2(0)) Then
                MsgBox("ドラムチェック画像のファイルがありません！" & vbCrLf &
                       "ドラムの設定ができません。", vbInformation, "画像ファイル不備") : Exit Sub
            End If
            ' A missing CheckGamFnm falls back to PFNM2(0), and the shared name itself is
            ' overwritten with that fallback.
            If Not File.Exists(CheckGamFnm) Then CheckGamFnm = PFNM2(0)
            DrmImg = System.Drawing.Image.FromFile(CheckGamFnm)
            ' 0 uses a plain colour from C7_Win1, 1 the trans77.png beside the executable, 2 a
            ' user file; any other value leaves both unchanged.
            Select Case BackGamUse
                Case Is = 0
                    PIC1.BackColor = ColorTranslator.FromWin32(C7_Win1)
                Case Is = 1
                    BackImg = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/trans77.png")
                Case Is = 2
                    BackImg = System.Drawing.Image.FromFile(BackGamFnm)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation Or vbOKOnly, "LOAD ERR")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the whole picture each time: background, check image at the current rectangle, then
    ''' the optional frame on top. A picture that DL_DATA could not load is left out.
    ''' </summary>
    Private Sub PicPicMk()
        '配置替え(ＷＯＲＫ)&作成(写真？)###
        Dim pb1 As New Bitmap(PIC1.Width, PIC1.Height)
        Dim gr2 As Graphics = Graphics.FromImage(pb1)
        ' Only modes 1 and 2 have a background picture; mode 0 relies on PIC1.BackColor showing
        ' through the transparent parts of the new bitmap.
        If BackGamUse >= 1 And BackImg IsNot Nothing Then
            If FormSizeA Then
                gr2.DrawImage(BackImg, 0, 0, GAM_W, GAM_H)
            Else
                gr2.DrawImage(BackImg, 0, 0, FormSizeX, FormSizeY)
            End If
        End If
        If DrmImg IsNot Nothing Then gr2.DrawImage(DrmImg, x1, y1, w1, h1)
        If WakuUse >= 1 Then
            Dim WakuPenb As New Pen(System.Drawing.ColorTranslator.FromWin32(WakuColBase))
            Dim wx, wy, ww, wh As Integer
            WakuPenb.Alignment = System.Drawing.Drawing2D.PenAlignment.Inset
            WakuPenb.Width = WakuW
            ' The frame is widened by WakuW on every side, plus one pixel. With WakuW 4 and a
            ' rectangle of 10,10,100,50 this gives 6,6,109,59; the Inset alignment keeps the pen
            ' inside it, so the frame lies around the image.
            wx = x1 - WakuW : wy = y1 - WakuW : ww = w1 + 2 * WakuW + 1 : wh = h1 + 2 * WakuW + 1
            gr2.DrawRectangle(WakuPenb, wx, wy, ww, wh) : WakuPenb.Dispose()
        End If
        gr2.Dispose()
        ' The previous composite is disposed because each call makes a new bitmap.
        If PIC1.Image IsNot Nothing Then PIC1.Image.Dispose()
        PIC1.Image = pb1
    End Sub

    Private Sub PIC1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PIC1.MouseDown
        mouseDownPosition = e.Location
        If SZFLG >= 1 Then
            msStartP = e.Location
            isMouseDown = True
        End If
    End Sub

    ''' <summary>
    ''' Pins the pointer to the diagonal through the dragged corner so the drag keeps the
    ''' rectangle's height-to-width ratio. Case 4 with w1 200 and h1 100: moving 10 pixels right of
    ''' the right edge gives Y2 = -5, so newY is five below the bottom. Int floors the offset, and
    ''' the cursor is only moved when it differs.
    ''' </summary>
    Private Function XYSabun(x As Integer, y As Integer, x1 As Integer, y1 As Integer, w1 As Integer, h1 As Integer, Xflg As Integer) As Boolean
        Dim newX, newY As Integer
        Dim X2, Y2 As Single
        LB3.Text = x1 & " " & x & " " & y1 & " " & y & " " & X2 & " " & Y2
        XYSabun = 0
        Select Case Xflg
            Case Is = 1
                '左上基準
                Y2 = h1 * (x1 - x) / w1 : newY = y1 - Int(Y2) : newX = x
            Case Is = 2
                '右上基準
                Y2 = h1 * (x1 + w1 - x) / w1 : newY = y1 + Int(Y2) : newX = x
            Case Is = 3
                '左下基準
                Y2 = h1 * (x1 - x) / w1 : newY = y1 + h1 + Int(Y2) : newX = x
            Case Is = 4
                '右下基準
                Y2 = h1 * (x1 + w1 - x) / w1 : newY = y1 + h1 - Int(Y2) : newX = x
        End Select
        XYSabun = 1 : If Cursor.Position <> New Point(newX, newY) Then Cursor.Position = New Point(newX, newY)
    End Function

    Private Sub PIC1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PIC1.MouseMove
        mouseDragPosition = e.Location : Dim X As Integer = e.X, Y As Integer = e.Y
        'エッジ
        If Not isMouseDown Then SZFLG = CSSet(X, Y, x1, y1, 3, w1, h1)
        ' The interior handle (5) is not constrained; only corner drags keep the ratio.
        If isMouseDown And SZFLG <= 4 Then
            Call XYSabun(X, Y, x1, y1, w1, h1, SZFLG)
        End If
        LB1.Text = SZFLG : LB2.Text = msStartP.X & " " & msStartP.Y
        PIC1.Invalidate()
    End Sub
    ''' <summary>
    ''' Splits the rectangle into quadrants at its centre and returns that quadrant's number when
    ''' the point lies within Sb5 of that corner on both axes. A point more than Sb5 inside every
    ''' edge returns 5 instead, and anything else returns 0. With rectangle 10,10,100,50 and Sb5 3,
    ''' point 12,8 gives 1 and point 50,30 gives 5. The cursor shape is set to match.
    ''' </summary>
    Private Function CSSet(X5 As Integer, Y5 As Integer, XB5 As Integer, YB5 As Integer, Sb5 As Integer, W5 As Integer, H5 As Integer) As Integer
        Dim flg1, flg2 As Boolean
        Dim sz0, zone, kzf1, kzf2, kzf3, kzf4, kzf5, kzf6, kzf7, kzf8 As Integer
        If X5 < XB5 + W5 / 2 Then flg1 = True Else flg1 = False
        If Y5 < YB5 + H5 / 2 Then flg2 = True Else flg2 = False
        'SizeX or Y     カーソルは AllはSizeAll!! K-->KEY
        zone = 0
        '左上・右上・左下・右下・真ん中枠内
        If flg1 And flg2 Then zone = 1
        If Not flg1 And flg2 Then zone = 2
        If flg1 And Not flg2 Then zone = 3
        If Not flg1 And Not flg2 Then zone = 4
        kzf1 = Math.Abs(XB5 - X5) : kzf6 = Math.Abs(YB5 - Y5)
        kzf2 = Math.Abs(XB5 + W5 - X5) : kzf7 = kzf6
        kzf3 = Math.Abs(XB5 - X5) : kzf8 = Math.Abs(YB5 + H5 - Y5)
        kzf4 = Math.Abs(XB5 + W5 - X5) : kzf5 = Math.Abs(YB5 + H5 - Y5)
        sz0 = 0
        Select Case zone
            Case Is = 1 '左上
                If kzf1 <= Sb5 And kzf6 <= Sb5 Then
                    Cursor = Cursors.SizeNWSE : sz0 = zone
                Else
                    Cursor = Cursors.Arrow
                End If
            Case Is = 2 '右上
                If kzf2 <= Sb5 And kzf7 <= Sb5 Then
                    Cursor = Cursors.SizeNESW : sz0 = zone
                Else
                    Cursor = Cursors.Arrow
                End If
            Case Is = 3 '左下
                If kzf3 <= Sb5 And kzf8 <= Sb5 Then
                    Cursor = Cursors.SizeNESW : sz0 = zone
                Else
                    Cursor = Cursors.Arrow
                End If
            Case Is = 4 '右下
                If kzf4 <= Sb5 And kzf5 <= Sb5 Then
                    Cursor = Cursors.SizeNWSE : sz0 = zone
                Else
                    Cursor = Cursors.Arrow
                End If
        End Select
        If XB5 + Sb5 < X5 And X5 < XB5 + W5 - Sb5 Then
            If YB5 + Sb5 < Y5 And Y5 < YB5 + H5 - Sb5 Then
                zone = 5 : sz0 = 5 : Cursor = Cursors.SizeAll
            End If
        End If
        CSSet = sz0
    End Function
    ''' <summary>
    ''' Applies the frozen handle: a corner drag keeps the opposite corner fixed and moves the
    ''' dragged one to the release point, while 5 shifts the whole rectangle by the press-to-release
    ''' offset. Case 4 with x1 10, y1 10 released at 150,90 gives w1 140 and h1 80.
    ''' </summary>
    Private Sub PIC1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PIC1.MouseUp
        If isMouseDown Then
            isMouseDown = False
            SZFLGE = SZFLG
            Select Case SZFLG
                Case Is = 1 '左上
                    w1 = x1 + w1 - e.X : h1 = y1 + h1 - e.Y
                    x1 = e.X : y1 = e.Y
                Case Is = 2 '右上
                    w1 = e.X - x1 : h1 = y1 + h1 - e.Y
                    x1 = x1 : y1 = e.Y
                Case Is = 3 '左下  
                    w1 = x1 + w1 - e.X : h1 = e.Y - y1
                    x1 = e.X : y1 = y1
                Case Is = 4 '右下
                    w1 = e.X - x1 : h1 = e.Y - y1
                    x1 = x1 : y1 = y1
                Case Is = 5
                    w1 = w1 : h1 = h1
                    x1 = x1 + (e.X - mouseDownPosition.X)
                    y1 = y1 + (e.Y - mouseDownPosition.Y)
            End Select
        End If
        PIC1.Invalidate()
        ' The bitmap is rebuilt on every release, even when no drag was active.
        Call PicPicMk()
    End Sub

    ''' <summary>
    ''' Spans the stored press point and latest drag point. Min gives the corner and Abs gives the
    ''' size, so dragging up-left still yields a positive size: press 50,40 and drag 20,60 give
    ''' 20,40,30,20.
    ''' </summary>
    Private Function CalcActiveRect(ByVal startPosition As Point, ByVal endPosition As Point) As Rectangle
        Return New Rectangle(
            Math.Min(Me.mouseDownPosition.X, Me.mouseDragPosition.X),
            Math.Min(Me.mouseDownPosition.Y, Me.mouseDragPosition.Y),
            Math.Abs(Me.mouseDragPosition.X - Me.mouseDownPosition.X),
            Math.Abs(Me.mouseDragPosition.Y - Me.mouseDownPosition.Y))
    End Function

    ''' <summary>
    ''' Computes the rectangle a release at EndP would produce, using the same formulas as
    ''' PIC1_MouseUp, so the red preview matches the result. SZFLG 0 leaves it empty.
    ''' </summary>
    Private Function wakuRect(ByVal StartP As Point, ByVal EndP As Point, w5 As Integer, h5 As Integer) As Rectangle
        wakuRect = Nothing
        Select Case SZFLG
            Case Is = 1 '左上
                wakuRect.X = EndP.X : wakuRect.Y = EndP.Y
                wakuRect.Width = x1 + w5 - EndP.X : wakuRect.Height = y1 + h5 - EndP.Y
            Case Is = 2 '右上
                wakuRect.X = x1 : wakuRect.Y = EndP.Y
                wakuRect.Width = EndP.X - x1 : wakuRect.Height = y1 + h5 - EndP.Y
            Case Is = 3 '左下
                wakuRect.X = EndP.X : wakuRect.Y = y1
                wakuRect.Width = x1 + w5 - EndP.X : wakuRect.Height = EndP.Y - y1
            Case Is = 4 '右下
                wakuRect.X = x1 : wakuRect.Y = y1
                wakuRect.Width = EndP.X - x1 : wakuRect.Height = EndP.Y - y1
            Case Is = 5 '中心
                wakuRect.X = x1 + (EndP.X - StartP.X)
                wakuRect.Y = y1 + (EndP.Y - StartP.Y)
                wakuRect.Width = w5 : wakuRect.Height = h5
        End Select
    End Function

    Private Function WakuBaseRect(ByVal x5 As Integer, ByVal y5 As Integer, w5 As Integer, h5 As Integer) As Rectangle
        WakuBaseRect.X = x5
        WakuBaseRect.Y = y5
        WakuBaseRect.Width = w5
        WakuBaseRect.Height = h5
    End Function


    Private Sub PIC1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PIC1.Paint
        ' Mono paints PIC1 while a message box of DL_DATA is up, before Shown has made the pens.
        If MainPen Is Nothing Then Exit Sub
        ' The current rectangle is always outlined with the 3-pixel black pen over the composite.
        Dim waku As Rectangle = WakuBaseRect(x1, y1, w1, h1)
        e.Graphics.DrawRectangle(MainPen, waku)
        ' The preview is drawn only while the left button is held and a handle drag has begun.
        If Control.MouseButtons <> MouseButtons.Left Then Exit Sub
        If Not isMouseDown Then Exit Sub
        Dim r As Rectangle = wakuRect(mouseDownPosition, mouseDragPosition, w1, h1)
        e.Graphics.DrawRectangle(DrPen, r)
    End Sub

    Private Sub k_tr43_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Pens are made here, after loading, so PIC1_Paint has to cope with being called before
        ' they exist.
        selectPen = New Pen(System.Drawing.Color.Blue, 1)
        '選択範囲を表示させる矩形を描画する時に使用するペン
        selectPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        DrPen = New Pen(System.Drawing.Color.Red, 1)
        MainPen = New Pen(System.Drawing.Color.Black, 3)
        DrPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
    End Sub

    Private Sub PIC1_Click(sender As Object, e As EventArgs) Handles PIC1.Click
    End Sub
End Class
