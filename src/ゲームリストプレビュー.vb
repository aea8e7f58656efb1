''' <summary>
''' ゲームリスト（マルチメニュー）の表示確認：各スロットのタイトルをメニュー用フォントで1行ずつ表示する。
''' </summary>
Public Class ゲームリストプレビュー
    Inherits Form

    ''' <summary>
    ''' Each row holds 24 characters of 8 pixels, and the 7 rows (one per list text box) are spaced
    ''' 12 pixels apart.
    ''' </summary>
    Dim 画像 As New Bitmap(24 * 8, 7 * 12)

    Private Sub ゲームリストプレビュー_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim 色() As Color = {Color.White, Color.Silver, Color.Gray, Color.Black}
        Dim 行 As Integer = 0
        Graphics.FromImage(画像).Clear(Color.White)
        For Each TB As TextBox In New TextBox() {Form1.TextBox_bitmap1, Form1.TextBox_bitmap2, Form1.TextBox_bitmap3,
                Form1.TextBox_bitmap4, Form1.TextBox_bitmap5, Form1.TextBox_bitmap6, Form1.TextBox_bitmap7}
            ' Empty boxes are skipped without using a row, so later titles move up.
            If TB.Text = "" Then Continue For
            Dim BTITLE() As Byte = System.Text.Encoding.GetEncoding("sjis").GetBytes(TB.Text)
            Dim 桁 As Integer = 0
            Dim I As Integer = 0
            ' At most 24 characters fit on a row, and longer titles are cut off.
            Do While I < BTITLE.Length AndAlso 桁 < 24
                Dim CHRNUM As Integer = フォント位置(BTITLE, I)
                For Y As Integer = 0 To 7
                    For X As Integer = 0 To 7
                        Dim B As Integer = 7 - X
                        ' The font uses 2 bits per pixel, with two bytes per pixel row. The first
                        ' byte gives bit 0 and the second bit 1 of the index into 色.
                        Dim C As Integer = ((GBM_CHR_BITMAP(CHRNUM + Y * 2) >> B) And 1) Or (((GBM_CHR_BITMAP(CHRNUM + Y * 2 + 1) >> B) And 1) << 1)
                        画像.SetPixel(桁 * 8 + X, 行 * 12 + Y, 色(C))
                    Next
                Next
                桁 += 1
                I += 1
            Loop
            行 += 1
        Next
        Controls.Add(New PictureBox With {.Image = 画像, .Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.StretchImage})
        ' Shown at twice the bitmap's size.
        ClientSize = New Size(画像.Width * 2, 画像.Height * 2)
        Text = "ゲームリスト プレビュー"
    End Sub

    '文字のフォント位置（マルチメニューと同じ：半角はcode*16、全角&H81～&H83は(上位-128)*&H1000+下位*16、他は0）
    Private Function フォント位置(ByVal BTITLE() As Byte, ByRef I As Integer) As Integer
        ' AndAlso binds tighter than OrElse, so this tests for a byte <= &H7F or in the range
        ' &HA0-&HDF.
        If BTITLE(I) <= &H7F OrElse BTITLE(I) >= &HA0 AndAlso BTITLE(I) <= &HDF Then
            Return BTITLE(I) * &H10
        End If
        I += 1
        If BTITLE(I - 1) >= &H81 AndAlso BTITLE(I - 1) <= &H83 Then
            ' For example, &H82 &HA0 gives 2*&H1000 + &HA0*16 = &H2A00.
            Return (BTITLE(I - 1) - 128) * &H1000 + BTITLE(I) * &H10
        End If
        Return 0
    End Function

End Class
