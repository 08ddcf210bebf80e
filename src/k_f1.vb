' Backs up and restores the settings file KANKYOU.REC, which sits in the application folder, as a
' user-chosen .enk file. A backup copies 268 values from KANKYOU.REC into the chosen file after a
' leading 701. A restore reads the chosen file, discards its first value and rewrites KANKYOU.REC
' with the next 268 values. The chosen paths are kept in EnvFlnameW and EnvFlnameR and shown in
' TXT1 and TXT2.
Option Compare Text
Public Class k_f1

    Private Sub Cmdbkup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmdbkup.Click
        Dim MSG, MSG2, MSG3 As String
        MSG = "環境設定を保存します。"
        MSG2 = "上書:ファイルを選択して保存。"
        MSG3 = "新規:フォルダを選択、ファイル名を入力して保存。"

        Dim Iret As Long
        Dim Fname As String

        On Error Resume Next
        Iret = MsgBox(MSG & vbCrLf & MSG2 & vbCrLf & MSG3, MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "確認")
        If Iret <> vbYes Then Exit Sub

        SaveFileDialog1.FileName = EnvFlnameW
        SaveFileDialog1.Title = "環境設定の保存"
        SaveFileDialog1.Filter = "環境ﾌｧｲﾙ|*.enk"
        SaveFileDialog1.ShowDialog()
        Fname = SaveFileDialog1.FileName
        ' Padding with four spaces lets Right work on names shorter than four characters, so "cfg"
        ' becomes "cfg.enk" and an empty name becomes ".enk".
        If UCase(Strings.Right((Space(4) & Fname.ToUpper), 4)) <> ".ENK" Then Fname = Fname & ".enk"

        ' An empty dialog result reaches this point as exactly ".enk" because of the previous
        ' step, so it is rejected here.
        If UCase(Fname) = ".ENK" Then
            MsgBox("ファイル名がありません！")
            Exit Sub
        End If

        Iret = MsgBox("ファイル(" & Fname & ")へ環境設定を保存しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "確認")
        If Iret = vbYes Then
            EnvFlnameW = Fname
            TXT1.Text = EnvFlnameW
            ' kzmain.KanriSet runs before KanSetWrite reads KANKYOU.REC.
            kzmain.KanriSet()
            Call KanSetWrite()

            MsgBox("保存しました。")
        Else
            MsgBox("キャンセルしました。")
            Exit Sub
        End If

        Me.Close()
    End Sub

    Private Sub KanSetWrite()

        Dim KanSet(270) As Object
        Dim i, rmax As Integer
        Dim Rname, Fname As String

        Dim nd As Integer = FreeFile()

        On Error GoTo err_0

        Rname = My.Application.Info.DirectoryPath & "\KANKYOU.REC"
        FileClose(nd)
        FileOpen(nd, Rname, OpenMode.Input)
        ' Indices 1 to 268 are filled and index 0 stays unused.
        rmax = 268
        For i = 1 To rmax
            Input(nd, KanSet(i))
        Next i
        FileClose(nd)

        Fname = EnvFlnameW
        FileOpen(nd, Fname, OpenMode.Output)

        ' The leading 701 gives the backup 269 values, and KanSetRead consumes that first value
        ' into ver.
        WriteLine(nd, 701)
        For i = 1 To rmax
            WriteLine(nd, KanSet(i))
        Next i
        FileClose(nd)
        Exit Sub

err_0:
        FileClose(nd)
        Dim Iret As Long
        Iret = MsgBox("環境設定データが不正です!(" & Fname & " ) & (NO-" & i & ")", MsgBoxStyle.Critical, "ERR-環境設定")
    End Sub

    Private Sub k_f1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The stored paths are shown as soon as the form opens, after kzmain.KanriRead.
        kzmain.KanriRead()
        TXT1.Text = EnvFlnameW
        TXT2.Text = EnvFlnameR
    End Sub

    Private Sub CmdRes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRes.Click
        Dim MSG, MSG2, MSG3 As String
        Dim OpenFileDialog1 As New OpenFileDialog()
        Dim Iret As Long
        Dim Fname As String

        With OpenFileDialog1
            ' The dialog opens at the path from the last backup.
            .InitialDirectory = TXT1.Text
            .Filter = "環境ファイル (*.enk)|*.enk"
            .FilterIndex = 1
            .RestoreDirectory = True
        End With

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Fname = OpenFileDialog1.FileName
        Else
            Exit Sub
        End If

        MSG = "ファイル(" & Fname & ")から環境設定を読み込みますか？"
        MSG2 = "現在の環境設定に上書きされます。"
        MSG3 = "よろしいですか？"
        Iret = MsgBox(MSG & vbCrLf & MSG2 & vbCrLf & MSG3, MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "確認")
        If Iret = vbYes Then
            EnvFlnameR = Fname
            TXT2.Text = EnvFlnameR
            Call KanSetRead()
            画面変更 = True
            kkk_gamset2.ShowDialog()
            MsgBox("読み込みました。")
        Else
            MsgBox("キャンセルしました。")
            Exit Sub
        End If

        Me.Close()
    End Sub

    Private Sub KanSetRead()

        Dim ver As Integer
        Dim KanSet(270) As Object
        Dim i, rmax As Integer

        On Error GoTo err_0

        rmax = 268
        Dim nd As Integer = FreeFile()

        Dim Fname As String

        Fname = EnvFlnameR
        FileOpen(nd, Fname, OpenMode.Input)
        ' The first value is read into ver and not used further, which keeps the 268 settings
        ' aligned with KanSetWrite's layout.
        Input(nd, ver)
        For i = 1 To rmax
            Input(nd, KanSet(i))
        Next i
        FileClose(nd)

        Fname = My.Application.Info.DirectoryPath & "\\KANKYOU.REC"
        ' Output opens only after all 268 inputs succeed, so a short or bad backup jumps to err_0
        ' and leaves KANKYOU.REC untouched.
        FileOpen(nd, Fname, OpenMode.Output)

        For i = 1 To rmax
            WriteLine(nd, KanSet(i))
        Next i
        FileClose(nd)
        Exit Sub

err_0:
        FileClose(nd)
        Dim Iret As Long
        Iret = MsgBox("環境設定データが不正です!(" & Fname & " )", MsgBoxStyle.Critical, "ERR-環境設定")
    End Sub

End Class
