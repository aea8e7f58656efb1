''' <summary>
''' GBメモリ：GBMタブ、全バックアップと復元、マルチメニュー吸い出し、コピー品判定、デバッグ項目、IDの確認。
''' カートリッジ（.gbm）はプログラムのGBメモリ書換で空のイメージに書いて作る。
''' </summary>
Public Class GBメモリTests

    ''' <summary>
    ''' The image holds 1Mbyte of flash, 128Kbyte of SRAM at &amp;H100000 and the 256-byte hidden
    ''' sector at &amp;H120000: &amp;H100000+&amp;H20000+&amp;H100 = &amp;H120100 bytes.
    ''' </summary>
    Const GBM長 As Integer = &H120100
    ''' <summary>
    ''' Caches each built cartridge, keyed by whether it holds several games. The slow write through
    ''' the program therefore runs at most once per key.
    ''' </summary>
    Shared 書込済み As New Dictionary(Of Boolean, Byte())
    Shared ReadOnly ゲームA As Byte() = ROM作成(&H3, 3, 2, "GAME A")    'MBC1 256Kbyte SRAM 8Kbyte
    Shared ReadOnly ゲームB As Byte() = ROM作成(&H1B, 2, 3, "GAME B")   'MBC5 128Kbyte SRAM 32Kbyte

    '複数=True：NP M-MENU、A、B（表 A8 00 00 / 2D 04 00 / A9 8C 04）、False：Aだけ。SRAMは乱数
    Function カートリッジ(ByVal 複数 As Boolean) As String
        If Not 書込済み.ContainsKey(複数) Then
            Dim F As Form1 = 起動()
            ' The ROMs are dropped in order as A.gb, B.gb and C.gb, so ゲームA and ゲームB arrive as
            ' B.gb and C.gb.
            Dim ROM As Byte()() = If(複数, {ROM作成(&H19, 2, 0, "NP M-MENU"), ゲームA, ゲームB}, {ゲームA})
            For I As Integer = 0 To ROM.Length - 1
                ドロップ(F, "TextBox_DragDrop" & I, 一時ファイル(Chr(&H41 + I) & ".gb", ROM(I)))
            Next
            ' The blank cartridge is all $FF, the erased state.
            Dim P As String = 一時ファイル("w.gbm", Enumerable.Repeat(CByte(&HFF), GBM長).ToArray())
            接続(F, P)
            実行(F, "Button_GBメモリ書換_Click")
            切断(F)
            Dim D As Byte() = File.ReadAllBytes(P)
            Dim S(&H1FFFF) As Byte
            ' Seeded with the ROM count, so the random SRAM is the same on every run.
            Call New Random(ROM.Length).NextBytes(S)
            Array.Copy(S, 0, D, &H100000, &H20000)
            書込済み(複数) = D
        End If
        ' The cached bytes are written out on each call, so changes a test makes to the file never
        ' reach the cache.
        Return 一時ファイル("c.gbm", 書込済み(複数))
    End Function

    Function 接続済み(ByVal P As String) As Form1
        Dim F As Form1 = 起動()
        接続(F, P)
        Return F
    End Function

    Function 乱数(ByVal 長さ As Integer) As Byte()
        Dim B(長さ - 1) As Byte
        ' Seeded with the length, so equal lengths give equal bytes.
        Call New Random(長さ).NextBytes(B)
        Return B
    End Function

    Function 部分(ByVal D As Byte(), ByVal 位置 As Integer, ByVal 長さ As Integer) As Byte()
        Return D.Skip(位置).Take(長さ).ToArray()
    End Function

    Function 行(ByVal L As ListView, ByVal N As Integer) As String()
        Return L.Items(N).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(S) S.Text).ToArray()
    End Function

    Function 出力先(ByVal 名前 As String) As String
        Dim P As String = Path.Combine(Path.GetDirectoryName(一時ファイル("x", {})), 名前)
        応答(P)
        Return P
    End Function

    'GBMタブを表に出して一覧の行を選ぶ（Monoは見えない一覧の選択を数えない）
    Sub 選択(ByVal F As Form1, ByVal N As Integer)
        ' Brings the tab that holds GroupBox_GBM to the front before the row is chosen.
        F.TabControl1.SelectedTab = CType(F.GroupBox_GBM.Parent, TabPage)
        Application.DoEvents()
        F.ListView_GBM_ROM情報.Items(N).Selected = True
    End Sub

    Function 判定(ByVal P As String) As ListView
        接続済み(P)
        Dim J As New コピー品判定()
        実行(J, "コピー品判定_Load")
        Return J.ListView_コピー判定
    End Function

    <Fact>
    Sub 情報取得はメニューの一覧と単体のタイトルを出し_カートリッジ交換で消える()
        Dim 単体 As String = カートリッジ(False)
        Dim F As Form1 = 接続済み(カートリッジ(True))
        実行(F, "Button_ROM情報_Click")
        Assert.Equal(3, F.ListView_GBM_ROM情報.Items.Count)
        ' Row 0 is the menu; rows 1 and 2 are ゲームA and ゲームB.
        Assert.Equal({"1", "Ｂ", "2", "1"}, 行(F.ListView_GBM_ROM情報, 1).Take(4))
        Assert.Equal({"2", "Ｃ", "1", "4"}, 行(F.ListView_GBM_ROM情報, 2).Take(4))
        実行(F, "Button_カセット交換_Click")
        Assert.Equal(0, F.ListView_GBM_ROM情報.Items.Count)
        Assert.True(F.Button_GBM_ROM情報取得.Enabled)
        切断(F)
        接続(F, 単体)
        実行(F, "Button_ROM情報_Click")
        ' A single-game cartridge gives one row that shows the header title, mapper and save type.
        Assert.Equal({"0", "GAME A", "2", "1", "MBC1", "SRAM"}, 行(F.ListView_GBM_ROM情報, 0))
        '最初の項目が終わりの印（FF）のメニュー：行は出さず、カートリッジ交換へ進む
        Dim D As Byte() = File.ReadAllBytes(カートリッジ(True))
        ' This is the first byte of the menu's game table. $FF marks the end of the table, so the
        ' table becomes empty.
        D(&H1C000) = &HFF
        切断(F)
        接続(F, 一時ファイル("e.gbm", D))
        実行(F, "Button_ROM情報_Click")
        Assert.Equal(0, F.ListView_GBM_ROM情報.Items.Count)
        Assert.True(F.Button_GBM_カートリッジ交換.Enabled)
    End Sub

    <Fact>
    Sub 吸い出しは選んだ番号の表で割り当てたROMを出す()
        Dim F As Form1 = 接続済み(カートリッジ(True))
        実行(F, "Button_ROM情報_Click")
        選択(F, 1)
        Dim P As String = 出力先("a.gb")
        実行(F, "Button_ROM吸い出し_Click")
        ' The dump must equal ゲームA byte for byte, so it is cut to the game's own 256Kbyte.
        Assert.Equal(ゲームA, File.ReadAllBytes(P))
        Assert.Contains(ログ(F), Function(L) L.StartsWith("ROM：サムOK"))
    End Sub

    <Fact>
    Sub セーブ書込と読込は選んだ番号のSRAM位置に届く()
        Dim C As String = カートリッジ(True)
        Dim F As Form1 = 接続済み(C)
        実行(F, "Button_ROM情報_Click")
        選択(F, 2)
        Dim S As Byte() = 乱数(&H8000)
        応答(一時ファイル("b.sav", S))
        実行(F, "Button_SRAM書込_Click")
        Assert.Contains("セーブデータ：書込状況 [書込OK CRC32一致]", ログ(F))
        F.CheckBox_GBM_保存.Checked = True
        Dim P As String = 出力先("b2.sav")
        実行(F, "Button_SRAM読込_Click")
        Assert.Equal(S, File.ReadAllBytes(P))
        切断(F)
        ' ゲームB's save lies at &H102000: the SRAM base &H100000 plus the &H2000 taken by ゲームA's
        ' 8Kbyte.
        Assert.Equal(S, 部分(File.ReadAllBytes(C), &H102000, &H8000))
    End Sub

    <Fact>
    Sub 全バックアップはROMとSRAMとブートセクターにGBMBUとCRCを付ける()
        Dim C As String = カートリッジ(True)
        Dim F As Form1 = 接続済み(C)
        Dim P As String = 出力先("all.gbm")
        実行(F, "全バックアップToolStripMenuItem_Click")
        Dim B As Byte() = File.ReadAllBytes(P)
        ' The backup adds 16 bytes: 5 for GBMBU, 4 for the CRC and 7 more.
        Assert.Equal(GBM長 + 16, B.Length)
        Assert.Equal(File.ReadAllBytes(C), 部分(B, 0, GBM長))
        Assert.Equal("GBMBU", System.Text.Encoding.ASCII.GetString(B, GBM長, 5))
        ' The CRC is stored as four raw bytes, high byte first, in the same order as the 8-digit
        ' hex string.
        Assert.Equal(CRC計算(B, 0, GBM長 - 1), String.Concat(部分(B, GBM長 + 5, 4).Select(Function(X) X.ToString("X2"))))
    End Sub

    <Fact>
    Sub 復元は大きさと見出しとCRCの違うファイルを断り_正しいファイルでイレースして3つの領域を書く()
        Dim 元 As Byte() = File.ReadAllBytes(カートリッジ(False))
        Dim CRC As String = CRC計算(元, 0, 元.Length - 1)
        ' Builds a valid backup in the same form: image, header, CRC bytes, then 7 zero bytes.
        Dim 良 As Byte() = 元.Concat(System.Text.Encoding.ASCII.GetBytes("GBMBU")).
            Concat(Enumerable.Range(0, 4).Select(Function(I) Convert.ToByte(CRC.Substring(I * 2, 2), 16))).Concat(New Byte(6) {}).ToArray()
        ' Clears the last header letter.
        Dim 見出し違い As Byte() = 良.ToArray() : 見出し違い(GBM長 + 4) = 0
        ' Flips one image bit so that the stored CRC no longer matches.
        Dim CRC違い As Byte() = 良.ToArray() : CRC違い(5) = CRC違い(5) Xor 1
        Dim C As String = カートリッジ(True)
        Dim F As Form1 = 接続済み(C)
        ' In this order, the short file, the bad header and the bad CRC give errors 1, 2 and 3,
        ' and then the valid file is restored.
        For Each D As Byte() In {部分(良, 0, GBM長), 見出し違い, CRC違い, 良}
            応答(一時ファイル("r.gbm", D))
            実行(F, "復元ToolStripMenuItem1_Click")
        Next
        Dim L As String() = ログ(F)
        For Each E As String In {"[ERR:1]", "[ERR:2]", "[ERR:3]"}
            Assert.Contains(L, Function(X) X = "GBメモリのバックアップファイルではありません。" & E)
        Next
        ' Only the valid file runs the ten numbered steps.
        Assert.Equal(10, L.Count(Function(X) X Like "##/10 *"))
        Assert.Contains("判定：正常に復元されました(全てのCRC32が一致)", L)
        切断(F)
        ' After the restore, the multi-game cartridge is identical to the single-game image.
        Assert.Equal(元, File.ReadAllBytes(C))
    End Sub

    <Fact>
    Sub マルチメニュー吸い出しはメニューの128Kbyteを出し_メニューのないカートリッジは断る()
        Dim C As String = カートリッジ(True), 単体 As String = カートリッジ(False)
        Dim F As Form1 = 接続済み(C)
        Dim P As String = 出力先("menu.gbc")
        実行(F, "GBメモリNPMMENU吸い出しToolStripMenuItem_Click")
        ' The menu is the first 128Kbyte of flash.
        Assert.Equal(部分(File.ReadAllBytes(C), 0, &H20000), File.ReadAllBytes(P))
        切断(F)
        接続(F, 単体)
        実行(F, "GBメモリNPMMENU吸い出しToolStripMenuItem_Click")
        Assert.Contains("このGBメモリカートリッジにはマルチメニュー(NP M-MENU)がありません。", ログ(F))
    End Sub

    <Fact>
    Sub コピー品判定はこのプログラムの書込をコピー品_正規の日付と書換店を正規品とする()
        Dim L As ListView = 判定(カートリッジ(True))
        Assert.Equal(2, L.Items.Count)
        Assert.All(L.Items.Cast(Of ListViewItem)(), Sub(I) Assert.Contains("「GBメモリ書換」", I.SubItems(4).Text))
        Dim D As Byte() = File.ReadAllBytes(カートリッジ(False))
        ' Writes 26 ASCII bytes into the hidden sector, at offset &H54 of the single-game image.
        System.Text.Encoding.ASCII.GetBytes("01/15/200410:00:00LAW00123", 0, 26, D, &H120054)
        L = 判定(一時ファイル("g.gbm", D))
        Assert.Equal({"1", "GAME A", "01/15/2004", "LAW00123", "正規品です。"}, 行(L, 0))
        '書換は2007年3月に終わった：2008年の日付は単体でもメニューの項目でもコピー品
        System.Text.Encoding.ASCII.GetBytes("2008", 0, 4, D, &H12005A)
        Assert.Equal("コピー品です。 書換日：X", 行(判定(一時ファイル("h.gbm", D)), 0)(4))
        D = File.ReadAllBytes(カートリッジ(True))
        ' The same kind of record is placed in the menu area at &H1C3BF, and the test checks how
        ' row 0 is judged.
        System.Text.Encoding.ASCII.GetBytes("01/15/200810:00:00LAW00123", 0, 26, D, &H1C3BF)
        Assert.Equal("コピー品です。 書換日：X", 行(判定(一時ファイル("i.gbm", D)), 0)(4))
    End Sub

    <Fact>
    Sub デバッグ_デバイスIDとブートセクターの読込と書込()
        Dim C As String = カートリッジ(True)
        Dim F As Form1 = 接続済み(C)
        実行(F, "デバッグ_フラッシュデバイス読込_Click")
        実行(F, "デバッグ_ブートセクター読込_Click")
        Dim L As String() = ログ(F)
        Assert.Contains("メーカー(C2)：C2", L)
        Assert.Contains("デバイス(89)：89", L)
        ' The hidden sector starts with the three table entries listed for カートリッジ(True).
        Assert.Contains(L, Function(X) X.StartsWith("000000 : A8 00 00 2D 04 00 A9 8C 04 FF "))
        ' The bytes run from 255 down to 0. The first one is $FF, which HIDDEN_SECTOR_WRITE skips,
        ' and the CRC check still passes.
        Dim H As Byte() = Enumerable.Range(0, 256).Select(Function(I) CByte(255 - I)).ToArray()
        応答(一時ファイル("boot.bin", H))
        実行(F, "デバッグ_ブートセクター書込100_Click")
        ' The lines after those logged earlier, plus one more, must be exactly these four steps,
        ' with BOOT padded to seven characters.
        Assert.Equal({"01/04 BOOT   ブートセクター：イレース", "02/04 BOOT   ブートセクター：イレース確認 [OK]",
                      "03/04 BOOT   ブートセクター：書込", "04/04 BOOT   ブートセクター：書込確認 CRC32 [OK]"}, ログ(F).Skip(L.Length + 1))
        切断(F)
        Assert.Equal(H, 部分(File.ReadAllBytes(C), &H120000, 256))
    End Sub

    <Fact>
    Sub デバッグ_イレースのみと_イレースしてからの書込()
        Dim C As String = カートリッジ(True)
        Dim F As Form1 = 接続済み(C)
        実行(F, "デバッグ_フラッシュイレースのみ_Click")
        Assert.Contains("02/02 00-0F  フラッシュ：イレース確認 [OK]", ログ(F))
        応答(一時ファイル("b.gb", ゲームB))
        実行(F, "デバッグ_フラッシュイレース書込_Click")
        ' ゲームB is 128Kbyte, so FLASH_WRITE labels the sectors 00-01.
        Assert.Contains("04/10 00-01  フラッシュ：書込確認 CRC32 [OK]", ログ(F))
        切断(F)
        Dim D As Byte() = File.ReadAllBytes(C)
        Assert.Equal(ゲームB, 部分(D, 0, &H20000))
        ' Everything past the written image stays erased.
        Assert.True(部分(D, &H20000, &HE0000).All(Function(X) X = &HFF))
    End Sub

    <Fact>
    Sub デバッグ_全セーブデータの読込と書込とデータ保存()
        Dim C As String = カートリッジ(True)
        Dim F As Form1 = 接続済み(C)
        Dim P1 As String = 出力先("s1.sav")
        実行(F, "デバッグ_全セーブデータ読込20000_Click")
        Dim P2 As String = 出力先("s2.sav")
        実行(F, "デバッグ_データ保存_Click")
        Dim S As Byte() = 部分(File.ReadAllBytes(C), &H100000, &H20000)
        Assert.Equal(S, File.ReadAllBytes(P1))
        Assert.Equal(S, File.ReadAllBytes(P2))
        ' Reversed so that the written save differs from what the cartridge held.
        Array.Reverse(S)
        応答(一時ファイル("s3.sav", S))
        実行(F, "デバッグ_全セーブデータ書込20000_Click")
        Assert.Contains("02/02 SRAM   セーブデータ：書込確認 CRC32 [OK]", ログ(F))
        切断(F)
        Assert.Equal(S, 部分(File.ReadAllBytes(C), &H100000, &H20000))
    End Sub

    <Fact>
    Sub IDがC2_89でないカートリッジはどの処理も断る()
        ' A plain ROM rather than a GBメモリ image, so the ID check fails.
        Dim C As String = 一時ファイル("b.gb", ゲームB)
        Dim F As Form1 = 接続済み(C)
        For Each H As String In {"全バックアップToolStripMenuItem_Click", "復元ToolStripMenuItem1_Click",
                                 "GBメモリNPMMENU吸い出しToolStripMenuItem_Click", "デバッグ_ブートセクター読込_Click",
                                 "デバッグ_ブートセクター書込100_Click", "デバッグ_フラッシュイレースのみ_Click",
                                 "デバッグ_フラッシュイレース書込_Click", "デバッグ_全セーブデータ読込20000_Click",
                                 "デバッグ_全セーブデータ書込20000_Click"}
            実行(F, H)
        Next
        Dim J As New コピー品判定()
        実行(J, "コピー品判定_Load")
        実行(F, "Button_ROM情報_Click")
        ' The nine handlers and the copy check each log the refusal once; the ROM information
        ' button logs a different error.
        Assert.Equal(10, ログ(F).Count(Function(L) L = "GBメモリカートリッジの認識ができません。"))
        Assert.Contains("GBメモリカートリッジ認識エラー", ログ(F))
        Assert.Empty(表示メッセージ)
        切断(F)
        ' No operation altered the file.
        Assert.Equal(ゲームB, File.ReadAllBytes(C))
    End Sub

End Class
