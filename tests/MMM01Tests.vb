''' <summary>
''' MMM01タブ：ROM情報取得、吸い出し（ヘッダ前／ヘッダ後）、セーブ読込・書込、カートリッジ交換。
''' </summary>
Public Class MMM01Tests

    'ROM作成のROM（ヘッダが先頭＝ヘッダ前の形）の先頭32KBを最後に回したMMM01のイメージ
    Function MMM01作成(ByVal 型 As Byte, ByVal ROMサイズ As Byte, ByVal RAMサイズ As Byte, ByRef ヘッダ前 As Byte()) As String
        ヘッダ前 = ROM作成(型, ROMサイズ, RAMサイズ, "MMM01 MENU")
        ' Rotates the image so the header's first 32KB goes to the end. With ROMサイズ 4 (&H80000
        ' bytes), the title at $134 ends up at $78134.
        Return 一時ファイル("mmm01.gb", ヘッダ前.Skip(&H8000).Concat(ヘッダ前.Take(&H8000)).ToArray())
    End Function

    'イメージと同じフォルダの、まだ無いファイル（保存ダイアログの上書き確認を避ける）
    Function 保存先(ByVal 名前 As String) As String
        Return Path.Combine(Path.GetDirectoryName(Environment.GetEnvironmentVariable("GB_CART")), 名前)
    End Function

    Function 準備(ByVal 型 As Byte, ByVal ROMサイズ As Byte, ByVal RAMサイズ As Byte, Optional ByRef ヘッダ前 As Byte() = Nothing) As Form1
        ' ヘッダ前 is passed straight through to MMM01作成, so callers receive the header-first image.
        Dim F As Form1 = 起動()
        Dim P As String = MMM01作成(型, ROMサイズ, RAMサイズ, ヘッダ前)
        接続(F, P)
        実行(F, "Button_MMM01_ROM_INFO_Click")
        Return F
    End Function

    <Fact>
    Sub ROM情報取得でヘッダを表示しカートリッジ交換で戻す()
        ' Type $D, ROMサイズ 4 → &H80000 = 512KB, RAMサイズ 3 → 32KB, as the labels below expect.
        Dim F As Form1 = 準備(&HD, 4, 3)
        Assert.Equal("MMM01 MENU", F.Label_MMM01_TITLE.Text)
        Assert.Equal("ROM + MMM01 + SRAM", F.Label_MMM01_CHIP.Text)
        Assert.Equal("512Kbyte", F.Label_MMM01_ROMSIZE.Text)
        Assert.Equal("32Kbyte", F.Label_MMM01_RAMSIZE.Text)
        Assert.True(F.GroupBox_MMM01_ROM吸い出し.Enabled)
        実行(F, "Button_MMM01_カートリッジ交換_Click")
        Assert.Equal("-", F.Label_MMM01_TITLE.Text)
        Assert.False(F.GroupBox_MMM01_セーブ読書.Enabled)
        Assert.True(F.Button_MMM01_ROM情報取得.Enabled)
        Assert.Contains("カートリッジを交換してください。", ログ(F))
    End Sub

    <Fact>
    Sub MBCタブのROM情報取得はMMM01タブに引き継ぐ()
        Dim F As Form1 = 起動()
        Dim H As Byte() = Nothing
        接続(F, MMM01作成(&HB, 2, 0, H))
        F.TabControl1.SelectedIndex = 2
        実行(F, "Button_MBC17_ROM情報取得_Click")
        ' On the MBC tab (index 2), an MMM01 cartridge must move the form to tab 3.
        Assert.Equal(3, F.TabControl1.SelectedIndex)
        Assert.Equal("ROM + MMM01", F.Label_MMM01_CHIP.Text)
    End Sub

    '4MBではROMバンクの下位・中位・上位のすべてを使う
    <Fact>
    Sub 吸い出しはヘッダ前とヘッダ後の形で保存する()
        Dim ヘッダ前 As Byte() = Nothing
        ' ROMサイズ 7 is &H8000 << 7 = 4MB, the size that needs every ROM bank field.
        Dim F As Form1 = 準備(&HD, 7, 2, ヘッダ前)
        Dim 前 As String = 保存先("front.gb")
        Dim 後 As String = 保存先("back.gb")
        応答(前)
        実行(F, "Button_MMM1_吸い出し_Click")
        ' With the default option the saved file equals the header-first image.
        Assert.Equal(ヘッダ前, File.ReadAllBytes(前))
        ' Choosing HEAD_B must reproduce the cartridge's own order, with the first 32KB last.
        F.RadioButton_HEAD_B.Checked = True
        応答(後)
        実行(F, "Button_MMM1_吸い出し_Click")
        Assert.Equal(ヘッダ前.Skip(&H8000).Concat(ヘッダ前.Take(&H8000)).ToArray(), File.ReadAllBytes(後))
        Dim L As String() = ログ(F)
        ' Each of the two dumps logs one sum line and one dumping line, and neither leaves bank
        ' progress lines.
        Assert.Equal(2, L.Count(Function(S) S.StartsWith("ROM：サムOK")))
        Assert.Equal(2, L.Count(Function(S) S = "ROM：吸い出し中"))
        Assert.DoesNotContain(L, Function(S) S.EndsWith("バンク"))
    End Sub

    '128KB（16バンク）のRAM、バンク毎に異なる内容
    <Fact>
    Sub セーブ読込は2回読んでCRCを表示し保存する()
        Dim F As Form1 = 起動()
        Dim H As Byte() = Nothing
        ' RAMサイズ 4 is 128KB. The image is built directly here because the .sav must exist before
        ' 接続.
        Dim P As String = MMM01作成(&HD, 4, 4, H)
        Dim SAV(&H1FFFF) As Byte
        For I As Integer = 0 To SAV.Length - 1
            ' I >> 13 steps every 8KB. At I = &H2000 the byte is (29 + &HA000) And &HFF = 29,
            ' while bank 0 starts with 0.
            SAV(I) = CByte(((I >> 13) * 29 + I * 5) And &HFF)
        Next
        File.WriteAllBytes(P & ".sav", SAV)
        接続(F, P)
        実行(F, "Button_MMM01_ROM_INFO_Click")
        応答(保存先("r.sav"))
        実行(F, "Button_MMM_セーブ読込_Click")
        Assert.Equal(SAV, File.ReadAllBytes(保存先("r.sav")))
        Assert.Equal(CRC計算(SAV, 0, SAV.Length - 1), F.Label_MMM01_R_CRC.Text)
        Assert.Contains("セーブデータ：読込状況 [読込OK 1回目と2回目のCRC32一致]", ログ(F))
    End Sub

    <Fact>
    Sub セーブ書込は足りない分を埋め余分を切って書き読み返す()
        Dim F As Form1 = 準備(&HD, 4, 3)
        ' VB array bounds are inclusive, so 短い has 10000 bytes and 長い has &H9001 bytes, more than
        ' the 32KB RAM.
        Dim 短い(9999) As Byte, 長い(&H9000) As Byte
        For I As Integer = 0 To 長い.Length - 1
            長い(I) = CByte((I * 7 + (I >> 13)) And &HFF)
        Next
        ' 短い is a prefix of 長い, so both writes share their opening bytes.
        Array.Copy(長い, 短い, 短い.Length)
        応答(一時ファイル("s.sav", 短い))
        実行(F, "Button_MMM_セーブ書込_Click")
        Dim 期待 As Byte() = 短い.Concat(Enumerable.Repeat(CByte(&HFF), &H8000 - 短い.Length)).ToArray()
        ' The short file is padded with $FF to &H8000. The write CRC covers 0 to &H7FFF.
        Assert.Equal(CRC計算(期待, 0, &H7FFF), F.Label_MMM01_W_CRC.Text)
        応答(一時ファイル("l.sav", 長い))
        実行(F, "Button_MMM_セーブ書込_Click")
        Assert.Equal(2, ログ(F).Count(Function(S) S = "セーブデータ：書込状況 [書込OK CRC32一致]"))
        切断(F)
        ' After the long write, the side file holds only its first &H8000 bytes; the rest is cut
        ' off.
        Assert.Equal(長い.Take(&H8000).ToArray(), File.ReadAllBytes(Environment.GetEnvironmentVariable("GB_CART") & ".sav"))
    End Sub

    <Fact>
    Sub セーブRAMのないカートリッジはセーブ読込も書込も断る()
        ' Type $B with RAMサイズ 0, a cartridge without save RAM.
        Dim F As Form1 = 準備(&HB, 2, 0)
        実行(F, "Button_MMM_セーブ読込_Click")
        応答(一時ファイル("s.sav", New Byte(99) {}))
        実行(F, "Button_MMM_セーブ書込_Click")
        ' The read and the write each show one message box in this order. The box is answered with
        ' the default "OK".
        Assert.Equal({"セーブデータがありません。", "このカートリッジにはセーブデータがありません。"}, 表示メッセージ.ToArray())
        Assert.Contains("セーブデータ：書込キャンセル", ログ(F))
    End Sub

End Class
