''' <summary>
''' GBメモリ 書き換え：1Mbyteイメージ、マルチメニュー、ブートセクター、メニュー保存、ゲームリストプレビュー。
''' </summary>
Public Class 書換Tests

    Function 空のGBM() As String
        ' The image is 1 MiB of flash, then 128 KiB, then 256 bytes, so the area the tests read as
        ' the boot sector starts at &H120000; every byte starts as &HFF like erased memory.
        Dim D(&H100000 + &H20000 + 256 - 1) As Byte
        For I As Integer = 0 To D.Length - 1
            D(I) = &HFF
        Next
        Return 一時ファイル("blank.gbm", D)
    End Function

    Sub セット(ByVal F As Form1, ParamArray ByVal 名前() As String)
        Dim ROM As Byte()() = {ROM作成(&H19, 2, 0, "NP M-MENU"), ROM作成(&H3, 3, 2, "GAME A"), ROM作成(&H1B, 2, 3, "GAME B")}
        For I As Integer = 0 To 名前.Length - 1
            ドロップ(F, "TextBox_DragDrop" & I, 一時ファイル(名前(I), ROM(If(名前.Length = 1, 1, I))))
        Next
    End Sub

    Function 部分(ByVal D As Byte(), ByVal 位置 As Integer, ByVal 長さ As Integer) As Byte()
        ' Past the end of the array Take returns fewer bytes, so a short file fails the comparison
        ' instead of throwing.
        Return D.Skip(位置).Take(長さ).ToArray()
    End Function

    <Fact>
    Sub メニューと2本のROMをFブロック順に書きメニューとブートセクターを作る()
        Dim F As Form1 = 起動()
        セット(F, "menu.gb", "あ.gb", "b.gb")
        Dim GBM As String = 空のGBM()
        接続(F, GBM)
        実行(F, "Button_GBメモリ書換_Click")
        Assert.Contains(ログ(F), Function(L) L.Contains("全てのCRC32が一致"))
        Assert.True(F.GroupBox_GBM.Enabled)
        実行(F, "Button_ROM情報_Click")
        Assert.Equal(3, F.ListView_GBM_ROM情報.Items.Count)
        Dim C As New コピー品判定()
        C.Show()
        Assert.Equal(2, C.ListView_コピー判定.Items.Count)
        Assert.All(C.ListView_コピー判定.Items.Cast(Of ListViewItem)(), Sub(I) Assert.Contains("「GBメモリ書換」", I.SubItems(4).Text))
        C.Close()
        切断(F)
        Dim D As Byte() = File.ReadAllBytes(GBM)
        ' Flash is laid out in 128 KiB F blocks: GAME A starts at block 1 (&H20000) and spans 2
        ' blocks, GAME B starts at block 3 (&H60000), and block 4 stays blank.
        Assert.Equal(ROM作成(&H3, 3, 2, "GAME A"), 部分(D, &H20000, &H40000))
        Assert.Equal(ROM作成(&H1B, 2, 3, "GAME B"), 部分(D, &H60000, &H20000))
        Assert.Equal(&HFF, D(&H80000))
        'メニュー：No、Fの位置、Bの位置、Fの数、Bの大きさ、タイトル、書換日
        Assert.Equal(New Byte() {1, 1, 0, 2, 0, &H40, 0}, 部分(D, &H1C200, 7))
        ' Entries are &H200 apart from &H1C200; entry 2 has F position 3 and count 1, matching
        ' GAME B at &H60000, and B position 1 because GAME A's save data took B block 0.
        Assert.Equal(New Byte() {2, 3, 1, 1, 0, 0, 1}, 部分(D, &H1C400, 7))
        ' The name あ is stored as its Shift_JIS bytes 82 A0, padded with a space.
        Assert.Equal(New Byte() {&H82, &HA0, &H20}, 部分(D, &H1C213, 3))
        Assert.Equal(CStr(Now.Year), System.Text.Encoding.ASCII.GetString(D, &H1C3C5, 4))
        ' Only two entries are written, so the third slot stays &HFF.
        Assert.Equal(&HFF, D(&H1C600))
        'ブートセクター：モード(MBC,F,B)、ROM位置(32K単位、B=4で+&H80)、SRAM位置(2K単位)
        Assert.Equal(New Byte() {&HA8, 0, 0, &H2D, 4, 0, &HA9, &H8C, 4, &HFF}, 部分(D, &H120000, 10))
        ' The decimal year's digits are read as hexadecimal and only the low byte is kept, so the
        ' last two digits appear as packed BCD.
        Assert.Equal(CByte(CInt("&H" & Now.Year) And &HFF), D(&H120072))
    End Sub

    <Fact>
    Sub ROM1本は単体のカートリッジとして書く()
        Dim F As Form1 = 起動()
        セット(F, "a.gb")
        Dim GBM As String = 空のGBM()
        接続(F, GBM)
        実行(F, "Button_GBメモリ書換_Click")
        切断(F)
        Dim D As Byte() = File.ReadAllBytes(GBM)
        ' A lone ROM goes at offset 0 rather than after a menu.
        Assert.Equal(ROM作成(&H3, 3, 2, "GAME A"), 部分(D, 0, &H40000))
        Assert.Equal(New Byte() {&H2D, 0, 0, &HFF}, 部分(D, &H120000, 4))
        Assert.Equal(New Byte() {2, 0, &H40, 0}, 部分(D, &H120018, 4))
        ' The title is padded with spaces.
        Assert.Equal("GAME A ", System.Text.Encoding.ASCII.GetString(D, &H120028, 7))
    End Sub

    <Fact>
    Sub スロット0が空かGBメモリでなければ書かずメニュー保存はファイルだけに出す()
        Dim F As Form1 = 起動()
        Dim GBM As String = 空のGBM()
        接続(F, GBM)
        実行(F, "Button_GBメモリ書換_Click")
        ' With slot 0 empty the write stops before touching the image and shows a message naming
        ' menu/1.
        Assert.Contains("menu/1", 表示メッセージ(0))
        セット(F, "menu.gb", "あ.gb")
        Dim 出力 As String = Path.Combine(Path.GetDirectoryName(GBM), "menu_out.gb")
        応答(出力)
        実行(F, "デバッグ_メニュー保存_Click")
        Dim M As Byte() = File.ReadAllBytes(出力)
        ' The saved file is the 1 MiB flash area only, with GAME A at the same &H20000 offset it
        ' has on the device.
        Assert.Equal(&H100000, M.Length)
        Assert.Equal(ROM作成(&H3, 3, 2, "GAME A"), 部分(M, &H20000, &H40000))
        Assert.Equal(1, M(&H1C200))
        切断(F)
        ' Neither the refused write nor the menu save changed the connected image.
        Assert.True(File.ReadAllBytes(GBM).All(Function(B) B = &HFF))
        接続(F, 一時ファイル("c.gb", ROM作成(1, 1, 0, "C")))
        実行(F, "Button_GBメモリ書換_Click")
        Assert.Contains(ログ(F), Function(L) L.Contains("認識ができません"))
    End Sub

    <Fact>
    Sub プレビューはタイトルをメニューのフォントで描く()
        Dim F As Form1 = 起動()
        Dim フォント(16383) As Byte
        For I As Integer = 0 To 15
            フォント((&H82 - 128) * &H1000 + &HA0 * 16 + I) = &HFF   '「あ」は黒
            フォント(Asc("b") * 16 + I) = If(I Mod 2 = 0, &HFF, 0)     '「b」は薄い灰
        Next
        ' Replaces the shared font table that the preview draws from.
        GBM_CHR_BITMAP = フォント
        セット(F, "menu.gb", "あb.gb")
        F.TextBox_bitmap1.Text = "あb"
        Dim P As New ゲームリストプレビュー()
        P.Show()
        Dim 画 As Bitmap = CType(CType(P.Controls(0), PictureBox).Image, Bitmap)
        ' x=3 falls in the first character and x=11 in the second, so each pixel shows that
        ' glyph's shade.
        Assert.Equal(Color.Black.ToArgb(), 画.GetPixel(3, 3).ToArgb())
        Assert.Equal(Color.Silver.ToArgb(), 画.GetPixel(11, 3).ToArgb())
        Assert.Equal(Color.White.ToArgb(), 画.GetPixel(3, 15).ToArgb())
        P.Close()
    End Sub

End Class
