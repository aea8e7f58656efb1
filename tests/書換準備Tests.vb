''' <summary>
''' 読取装置なしで動く処理：ROMのドロップとクリア、NPタイトル、GBビットマップ、CRC、ヘッダ解析。
''' </summary>
Public Class 書換準備Tests

    ''' <summary>
    ''' Writes the ROM to a temp file, drops it on the given slot's text box and returns the path.
    ''' </summary>
    Function ドロップ(ByVal F As Form1, ByVal スロット As Integer, ByVal 名前 As String, ByVal ROM As Byte()) As String
        Dim P As String = 一時ファイル(名前, ROM)
        テスト共通.ドロップ(F, "TextBox_DragDrop" & スロット, P)
        Return P
    End Function

    <Fact>
    Sub ドロップでタイトルとブロック数が入りクリアで消える()
        Dim F As Form1 = 起動()
        ドロップ(F, 0, "menu.gb", ROM作成(&H19, 2, 0, "NP M-MENU"))
        ドロップ(F, 1, "ﾃﾄﾘｽ.gb", ROM作成(&H3, 2, 2, "GAME A"))
        ドロップ(F, 2, "b.gbc", ROM作成(&H1B, 3, 3, "GAME B"))
        ' All three drops are accepted, so no message box appears.
        Assert.Empty(表示メッセージ)
        Assert.Equal("GAME A", F.Label_TITLE1.Text)
        Assert.Equal("MBC1", F.Label_MBC1.Text)
        ' Size code 3 gives 256 KiB, which is two 128 KiB F blocks, and SRAM code 3 gives 32 KiB,
        ' which is four 8 KiB B blocks; this matches what the size checks at the end of the file
        ' return for these codes.
        Assert.Equal("2", F.Label_FBLOCK2.Text)
        Assert.Equal("4", F.Label_BBLOCK2.Text)
        ' F total is 1+1+2 = 4 of 8 (1 MiB); B total is 0+1+4 = 5 of 16 (128 KiB).
        Assert.Equal("4/8", F.Label_F_TOTAL.Text)
        Assert.Equal("5/16", F.Label_B_TOTAL.Text)
        ' The half-width katakana file name is turned into hiragana for the title text.
        Assert.Equal("てとりす", F.TextBox_bitmap1.Text)
        実行(F, "Button_クリア2_Click")
        Assert.Equal("----------------", F.Label_TITLE2.Text)
        ' Clearing slot 2 gives back its 2 F and 4 B blocks.
        Assert.Equal("2/8", F.Label_F_TOTAL.Text)
        Assert.Equal("1/16", F.Label_B_TOTAL.Text)
        実行(F, "Button_全クリア_Click")
        ' With every slot empty the F total shows "-" instead of a number.
        Assert.Equal("-/8", F.Label_F_TOTAL.Text)
        Assert.Equal("", F.TextBox_index0.Text)
    End Sub

    <Fact>
    Sub ROMでないファイルと大きすぎるファイルとメニューなしの複数書込みは断る()
        Dim F As Form1 = 起動()
        Dim 偽物 As Byte() = ROM作成(0, 0, 0, "X")
        偽物(&H104) = 0
        ドロップ(F, 0, "x.gb", 偽物)
        ドロップ(F, 0, "big.gb", New Byte(&H100000) {})
        ドロップ(F, 0, "game.gb", ROM作成(&H1, 1, 0, "GAME"))
        ドロップ(F, 1, "game2.gb", ROM作成(&H1, 1, 0, "GAME2"))
        Assert.Equal(3, 表示メッセージ.Count)
        Assert.Contains("GBのROMファイルではありません", 表示メッセージ(0))
        Assert.Contains("8Mbitまで", 表示メッセージ(1))
        Assert.Contains("NP M-MENU", 表示メッセージ(2))
        ' A rejected drop leaves its slot empty.
        Assert.Equal("----------------", F.Label_TITLE1.Text)
    End Sub

    <Fact>
    Sub ブロック合計の上限を超えるROMは断る()
        Dim F As Form1 = 起動()
        ドロップ(F, 0, "menu.gb", ROM作成(&H19, 2, 0, "NP M-MENU"))
        ドロップ(F, 1, "a.gb", ROM作成(&H1B, 4, 4, "A"))
        ドロップ(F, 2, "b.gb", ROM作成(&H1B, 3, 0, "B"))
        ドロップ(F, 3, "c.gb", ROM作成(&H1B, 2, 2, "C"))
        ドロップ(F, 3, "d.gb", ROM作成(&H1B, 3, 0, "D"))
        ' c.gb's save area would push the B total past 16, and d.gb's two F blocks would make
        ' 1+4+2+2 = 9 of 8, so both are refused and slot 3 stays empty.
        Assert.Equal(2, 表示メッセージ.Count)
        Assert.Contains("Bブロック", 表示メッセージ(0))
        Assert.Contains("Fブロック", 表示メッセージ(1))
        Assert.Equal("7/8", F.Label_F_TOTAL.Text)
        Assert.Equal("----------------", F.Label_TITLE3.Text)
    End Sub

    <Fact>
    Sub NPタイトルは一覧を表示し列クリックで並べ替える()
        起動()
        Dim N As New NPタイトル()
        N.Show()
        Assert.True(N.ListView1.Items.Count >= 3)
        Assert.Equal(12, N.ListView1.Columns.Count)
        N.ListView1.Sorting = SortOrder.Ascending
        ' The first click sorts column 1 ascending by current culture, and the second click
        ' reverses that order.
        For 回 As Integer = 0 To 1
            実行(N, "LV_00_FF_ColumnClick", New ColumnClickEventArgs(1))
            Dim 列 = N.ListView1.Items.Cast(Of ListViewItem)().Select(Function(I) I.SubItems(1).Text).ToList()
            Dim 順 = 列.OrderBy(Function(S) S, StringComparer.CurrentCulture).ToList()
            If 回 = 1 Then 順.Reverse()
            Assert.Equal(順, 列)
        Next
        N.Close()
    End Sub

    <Fact>
    Sub 特殊MBCは特殊MBC1のカートリッジとバンク構成を表示する()
        Dim F As Form1 = 起動()
        実行(F, "MBCToolStripMenuItem_Click")
        Dim LV As ListView = Application.OpenForms.OfType(Of 特殊MBC)().Single().Controls.OfType(Of ListView)().Single()
        Assert.Equal(10, LV.Items.Count)
        Assert.Equal("[BANK:4-4]", LV.Items(1).SubItems(1).Text)
        Assert.Equal("[BANK:2-2-2-2]", LV.Items(3).SubItems(1).Text)
        ' The last of the ten rows is the ordinary case; the earlier rows show bank layouts.
        Assert.Equal("通常", LV.Items(9).SubItems(1).Text)
        LV.FindForm().Close()
    End Sub

    <Fact>
    Sub GBビットマップは128x8のBMPを16タイルに変換する()
        起動()
        ' 62 header bytes come first, then 128 bytes of 1-bit pixels: 16 bytes per row, 8 rows,
        ' with the bottom row stored first.
        Dim BMP(62 + 128 - 1) As Byte
        BMP(62) = &H80          '最下行、左端のタイルの1ドット
        BMP(62 + 127) = &H1     '最上行、右端のタイルの1ドット
        Dim G As New GBビットマップ()
        G.Show()
        テスト共通.ドロップ(G, "TextBox_DragDrop", 一時ファイル("a.bmp", BMP))
        Dim 出力 As String = Path.Combine(Path.GetDirectoryName(一時ファイル("x", {})), "out.bin")
        応答(出力)
        実行(G, "Button_GBビットマップ変換_Click")
        Dim B As Byte() = File.ReadAllBytes(出力)
        ' Output is 16 tiles of 16 bytes each, and a set BMP bit becomes a cleared bit in both
        ' bytes of its row.
        Assert.Equal(256, B.Length)
        ' The bottom-row left pixel lands in tile 0's last row (bytes 14 and 15) as bit 7 cleared;
        ' the top-row right pixel clears bit 0 of tile 15's first byte; untouched tiles stay &HFF.
        Assert.Equal(&H7F, B(14))
        Assert.Equal(&H7F, B(15))
        Assert.Equal(&HFE, B(15 * 16))
        Assert.Equal(&HFF, B(16))
        '190バイトに足りないBMPは変換せずエラーを出す
        テスト共通.ドロップ(G, "TextBox_DragDrop", 一時ファイル("s.bmp", New Byte(99) {}))
        実行(G, "Button_GBビットマップ変換_Click")
        Assert.Contains("エラーが発生しました。現在の作業を中止します。", 表示メッセージ)
        G.Close()
    End Sub

    <Fact>
    Sub CRC32とヘッダの解析()
        ' Positions 1 to 9 hold ASCII 123456789, whose CRC-32 is the well-known check value
        ' CBF43926; an empty range gives zero.
        Assert.Equal("CBF43926", CRC計算(System.Text.Encoding.ASCII.GetBytes("x123456789"), 1, 9))
        Assert.Equal("00000000", CRC計算(New Byte() {}, 0, -1))
        Dim ROM As Byte() = ROM作成(&HFF, 4, 3, "BOMBERMAN QUEST")
        ' &H80 at &H143 is read as a 16th title character, so the title keeps ChrW(128).
        ROM(&H143) = &H80
        Assert.Equal(&H1546, GB_ROGO_SUM(ROM))
        Assert.Equal("BOMBERMAN QUEST" & ChrW(128), GB_ROM_TITLE_ID(ROM)(0))
        Assert.Equal(New Integer() {30, 2}, GB_MBC(ROM))
        Assert.Equal(&H80000, GB_ROM_SIZE(ROM))
        Assert.Equal(&H8000, GB_SRAM_SIZE(ROM))
        ' GB_HEAD_SUM, GB_SUM_CLC and GB_HEAD take no argument and read the shared ReadData, so it
        ' has to be set first.
        ReadData = ROM作成(&H22, 1, 0, "T")
        Assert.Equal(New Integer() {7, 1}, GB_MBC(ReadData))
        Assert.Equal(GB_HEAD_SUM(), GB_SUM_CLC())
        Assert.Equal("gb", GB_HEAD())
        ' Title bytes are decoded as Shift_JIS (code page 932); trailing spaces are dropped, while
        ' the full-width space inside the title is kept.
        Assert.Equal("ＡＢ　あいう", GB_TITLE(System.Text.Encoding.GetEncoding(932).GetBytes("ＡＢ　あいう  "), 0, 14))
    End Sub

End Class
