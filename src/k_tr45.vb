' Edits and previews the settings for three blinking lines and one base line. It keeps nine
' colours in three groups of three, three blink intervals, a line width and a mode from 0 to 2. On
' load it wires the nine picture boxes to one click handler, calls KanriSet, then DL_DATA copies
' the shared Waku values into the controls. The test buttons start timers that cycle each line
' through its group's colours. CmdUpd writes the controls back through up_data and calls KanriSet,
' and CmdInit restores fixed defaults without saving them.
Option Compare Text
Public Class k_tr45
    ''' <summary>
    ''' Position from 0 to 2 within each colour group. Only the matching timer tick changes it.
    ''' </summary>
    Dim CNT1 As Short
    Dim CNT2 As Short
    Dim CNT3 As Short

    ''' <summary>
    ''' Whether each test preview is running. The matching test button flips it.
    ''' </summary>
    Dim TstR1 As Boolean
    Dim TstR2 As Boolean
    Dim TstR3 As Boolean

    Dim PicNM(8) As String
    Dim PicBk(8) As PictureBox

    Private Sub k_tr45_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub k_tr45_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        Try
            For i = 0 To 8
                PicNM(i) = "Picx" & i
            Next i

            For i = 0 To 8
                ' Looks up controls by name, so the form must contain controls named Picx0 to
                ' Picx8. If one is missing, the AddHandler below fails, and the Catch skips the
                ' rest of the load.
                PicBk(i) = Me.Controls.Item(PicNM(i))
            Next i

            For i = 0 To 8
                AddHandler PicBk(i).Click, AddressOf PicBk_Click
            Next i

            ' DL_DATA reads the shared values only after KanriSet has run.
            Call KanriSet()
            Call DL_DATA()

            ' No preview runs until a test button is pressed.
            TM1.Enabled = False
            TM2.Enabled = False
            TM3.Enabled = False

            TstR1 = False
            TstR2 = False
            TstR3 = False

        Catch ex As System.Exception
            MsgBox(ex.Message, vbExclamation, "LOAD ERR")
        End Try
    End Sub

    Private Sub PicBk_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Key As Integer
        Key = kuzisys.CtrlArr.GetIndex(sender, PicBk)

        With ColorDialog1
            .AllowFullOpen = True
            .Color = PicBk(Key).BackColor
            If .ShowDialog() = DialogResult.OK Then
                PicBk(Key).BackColor = .Color
            End If
        End With

        ' Only the first colour of each group sets its line at once. This matches DL_DATA, which
        ' shows indices 0, 3 and 6 when no test runs.
        Select Case Key
            Case 0
                LineS1.BorderColor = PicBk(0).BackColor
            Case 3
                LineS2.BorderColor = PicBk(3).BackColor
            Case 6
                LineS3.BorderColor = PicBk(6).BackColor
        End Select

    End Sub

    Sub DL_DATA()
        Dim i As Integer

        For i = 0 To 8
            ' Stored colours are Win32 colour integers. up_data writes them back with ToOle, so
            ' the two calls round-trip.
            PicBk(i).BackColor = ColorTranslator.FromWin32(WakuCol(i))
        Next i
        NUM1.Value = WakuInt1
        NUM2.Value = WakuInt2
        NUM3.Value = WakuInt3
        LineS5.BorderColor = ColorTranslator.FromWin32(WakuColBase)
        LineS1.BorderColor = PicBk(0).BackColor
        LineS2.BorderColor = PicBk(3).BackColor
        LineS3.BorderColor = PicBk(6).BackColor
        LineS1.BorderWidth = WakuW
        LineS2.BorderWidth = WakuW
        LineS3.BorderWidth = WakuW
        NUM4.Value = WakuW
        ' A WakuUse outside 0 to 2 leaves the option buttons as they were.
        Select Case WakuUse
            Case 0
                OP1.Checked = True
            Case 1
                OP2.Checked = True
            Case 2
                OP3.Checked = True
        End Select
    End Sub

    Private Sub CmdTst1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTst1.Click
        If TstR1 = False Then
            TstR1 = True
            ' Interval is NUM1's value times 10 milliseconds, so 20 gives a colour step every 200
            ' ms. NUM1 must be at least 1, because Timer.Interval rejects values below 1. The
            ' value is read only when the test starts.
            TM1.Interval = NUM1.Value * 10
            TM1.Enabled = True
            Me.CmdTst1.Text = "STOP"
        Else
            Me.CmdTst1.Text = "テスト"
            TstR1 = False
            TM1.Enabled = False
        End If
    End Sub
    Private Sub CmdTst2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTst2.Click
        If TstR2 = False Then
            TstR2 = True
            TM2.Interval = NUM2.Value * 10
            TM2.Enabled = True
            Me.CmdTst2.Text = "STOP"
        Else
            Me.CmdTst2.Text = "テスト"
            TstR2 = False
            TM2.Enabled = False
        End If
    End Sub

    Private Sub CmdTst3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTst3.Click
        If TstR3 = False Then
            TstR3 = True
            TM3.Interval = NUM3.Value * 10
            TM3.Enabled = True
            Me.CmdTst3.Text = "STOP"
        Else
            Me.CmdTst3.Text = "テスト"
            TstR3 = False
            TM3.Enabled = False
        End If
    End Sub

    Private Sub TM1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TM1.Tick
        ' CNT1 cycles 0, 1, 2, 0. Starting from 0, the first tick shows index 1.
        If CNT1 < 2 Then
            CNT1 = CNT1 + 1
        Else
            CNT1 = 0
        End If
        LineS1.BorderColor = PicBk(CNT1).BackColor
    End Sub

    Private Sub TM2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TM2.Tick
        If CNT2 < 2 Then
            CNT2 = CNT2 + 1
        Else
            CNT2 = 0
        End If
        ' Adding 3 moves to the second colour group, so CNT2 of 2 reads PicBk(5).
        LineS2.BorderColor = PicBk(CNT2 + 3).BackColor
    End Sub

    Private Sub TM3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TM3.Tick
        If CNT3 < 2 Then
            CNT3 = CNT3 + 1
        Else
            CNT3 = 0
        End If
        ' Adding 6 moves to the third group, indices 6 to 8.
        LineS3.BorderColor = PicBk(CNT3 + 6).BackColor

    End Sub

    ''' <summary>
    ''' The notice appears only when OP3 is checked while WakuUse is 0 or 1. Setting 2 stops it from
    ''' repeating, and a stored 2 loaded by DL_DATA never shows it.
    ''' </summary>
    Private Sub OP3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OP3.CheckedChanged
        If WakuUse <= 1 And OP3.Checked Then
            Dim pwr As String
            pwr = "点滅はＣＰＵのパワーを必要とします。"
            Dim int As String
            int = "間隔が短い場合は特に注意してください。"
            Dim hen As String
            hen = "点滅中にフリーズするようでしたら、間隔をあける、ドラムを小さくするなどの対処が必要です。"
            Dim hu As String
            hu = "(不具合ではありません)"

            Dim i As Long

            i = MsgBox(pwr & vbCrLf & int & vbCrLf & hen & vbCrLf & hu, vbInformation, "注意事項")

            WakuUse = 2
        End If
    End Sub

    ''' <summary>
    ''' Changes the width of the preview lines only. WakuW changes only in up_data.
    ''' </summary>
    Private Sub NUM4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUM4.ValueChanged
        LineS1.BorderWidth = NUM4.Value
        LineS2.BorderWidth = NUM4.Value
        LineS3.BorderWidth = NUM4.Value
    End Sub

    Private Sub CmdInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdInit.Click

        ' These defaults go into the shared values at once, and DL_DATA shows them. They are kept
        ' beyond this form only if CmdUpd follows.
        WakuInt1 = 20
        WakuInt2 = 10
        WakuInt3 = 5

        WakuCol(0) = 8388608
        WakuCol(1) = 10616832
        WakuCol(2) = 16711680
        WakuCol(3) = 255
        WakuCol(4) = 8404992
        WakuCol(5) = 16512
        WakuCol(6) = 65280
        WakuCol(7) = 65535
        WakuCol(8) = 255

        WakuW = 16
        WakuUse = 0
        WakuColBase = 16711680

        Call DL_DATA()

    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        ' Any error in up_data or KanriSet jumps to L0. The form closes on both paths.
        On Error GoTo L0
        Dim i As Long

        i = MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Information)
        If i = vbNo Then
            Exit Sub
        End If

        Call up_data()
        ' KanriSet runs after up_data has updated the shared values.
        Call KanriSet()

        i = MsgBox("登録しました！")

        Me.Close()

        Exit Sub

L0:
        i = MsgBox("データが不正です。", MsgBoxStyle.Exclamation, "登録エラー")

        Me.Close()

    End Sub

    Private Sub up_data()
        Dim i As Integer

        ' Checked in order, so if several were checked the last one wins.
        If OP1.Checked = True Then WakuUse = 0
        If OP2.Checked = True Then WakuUse = 1
        If OP3.Checked = True Then WakuUse = 2

        For i = 0 To 8
            ' ToOle gives the integer form that DL_DATA turns back into a colour with FromWin32.
            WakuCol(i) = ColorTranslator.ToOle(PicBk(i).BackColor)
        Next i

        WakuInt1 = NUM1.Value
        WakuInt2 = NUM2.Value
        WakuInt3 = NUM3.Value
        WakuW = NUM4.Value

        WakuColBase = ColorTranslator.ToOle(LineS5.BorderColor)
    End Sub

    Private Sub NUM3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUM3.ValueChanged

    End Sub

    ''' <summary>
    ''' The base colour has no timer and only changes LineS5. It is stored by up_data.
    ''' </summary>
    Private Sub CmdCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCol.Click

        With ColorDialog1
            .AllowFullOpen = True
            .Color = LineS5.BorderColor
            If .ShowDialog() = DialogResult.OK Then
                LineS5.BorderColor = .Color
            End If
        End With

    End Sub

    Private Sub OP1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OP1.CheckedChanged
        ' Setting WakuUse below 2 lets the OP3 notice appear again the next time OP3 is checked.
        WakuUse = 0
    End Sub

    Private Sub OP2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OP2.CheckedChanged
        WakuUse = 1
    End Sub

    Private Sub NUM5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
