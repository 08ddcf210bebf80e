''' <summary>
''' Shows an about dialog: on load it fills two text boxes with a greeting and contact block and a
''' set of numbered usage notes, picking one wording or the other by the TESTver flag. The OK button
''' closes the form, and the FormClosed handler then disposes it, so each display needs a new
''' instance.
''' </summary>
Public Class kz_ver

    ''' <summary>
    ''' Close raises FormClosed, whose handler disposes the form.
    ''' </summary>
    Private Sub VerOK_Click(sender As System.Object, e As System.EventArgs) Handles VerOK.Click
        Me.Close()
    End Sub

    Private Sub kz_ver_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A disposed form can't be shown again, so callers must create a fresh kz_ver each time.
        Me.Dispose()
    End Sub

    Private Sub kz_ver_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim txt1a As String = ""
        Dim txt2a As String = ""

        ' TESTver is read only here at load, so changing it later leaves the shown text unchanged.
        If TESTver = False Then
            txt1a = " くじらだをご利用いただき、ありがとうございます。"
            txt1a += vbCrLf
            txt1a += vbCrLf + " 最新バージョン/改定記録"
            txt1a += vbCrLf + " https://www.vendor.example/prg_kuzirada/"
            txt1a += vbCrLf
            txt1a += vbCrLf + " 開発元　サンプル有限会社"
            txt1a += vbCrLf + " ホームページ　URL　https://www.vendor.example"
            txt1a += vbCrLf + " お問い合わせ　E-MAIL info@vendor.example"

            txt2a += " ◇ ソフトウェア使用の注意 ◇ " + vbCrLf
            txt2a += vbCrLf + " ①本ウェアソフトの最新版の情報は弊社ホームページをご覧ください。 "
            txt2a += vbCrLf + vbCrLf + " ②このソフトウェアの内容および印刷物のすべては著作権法で保護されています｡無断複製､転用等は著作権法の罰則の対象となります｡"
            txt2a += vbCrLf + vbCrLf + " ③このソフトウェアを使用した際に発生したいかなる損失についても、当社は責任を負いません。また、それ以外の損失について、責任を負ういかなる場合でも、当社の責任は使用者がこのソフトウェアの使用料金として支払った金額を上限とします。"
        Else
            txt1a = " くじらだ試用版です｡"
            txt1a += vbCrLf
            txt1a += vbCrLf + " ご購入方法はヘルプを参照してください。"
            txt1a += vbCrLf
            txt1a += vbCrLf + " サンプル有限会社"
            txt1a += vbCrLf + " 開発元　サンプル有限会社"
            txt1a += vbCrLf + " ホームページ　URL　https://www.vendor.example/"
            txt1a += vbCrLf + " お問い合わせ　E-MAIL info@vendor.example"
            txt2a = " ◇ ソフトウェア使用の注意 ◇ " + vbCrLf
            txt2a += vbCrLf + " ①本ソフトウェアは試用版です。 "
            txt2a += vbCrLf + vbCrLf + " ②本ソフトウェアは動作と内容の確認用としてのみ使用できます。"
            txt2a += vbCrLf + vbCrLf + " ③本ソフトウェアの内容および印刷物のすべては著作権法で保護されています。無断複製、転用等は著作権法の罰則の対象となります。"
            txt2a += vbCrLf + vbCrLf + " ④本ソフトウェアを使用した際に発生したいかなる損失についても、当社は責任を負いません。"

        End If

        ' Each text box is set once, after its whole string is built.
        Me.TXT1.Text = txt1a
        Me.TXT2.Text = txt2a


    End Sub
End Class
