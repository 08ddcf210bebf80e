Option Compare Text
''' <summary>
''' ゲーム‐当選状況: per kind the tickets KAK1, the drawn count KAK2 and what is left, with the
''' totals. Read only.
''' </summary>
Public Class Ata_hyo

    Private Sub Ata_hyo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Ata_hyo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Call DataRead()
        For i = 0 To Kind - 1
            DGV1.Rows.Add(Kcnt1(i), KAK1(i), KAK2(i), KAK1(i) - KAK2(i))
        Next
        LB1.Text = Honsuu
        LB2.Text = Zansuu
    End Sub

    Private Sub CmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEnd.Click
        Me.Close()
    End Sub

End Class
