''' <summary>
''' MBC6タブ：ROM情報取得、吸い出し、セーブ読込・書込、FLASH読込・書込、カートリッジ交換、デバッグのMBC6フラッシュ項目。
''' </summary>
Public Class MBC6Tests

    '4KB毎に異なる内容
    Function 模様(ByVal 長さ As Integer, ByVal 種 As Integer) As Byte()
        ' The I >> 12 term changes every 4KB. With 種 = 29, offset 0 of the second block is (29 +
        ' &H3000 + &H10) And &HFF = &H2D, while the first block starts with 0, so a block read
        ' from the wrong bank shows up. With 種 = 0 that term vanishes and the first 16 bytes
        ' become 00 03 06 … 2D.
        Return Enumerable.Range(0, 長さ).Select(Function(I) CByte(((I >> 12) * 種 + I * 3 + (I >> 8)) And &HFF)).ToArray()
    End Function

    'MBC6のイメージ（1MB ROM、32KB RAM）、.flaは1MBと隠しセクター256バイト
    Function 準備(Optional ByVal FLA As Byte() = Nothing, Optional ByVal SAV As Byte() = Nothing, Optional ByRef ROM As Byte() = Nothing) As Form1
        ' The .fla and .sav files are written next to the image before 接続, so they are already in
        ' place when the connection is made with the image path.
        Dim F As Form1 = 起動()
        ' ROMサイズ 5 gives &H8000 << 5 = &H100000 bytes. The ByRef ROM hands the built image back so
        ' the dump test can compare against it.
        ROM = ROM作成(&H20, 5, 3, "MBC6 TEST")
        Dim P As String = 一時ファイル("mbc6.gb", ROM)
        ' The side file names are the image path plus ".fla" or ".sav". 側ファイル reads the same names
        ' back through GB_CART.
        If FLA IsNot Nothing Then File.WriteAllBytes(P & ".fla", FLA)
        If SAV IsNot Nothing Then File.WriteAllBytes(P & ".sav", SAV)
        接続(F, P)
        ' Index 4 is the MBC6 tab, the same tab the MBC tab's info button switches to in the first
        ' test.
        F.TabControl1.SelectedIndex = 4
        実行(F, "Button_MBC6_ROM情報_Click")
        Return F
    End Function

    Function 保存先(ByVal 名前 As String) As String
        ' Uses the GUID folder that 一時ファイル made for the image, so each test's output names never
        ' collide with another test's files.
        Return Path.Combine(Path.GetDirectoryName(Environment.GetEnvironmentVariable("GB_CART")), 名前)
    End Function

    Function 側ファイル(ByVal 拡張子 As String) As Byte()
        Return File.ReadAllBytes(Environment.GetEnvironmentVariable("GB_CART") & 拡張子)
    End Function

    <Fact>
    Sub MBCタブから引き継いだROM情報取得とカートリッジ交換()
        Dim F As Form1 = 起動()
        接続(F, 一時ファイル("mbc6.gb", ROM作成(&H20, 3, 3, "MBC6 TEST")))
        F.TabControl1.SelectedIndex = 2
        実行(F, "Button_MBC17_ROM情報取得_Click")
        ' Type $20 clicked on the MBC tab (index 2) must move the form to tab 4.
        Assert.Equal(4, F.TabControl1.SelectedIndex)
        Assert.Equal({"MBC6 TEST", "ROM+MBC6+SRAM+FLASH", "256Kbyte", "32Kbyte", "1024Kbyte"},
                     {F.Label_MBC6_TITLE.Text, F.Label_MBC6_CHIP.Text, F.Label_MBC6_ROMSIZE.Text, F.Label_MBC6_RAMSIZE.Text, F.Label_MBC6_FLASHSIZE.Text})
        Assert.True(F.GroupBox_MBC6_FLASH読書.Enabled)
        実行(F, "Button_MBC6_カートリッジ交換_Click")
        ' Cartridge swap resets the labels to "-", disables the dump group and leaves only the
        ' info button usable.
        Assert.Equal("-", F.Label_MBC6_TITLE.Text)
        Assert.False(F.GroupBox_MBC6_ROM吸い出し.Enabled)
        Assert.True(F.Button_MBC6_ROM情報取得.Enabled)
    End Sub

    '1MB＝8KBバンク128個
    <Fact>
    Sub 吸い出しはROMをバンク順に読みサムOKで保存する()
        Dim ROM As Byte() = Nothing
        ' ROM must be passed by name because it is the third optional ByRef parameter.
        Dim F As Form1 = 準備(ROM:=ROM)
        応答(保存先("d.gb"))
        実行(F, "Button_MBC6_ROM吸い出し_Click")
        Assert.Equal(ROM, File.ReadAllBytes(保存先("d.gb")))
        Dim L As String() = ログ(F)
        Assert.Contains(L, Function(S) S.StartsWith("ROM：サムOK"))
        ' No line ending in バンク may remain, so the per-bank progress lines must be gone once the
        ' dump finishes.
        Assert.DoesNotContain(L, Function(S) S.EndsWith("バンク"))
    End Sub

    <Fact>
    Sub セーブ読込は4KBのRAMバンクを順に読み保存する()
        ' &H8000 bytes are eight 4KB RAM banks, each distinct through 模様, so a wrong bank order
        ' changes the saved file.
        Dim SAV As Byte() = 模様(&H8000, 29)
        Dim F As Form1 = 準備(SAV:=SAV)
        応答(保存先("r.sav"))
        実行(F, "Button_MBC6_SAVE_R_Click")
        Assert.Equal(SAV, File.ReadAllBytes(保存先("r.sav")))
        ' The label holds the CRC of the whole buffer; CRC計算 takes an inclusive end index, hence
        ' Length - 1.
        Assert.Equal(CRC計算(SAV, 0, SAV.Length - 1), F.Label_MBC6_R_CRC.Text)
        Assert.Contains("セーブデータ：読込状況 [読込OK 1回目と2回目のCRC32一致]", ログ(F))
    End Sub

    <Fact>
    Sub セーブ書込は埋めて書き読み返す()
        Dim F As Form1 = 準備()
        ' At 10000 bytes the file is shorter than the 32KB RAM, so the remaining &H8000 - 10000 =
        ' 22768 bytes are expected as $FF.
        Dim S As Byte() = 模様(10000, 31)
        応答(一時ファイル("s.sav", S))
        実行(F, "Button_MBC6_SAVE_W_Click")
        Assert.Contains("セーブデータ：書込状況 [書込OK CRC32一致]", ログ(F))
        切断(F)
        ' The .sav side file is read only after 切断, at the end of the connection.
        Assert.Equal(S.Concat(Enumerable.Repeat(CByte(&HFF), &H8000 - S.Length)).ToArray(), 側ファイル(".sav"))
    End Sub

    <Fact>
    Sub FLASH読込は2回読んでCRCを比べ保存する()
        ' &H100100 is the 1MB flash plus the 256-byte hidden sector. The read and its CRC cover
        ' only the first &H100000 bytes.
        Dim FLA As Byte() = 模様(&H100100, 11)
        Dim F As Form1 = 準備(FLA)
        応答(保存先("r.fla"))
        実行(F, "Button_FL_R_Click")
        Dim 期待 As Byte() = FLA.Take(&H100000).ToArray()
        Assert.Equal(期待, File.ReadAllBytes(保存先("r.fla")))
        Assert.Equal(CRC計算(期待, 0, 期待.Length - 1), F.Label_MBC6_FLASH_R_CRC.Text)
        Assert.Contains("FLASH：読込状況 [読込OK 1回目と2回目のCRC32一致]", ログ(F))
    End Sub

    '書込前のフラッシュは$00（消去しないと書けない）、隠しセクターはそのまま残る
    <Fact>
    Sub FLASH書込は消去してから1MBに埋めて書き読み返す()
        Dim 隠し As Byte() = 模様(256, 1)
        ' New Byte(&HFFFFF) {} is &H100000 zero bytes, a flash that has not been erased.
        Dim F As Form1 = 準備(New Byte(&HFFFFF) {}.Concat(隠し).ToArray())
        Dim W As Byte() = 模様(300000, 5)
        応答("Yes", 一時ファイル("w.fla", W))
        実行(F, "Button_MBC6_FL_W_Click")
        ' Assert.Single also proves that exactly one message box appeared during the write.
        Assert.StartsWith("既に書込んである全データを削除してから", Assert.Single(表示メッセージ))
        Assert.Contains("FLASH：書込状況 [書込OK CRC32一致]", ログ(F))
        切断(F)
        ' The 300000-byte file is padded with $FF to 1MB, and the hidden sector after it must come
        ' back unchanged.
        Assert.Equal(W.Concat(Enumerable.Repeat(CByte(&HFF), &H100000 - W.Length)).Concat(隠し).ToArray(), 側ファイル(".fla"))
    End Sub

    'MBC6でないカートリッジではフラッシュIDがC2 81にならない
    <Fact>
    Sub フラッシュIDが違えば読込を止める()
        Dim F As Form1 = 起動()
        接続(F, 一時ファイル("mbc5.gb", ROM作成(&H19, 2, 0, "MBC5")))
        実行(F, "Button_FL_R_Click")
        Assert.Contains("フラッシュ認識エラー", ログ(F))
        Assert.DoesNotContain("FLASH：読込開始", ログ(F))
    End Sub

    'デバッグのメニューは無効のまま、ハンドラを直接呼ぶ
    <Fact>
    Sub デバッグのデバイス読込と隠しセクター読込イレース書込み()
        Dim 隠し As Byte() = 模様(256, 0)
        ' The main flash is filled with $FF here, and 模様(256, 0) makes the hidden sector start 00
        ' 03 06 ….
        Dim F As Form1 = 準備(Enumerable.Repeat(CByte(&HFF), &H100000).Concat(隠し).ToArray())
        ' The handlers are invoked by reflection, so they run even while their menu is disabled.
        Assert.False(F.デバッグToolStripMenuItem1.Enabled)
        実行(F, "デバッグ_MBC6フラッシュデバイス読込_Click")
        Assert.Contains("メーカー(C2):C2", ログ(F))
        Assert.Contains("デバイズ(81):81", ログ(F))
        実行(F, "デバッグ_MBC6フラッシュ隠しセクター読込_Click")
        ' The ASCII column shows bytes below $20 as dots. $21 onward appear as the characters
        ' !$'*-.
        Assert.Contains("000000 : 00 03 06 09 0C 0F 12 15 18 1B 1E 21 24 27 2A 2D : ...........!$'*-", ログ(F))
        実行(F, "デバッグ_MBC6フラッシュ隠しセクターイレース_Click")
        Dim W As Byte() = Enumerable.Range(0, 256).Select(Function(I) CByte((I * 7 + 1) And &HFF)).ToArray()
        応答(一時ファイル("h.bin", W))
        実行(F, "デバッグ_MBC6フラッシュ隠しセクター書込み_Click")
        Assert.Contains("FLASH：書込完了 [CRC32一致]", ログ(F))
        切断(F)
        ' After erase and write, the 256 bytes following the 1MB region must equal W exactly.
        Assert.Equal(W, 側ファイル(".fla").Skip(&H100000).ToArray())
    End Sub

End Class
