' Shared program state lives in the kuzisys globals, next to helpers for timed waits, trimming
' null-terminated strings and finding a control within an array. The kuziuty module plays and
' measures sound files named by SNDX, checks the stored BS_GAM_W and BS_GAM_H against the screen,
' and validates the Dtktsk table row by row. Option Compare Text makes the InStr search in
' GetString case-insensitive.
Option Compare Text

Module kuzisys
    Public WinKey As String
    Public WinPid As String
    Public WinVer As String
    Public WinPro As String
    Public CmpBios As String
    Public InstDate As String
    Public WinDrvSpc As Decimal
    Public DemID As String
    Public IDST As String


    ''' <summary>
    ''' Spins on timeGetTime, which counts milliseconds, and calls DoEvents so the UI keeps
    ''' responding. The loop leaves only through Exit Do, so the result is always True. With NM =
    ''' 100 it returns once 101 ms have passed.
    ''' </summary>
    Public Function TMwaitMM(ByVal NM As Long) As Boolean
        Dim NOW As Long
        Dim Mtime As Long
        Dim ckRET As Boolean
        ckRET = False
        Mtime = timeGetTime()   '時間取得
        Do
            NOW = timeGetTime()
            If NM < (NOW - Mtime) Then ckRET = True : Exit Do
            Application.DoEvents()
        Loop
        TMwaitMM = ckRET
    End Function

    ''' <summary>
    ''' Cuts s at the first eos, so "ab" followed by nulls gives "ab"; if eos is absent, s comes
    ''' back whole.
    ''' </summary>
    Public Function GetString(ByVal s As String, Optional ByVal eos As String = vbNullChar) As String
        Dim idx As Integer
        idx = InStr(s, eos)
        If idx >= 1 Then
            Return Left(s, idx - 1)
        Else
            Return s
        End If
    End Function

    Public Class CtrlArr
        'コントロール配列の中での位置を返す
        Public Shared Function GetIndex(ByVal sender As Object, ByVal objCtrl() As Object) As Integer
            Dim i As Integer
            For i = 0 To UBound(objCtrl, 1)
                If sender Is objCtrl(i) Then Return i
            Next i
            ' When sender is absent, i has run one past the end, so a three-element array gives 3.
            Return i
        End Function
    End Class
End Module

Module kuziuty

    'サウンドファイルの長さを調べる
    Public Function SndLength(ByVal NM As Integer) As Long
        '結果を代入する引数
        Dim buf As String = New String(ControlChars.NullChar, 255)
        ' On an error the file name is shown and sndLen is returned as far as it was set, which is
        ' 0 if the length was not yet read.
        On Error GoTo CkError
        Dim I As Double
        Dim sndLen As Long
        'デバイスを開く
        Dim F As String, RT As String
        F = String.Format("open ""{0}"" alias MySound", SNDX(NM))
        RT = "" 'ならvbNullStrig
        Call mciSendString(F, RT, 0, 0) '読込可能にする
        RT = "status MySound length" '読込命令（取得するデータなど
        'サウンドファイルの長さを取得
        Call mciSendString(RT, buf, Len(buf), 0)
        ' Val reads the leading number in the reply and stops at the padding nulls.
        I = Val(buf)
        'Long型に
        sndLen = Fix(I)
        'デバイスを閉じる
        RT = "close MySound" 'デバイスを閉じる
        F = ""
        Call mciSendString(RT, F, 0, 0) '処理実行
        Return sndLen
CkError:
        MsgBox(SNDX(NM) & " : " & Err.Description)
        Return sndLen
    End Function

    Public Sub SndGO(ByVal NM As Integer)
        '音データを再生します
        On Error GoTo CkError
        ' Only slots 0 to 4 play; higher numbers return silently.
        If NM >= 5 Then Exit Sub
        ' Loaded here first, so that a missing file comes to CkError (Mono loads it on another thread).
        If SndUse = True Then Call New System.Media.SoundPlayer(SNDX(NM)).Load()
        If SndUse = True Then My.Computer.Audio.Play(SNDX(NM), AudioPlayMode.Background)
        Exit Sub
CkError:
        MsgBox(SNDX(NM) & " : " & Err.Description)
    End Sub

    Public Sub SndSTP()
        'すべての音声を停止します
        If SndUse = True Then My.Computer.Audio.Stop()
    End Sub

    Public Sub GamenHWChek()
        Dim RET As Long
        画面変更 = False
        If (BS_GAM_W <> GetSystemMetrics(SM_CXSCREEN)) Then 画面変更 = True
        If (BS_GAM_H <> GetSystemMetrics(SM_CYSCREEN)) Then 画面変更 = True
        ' After the dialog, End stops the whole program, and the user must start it again.
        If 画面変更 = True Then
            KanriSet()
            RET = MsgBox("解像度が変わりました。" + vbCrLf + "ドラムデータの解像度を画面に合わせます。", vbInformation, "解像度変更")
            kkk_gamset2.ShowDialog()
            RET = MsgBox("ソフトウェアを再起動してください。", vbInformation, "解像度変更")
            End
        End If
    End Sub

    Public Sub TaskCHeck(ByVal n1 As Integer, ByVal n2 As Integer)
        Dim STR As String
        Dim i As Integer
        Dim RET As Long
        'リーチと当たり№が重複してないか
        If n1 = 0 Then
            RET = MsgBox("ディスプレイデータが不正です。", vbCritical, "エラー")
            FcEnd = True
            Exit Sub
        End If
        ' Faults in a row are only reported, never corrected. Column 1 must lie in 1 to n2+1 (n2 =
        ' 3 allows 1 to 4) and differ from columns 4 and 5.
        For i = 1 To n1
            STR = "[" & i & "] " & Dtktsk(i, 1) & "," & Dtktsk(i, 2) & "," & Dtktsk(i, 3) & "," & Dtktsk(i, 4) & "," & Dtktsk(i, 5)
            If Dtktsk(i, 1) < 1 Or ((n2 + 1) < Dtktsk(i, 1)) Then RET = MsgBox("抽選種類数の範囲外:" & STR, vbExclamation, "ディスプレイデータエラー")
            If Dtktsk(i, 2) < 1 Or (4 < Dtktsk(i, 2)) Then RET = MsgBox("回転方向の範囲外:" & STR, vbExclamation, "ディスプレイデータエラー")
            If Dtktsk(i, 3) < 0 Or (5 < Dtktsk(i, 3)) Then RET = MsgBox("リーチ種の範囲外:" & STR, vbExclamation, "ディスプレイデータエラー")
            If Dtktsk(i, 1) = Dtktsk(i, 4) Then RET = MsgBox("リーチの№が当たり№と重複" & STR, vbExclamation, "ディスプレイデータエラー")
            If Dtktsk(i, 1) = Dtktsk(i, 5) Then RET = MsgBox("リーチの№が当たり№と重複" & STR, vbExclamation, "ディスプレイデータエラー")
        Next i
    End Sub
End Module
