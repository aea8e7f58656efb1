' Drives two cartridge tabs of the form: multi-title memory cartridges (GBM) and MMM01 cartridges.
' On the GBM tab, the info button reads the cartridge and fills ListView_GBM_ROM情報 with one row
' per title, either from the menu table or from a single standard header. The selected row index
' then drives the dump, save-read and save-write buttons. Each of those sends a selection command
' built from that index and reads the header again. The read helpers leave their result in the
' shared ReadData buffer, which the handlers parse, checksum or save right after each read, and
' B_BLOCK filled by the info step is reused by the later save handlers. The MMM01 info handler
' keeps header facts in MMM01_ fields or hands off to another tab for other mapper numbers.
Option Strict On

Partial Public Class Form1
    Inherits Form

    '======================================================================================================================
    'GBM BEGIN
    '======================================================================================================================
    Private Sub Button_ROM情報_Click(
        sender As Object, e As EventArgs) Handles Button_GBM_ROM情報取得.Click

        ' Rows are cleared first so a failed check below never leaves rows from the previous
        ' cartridge selectable.
        ListView_GBM_ROM情報.Items.Clear()

        ' The device command is sent before the 256-byte read, and the reset command follows it,
        ' so the first two bytes of that read are what the identity check below inspects.
        DEVICE_READ_CMD()

        '256バイト読込
        GBM_ROM_READ(256)
        FLASH_RESET_CMD()

        'ロゴ確認
        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H89 Then

            ' This failure path puts the UI back to its no-cartridge state: the ROM and save
            ' groups are disabled, only the info button is enabled, and the button labels return
            ' to row 0.
            LIST_MSG("GBメモリカートリッジ認識エラー")
            LIST_COLOR(Color.Red)
            LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")

            ListView_GBM_ROM情報.Items.Clear()

            ROM_SRAM_イネーブル(False)
            ROM情報_カセット交換_イネーブル(True, False)
            Button_GBM_ROM吸い出し.Text = "[No.0] 吸い出し"
            Button_GBM_セーブ読込.Text = "[No.0] 読込"
            Button_GBM_セーブ書込.Text = "[No.0] 書込"

            カセット交換ポート設定()
            Exit Sub

        End If

        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(&HF)
        ' The command sequence ending in &H8 and a &H4000-byte read loads the first 16 KB that
        ' GB_ROM_TITLE_ID, GB_ROGO_SUM and the size helpers below parse out of ReadData.
        CMD_09()
        CMD(&H4)
        CMD(&H8)
        GBM_ROM_READ(&H4000)

        Dim RomTitleID_ST() As String
        ReDim RomTitleID_ST(1)

        RomTitleID_ST = GB_ROM_TITLE_ID(ReadData)

        'マルチメニュー対応(ロゴNGの場合)
        If RomTitleID_ST(0) = "NPMENU" OrElse
            RomTitleID_ST(0) = "NP M-MENU" Then

            '不要なデータを削除しロード時間を短縮する
            GBM_ROM_READ(&H20000)

            '曲数を検索する
            Dim NumList As Byte
            ' Menu entries sit every 512 bytes from &H1C000 to &H1CFFF, so at most 8 are counted;
            ' a first byte of &HFF ends the list. Example: entries at &H1C000 and &H1C200, then
            ' &HFF at &H1C400, give NumList = 2.
            NumList = 0
            For i = &H1C000 To &H1CFFF Step 512
                If ReadData(i) = &HFF Then
                    Exit For
                End If
                ' NumList is a Byte, so the sum is computed as Integer and narrowed back with
                ' CByte; with at most 8 steps it stays in range.
                NumList = CByte(NumList + 1I)
            Next

            'データ登録
            For i = 0 To NumList - 1I

                'INDEX
                INDEX(i) = ReadData(&H1C000 + i * 512I)

                'ブロック数(0x1810Bブロックサイズは不明)
                F_BLOCK(i) = CStr(ReadData(&H1C003 + i * 512I))
                ' The save size is a 16-bit little-endian value at offsets +5 (low) and +6 (high).
                ' Dividing by 64 gives B_BLOCK; example: low &H80, high &H00 gives 128 / 64 = 2.
                ' Because "/" yields a Double, a value below 64 is stored as a fraction such as
                ' "0.5".
                Dim KB1 As Integer
                KB1 = ReadData(&H1C006 + i * 512I) * &H100
                Dim KB2 As Integer
                KB2 = ReadData((&H1C005 + i * 512I))
                B_BLOCK(i) = CStr((KB1 + KB2) / 64)
                Dim SRAM_EEP As String '(1ブロック=8Kbyte
                ' Any nonzero block count is shown as SRAM; menu entries never get an EEPROM or
                ' mapper label, so the mapper column is always "-".
                If CDbl(B_BLOCK(i)) = 0 Then
                    SRAM_EEP = "-"
                Else
                    SRAM_EEP = "SRAM"
                End If

                'ROMタイトル抽出(ROMタイトル+SRAMサイズ+EEPROMサイズ=44byte)
                ROM_TITLE(i) = GB_TITLE(ReadData, &H1C013 + i * 512I, 44)

                ' Column order is index, title, ROM blocks, save blocks, mapper, save type; the
                ' standard-header branch below fills the same six columns.
                Dim itm1(5) As String
                'アイテムの設定
                itm1(0) = CStr(INDEX(i))
                itm1(1) = ROM_TITLE(i)
                itm1(2) = F_BLOCK(i)
                itm1(3) = B_BLOCK(i)
                itm1(4) = "-"
                itm1(5) = SRAM_EEP

                'ListViewに追加する
                ListView_GBM_ROM情報.Items.Add _
                    (New ListViewItem(itm1))

            Next

            LIST_MSG("カートリッジ認識ＯＫ")
            LIST_MSG("")

            ' Selecting the first row raises SelectedIndexChanged, which writes its number into
            ' the button labels. A menu whose first entry is the end marker adds no row.
            If ListView_GBM_ROM情報.Items.Count > 0 Then
                ListView_GBM_ROM情報.Items(0).Selected = True
            End If
            ' Focusing the list keeps the highlighted first row visible as selected, so the action
            ' buttons can use it at once.
            ListView_GBM_ROM情報.Select()


            ' The two enable calls always take opposite values here and on the failure paths: with
            ' a cartridge recognised, the action groups and the exchange button are on and the
            ' info button is off.
            ROM_SRAM_イネーブル(True)
            ROM情報_カセット交換_イネーブル(False, True)

            カセット交換ポート設定()
            Return

        End If

        'ROGOシュムの検索
        If GB_ROGO_SUM(ReadData) = &H1546 Then

            'INDEX
            INDEX(0) = 0

            'マッパーの種類とSRAMの種類
            Dim MBC(1) As Integer
            ' GB_MBC returns two codes: index 0 is the mapper number tested throughout this file,
            ' and index 1 is the save-chip code used for the SRAM type.
            MBC = GB_MBC(ReadData)

            '拡張マッパーのST変換
            Dim EMBC_ST As String
            EMBC_ST = MBC_TYPE_ST(MBC(0))

            'MBC2はRAMをMBC2に内蔵 MBC2以外はSRAMの種類を取得
            Dim SRAM_ST As String
            ' Mapper 2 is labelled with built-in RAM regardless of the save-chip code; all other
            ' mappers take the label from SRAM_TYPE_ST.
            If MBC(0) = 2 Then
                SRAM_ST = "内蔵RAM"
            Else
                SRAM_ST = SRAM_TYPE_ST(MBC(1))
            End If

            'ROMサイズの取得
            'Rom総容量(1MBage)
            Dim RomSize As Integer
            RomSize = GB_ROM_SIZE(ReadData)

            '総容量が1MBageより少ないとき1となる
            If RomSize < &H20000 Then
                ' ROM blocks are 128 KB (&H20000) with a floor of one. Example: RomSize &H80000
                ' gives 4, and &H8000 gives 1.
                F_BLOCK(0) = CStr(1)
            Else
                F_BLOCK(0) = CStr(RomSize / &H20000)
            End If

            'SRAMサイズの取得
            Dim SramSize As Integer
            SramSize = GB_SRAM_SIZE(ReadData)

            'データ容量(1ブロック=8Kbyte)
            If MBC(0) = 2 OrElse MBC(0) = 7 Then
                ' Mappers 2 and 7 always report one save block whatever the header size, and
                ' mapper 3 is capped at 8 blocks. Example: SramSize &H8000 gives &H8000 / &H2000 =
                ' 4, and &H20000 gives 8.
                B_BLOCK(0) = CStr(1)
            ElseIf MBC(0) = 3 Then
                If SramSize >= &H10000 Then
                    B_BLOCK(0) = CStr(8)
                Else
                    B_BLOCK(0) = CStr(SramSize / &H2000)
                End If
            Else
                ' For other mappers, zero stays zero, any size below 8 KB rounds up to one block,
                ' and larger sizes are divided by &H2000. Example: &H800 gives 1.
                If SramSize = 0 Then
                    B_BLOCK(0) = CStr(0)
                ElseIf SramSize > 0 AndAlso SramSize < &H2000 Then
                    B_BLOCK(0) = CStr(1)
                Else
                    B_BLOCK(0) = CStr(SramSize / &H2000)
                End If
            End If

            'ROMタイトルの抽出
            ROM_TITLE(0) = RomTitleID_ST(0)

            Dim itm1(5) As String

            'アイテムの設定
            itm1(0) = CStr(INDEX(0))
            itm1(1) = ROM_TITLE(0)
            itm1(2) = F_BLOCK(0)
            itm1(3) = B_BLOCK(0)
            itm1(4) = EMBC_ST
            itm1(5) = SRAM_ST

            'ListViewに追加する
            ListView_GBM_ROM情報.Items.Add _
                (New ListViewItem(itm1))

            LIST_MSG("カートリッジ認識ＯＫ")
            LIST_MSG("")

            ' Selection is not guarded here because the single row was just added.
            ListView_GBM_ROM情報.Items(0).Selected = True
            ListView_GBM_ROM情報.Select()

            ROM_SRAM_イネーブル(True)
            ROM情報_カセット交換_イネーブル(False, True)

            カセット交換ポート設定()
            Return
        End If

        ' Reached when the header is neither a menu title nor passes the logo sum; this does the
        ' same UI reset as the early identity failure.
        LIST_MSG("カートリッジ認識エラー")
        LIST_COLOR(Color.Red)
        LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
        LIST_COLOR(Color.Red)
        LIST_MSG("")

        ListView_GBM_ROM情報.Items.Clear()

        ROM_SRAM_イネーブル(False)
        ROM情報_カセット交換_イネーブル(True, False)
        Button_GBM_ROM吸い出し.Text = "[No.0] 吸い出し"
        Button_GBM_セーブ読込.Text = "[No.0] 読込"
        Button_GBM_セーブ書込.Text = "[No.0] 書込"

        カセット交換ポート設定()
    End Sub

    ''' <summary>
    ''' Keeps the three action button labels in step with the selected row; the handlers still read
    ''' the index from SelectedItems themselves.
    ''' </summary>
    Private Sub ListView_ROM情報_SelectedIndexChanged(
        sender As Object, e As EventArgs) Handles ListView_GBM_ROM情報.SelectedIndexChanged

        ' Clearing the list or deselecting raises this event with no selection, so it returns and
        ' leaves the labels as they were.
        If ListView_GBM_ROM情報.Items.Count = 0 OrElse
            ListView_GBM_ROM情報.SelectedItems.Count = 0 Then
            Return
        End If

        Dim selectNo As Integer = ListView_GBM_ROM情報.SelectedItems(0).Index

        'No.
        Button_GBM_ROM吸い出し.Text = "[No." & CStr(selectNo) & "] 吸い出し"
        Button_GBM_セーブ読込.Text = "[No." & CStr(selectNo) & "] 読込"
        Button_GBM_セーブ書込.Text = "[No." & CStr(selectNo) & "] 書込"

    End Sub

    ''' <summary>
    ''' Enables or disables the ROM dump group and the save read/write group together.
    ''' </summary>
    Public Sub ROM_SRAM_イネーブル(TF As Boolean)
        GroupBox_GBM_ROM吸い出し.Enabled = TF
        GroupBox_GBM_セーブ読書.Enabled = TF
    End Sub

    ''' <summary>
    ''' TF1 drives the info button and TF2 the exchange button; callers pass opposite values, so
    ''' only one of them is usable at a time.
    ''' </summary>
    Public Sub ROM情報_カセット交換_イネーブル(TF1 As Boolean, TF2 As Boolean)
        Button_GBM_ROM情報取得.Enabled = TF1
        Button_GBM_カートリッジ交換.Enabled = TF2
    End Sub

    Private Sub Button_カセット交換_Click(
        sender As Object, e As EventArgs) Handles Button_GBM_カートリッジ交換.Click

        ' Clearing the rows and disabling both groups forces the info button to be used again
        ' before any dump or save action on the next cartridge.
        ListView_GBM_ROM情報.Items.Clear()

        GroupBox_GBM_ROM吸い出し.Enabled = False
        GroupBox_GBM_セーブ読書.Enabled = False

        LIST_MSG("カートリッジを交換してください。")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        ROM情報_カセット交換_イネーブル(True, False)
        カセット交換ポート設定()

    End Sub

    ''' <summary>
    ''' Dumps the selected title: it selects the title, reads its header, dumps the ROM, checks the
    ''' dump against the header sum, and offers to save the result.
    ''' </summary>
    Private Sub Button_ROM吸い出し_Click(
        sender As Object, e As EventArgs) Handles Button_GBM_ROM吸い出し.Click

        '選択されている行
        If ListView_GBM_ROM情報.SelectedItems.Count = 0 Then
            LIST_MSG("吸い出すタイトルNoを選択してください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            Return
        End If

        ボタンイネーブル(False)

        ' The row index becomes the selection command &HC0 + index, so row 3 sends &HC3; the same
        ' command is built in both save handlers.
        Dim selectNo As Integer = ListView_GBM_ROM情報.SelectedItems(0).Index

        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(&HF)
        CMD_09()
        CMD(CByte(&HC0 + selectNo))
        CMD(&H8)
        GBM_ROM_READ(&H4000)

        Dim RomTitleID_ST() As String
        ReDim RomTitleID_ST(1)

        RomTitleID_ST = GB_ROM_TITLE_ID(ReadData)

        Dim MBC(1) As Integer
        MBC = GB_MBC(ReadData)

        'Rom総容量(1MBage)
        Dim RomSize As Integer = GB_ROM_SIZE(ReadData)

        ' The header sum and file extension are taken from the header read just above, before the
        ' dump replaces the buffer.
        Dim H_sum As Integer = GB_HEAD_SUM()
        Dim HEAD As String = GB_HEAD()
        '吸い出し開始
        LIST_MSG("ROM：[No." & CStr(selectNo) & "] 吸い出し開始")
        LIST_COLOR(Color.Blue)

        'タイトル名
        LIST_MSG("ROM：" & RomTitleID_ST(0))

        'ROMサイズの表示
        LIST_MSG("ROM：" & CStr(RomSize / 1024) & "Kbyte " & _
                      "($" & Hex(RomSize) & ")")

        LIST_MSG("ROM：吸い出し中")
        ' DoEvents lets the log list repaint its messages before the blocking dump starts.
        Application.DoEvents()

        'ROM吸い出し
        GBM_ROM_DUMP(MBC(0), RomSize)

        '最終行に表示されたDUMY行を削除
        Dim lastIndex As Integer = ListView1.Items.Count - 1
        Dim itm1 As New ListViewItem()
        itm1 = ListView1.Items(lastIndex)
        ' The dump routine leaves a placeholder row at the end of ListView1; it is removed so the
        ' log resumes right after the progress output.
        ListView1.Items.Remove(itm1)

        ' The sum is computed over the dumped data and compared with the header value H_sum. A
        ' mismatch asks before saving, except for menu titles.
        Dim sum As Integer = GB_SUM_CLC()
        Dim sum_ng As Boolean

        'ROMサムチェック
        If H_sum = sum Then
            LIST_MSG("ROM：サムOK " & Hex(H_sum).PadLeft(4, "0"c) & "(" & Hex(sum).PadLeft(4, "0"c) & ")")
            sum_ng = False
        Else
            LIST_MSG("ROM：サムNG " & Hex(H_sum).PadLeft(4, "0"c) & "(" & Hex(sum).PadLeft(4, "0"c) & ")")
            LIST_COLOR(Color.Red)
            sum_ng = True
            'マルチメニュー(NP M-MENU)はサムチェックが機能しないので、サム不一致を抑止する
            'ただし、マルチメニューのサムはPCから吸い出すデータと一致しており、データ自体は正常です。
            If RomTitleID_ST(0) = "NPMENU" OrElse
                RomTitleID_ST(0) = "NP M-MENU" Then
                LIST_MSG("ROM：マルチメニュー(NP M-MENU)の場合、サムは一致しません")
                LIST_COLOR(Color.Red)
                sum_ng = False
            End If
        End If

        '吸い出し完了
        LIST_MSG("ROM：[No." & CStr(selectNo) & "] 吸い出し完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        ' The default is Yes, so a matching sum saves without asking; only a mismatch shows the
        ' Yes/No prompt.
        Dim box As MsgBoxResult = MsgBoxResult.Yes

        If sum_ng Then
            box = MsgBox("サム不一致です。" & vbCrLf & "保存しますか？",
                       CType(MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, MsgBoxStyle),
                       "サム不一致")
        End If

        If box = MsgBoxResult.Yes Then
            'ファイル保存
            ファイル保存(ReadData, RomTitleID_ST(0), "GBファイル|*." & HEAD)
        End If

        カセット交換ポート設定()
        ボタンイネーブル(True)

    End Sub

    ''' <summary>
    ''' Reads a title's save twice and compares the CRC32 of both reads; with the save checkbox on,
    ''' it then offers to save the second read.
    ''' </summary>
    Private Sub Button_SRAM読込_Click(sender As Object, e As EventArgs) Handles Button_GBM_セーブ読込.Click

        '選択されている行
        If ListView_GBM_ROM情報.SelectedItems.Count = 0 Then
            LIST_MSG("セーブデータを読み込むタイトルNoを選択してください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            Return
        End If

        Dim selectNo As Integer = ListView_GBM_ROM情報.SelectedItems(0).Index

        ' B_BLOCK comes from the info listing, so a title listed with zero save blocks is refused
        ' before any hardware access.
        If CDbl(B_BLOCK(selectNo)) = 0 Then
            LIST_MSG("[No." & CStr(selectNo) & "]はセーブデータがありません。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            Return
        End If

        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(&HF)
        CMD_09()
        CMD(CByte(&HC0 + selectNo))
        CMD(&H8)
        GBM_ROM_READ(&H4000)

        Dim RomTitleID_ST() As String
        ReDim RomTitleID_ST(1)

        RomTitleID_ST = GB_ROM_TITLE_ID(ReadData)

        Dim MBC(1) As Integer
        MBC = GB_MBC(ReadData)

        'セーブデータ拡張デバイス名(MBC2はRAM内蔵)
        Dim ROM_RAM_NAME As String
        ROM_RAM_NAME = ""
        ' Save-chip codes 1, 2 and 3 map to device names for the log; any other code leaves the
        ' name empty.
        If MBC(1) = 1 Then
            ROM_RAM_NAME = "EEPROM"
        ElseIf MBC(1) = 2 Then
            ROM_RAM_NAME = "SRAM"
        ElseIf MBC(1) = 3 Then
            ROM_RAM_NAME = "MBC2内蔵RAM"
        End If

        'Rom総容量(1MBage)
        Dim RomSize As Integer = GB_ROM_SIZE(ReadData)

        'RAMサイズ
        Dim ramsize As Integer
        ' Mapper 2 is fixed at 512 bytes, and mapper 7 at 256 bytes for a 1 MB (&H100000) ROM and
        ' 512 otherwise. Other mappers use the listed block count times 8 KB; example: B_BLOCK "4"
        ' gives &H8000 bytes.
        If MBC(0) = 2 Then
            ramsize = 512
        ElseIf MBC(0) = 7 Then
            If RomSize = &H100000 Then
                ramsize = 256
            Else
                ramsize = 512
            End If
        Else
            'セーブデータ総容量
            ramsize = CInt(CDbl(B_BLOCK(selectNo)) * &H2000)
        End If

        ' A zero size exits before ボタンイネーブル(False), so the buttons never need to be re-enabled on
        ' this path.
        If ramsize = 0 Then
            MsgBox("[No." & CStr(selectNo) & "]はセーブデータがありません。", MsgBoxStyle.Exclamation, "セーブデータエラー")
            LIST_MSG("セーブデータ：読込キャンセル")
            LIST_MSG("")
            カセット交換ポート設定()
            Exit Sub
        End If

        ボタンイネーブル(False)

        '読み込み開始
        'タイトル名
        LIST_MSG("セーブデータ：[No." & CStr(selectNo) & "] 読込開始")

        LIST_COLOR(Color.Blue)

        LIST_MSG("セーブデータ：" & RomTitleID_ST(0))

        ' Sizes of 1 KB or more are logged in Kbyte (for example &H8000 as "32Kbyte"); smaller
        ' ones, such as the 256- and 512-byte cases, are logged in bytes.
        If ramsize >= &H400 Then
            LIST_MSG("セーブデータ：" & ROM_RAM_NAME & " " & _
                           CStr(ramsize / 1024) & "Kbyte " & _
                           "($" & Hex(ramsize) & ")")
        Else
            LIST_MSG("セーブデータ：" & ROM_RAM_NAME & " " & _
                           CStr(ramsize) & "byte " & _
                           "($" & Hex(ramsize) & ")")
        End If

        Application.DoEvents()
        '1回目
        LIST_MSG("セーブデータ：読込中(1回目)")
        My.Application.DoEvents()
        ' The CRC covers all of ReadData as the read left it. It must be taken now because the
        ' second read reuses the same buffer.
        GBM_SRAM_READ(MBC(0), ramsize, True)
        Dim R_CRC1 As String
        R_CRC1 = CRC計算(ReadData, 0, ReadData.Length - 1)
        '2回目
        LIST_MSG("セーブデータ：読込中(2回目)")
        My.Application.DoEvents()
        GBM_SRAM_READ(MBC(0), ramsize, True)
        Dim R_CRC2 As String
        R_CRC2 = CRC計算(ReadData, 0, ReadData.Length - 1)

        If CheckBox_GBM_DUMP.Checked Then
            'ダンプ表示(2)
            ダンプ表示2(0, ramsize)
        End If

        ' The label shows the second read's CRC, which matches the data that would be saved.
        Label_GBM_R_CRC.Text = R_CRC2

        Dim CRC_NG As Boolean
        If R_CRC1 = R_CRC2 Then
            LIST_MSG("セーブデータ：読込状況 [読込OK 1回目と2回目のCRC32一致]")
            CRC_NG = False
        Else
            LIST_MSG("セーブデータ：読込状況 [読込NG 1回目と2回目のCRC32不一致]")
            LIST_COLOR(Color.Red)
            CRC_NG = True
        End If
        LIST_MSG("セーブデータ：[No." & CStr(selectNo) & "] 読込完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        If CheckBox_GBM_保存.Checked = True Then

            ' As with the dump, a matching CRC saves without a prompt; only a mismatch asks.
            Dim box As MsgBoxResult = MsgBoxResult.Yes

            If CRC_NG Then
                box = MsgBox("CRC32不一致です。" & vbCrLf & "保存しますか？",
                       CType(MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, MsgBoxStyle),
                       "CRC32不一致")
            End If

            If box = MsgBoxResult.Yes Then
                'ファイル保存
                ファイル保存(ReadData, RomTitleID_ST(0), "SAVファイル|*.sav")
            End If

        End If

        カセット交換ポート設定()

        ボタンイネーブル(True)

    End Sub

    ''' <summary>
    ''' Writes a chosen .sav file to the selected title's save memory, sized to the save capacity,
    ''' then reads it back and compares the CRC32 with the data that was written.
    ''' </summary>
    Private Sub Button_SRAM書込_Click(sender As Object, e As EventArgs) Handles Button_GBM_セーブ書込.Click

        '選択されている行
        If ListView_GBM_ROM情報.SelectedItems.Count = 0 Then
            LIST_MSG("セーブデータを書き込むタイトルNoを選択してください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            Return
        End If
        Dim selectNo As Integer = ListView_GBM_ROM情報.SelectedItems(0).Index

        ' The empty-save check comes before the file dialog, so no file is asked for when the
        ' title has no save.
        If CDbl(B_BLOCK(selectNo)) = 0 Then
            LIST_MSG("[No." & CStr(selectNo) & "]はセーブデータがありません。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            Return
        End If

        'SAVファイル選択(ファイル名を.savに変更している場合は「*.sav」を消す)
        If ファイルを開く("SAVファイル|*.sav") = False Then
            Exit Sub
        End If

        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(&HF)
        CMD_09()
        CMD(CByte(&HC0 + selectNo))
        CMD(&H8)
        GBM_ROM_READ(&H4000)

        Dim RomTitleID_ST() As String
        ReDim RomTitleID_ST(1)

        RomTitleID_ST = GB_ROM_TITLE_ID(ReadData)

        'セーブマッパー検索
        Dim MBC(1) As Integer
        MBC = GB_MBC(ReadData)

        'セーブデータ拡張デバイス名(MBC2はRAM内蔵)
        Dim ROM_RAM_NAME As String
        ROM_RAM_NAME = ""
        If MBC(1) = 1 Then
            ROM_RAM_NAME = "EEPROM"
        ElseIf MBC(1) = 2 Then
            ROM_RAM_NAME = "SRAM"
        ElseIf MBC(1) = 3 Then
            ROM_RAM_NAME = "MBC2内蔵RAM"
        End If

        'Rom総容量(1MBage)
        Dim RomSize As Integer = GB_ROM_SIZE(ReadData)

        'RAMサイズ
        Dim ramsize As Integer = GB_SRAM_SIZE(ReadData)

        ' Unlike the read handler, the size here starts from the header's SRAM size rather than
        ' from B_BLOCK. Mapper 3 is capped at &H10000, and mappers 2 and 7 use the same fixed
        ' sizes as the read.
        If MBC(0) = 2 Then
            ramsize = 512
        ElseIf MBC(0) = 3 Then
            If ramsize >= &H10000 Then
                ramsize = &H10000
            End If
        ElseIf MBC(0) = 7 Then
            If RomSize = &H100000 Then
                ramsize = 256
            Else
                ramsize = 512
            End If
        End If

        If ramsize = 0 Then
            MsgBox("No." & CStr(selectNo) & " はセーブデータがありません。", MsgBoxStyle.Exclamation, "セーブデータエラー")
            LIST_MSG("セーブデータ：書込キャンセル")
            LIST_MSG("")
            カセット交換ポート設定()
            Exit Sub
        End If

        ボタンイネーブル(False)

        'データサイズ合わせ
        If WriteData.Length >= ramsize Then
            ReDim Preserve WriteData(ramsize - 1)
        Else
            Dim WriteData2(ramsize - 1) As Byte
            For i = 0 To ramsize - 1
                WriteData2(i) = &HFF
            Next
            For i = 0 To WriteData.Length - 1
                WriteData2(i) = WriteData(i)
            Next
            WriteData = CType(WriteData2.Clone(), Byte())
        End If

        '書き込みデータCRC32の計算
        Dim W_CRC As String
        ' The CRC is taken after sizing, so the readback, which covers ramsize bytes of save
        ' memory, can match it exactly.
        W_CRC = CRC計算(WriteData, 0, WriteData.Length - 1)
        Label_GBM_W_CRC.Text = W_CRC

        LIST_MSG("セーブデータ：[No." & CStr(selectNo) & "] 書込開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("セーブデータ：" & RomTitleID_ST(0))
        If ramsize >= &H400 Then
            LIST_MSG("セーブデータ：" & ROM_RAM_NAME & " " & _
                           CStr(ramsize / 1024) & "Kbyte " & _
                           "($" & Hex(ramsize) & ")")
        Else
            LIST_MSG("セーブデータ：" & ROM_RAM_NAME & " " & _
                           CStr(ramsize) & "byte " & _
                           "($" & Hex(ramsize) & ")")
        End If

        LIST_MSG("セーブデータ：書込中")
        Application.DoEvents()

        ' Mapper 2 and mapper 7 use their own write routines, and mapper 7 is also verified
        ' through its own EEPROM read. Every branch ends with a readback into ReadData for the CRC
        ' comparison.
        If MBC(0) = 2 Then
            GB_RAM_WRITE_MBC2()
            LIST_MSG("セーブデータ：書込確認中")
            My.Application.DoEvents()
            GBM_SRAM_READ(MBC(0), ramsize, False)
        ElseIf MBC(0) = 7 Then
            GB_EEP_ALL_WRITE(ramsize)
            LIST_MSG("セーブデータ：書込確認中")
            My.Application.DoEvents()
            GB_EEP_READ(ramsize)
        Else
            ' For the general case, ramsize and the mapper number are passed to GBM_SRAM_WRITE.
            ' The readback uses the same read routine as the save-read handler, with False instead
            ' of True as its last argument.
            GBM_SRAM_WRITE(MBC(0), ramsize, 2, True)
            LIST_MSG("セーブデータ：書込確認中")
            My.Application.DoEvents()
            GBM_SRAM_READ(MBC(0), ramsize, False)
        End If

        Dim R_CRC2 As String
        R_CRC2 = CRC計算(ReadData, 0, ReadData.Length - 1)

        If R_CRC2 = W_CRC Then
            LIST_MSG("セーブデータ：書込状況 [書込OK CRC32一致]")
        Else
            LIST_MSG("セーブデータ：書込状況 [書込NG CRC32不一致]")
            LIST_COLOR(Color.Red)
        End If

        LIST_MSG("セーブデータ：[No." & CStr(selectNo) & "] 書込完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        カセット交換ポート設定()

        ボタンイネーブル(True)

    End Sub
    '======================================================================================================================
    'MMM01 BEGIN
    '======================================================================================================================

    Private Sub Button_MMM01_ROM_INFO_Click(
        sender As Object, e As EventArgs) Handles Button_MMM01_ROM情報取得.Click

        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(&HD + &H1)
        カメレオン入出力ポート設定(&HFF - &H1)
        カメレオン制御ポート設定(&H8 + &H2 + &H1)

        ' The MMM01 path does not use the GBM read helpers: the ports are set directly (control
        ' &HE, data &HFE, then control &HB) and the first &H4000 bytes are read into a freshly
        ' sized ReadData.
        ReDim ReadData(&H4000 - 1)
        データ読取(ReadData, 0I, &H4000)

        'ロゴ確認
        If GB_ROGO_SUM(ReadData) <> &H1546 Then
            LIST_MSG("カートリッジ認識エラー")
            LIST_COLOR(Color.Red)
            LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            ' Unlike the GBM failure path, no button or label state is changed here, so the info
            ' button stays enabled for a retry.
            Exit Sub
        End If

        Dim MBC(1) As Integer
        MBC = GB_MBC(ReadData)

        'MMM01
        If MBC(0) = 10 Then
            ' MMM01 is mapper 10. The title, save type, sizes, header sum and extension are kept
            ' in the MMM01_ fields for the MMM01 dump and save actions.
            Dim RomTitleID_ST(1) As String
            RomTitleID_ST = GB_ROM_TITLE_ID(ReadData)
            'ROMタイトル
            MMM01_ROM_TITLE = RomTitleID_ST(0)

            'SAVチップ
            Dim SAV_ChipST As String
            If MBC(1) = 1 Then
                SAV_ChipST = " + EEPROM"
                MMM01_RAM_TYPE = "EEPROM"
            ElseIf MBC(1) = 2 Then
                SAV_ChipST = " + SRAM"
                MMM01_RAM_TYPE = "SRAM"
            ElseIf MBC(1) = 3 Then
                SAV_ChipST = " + MBC2内蔵RAM"
                MMM01_RAM_TYPE = "MBC2内蔵RAM"
            Else
                SAV_ChipST = ""
                MMM01_RAM_TYPE = ""
            End If

            Dim Rom_Size As Integer = GB_ROM_SIZE(ReadData)
            MMM01_ROM_SIZE = Rom_Size

            Dim Sav_Size As Integer = GB_SRAM_SIZE(ReadData)
            MMM01_RAM_SIZE = Sav_Size

            MMM01_HEAD_SUM = GB_HEAD_SUM()

            MMM01_拡張子 = GB_HEAD()

            Label_MMM01_TITLE.Text = RomTitleID_ST(0)
            Label_MMM01_CHIP.Text = "ROM + MMM01" & SAV_ChipST
            Label_MMM01_ROMSIZE.Text = CStr(Rom_Size / 1024) & "Kbyte"
            ' Both sizes are divided by 1024, so a save smaller than 1 KB shows as a fraction, and
            ' a cartridge without a save shows 0.
            Label_MMM01_RAMSIZE.Text = CStr(Sav_Size / 1024) & "Kbyte"

            LIST_MSG("カートリッジ認識ＯＫ")
            LIST_MSG("")

            GroupBox_MMM01_ROM吸い出し.Enabled = True
            GroupBox_MMM01_セーブ読書.Enabled = True
            Button_MMM01_カートリッジ交換.Enabled = True
            Button_MMM01_ROM情報取得.Enabled = False

            Exit Sub
        End If

        ' Other mapper numbers are handed to the tab that handles them: this group goes to tab 2,
        ' and that tab's info button is enabled and clicked so it re-reads the cartridge itself.
        If MBC(0) = 0 OrElse
            MBC(0) = 1 OrElse
            MBC(0) = 2 OrElse
            MBC(0) = 3 OrElse
            MBC(0) = 5 OrElse
            MBC(0) = 7 OrElse
            MBC(0) = 30 OrElse
            MBC(0) = 40 Then
            TabControl1.SelectedIndex = 2
            Button_MBC17_ROM情報取得.Enabled = True
            Button_MBC17_ROM情報取得.PerformClick()
            Exit Sub
        End If

        If MBC(0) = 6 Then
            TabControl1.SelectedIndex = 4
            Button_MBC6_ROM情報取得.Enabled = True
            Button_MBC6_ROM情報取得.PerformClick()
            Exit Sub
        End If

        If MBC(0) = 20 Then
            ' Mapper 20 only switches to tab 6; nothing is clicked, so reading must be started
            ' from that tab.
            TabControl1.SelectedIndex = 6
            Exit Sub
        End If

        If MBC(0) = 50 Then 'TAMA5
            LIST_MSG("このカートリッジは「TAMA5」です。")
            LIST_COLOR(Color.Red)
            LIST_MSG("「TAMA5」は未対応です。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            Exit Sub
        End If

        LIST_MSG("未対応のマッパーです。")
        LIST_COLOR(Color.Red)
        LIST_MSG("")

    End Sub

    ''' <summary>
    ''' Resets the MMM01 labels and buttons to the no-cartridge state, matching the GBM exchange
    ''' handler.
    ''' </summary>
    Private Sub Button_MMM01_カートリッジ交換_Click(
        sender As Object, e As EventArgs) Handles Button_MMM01_カートリッジ交換.Click

        Label_MMM01_TITLE.Text = "-"
        Label_MMM01_CHIP.Text = "-"
        Label_MMM01_ROMSIZE.Text = "-"
        Label_MMM01_RAMSIZE.Text = "-"
        GroupBox_MMM01_ROM吸い出し.Enabled = False
        GroupBox_MMM01_セーブ読書.Enabled = False
        Button_MMM01_カートリッジ交換.Enabled = False
        Button_MMM01_ROM情報取得.Enabled = True

        LIST_MSG("カートリッジを交換してください。")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        カセット交換ポート設定()

    End Sub

End Class
