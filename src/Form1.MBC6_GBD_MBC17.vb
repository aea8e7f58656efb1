' Drives a Windows Forms front end for reading and writing Game Boy cartridges through helper
' routines that move bytes via the shared ReadData and WriteData buffers. Each handler follows the
' same pattern: prepare or size the buffer, log progress with LIST_MSG/LIST_COLOR, call the
' hardware routine, then check the result by CRC32 or header sum. The MBC17 ROM-info handler must
' run first, because it fills the MBC17_* fields that the dump and save handlers read and it
' enables their group boxes. The cartridge-swap handler clears that state and disables them again.
' Most long handlers disable buttons with ボタンイネーブル(False) around the hardware work and call
' カセット交換ポート設定() when they finish.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' ######################################
    '       MBC6 フラッシュ書込
    ' ######################################

    Private Sub Button_MBC6_FL_W_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_MBC6_FLASH書込.Click

        ' The flash image is always exactly 1 MiB (1048576 bytes): the file is truncated or padded
        ' to this size and the same value is passed to MBC6_FLASH_WRITE.
        Dim writeMAX_SIZE As Integer = 1024 * 1024 '1024Kbyte

        ' The warning is shown before the file is chosen, so answering No leaves WriteData and the
        ' hardware untouched.
        If MsgBox("既に書込んである全データを削除してから書込みを行います。" & vbCrLf & _
                 "バックアップがお済でない場合は、バックアップ(読込)を先にしてください。" & vbCrLf & vbCrLf & _
                 "書込みを開始しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical, "FLASH書込開始") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' ファイルを開く is expected to load the chosen file into WriteData, which is resized next.
        If ファイルを開く("") = False Then
            Exit Sub
        End If

        'WriteDataのサイズ修正
        If WriteData.Length >= writeMAX_SIZE Then
            ' A file at or above 1 MiB keeps only its first 1048576 bytes. ReDim Preserve drops
            ' the tail.
            ReDim Preserve WriteData(writeMAX_SIZE - 1)
        Else
            ' A shorter file is copied into a buffer prefilled with &HFF. For example, a
            ' 300000-byte file gives bytes 300000 to 1048575 all set to &HFF, the same as
            ' untouched flash.
            Dim TMPBUF As Byte()
            ReDim TMPBUF(writeMAX_SIZE - 1)
            Dim I As Integer

            For I = 0 To writeMAX_SIZE - 1
                TMPBUF(I) = &HFF
            Next

            For I = 0 To WriteData.Length - 1
                TMPBUF(I) = WriteData(I)
            Next

            ' WriteData is replaced by a copy of the padded buffer, so later code sees the full 1
            ' MiB length.
            WriteData = TMPBUF.Clone
        End If

        ' The CRC is taken over the padded image, so it matches a full 1 MiB read-back only if the
        ' padding area also reads as &HFF.
        Dim FLASH_CRC As String = CRC計算(WriteData, 0, WriteData.Length - 1)

        Label_MBC6_FLASH_W_CRC.Text = FLASH_CRC

        ' The check below reads ReadData(0) and ReadData(1) right after this call, so the device
        ' query must leave its two result bytes there.
        MBC6_FL_DEVICE()

        ' Any other pair of bytes aborts before anything is erased. Buttons have not been disabled
        ' yet, so no re-enable is needed on this path.
        If ReadData(&H0) <> &HC2 OrElse ReadData(&H1) <> &H81 Then
            LIST_MSG("フラッシュ認識エラー")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            Call One_Command(3072, 0, 7, 15) '書込ソフトウエアデータ解除
            Call One_Command(4096, 0, 7, 15)        '書込モード解除
            Exit Sub
        End If

        ボタンイネーブル(False)

        LIST_MSG("FLASH：書込開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("FLASH：サイズ 1024Kbyte($100000)")

        ' Erase and write of the whole image. The write count passed here matches the buffer
        ' length fixed above.
        MBC6_FLASH_WRITE(writeMAX_SIZE)

        LIST_MSG("FLASH：書込確認中")
        My.Application.DoEvents()

        ' Reads back as many bytes as were written, into ReadData, so the CRC below covers the
        ' same range as FLASH_CRC.
        MBC6_ROM_READ(WriteData.Length, False)

        ' A mismatch is only logged in red. The flash is left as written and no retry is made.
        If CRC計算(ReadData, 0, ReadData.Length - 1) = FLASH_CRC Then
            LIST_MSG("FLASH：書込状況 [書込OK CRC32一致]")
        Else
            LIST_MSG("FLASH：書込状況 [書込NG CRC32不一致]")
            LIST_COLOR(Color.Red)
        End If

        LIST_MSG("FLASH：書込完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        ボタンイネーブル(True)

    End Sub

    ' ######################################
    '           GBDセーブデータ 読込
    ' ######################################
    Private Sub Button_GBD_SRAM読込_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_GBD_セーブ読込.Click

        ' Fixed settings: element 0 holds the value passed as the first argument of GBM_SRAM_READ
        ' (20 here, &H14 in the write handler). Element 1 selects the save type label.
        Dim その他の設定() As Integer
        Dim MEMO_TITLE As String = "POCKETCAMERA"
        Dim SET_SAVE_TYPE As String

        ボタンイネーブル(False)

        ReDim その他の設定(1)
        その他の設定(0) = 20
        その他の設定(1) = 2 'セーブメモリ 1=EEPROM 2=SRAM 3=2の内蔵メモリ

        ' Element 1 is fixed at 2 just above, so only the "SRAM" branch is reached. The other
        ' branches keep the same layout as the MBC17 handlers.
        SET_SAVE_TYPE = ""

        If その他の設定(1) = 1 Then
            SET_SAVE_TYPE = "EEPROM"
        ElseIf その他の設定(1) = 2 Then
            SET_SAVE_TYPE = "SRAM"
        ElseIf その他の設定(1) = 3 Then
            SET_SAVE_TYPE = "MBC2内蔵RAM"
        End If

        ' A 64 KiB size is used for every cartridge handled here. It is not read from a cartridge
        ' header.
        Dim SetSramSize As Integer = &H10000 'SRAM容量を設定($10000で64Kbyte)

        LIST_MSG("セーブデータ：読込開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("セーブデータ：" & MEMO_TITLE)

        ' Sizes of 1 KiB and up are shown in Kbyte. The division is floating point, so &H10000 /
        ' &H400 prints "64", while a size such as &H600 would print "1.5".
        If SetSramSize >= &H400 Then
            LIST_MSG("セーブデータ：" & SET_SAVE_TYPE & " " & CStr(SetSramSize / &H400) & "Kbyte ($" & Hex(SetSramSize) & ")")
        Else
            LIST_MSG("セーブデータ：" & SET_SAVE_TYPE & " " & CStr(SetSramSize) & "byte ($" & Hex(SetSramSize) & ")")
        End If

        ' DoEvents lets the log list repaint before the blocking hardware read starts.
        Application.DoEvents()

        'SRAM読込――――――――――――――――――――

        LIST_MSG("セーブデータ：読込中(1回目)")
        My.Application.DoEvents()

        ' Each read overwrites ReadData, so the first CRC must be taken before the second read.
        GBM_SRAM_READ(その他の設定(0), SetSramSize, True)

        ' The save memory is read twice and the two CRCs are compared. A match shows two identical
        ' reads; it does not check against any stored value.
        Dim SRAM_CRC As String = CRC計算(ReadData, 0, ReadData.Length - 1)

        LIST_MSG("セーブデータ：読込中(2回目)")
        My.Application.DoEvents()

        ' Second read. ReadData now holds this copy, and this is the copy that is dumped, shown
        ' and saved.
        GBM_SRAM_READ(その他の設定(0), SetSramSize, True)
        Dim SRAM_CRC2 As String = CRC計算(ReadData, 0, ReadData.Length - 1)

        If CheckBox_GBD_DUMP.Checked = True Then
            ダンプ表示2(0, SetSramSize)
        End If

        ' The label shows the second CRC, which belongs to the data left in ReadData.
        Label_GBD_R_CRC.Text = SRAM_CRC2

        Dim Read_Error As Boolean

        If SRAM_CRC = SRAM_CRC2 Then
            LIST_MSG("セーブデータ：読込状況 [読込OK 1回目と2回目のCRC32一致]")
            Read_Error = False
        Else
            LIST_MSG("セーブデータ：読込状況 [読込NG 1回目と2回目のCRC32不一致]")
            LIST_COLOR(Color.Red)
            Read_Error = True
        End If

        LIST_MSG("セーブデータ：読込完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        ' Saving is optional. When the CRCs differ, the user must confirm. When they match, the
        ' default Yes saves without asking.
        If CheckBox_GBD_保存.Checked = True Then
            Dim CRC不一致 As MsgBoxResult = MsgBoxResult.Yes

            If Read_Error = True Then
                CRC不一致 = MsgBox("CRC32不一致です。" & vbCrLf & "保存しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "CRC32不一致")
            End If

            If CRC不一致 = MsgBoxResult.Yes Then
                ファイル保存(ReadData, MEMO_TITLE, "SAVファイル|*.sav")
            End If
        End If

        カセット交換ポート設定()

        ボタンイネーブル(True)

    End Sub

    ' ######################################
    '           GBDセーブデータ 書込
    ' ######################################
    Private Sub Button_GBD_SRAM書込_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_GBD_セーブ書込.Click

        Dim その他の設定() As Integer
        Dim MEMO_TITLE As String = "POCKETCAMERA"
        Dim SET_SAVE_TYPE As String

        ' For a write, the .sav file is chosen first, so cancelling leaves the buttons enabled and
        ' nothing is sent.
        If ファイルを開く("SAVファイル|*.sav") = False Then
            Exit Sub
        End If

        ボタンイネーブル(False)

        ' &H14 equals the 20 used by the read handler, so both directions pass the same value into
        ' the SRAM routines.
        ReDim その他の設定(1)
        その他の設定(0) = &H14
        その他の設定(1) = 2 'セーブメモリ 1=EEPROM 2=SRAM 3=2の内蔵メモリ

        SET_SAVE_TYPE = ""

        If その他の設定(1) = 1 Then
            SET_SAVE_TYPE = "EEPROM"
        ElseIf その他の設定(1) = 2 Then
            SET_SAVE_TYPE = "SRAM"
        ElseIf その他の設定(1) = 3 Then
            SET_SAVE_TYPE = "MBC2内蔵RAM"
        End If

        Dim SetSramSize As Integer = &H10000 'SRAM容量を設定($10000で64Kbyte)

        'WriteDataのサイズ修正
        If WriteData.Length >= SetSramSize Then
            ' Save files longer than 64 KiB are truncated to their first &H10000 bytes. Shorter
            ' ones are padded with &HFF in the Else branch.
            ReDim Preserve WriteData(SetSramSize - 1)
        Else
            Dim TMPBUF As Byte()
            ReDim TMPBUF(SetSramSize - 1)
            Dim I As Integer

            For I = 0 To SetSramSize - 1
                TMPBUF(I) = &HFF
            Next

            For I = 0 To WriteData.Length - 1
                TMPBUF(I) = WriteData(I)
            Next

            WriteData = TMPBUF.Clone
        End If

        ' The CRC of the sized buffer is shown before writing and used later as the expected value
        ' for the verify read.
        Dim SRAM_CRC As String = CRC計算(WriteData, 0, WriteData.Length - 1)

        Label_GBD_W_CRC.Text = SRAM_CRC

        '――――――――――――――――――――
        '書込タイトル
        '――――――――――――――――――――
        LIST_MSG("セーブデータ：書込開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("セーブデータ：" & MEMO_TITLE)

        If SetSramSize >= &H400 Then
            LIST_MSG("セーブデータ：" & SET_SAVE_TYPE & " " & CStr(SetSramSize / &H400) & "Kbyte ($" & Hex(SetSramSize) & ")")
        Else
            LIST_MSG("セーブデータ：" & SET_SAVE_TYPE & " " & CStr(SetSramSize) & "byte ($" & Hex(SetSramSize) & ")")
        End If

        'SRAM書込――――――――――――――――――――

        LIST_MSG("セーブデータ：書込中")
        Application.DoEvents()

        ' The hardware write sends SetSramSize bytes. The 2 and True arguments are passed
        ' unchanged to GBM_SRAM_WRITE.
        GBM_SRAM_WRITE(その他の設定(0), SetSramSize, 2, True)

        LIST_MSG("セーブデータ：書込確認中")

        My.Application.DoEvents()

        ' The verify pass reads the same size back into ReadData. False is passed here, where the
        ' read handler passes True.
        GBM_SRAM_READ(その他の設定(0), SetSramSize, False)

        ' A mismatch is reported in red, but the data written is not rolled back.
        If CRC計算(ReadData, 0, ReadData.Length - 1) = SRAM_CRC Then
            LIST_MSG("セーブデータ：書込状況 [書込OK CRC32一致]")
        Else
            LIST_MSG("セーブデータ：書込状況 [書込NG CRC32不一致]")
            LIST_COLOR(Color.Red)
        End If

        LIST_MSG("セーブデータ：書込完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        カセット交換ポート設定()

        ボタンイネーブル(True)

    End Sub

    ' ######################################
    '           MBC7 ROM情報取得
    ' ######################################
    Private Sub Button_MBC17_ROM情報取得_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_MBC17_ROM情報取得.Click

        Dim GB_MBC_TMP() As Integer

        'READ
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(14)
        カメレオン入出力ポート設定(&HFE)
        カメレオン制御ポート設定(11)

        ' The buffer is sized to &H4000 bytes (16 KiB), the size of the read just below.
        ReDim ReadData(&H3FFF)

        データ読取(ReadData, 0, &H4000)

        ' GB_ROGO_SUM must return exactly &H1546. Any other value aborts before the MBC type is
        ' checked, and the controls stay as they were.
        If GB_ROGO_SUM(ReadData) <> &H1546 Then
            LIST_MSG("カートリッジ認識エラー")
            LIST_COLOR(Color.Red)
            LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            Exit Sub
        End If

        'MBCタイプ
        ReDim GB_MBC_TMP(1)

        ' GB_MBC returns a two-element array: element 0 is the MBC type code and element 1 the
        ' save-memory kind (1, 2 or 3, otherwise none).
        GB_MBC_TMP = GB_MBC(ReadData)

        ' Only these type codes are handled on this tab. Codes 6, &HA and 20 switch to other tabs,
        ' 50 is reported as unsupported, and anything else is an unknown mapper.
        If GB_MBC_TMP(0) = 0 _
        OrElse GB_MBC_TMP(0) = 1 _
        OrElse GB_MBC_TMP(0) = 2 _
        OrElse GB_MBC_TMP(0) = 3 _
        OrElse GB_MBC_TMP(0) = 5 _
        OrElse GB_MBC_TMP(0) = 7 _
        OrElse GB_MBC_TMP(0) = 30 _
        OrElse GB_MBC_TMP(0) = 40 Then
            Dim TITLE_ID As String()
            Dim MBC_ST As String
            Dim MBC_RAM_TYPE As String

            ReDim TITLE_ID(1)

            ' The title from GB_ROM_TITLE_ID(ReadData)(0) is kept in MBC17_ROM_TITLE. It serves as
            ' the default file name and as the lookup key for the special MBC1 table.
            TITLE_ID = GB_ROM_TITLE_ID(ReadData)

            MBC17_ROM_TITLE = TITLE_ID(0)

            MBC_ST = MBC_TYPE_ST(GB_MBC_TMP(0))

            MBC17_MBC = GB_MBC_TMP(0)

            ' The two strings differ only by the " + " prefix: MBC_RAM_TYPE is appended to the
            ' chip label, while MBC17_RAM_TYPE is used in the save log lines.
            If GB_MBC_TMP(1) = 1 Then
                MBC_RAM_TYPE = " + EEPROM"
                MBC17_RAM_TYPE = "EEPROM"
            ElseIf GB_MBC_TMP(1) = 2 Then
                MBC_RAM_TYPE = " + SRAM"
                MBC17_RAM_TYPE = "SRAM"
            ElseIf GB_MBC_TMP(1) = 3 Then
                MBC_RAM_TYPE = " + MBC2内蔵RAM"
                MBC17_RAM_TYPE = "MBC2内蔵RAM"
            Else
                MBC_RAM_TYPE = ""
                MBC17_RAM_TYPE = ""
            End If

            ' ROM size and header RAM size come from the header bytes in ReadData. The RAM size is
            ' then overridden for types 2 and 7.
            Dim ROM_SIZE As Integer = GB_ROM_SIZE(ReadData)
            MBC17_ROM_SIZE = ROM_SIZE
            Dim RAM_SIZE As Integer = GB_SRAM_SIZE(ReadData)

            ' For type 2 the size is always &H200 (512 bytes). For type 7 it is &H100 (256 bytes)
            ' when the ROM is &H100000, otherwise &H200. The save handlers repeat this same
            ' mapping.
            If MBC17_MBC = 2 Then
                RAM_SIZE = &H200
            ElseIf MBC17_MBC = 7 Then
                If MBC17_ROM_SIZE = &H100000 Then
                    RAM_SIZE = &H100
                Else
                    RAM_SIZE = &H200
                End If

            End If

            MBC17_RAM_SIZE = RAM_SIZE

            ' The header checksum is stored now and later compared with GB_SUM_CLC() after a full
            ' dump.
            MBC17_HEAD_SUM = GB_HEAD_SUM()

            ' GB_HEAD() supplies the file extension used in the ROM save dialog filter.
            MBC17_拡張子 = GB_HEAD()

            Label_MBC17_TITLE.Text = TITLE_ID(0)

            If GB_MBC_TMP(0) = 0 Then
                Label_MBC17_CHIP.Text = "ROM"
            Else
                Label_MBC17_CHIP.Text = "ROM + " & MBC_ST & MBC_RAM_TYPE
            End If

            ' ROM size is shown in Kbyte by floating-point division. For example, &H100000 shows
            ' "1024Kbyte".
            Label_MBC17_ROMSIZE.Text = CStr(ROM_SIZE / 1024) & "Kbyte"

            ' RAM below 1 KiB is shown in bytes, so the type-7 value &H100 shows "256byte".
            If RAM_SIZE < &H400 Then
                Label_MBC17_RAMSIZE.Text = CStr(RAM_SIZE) & "byte"
            Else
                Label_MBC17_RAMSIZE.Text = CStr(RAM_SIZE / 1024) & "Kbyte"
            End If


            LIST_MSG("カートリッジ認識ＯＫ")
            LIST_MSG("")

            ' On success the dump and save groups are enabled and this button is disabled. Only
            ' the swap button re-enables it.
            GroupBox_MBC17_ROM吸い出し.Enabled = True
            GroupBox_MBC17_セーブ読書.Enabled = True

            Button_MBC17_カートリッジ交換.Enabled = True
            Button_MBC17_ROM情報取得.Enabled = False

            ' The special-MBC1 lookup runs only for type 1 with a ROM of exactly &H100000 bytes.
            ' Any other cartridge disables the group.
            If GB_MBC_TMP(0) = 1 AndAlso MBC17_ROM_SIZE = &H100000 Then
                Dim MBC1特殊 As Integer = 特殊MBC1検索(MBC17_ROM_TITLE)

                ' Results 4 and 2 enable the group with the matching checkbox ticked, and 0
                ' disables it. The not-found value 99 enables the group with no box ticked,
                ' leaving the choice to the user.
                If MBC1特殊 = 4 Then
                    GroupBox_特殊MBC1.Enabled = True
                    CheckBox_MBC1_44.Checked = True
                ElseIf MBC1特殊 = 2 Then
                    GroupBox_特殊MBC1.Enabled = True
                    CheckBox_MBC1_2222.Checked = True
                ElseIf MBC1特殊 = 0 Then
                    GroupBox_特殊MBC1.Enabled = False
                Else
                    GroupBox_特殊MBC1.Enabled = True
                End If

            Else
                GroupBox_特殊MBC1.Enabled = False
            End If

        ElseIf GB_MBC_TMP(0) = 6 Then

            ' MBC type 6 is handed to tab 4 by clicking that tab's info button in code, which
            ' repeats its own header read.
            TabControl1.SelectedIndex = 4
            Button_MBC6_ROM情報取得.Enabled = True
            Button_MBC6_ROM情報取得.PerformClick()

        ElseIf GB_MBC_TMP(0) = &HA Then
            'MMM01
            TabControl1.SelectedIndex = 3
            Button_MMM01_ROM情報取得.Enabled = True
            Button_MMM01_ROM情報取得.PerformClick()

        ElseIf GB_MBC_TMP(0) = 20 Then
            ' Type 20 only switches to tab 6. No button is clicked there.
            TabControl1.SelectedIndex = 6

        ElseIf GB_MBC_TMP(0) = 50 Then
            'TAMA5
            LIST_MSG("このカートリッジは「TAMA5」です。")
            LIST_COLOR(Color.Red)
            LIST_MSG("「TAMA5」は未対応です。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
        Else
            LIST_MSG("未対応のマッパーです。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
        End If

    End Sub

    ' ######################################
    '           特殊MBC1検索
    ' ######################################
    Function 特殊MBC1検索(ByVal タイトル As String) As Integer
        ' 99 is the not-found result. The caller treats it apart from the table values 4, 2 and 0.
        Dim MBC1特殊検索 As Integer
        MBC1特殊検索 = 99
        ' A 10-row table: column 0 is the title, compared for exact equality (including the
        ' trailing ChrW(128) in row 1), and column 1 is the result as text.
        Dim SPEC_MBC1(9, 1) As String
        SPEC_MBC1(0, 0) = "POCKET LOVE 2"
        SPEC_MBC1(0, 1) = "4"
        SPEC_MBC1(1, 0) = "BOMBERMAN QUEST" & ChrW(128)
        SPEC_MBC1(1, 1) = "4"
        SPEC_MBC1(2, 0) = "STUDYBOY KAN1006"
        SPEC_MBC1(2, 1) = "4"
        SPEC_MBC1(3, 0) = "SUPERCHINESE 123"
        SPEC_MBC1(3, 1) = "2"
        SPEC_MBC1(4, 0) = "MOMOCOL"
        SPEC_MBC1(4, 1) = "2"
        SPEC_MBC1(5, 0) = "BOMCOL"
        SPEC_MBC1(5, 1) = "2"
        SPEC_MBC1(6, 0) = "GENCOL"
        SPEC_MBC1(6, 1) = "2"
        SPEC_MBC1(7, 0) = "SUPER BLACK BASS"
        SPEC_MBC1(7, 1) = "0"
        SPEC_MBC1(8, 0) = "BASS POCKET 2"
        SPEC_MBC1(8, 1) = "0"
        SPEC_MBC1(9, 0) = "YUGIOU"
        SPEC_MBC1(9, 1) = "0"

        Dim i As Integer = 0

        ' The loop checks rows 0 to 9 and stops at the first exact title match. With no match, i
        ' reaches 10 and 99 is returned.
        Do
            ' Comparison is an exact string equality, so a title that differs only by padding or
            ' case does not match.
            If SPEC_MBC1(i, 0) = タイトル Then
                If SPEC_MBC1(i, 1) = "4" Then
                    MBC1特殊検索 = 4
                    Exit Do
                ElseIf SPEC_MBC1(i, 1) = "2" Then
                    MBC1特殊検索 = 2
                    Exit Do
                Else
                    MBC1特殊検索 = 0
                    Exit Do
                End If
            End If
            i += 1
        Loop Until i = 9 + 1

        特殊MBC1検索 = MBC1特殊検索
    End Function

    ' ######################################
    '           MBC7 カートリッジ交換
    ' ######################################
    Private Sub Button_MBC17_カートリッジ交換_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_MBC17_カートリッジ交換.Click

        ' Resets every field set by the ROM-info handler, so nothing from the previous cartridge
        ' is shown or used before the info button is pressed again.
        Label_MBC17_TITLE.Text = "-"
        Label_MBC17_CHIP.Text = "-"
        Label_MBC17_ROMSIZE.Text = "-"
        Label_MBC17_RAMSIZE.Text = "-"

        GroupBox_MBC17_ROM吸い出し.Enabled = False
        GroupBox_MBC17_セーブ読書.Enabled = False

        Button_MBC17_カートリッジ交換.Enabled = False
        Button_MBC17_ROM情報取得.Enabled = True

        ' Both special-MBC1 boxes are cleared so the next dump does not use a mode picked for the
        ' previous cartridge.
        GroupBox_特殊MBC1.Enabled = False
        CheckBox_MBC1_44.Checked = False
        CheckBox_MBC1_2222.Checked = False

        LIST_MSG("カートリッジを交換してください。")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        カセット交換ポート設定()

    End Sub


    'ダウンロード


    ' ######################################
    '           MBC7 ROM吸い出し
    ' ######################################
    Private Sub Button_MBC17_ROM吸い出し_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_MBC17_ROM吸い出し.Click

        ボタンイネーブル(False)
        LIST_MSG("ROM：吸い出し開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("ROM：" & MBC17_ROM_TITLE)
        LIST_MSG("ROM：" & CStr(MBC17_ROM_SIZE / 1024) & "Kbyte ($" & Hex(MBC17_ROM_SIZE) & ")")
        LIST_MSG("ROM：" & "吸い出し中")
        Application.DoEvents()

        ' The two special dump modes are used only when their checkbox is ticked. The boxes are
        ' mutually exclusive, so at most one branch applies, and the standard dump is the default.
        If CheckBox_MBC1_44.Checked = True Then
            MBC1_44_ROM_DUMP(MBC17_MBC, MBC17_ROM_SIZE)
        ElseIf CheckBox_MBC1_2222.Checked = True Then
            MBC1_2222_ROM_DUMP(MBC17_MBC, MBC17_ROM_SIZE)
        Else
            GBM_ROM_DUMP(MBC17_MBC, MBC17_ROM_SIZE)
        End If

        ' The most recent row of ListView1 is removed before the checksum result is logged.
        Dim ListViewIt As Integer = ListView1.Items.Count - 1
        Dim LISTVIEW1_ITEM As New ListViewItem
        LISTVIEW1_ITEM = ListView1.Items(ListViewIt)
        ListView1.Items.Remove(LISTVIEW1_ITEM)

        ' The checksum is computed from the dump and compared with the header value stored by the
        ' ROM-info handler. Both are shown as 4-digit hex, for example "1A2B(1A2B)".
        Dim MBC17_HEAD_SUM_2 As Integer = GB_SUM_CLC()

        Dim Read_Error As Boolean

        If MBC17_HEAD_SUM = MBC17_HEAD_SUM_2 Then
            LIST_MSG("ROM：サムOK " & Hex(MBC17_HEAD_SUM).PadLeft(4, "0"c) & "(" & Hex(MBC17_HEAD_SUM_2).PadLeft(4, "0"c) & ")")
            Read_Error = False
        Else
            LIST_MSG("ROM：サムNG " & Hex(MBC17_HEAD_SUM).PadLeft(4, "0"c) & "(" & Hex(MBC17_HEAD_SUM_2).PadLeft(4, "0"c) & ")")
            LIST_COLOR(Color.Red)
            Read_Error = True
        End If

        LIST_MSG("ROM：吸い出し完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        ' Yes is the default, so a matching sum saves without a prompt. A mismatch asks first.
        Dim SUM不一致 As MsgBoxResult = MsgBoxResult.Yes

        If Read_Error = True Then
            SUM不一致 = MsgBox("サム不一致です。" & vbCrLf & "保存しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "サム不一致")
        End If

        If SUM不一致 = MsgBoxResult.Yes Then
            ファイル保存(ReadData, MBC17_ROM_TITLE, "GBファイル|*." & MBC17_拡張子)
        End If

        カセット交換ポート設定()

        ボタンイネーブル(True)

    End Sub

    ''' <summary>
    ''' Ticking this box unticks the other. Unticking it changes nothing, so both may be unticked.
    ''' </summary>
    Private Sub CheckBox_MBC1_44_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_MBC1_44.CheckedChanged
        If CheckBox_MBC1_44.Checked Then
            CheckBox_MBC1_2222.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the handler above, so the two special-MBC1 modes are never both on.
    ''' </summary>
    Private Sub CheckBox_MBC1_2222_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_MBC1_2222.CheckedChanged
        If CheckBox_MBC1_2222.Checked Then
            CheckBox_MBC1_44.Checked = False
        End If

    End Sub

    ' ######################################
    '           MBC7 セーブデータ 読込
    ' ######################################
    Private Sub Button_MBC17_セーブ読込_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_MBC17_セーブ読込.Click

        Dim SetSramSize As Integer
        Dim SRAM_CRC As String
        Dim SRAM_CRC2 As String

        ' A size of 0 from the info step means there is no save memory, so reading stops before
        ' the buttons are disabled.
        If MBC17_RAM_SIZE = 0 Then
            LIST_MSG("セーブデータがありません。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            Exit Sub
        End If

        ボタンイネーブル(False)

        ' The read size repeats the override used by the ROM-info handler. Other types use the
        ' stored header RAM size directly.
        If MBC17_MBC = 2 Then
            SetSramSize = &H200
        ElseIf MBC17_MBC = 7 Then
            If MBC17_ROM_SIZE = &H100000 Then
                SetSramSize = &H100
            Else
                SetSramSize = &H200
            End If
        Else
            SetSramSize = MBC17_RAM_SIZE
        End If


        '読書タイトル
        LIST_MSG("セーブデータ：読込開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("セーブデータ：" & MBC17_ROM_TITLE)

        If SetSramSize >= &H400 Then
            LIST_MSG("セーブデータ：" & MBC17_RAM_TYPE & " " & CStr(SetSramSize / &H400) & "Kbyte ($" & Hex(SetSramSize) & ")")
        Else
            LIST_MSG("セーブデータ：" & MBC17_RAM_TYPE & " " & CStr(SetSramSize) & "byte ($" & Hex(SetSramSize) & ")")
        End If

        Application.DoEvents()

        ' The read path depends on the MBC type: type 2 uses its own routine, type 7 uses the
        ' EEPROM reader and all others use the generic SRAM reader. Each path still reads twice
        ' and compares the CRCs.
        If MBC17_MBC = 2 Then

            LIST_MSG("セーブデータ：読込中(1回目)")
            My.Application.DoEvents()

            GBM_SRAM_READ_MBC2()

            Dim i As Integer = 0

            Do
                ' Only the low 4 bits are kept and the upper nibble is forced to F, so the CRC
                ' ignores whatever the high bits held. For example, &H3A becomes &HFA. Bytes 0 to
                ' &H1FF (512) are processed.
                ReadData(i) = CByte((ReadData(i) And &HF) + &HF0)
                i += 1
            Loop Until i = &H1FF + 1

            SRAM_CRC = CRC計算(ReadData, 0, ReadData.Length - 1)

            LIST_MSG("セーブデータ：読込中(2回目)")
            My.Application.DoEvents()

            GBM_SRAM_READ_MBC2()

            i = 0
            Do
                ReadData(i) = CByte((ReadData(i) And &HF) + &HF0)
                i += 1
            Loop Until i = &H1FF + 1

            SRAM_CRC2 = CRC計算(ReadData, 0, ReadData.Length - 1)

        ElseIf MBC17_MBC = 7 Then
            LIST_MSG("セーブデータ：読込中(1回目)")
            My.Application.DoEvents()

            ' The EEPROM read is given the 256- or 512-byte size chosen above and leaves its data
            ' in ReadData.
            GB_EEP_READ(SetSramSize)

            SRAM_CRC = CRC計算(ReadData, 0, ReadData.Length - 1)


            LIST_MSG("セーブデータ：読込中(2回目)")
            My.Application.DoEvents()

            GB_EEP_READ(SetSramSize)

            SRAM_CRC2 = CRC計算(ReadData, 0, ReadData.Length - 1)

        Else
            LIST_MSG("セーブデータ：読込中(1回目)")
            My.Application.DoEvents()

            GBM_SRAM_READ(MBC17_MBC, SetSramSize, True)

            SRAM_CRC = CRC計算(ReadData, 0, ReadData.Length - 1)

            LIST_MSG("セーブデータ：読込中(2回目)")
            My.Application.DoEvents()

            GBM_SRAM_READ(MBC17_MBC, SetSramSize, True)
            SRAM_CRC2 = CRC計算(ReadData, 0, ReadData.Length - 1)

        End If

        ' The dump shows the second read, which is what is left in ReadData.
        If CheckBox_MBC17_DUMP.Checked = True Then
            ダンプ表示2(0, SetSramSize)
        End If

        Label_MBC17_R_CRC.Text = SRAM_CRC2

        Dim Read_Error As Boolean

        If SRAM_CRC = SRAM_CRC2 Then
            LIST_MSG("セーブデータ：読込状況 [読込OK 1回目と2回目のCRC32一致]")
            Read_Error = False
        Else
            LIST_MSG("セーブデータ：読込状況 [読込NG 1回目と2回目のCRC32不一致]")
            LIST_COLOR(Color.Red)
            Read_Error = True
        End If

        LIST_MSG("セーブデータ：読込完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        ' Same save rule as the GBD handler: the prompt appears only when the two CRCs differ.
        If CheckBox_MBC17_保存.Checked = True Then
            Dim CRC不一致 As MsgBoxResult = MsgBoxResult.Yes

            If Read_Error = True Then
                CRC不一致 = MsgBox("CRC32不一致です。" & vbCrLf & "保存しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "CRC32不一致")
            End If

            If CRC不一致 = MsgBoxResult.Yes Then
                ファイル保存(ReadData, MBC17_ROM_TITLE, "SAVファイル|*.sav")
            End If
        End If
        カセット交換ポート設定()

        ボタンイネーブル(True)

    End Sub

    ' ######################################
    '           MBC7 セーブデータ 書込
    ' ######################################
    Private Sub Button_MBC17_セーブ書込_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_MBC17_セーブ書込.Click
        Dim SetSramSize As Integer
        Dim SRAM_CRC As String

        ' Checked before the file dialog, so a cartridge without save memory never asks for a
        ' file.
        If MBC17_RAM_SIZE = 0 Then
            LIST_MSG("セーブデータがありません。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            Exit Sub
        End If

        If ファイルを開く("SAVファイル|*.sav") = False Then
            Exit Sub
        End If

        ボタンイネーブル(False)

        ' The write size follows the read mapping, except that type 3 is capped at &H10000. For
        ' example, a header RAM size of &H20000 writes only the first 64 KiB.
        If MBC17_MBC = 2 Then
            SetSramSize = &H200
        ElseIf MBC17_MBC = 3 Then 'MBC3はテスト中
            If MBC17_RAM_SIZE >= &H10000 Then
                SetSramSize = &H10000
            Else
                SetSramSize = MBC17_RAM_SIZE
            End If
        ElseIf MBC17_MBC = 7 Then
            If MBC17_ROM_SIZE = &H100000 Then
                SetSramSize = &H100
            Else
                SetSramSize = &H200
            End If
        Else
            SetSramSize = MBC17_RAM_SIZE
        End If

        'WriteDataのサイズ修正
        If WriteData.Length >= SetSramSize Then
            ' The file is truncated or &HFF-padded to SetSramSize, in the same way as the other
            ' write handlers.
            ReDim Preserve WriteData(SetSramSize - 1)
        Else
            Dim TMPBUF As Byte()
            ReDim TMPBUF(SetSramSize - 1)
            Dim I As Integer

            For I = 0 To SetSramSize - 1
                TMPBUF(I) = &HFF
            Next

            For I = 0 To WriteData.Length - 1
                TMPBUF(I) = WriteData(I)
            Next

            WriteData = TMPBUF.Clone
        End If

        ' For type 2 the upper nibble of each of the 512 bytes is set to F before the CRC,
        ' matching the masking applied to read-back data, so the two CRCs can agree.
        If MBC17_MBC = 2 Then

            Dim i As Integer = 0

            Do
                WriteData(i) = CByte((WriteData(i) And &HF) + &HF0)
                i += 1
            Loop Until i = &H1FF + 1

        End If

        ' The expected CRC is taken after sizing and masking, so it describes exactly the bytes
        ' sent.
        SRAM_CRC = CRC計算(WriteData, 0, WriteData.Length - 1)

        Label_MBC17_W_CRC.Text = SRAM_CRC

        '――――――――――――――――――――
        '書込タイトル
        '――――――――――――――――――――
        LIST_MSG("セーブデータ：書込開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("セーブデータ：" & MBC17_ROM_TITLE)

        If SetSramSize >= &H400 Then
            LIST_MSG("セーブデータ：" & MBC17_RAM_TYPE & " " & CStr(SetSramSize / &H400) & "Kbyte ($" & Hex(SetSramSize) & ")")
        Else
            LIST_MSG("セーブデータ：" & MBC17_RAM_TYPE & " " & CStr(SetSramSize) & "byte ($" & Hex(SetSramSize) & ")")
        End If


        '――――――――――――――――――――
        'SRAM書込
        '――――――――――――――――――――
        LIST_MSG("セーブデータ：書込中")
        Application.DoEvents()

        ' Each type uses its own write routine, followed by a verify read through the reader that
        ' matches it.
        If MBC17_MBC = 2 Then
            GB_RAM_WRITE_MBC2()
            LIST_MSG("セーブデータ：書込確認中")
            My.Application.DoEvents()

            GBM_SRAM_READ_MBC2()

            Dim i As Integer = 0
            Do
                ' Read-back data is masked the same way as WriteData, so only the low nibbles take
                ' part in the comparison.
                ReadData(i) = CByte((ReadData(i) And &HF) + &HF0)
                i += 1
            Loop Until i = &H1FF + 1

        ElseIf MBC17_MBC = 7 Then

            ' The EEPROM path writes the whole SetSramSize range and then reads it back at the
            ' same size.
            GB_EEP_ALL_WRITE(SetSramSize)

            LIST_MSG("セーブデータ：書込確認中")
            My.Application.DoEvents()

            GB_EEP_READ(SetSramSize)

        Else

            GBM_SRAM_WRITE(MBC17_MBC, SetSramSize, 2, True)


            LIST_MSG("セーブデータ：書込確認中")

            My.Application.DoEvents()

            GBM_SRAM_READ(MBC17_MBC, SetSramSize, False)

        End If

        ' All three branches leave the verify data in ReadData, so one CRC comparison covers every
        ' type.
        If CRC計算(ReadData, 0, ReadData.Length - 1) = SRAM_CRC Then
            LIST_MSG("セーブデータ：書込状況 [書込OK CRC32一致]")
        Else
            LIST_MSG("セーブデータ：書込状況 [書込NG CRC32不一致]")
            LIST_COLOR(Color.Red)
        End If

        LIST_MSG("セーブデータ：書込完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        カセット交換ポート設定()

        ボタンイネーブル(True)

    End Sub

    ''' <summary>
    ''' Standard dispose pattern: owned components are released only when disposing is True, and the
    ''' base Dispose runs in Finally even if that release throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
