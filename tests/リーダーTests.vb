''' <summary>
''' 読取装置（stubs/の代役）を通す処理：接続と切断、MBC1/2/3/5/7 HuC1/3タブ、MAC-GBDタブ、コマンドROM読込、各マッパーのバンク切替。
''' </summary>
Public Class リーダーTests

    Function 乱数(ByVal 長さ As Integer) As Byte()
        Dim B(長さ - 1) As Byte
        ' Seeded with the length, so the same length always yields the same bytes in every run.
        Call New Random(長さ).NextBytes(B)
        Return B
    End Function

    Function 末尾(ByVal F As Form1, ByVal N As Integer) As String()
        Dim L As String() = ログ(F)
        ' Returns the last N log lines, so 末尾(F, 3)(0) is the third line from the end.
        Return L.Skip(L.Length - N).ToArray()
    End Function

    <Fact>
    Sub 接続と切断はそれぞれの状態を知らせ_ロゴ不良は認識エラー()
        Dim F As Form1 = 起動()
        ' Both a missing variable and a missing file must fail to connect, each logging a message
        ' plus an empty line.
        For Each P As String In {Nothing, "/nonexistent/x.gb"}
            Environment.SetEnvironmentVariable("GB_CART", P)
            実行(F, "PIC32接続ToolStripMenuItem_Click")
            Assert.Equal({"ＰＩＣ３２ＵＳＢ装置を使用できません", ""}, 末尾(F, 2))
        Next
        Assert.False(F.GroupBox_MBC17.Enabled)
        Dim ROM As Byte() = ROM作成(0, 0, 0, "BAD")
        ' With the first copied byte zeroed, connecting still succeeds but the info step must log
        ' a recognition error.
        ROM(&H104) = 0
        接続(F, 一時ファイル("bad.gb", ROM))
        Assert.True(F.GroupBox_MBC17.Enabled AndAlso F.GroupBox_MAC_GBD.Enabled AndAlso F.オプションToolStripMenuItem.Enabled)
        実行(F, "Button_MBC17_ROM情報取得_Click")
        Assert.Equal("カートリッジ認識エラー", 末尾(F, 3)(0))
        実行(F, "PIC32接続ToolStripMenuItem_Click")
        切断(F)
        切断(F)
        Assert.Equal({"ＰＩＣ３２ＵＳＢ装置を既に使用中です", "", "ＰＩＣ３２ＵＳＢ装置使用を終了しました", "",
                      "ＰＩＣ３２ＵＳＢ装置は使用中ではありません", ""}, 末尾(F, 6))
        Assert.False(F.GroupBox_MBC17.Enabled)
    End Sub

    '情報取得のあと吸い出し、保存したファイルがイメージと同じでサムOK（進捗行は消えている）
    Sub 吸い出し(ByVal F As Form1, ByVal ROM As Byte(), ByVal 出力 As String)
        応答(出力)
        実行(F, "Button_MBC17_ROM吸い出し_Click")
        Assert.Equal(ROM, File.ReadAllBytes(出力))
        ' After a dump, the fourth line from the end is the dumping line and the third is the sum
        ' line, so no progress lines stay between them.
        Assert.Equal("ROM：吸い出し中", 末尾(F, 4)(0))
        Assert.StartsWith("ROM：サムOK", 末尾(F, 3)(0))
    End Sub

    <Fact>
    Sub MBC1の情報取得と吸い出し_通常とBANK4_4()
        Dim F As Form1 = 起動()
        ' Type $3, ROMサイズ 5 → 1MB, RAMサイズ 2 → 8KB.
        Dim ROM As Byte() = ROM作成(&H3, 5, 2, "GAME ONE")
        Dim P As String = 一時ファイル("one.gb", ROM)
        接続(F, P)
        実行(F, "Button_MBC17_ROM情報取得_Click")
        Assert.Equal({"GAME ONE", "ROM + MBC1 + SRAM", "1024Kbyte", "8Kbyte"},
                     {F.Label_MBC17_TITLE.Text, F.Label_MBC17_CHIP.Text, F.Label_MBC17_ROMSIZE.Text, F.Label_MBC17_RAMSIZE.Text})
        Assert.True(F.GroupBox_特殊MBC1.Enabled)
        吸い出し(F, ROM, P & ".1.gb")
        実行(F, "Button_MBC17_カートリッジ交換_Click")
        Assert.Equal("-", F.Label_MBC17_TITLE.Text)
        Assert.True(F.Button_MBC17_ROM情報取得.Enabled)
        実行(F, "Button_MBC17_ROM情報取得_Click")
        ' The second dump with the 4_4 option must still equal the same image.
        F.CheckBox_MBC1_44.Checked = True
        吸い出し(F, ROM, P & ".2.gb")
    End Sub

    <Fact>
    Sub 多本入り配線のMBC1はBANK2_2_2_2で吸い出す()
        Dim F As Form1 = 起動()
        Dim ROM As Byte() = ROM作成(&H1, 5, 0, "MOMOCOL")
        ' Copies the $30 bytes from $104 to $40104, a second header area at 256KB. The global sum
        ' is then redone.
        Array.Copy(ROM, &H104, ROM, &H40104, &H30)
        全体サム(ROM)
        Dim P As String = 一時ファイル("multi.gb", ROM)
        接続(F, P)
        実行(F, "Button_MBC17_ROM情報取得_Click")
        ' The info step is expected to tick 2222 on its own from this copy.
        Assert.True(F.CheckBox_MBC1_2222.Checked)
        吸い出し(F, ROM, P & ".1.gb")
    End Sub

    <Fact>
    Sub セーブ書込はファイルを埋めるか切って書き読込は2回読んで保存する_SRAM_MBC2_EEPROM()
        ' The cases are: SRAM 32KB with a 20000-byte file padded, MBC2 with 1000 bytes cut to
        ' &H200, and type $22 with 300 bytes padded to &H200.
        For Each 例 In {New With {.型 = &H1B, .ROM = 2, .RAM = 3, .長さ = 20000, .容量 = &H8000},
                        New With {.型 = &H6, .ROM = 1, .RAM = 0, .長さ = 1000, .容量 = &H200},
                        New With {.型 = &H22, .ROM = 4, .RAM = 0, .長さ = 300, .容量 = &H200}}
            Dim F As Form1 = 起動()
            Dim P As String = 一時ファイル("save.gb", ROM作成(CByte(例.型), CByte(例.ROM), CByte(例.RAM), "SAVE"))
            接続(F, P)
            実行(F, "Button_MBC17_ROM情報取得_Click")
            Dim 元 As Byte() = 乱数(例.長さ)
            ' Appending $FF and then taking 容量 covers both padding and cutting. 20000 bytes gain
            ' 12768 bytes of $FF, and 1000 bytes keep their first 512.
            Dim 期待 As Byte() = 元.Concat(Enumerable.Repeat(CByte(&HFF), 例.容量)).Take(例.容量).ToArray()
            ' For MBC2 only the low nibble is compared, so both sides get their upper four bits
            ' forced to F.
            If 例.型 = &H6 Then 期待 = 期待.Select(Function(B) CByte(B Or &HF0)).ToArray()
            応答(一時ファイル("in.sav", 元))
            実行(F, "Button_MBC17_セーブ書込_Click")
            Assert.Equal("セーブデータ：書込状況 [書込OK CRC32一致]", 末尾(F, 3)(0))
            Assert.Equal(CRC計算(期待, 0, 期待.Length - 1), F.Label_MBC17_W_CRC.Text)
            F.CheckBox_MBC17_DUMP.Checked = True
            F.CheckBox_MBC17_保存.Checked = True
            応答(P & ".out.sav")
            実行(F, "Button_MBC17_セーブ読込_Click")
            Assert.Equal("セーブデータ：読込状況 [読込OK 1回目と2回目のCRC32一致]", 末尾(F, 3)(0))
            Assert.Equal(F.Label_MBC17_W_CRC.Text, F.Label_MBC17_R_CRC.Text)
            Assert.Equal(期待, File.ReadAllBytes(P & ".out.sav"))
            ' With the dump on, the last hex line starts at 容量 - 16: &H8000 gives "007FF0 : ",
            ' &H200 gives "0001F0 : ".
            Assert.StartsWith(Hex(例.容量 - 16).PadLeft(6, "0"c) & " : ", 末尾(F, 5)(0))
            切断(F)
            Dim SAV As Byte() = File.ReadAllBytes(P & ".sav")
            If 例.型 = &H6 Then SAV = SAV.Select(Function(B) CByte(B Or &HF0)).ToArray()
            Assert.Equal(期待, SAV)
        Next
    End Sub

    <Fact>
    Sub ポケットカメラは情報取得でMAC_GBDタブへ移りセーブを書いて読む()
        Dim F As Form1 = 起動()
        ' Type $FC with ROMサイズ 5 and RAMサイズ 4; the info step must switch to tab 6.
        Dim P As String = 一時ファイル("camera.gb", ROM作成(&HFC, 5, 4, "GAMEBOYCAMERA"))
        接続(F, P)
        実行(F, "Button_MBC17_ROM情報取得_Click")
        Assert.Equal(6, F.TabControl1.SelectedIndex)
        Dim 元 As Byte() = 乱数(&H10000)
        応答(一時ファイル("camera.sav", 元))
        実行(F, "Button_GBD_SRAM書込_Click")
        Assert.Equal("セーブデータ：書込状況 [書込OK CRC32一致]", 末尾(F, 3)(0))
        F.CheckBox_GBD_保存.Checked = True
        応答(P & ".out.sav")
        実行(F, "Button_GBD_SRAM読込_Click")
        Assert.Equal(CRC計算(元, 0, &HFFFF), F.Label_GBD_R_CRC.Text)
        Assert.Equal(元, File.ReadAllBytes(P & ".out.sav"))
        切断(F)
        ' Only the first &H10000 bytes of the side file are compared.
        Assert.Equal(元, File.ReadAllBytes(P & ".sav").Take(&H10000).ToArray())
    End Sub

    <Fact>
    Sub コマンドROM読込でバンクとRAMを切り替えて読む()
        Dim F As Form1 = 起動()
        ' Type $1B, 256KB ROM, 32KB RAM. The .sav is written before 接続 so RAM reads return its
        ' contents.
        Dim ROM As Byte() = ROM作成(&H1B, 3, 3, "DEBUG")
        Dim P As String = 一時ファイル("debug.gb", ROM)
        Dim SAV As Byte() = 乱数(&H8000)
        File.WriteAllBytes(P & ".sav", SAV)
        接続(F, P)
        Dim D As New コマンドROM読込()
        D.Show()
        D.RadioButton_MBC5.Checked = True
        ' Bank 5 is mapped at $4000. The ComboBox index 1 read of &H100 bytes then covers ROM
        ' &H14000 to &H140FF, that is 5 × &H4000.
        D.TextBox_BANK2000.Text = "05"
        実行(D, "Button_BANK_Click")
        D.ComboBox_ADDR.SelectedIndex = 1
        D.RadioButton_CMT0B.Checked = True
        D.TextBox_SIZE_ROMREAD.Text = "100"
        実行(D, "Button_ROM読込_Click")
        Assert.Equal(CRC計算(ROM, &H14000, &H140FF), D.Label_R_CRC.Text)
        ' The last 16-byte line of $4000 to $40FF starts at 0040F0.
        Assert.Equal("0040F0 : ", 末尾(F, 3)(0).Substring(0, 9))
        ' Characters 54 to 57 are the 16th byte's hex and " :". 9 prefix characters plus 15 × 3
        ' gives 54.
        Assert.Equal(Hex(ROM(&H140FF)).PadLeft(2, "0"c) & " :", 末尾(F, 3)(0).Substring(54, 4))
        D.RadioButton_RAM_ENAB.Checked = True
        実行(D, "Button_RAM設定_Click")
        ' RAM bank 2 at $A000 (index 2) maps to offset 2 × &H2000 = &H4000 of the .sav.
        D.TextBox_BANK4000.Text = "02"
        実行(D, "Button_BANKA000_Click")
        D.ComboBox_ADDR.SelectedIndex = 2
        D.RadioButton_CNT_09.Checked = True
        実行(D, "Button_ROM読込_Click")
        Assert.Equal(CRC計算(SAV, &H4000, &H40FF), D.Label_R_CRC.Text)
        D.RadioButton_RAM_DIS.Checked = True
        実行(D, "Button_RAM設定_Click")
        実行(D, "Button_ROM読込_Click")
        ' With RAM disabled, the same read returns 256 bytes of $FF.
        Assert.Equal(CRC計算(Enumerable.Repeat(CByte(&HFF), 256).ToArray(), 0, 255), D.Label_R_CRC.Text)
        切断(F)
        '[MBC2]はRAM 512×4ビットを上位Fで
        P = 一時ファイル("mbc2.gb", ROM作成(&H6, 1, 0, "MBC2"))
        SAV = 乱数(&H200)
        File.WriteAllBytes(P & ".sav", SAV)
        接続(F, P)
        D.ComboBox_ADDR.SelectedIndex = 3
        実行(D, "Button_ROM読込_Click")
        SAV = SAV.Select(Function(B) CByte(B Or &HF0)).ToArray()
        Assert.Equal(CRC計算(SAV, 0, &H1FF), D.Label_R_CRC.Text)
        ' After the MBC2 RAM read, the size box shows 200, the &H200 bytes read.
        Assert.Equal("200", D.TextBox_SIZE_ROMREAD.Text)
        切断(F)
        'MMM01：起動時は最後の32Kbyte、$3FFFでバンク、$1FFFで割り当て、RESETで戻る
        ROM = ROM作成(&HB, 3, 0, "MMM01")
        ' Copies $50 header bytes into the last 32KB of the 256KB image, at &H38100.
        Array.Copy(ROM, &H100, ROM, &H38100, &H50)
        接続(F, 一時ファイル("mmm01.gb", ROM))
        D.TextBox_SIZE_ROMREAD.Text = "100"
        D.RadioButton_CMT0B.Checked = True
        D.TextBox_MMM01_2000.Text = ""
        実行(D, "Button_MMM01_2000_Click")
        ' An empty box is written as 0 and shown back as "0".
        Assert.Equal("0", D.TextBox_MMM01_2000.Text)
        D.TextBox_MMM01_2000.Text = "05"
        実行(D, "Button_MMM01_2000_Click")
        D.TextBox_MMM01_0000.Text = "40"
        実行(D, "Button_MMM01_0000_Click")
        ' Index 1 reads bank 5 at &H14000, and index 0 reads &H0; after RESET, index 0 shows the
        ' last 32KB at &H38000.
        For Each 例 In {New With {.ADDR = 1, .位置 = &H14000}, New With {.ADDR = 0, .位置 = &H0}, New With {.ADDR = 0, .位置 = &H38000}}
            If 例.位置 = &H38000 Then 実行(D, "Button_RESET_Click")
            D.ComboBox_ADDR.SelectedIndex = 例.ADDR
            実行(D, "Button_ROM読込_Click")
            Assert.Equal(CRC計算(ROM, 例.位置, 例.位置 + &HFF), D.Label_R_CRC.Text)
        Next
        切断(F)
        'MBC6：$2000で$4000側の8Kbyteバンク
        ROM = ROM作成(&H20, 3, 0, "MBC6")
        接続(F, 一時ファイル("mbc6.gb", ROM))
        D.TextBox_MBC6_2000.Text = "03"
        実行(D, "Button_MBC6_2000_Click")
        D.ComboBox_ADDR.SelectedIndex = 1
        実行(D, "Button_ROM読込_Click")
        ' Bank 3 in 8KB units lands at 3 × &H2000 = &H6000.
        Assert.Equal(CRC計算(ROM, &H6000, &H60FF), D.Label_R_CRC.Text)
        '空の欄は0を書く
        D.TextBox_MBC6_2000.Text = ""
        実行(D, "Button_MBC6_2000_Click")
        実行(D, "Button_ROM読込_Click")
        ' An empty box writes 0, so the same $4000 read now shows ROM 0 to &HFF.
        Assert.Equal(CRC計算(ROM, &H0, &HFF), D.Label_R_CRC.Text)
        D.Close()
    End Sub

    '各マッパーのバンク切替（MBC1の$20/$40/$60、MBC5の9ビット目を含む）とRAMの有効化・バンク
    <Fact>
    Sub 各マッパーのROM吸い出しとRAM読書()
        Dim F As Form1 = 起動()
        For Each 例 In {New With {.型 = &H9, .MBC = 0, .ROM = 0, .RAM = 2},
                        New With {.型 = &H1, .MBC = 1, .ROM = 5, .RAM = 0},
                        New With {.型 = &H3, .MBC = 1, .ROM = 1, .RAM = 3},
                        New With {.型 = &H6, .MBC = 2, .ROM = 3, .RAM = 0},
                        New With {.型 = &H13, .MBC = 3, .ROM = 6, .RAM = 3},
                        New With {.型 = &H1B, .MBC = 5, .ROM = 8, .RAM = 4},
                        New With {.型 = &H22, .MBC = 7, .ROM = 4, .RAM = 0},
                        New With {.型 = &HFF, .MBC = 30, .ROM = 5, .RAM = 3},
                        New With {.型 = &HFE, .MBC = 40, .ROM = 6, .RAM = 3},
                        New With {.型 = &HFC, .MBC = 20, .ROM = 5, .RAM = 4}}
            Dim ROM As Byte() = ROM作成(CByte(例.型), CByte(例.ROM), CByte(例.RAM), "BANK")
            For B As Integer = 0 To ROM.Length - 1 Step &H4000
                ' The fill pattern repeats every 4MB, so bank 256 + k equals bank k. This marker
                ' is 1 in the upper 4MB of the 8MB MBC5 image and 0 elsewhere, so dropping the
                ' ninth bank bit changes the dump.
                ROM(B + &H2000) = CByte(B >> 22)
            Next
            Dim P As String = 一時ファイル("bank.gb", ROM)
            接続(F, P)
            GBM_ROM_DUMP(例.MBC, ROM.Length)
            ' The dump leaves its result in ReadData for comparison with the image.
            Assert.True(ROM.SequenceEqual(ReadData), "ROM " & Hex(例.型))
            ' MBC2 RAM is fixed at &H200; the other types take the size from the header.
            Dim 容量 As Integer = If(例.MBC = 2, &H200, GB_SRAM_SIZE(ROM))
            ' MBC2 reads come back with the upper nibble set, so the written data gets it too and
            ' the read is masked the same way.
            WriteData = 乱数(容量).Select(Function(X) CByte(If(例.MBC = 2, X Or &HF0, X))).ToArray()
            If 容量 > 0 Then
                GBM_SRAM_WRITE(例.MBC, 容量, 2, False)
                GBM_SRAM_READ(例.MBC, 容量, False)
                If 例.MBC = 2 Then ReadData = ReadData.Select(Function(X) CByte(X Or &HF0)).ToArray()
                Assert.True(WriteData.SequenceEqual(ReadData), "RAM " & Hex(例.型))
            End If
            切断(F)
            ' The side file is checked only after 切断, and not for MBC2, whose stored nibbles
            ' differ from the masked data.
            If 容量 > 0 AndAlso 例.MBC <> 2 Then Assert.Equal(WriteData, File.ReadAllBytes(P & ".sav"))
        Next
    End Sub

End Class
