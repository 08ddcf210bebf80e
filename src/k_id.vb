' A form that shows the program's registration state and lets the user register an ID. On load it
' reloads the KANRI.REC record through A_start.IDRead and fills the boxes from the shared DemID
' and UserID. It then picks the trial or full-product message from the shared TESTver flag. The
' update button checks the entered ID with wakuwaku2, then sets TESTver and the main menu's LB6
' visibility to match. Last, it rewrites KANRI.REC as two lines, the ID and then the code.
Option Compare Text
Public Class k_id
    Private PassHyo As Boolean
    Private Sub k_id_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub k_id_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MsgT1, MsgT2, MsgT3 As String
        MsgT1 = ""
        MsgT2 = ""
        MsgT3 = ""

        ' This must run before the two assignments below, so that DemID and UserID show what is
        ' stored in the record.
        A_start.IDRead()      'KANRI.RECよみこみ

        TXT1.Text = DemID
        TXT3.Text = UserID
        ' Trial mode gets a three-line message and the purchase link; the full product gets a
        ' two-line message.
        If TESTver = True Then
            MsgT1 = " 試用版をご利用中です。"
            MsgT2 = " くじらだをご使用になりたい場合は"
            MsgT3 = " ヘルプの購入方法をご覧ください。"
            TXT5.Text = MsgT1 & vbCrLf & MsgT2 & vbCrLf & MsgT3
            LB6.Text = "https://www.vendor.example/xxxxx/xxxxxx.html"
            PassHyo = True
        Else
            MsgT1 = " 製品版のくじらだをご利用中です。"
            MsgT2 = " 最新の情報は弊社HPをご覧ください。"
            TXT5.Text = MsgT1 & vbCrLf & MsgT2
            LB6.Text = "https://www.vendor.example/s6subdoc/"
        End If

    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        Dim ff As Integer
        Dim S3, S1 As String
        ' The file number is taken before the error handler is set, so errexit can close the same
        ' number.
        ff = FreeFile()
        On Error GoTo errexit
        S1 = ""
        S3 = "SampleID"

        ' On failure the placeholder "SampleID" and an empty code are written, so the stored
        ' record falls back to trial mode rather than keeping the old values.
        If wakuwaku2(DemID, TXT3.Text) = False Then
            S1 = ""
            S3 = "SampleID"
            TESTver = True
            MsgBox("ＩＤが正しくありません！", MsgBoxStyle.Information, "ＩＤエラー")
            ' The main menu's LB6 stays visible only while in trial mode.
            My.Forms.kmenu.LB6.Visible = True
        Else
            S1 = TXT1.Text
            S3 = TXT3.Text
            MsgBox("正しいＩＤが登録されました！", MsgBoxStyle.Information, "ＩＤ登録")
            My.Forms.kmenu.LB6.Visible = False
            TESTver = False
        End If

        On Error GoTo errexit
        Dim DatadirKanri As String = My.Application.Info.DirectoryPath & "\KANRI.REC"
        FileClose(ff)
        ' Output mode truncates the file, so the record holds only the two lines written next.
        FileOpen(ff, DatadirKanri, OpenMode.Output)
        ' Order matters: the ID goes first, then the code.
        WriteLine(ff, S3)
        WriteLine(ff, S1)
        FileClose(ff)
        Me.Close()
        Exit Sub
' Any failure, including a file error, leaves the program in trial mode and closes the form.
errexit:
        MsgBox("IDの登録に失敗しました！(KANRI.REC)", MsgBoxStyle.Critical, "ファイルエラー")

        TESTver = True
        FileClose(ff)
        Me.Close()
    End Sub
    Private Function PassCheck(ByVal dm As String) As Boolean
        '識別コードからIDを求める
        Dim g01, g02 As Long
        Dim i01, i02 As Integer
        Dim MD5H As String
        PassCheck = False
        g02 = 1
        ' Needs a 6-character code and a 10-character ID; otherwise the result is False.
        If Len(dm) <> 6 Or Len(TXT3.Text) <> 10 Then Exit Function
        For i02 = 1 To 10
            i01 = Asc(Mid(TXT3.Text, i02, 1))
            g01 = g01 + i01
            g02 = g02 * ((i01 Mod 7) + 1)
        Next i02
        ' Str puts a leading space before positive numbers, so Right takes the last six digits.
        ' Example: ten "0" characters (code 48) give g01=480 and g02=7^10=282475249; the total
        ' 283475729 yields "475729".
        MD5H = A_string.Right(Str(1000000 + g01 + g02), 6)
        If dm = MD5H Then PassCheck = True
    End Function
    Private Function chkipadd(ByVal dm As String) As Boolean
        Dim k1, k2, k3, k4, k5, k6, k7 As String
        Dim i01, i02, i03 As Integer
        chkipadd = False
        i01 = Len(dm)
        i02 = InStr(dm, ".")
        If i02 = 0 Then Exit Function
        k1 = Mid(dm, 1, i02 - 1)
        k5 = Mid(dm, i02 + 1, i01 - i02)
        i01 = Len(k5)
        i02 = InStr(k5, ".")
        If i02 = 0 Then Exit Function
        k2 = Mid(k5, 1, i02 - 1)
        k6 = Mid(k5, i02 + 1, i01 - i02)
        i01 = Len(k6)
        i03 = InStr(k6, ".")
        If i03 = 0 Then Exit Function
        k3 = Mid(k6, 1, i03 - 1)
        k7 = Mid(k6, i03 + 1, i01 - i03)
        k4 = k7
        If Val(k1) < 0 Or 255 < Val(k1) Then Exit Function
        If Val(k2) < 0 Or 255 < Val(k2) Then Exit Function
        If Val(k3) < 0 Or 255 < Val(k3) Then Exit Function
        If Val(k4) < 0 Or 255 < Val(k4) Then Exit Function
        chkipadd = True
    End Function
    Private Sub TXT2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TXT3.Focus()
        End If
    End Sub
    Private Sub TXT4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            TXT3.Focus()
        End If
    End Sub

    Private Sub LB6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB6.Click
        ' The link opens only in trial mode.
        If TESTver = True Then
            System.Diagnostics.Process.Start("https://www.vendor.example/s6subdoc/")
        End If
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TXT1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT1.TextChanged

    End Sub

    Private Sub TXT3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT3.TextChanged

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub
End Class
