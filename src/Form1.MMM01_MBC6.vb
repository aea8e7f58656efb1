' Runs cartridge operations for two mapper types: MMM01 ROM dump and save read/write, and MBC6
' detection, ROM dump, save read/write and flash read. Every handler that does hardware work
' follows the same path. It disables the buttons and logs progress to ListView1. It then calls a
' read or write routine, with the shared ReadData array holding whatever was last read and
' WriteData holding what is to be written. The result is checked by header checksum or by CRC32
' comparison, an unverified result needs confirmation before saving, and finally the port is reset
' and the buttons are re-enabled. The MBC6 info handler must run first, because it fills the
' MBC6_* fields that the other MBC6 handlers read and it enables their group boxes.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'MMM01用グローバル変数

    'MBC6用グローバル変数

    Private Sub Button_MMM1_吸い出し_Click(sender As Object, e As EventArgs) Handles Button_MMM01_ROM吸い出し.Click
        ボタンイネーブル(False)

        LIST_MSG("ROM：吸い出し開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("ROM：" & MMM01_ROM_TITLE)
        LIST_MSG("ROM：" & CStr(MMM01_ROM_SIZE / 1024) & "Kbyte ($" & Hex(MMM01_ROM_SIZE) & ")")

        LIST_MSG("ROM：吸い出し中")
        Application.DoEvents()

        MMM01_ROM_READ(MMM01_ROM_SIZE)

        ' The last 32768 bytes of the dump are split off from the rest, so the dump must be at
        ' least that long. For a 524288-byte dump, HEAD_CNT is 491520: bytes 491520..524287 go to
        ' DAT_A and bytes 0..491519 go to DAT_B.
        Dim DAT_CNT As Integer = ReadData.Length
        Dim HEAD_CNT As Integer = DAT_CNT - 32768
        Dim DAT_A(32767) As Byte
        Dim Ti As Integer

        For Ti = 0 To 32767
            DAT_A(Ti) = ReadData(HEAD_CNT + Ti)
        Next

        Dim DAT_B(HEAD_CNT - 1) As Byte
        For Ti = 0 To (HEAD_CNT - 1)
            DAT_B(Ti) = ReadData(Ti)
        Next

        '２個を結合してヘッダー優先
        Dim DAT_C(DAT_CNT - 1) As Byte
        ' DAT_C is the dump rotated so that its final 32 KiB comes first. In the 524288-byte
        ' example, DAT_A fills 0..32767 and DAT_B fills 32768..524287.
        Array.Copy(DAT_A, 0, DAT_C, 0, 32768)
        Array.Copy(DAT_B, 0, DAT_C, 32768, DAT_B.Length)

        'ヘッダー後半優先データ作成
        Dim DAT_D(DAT_CNT - 1) As Byte
        ' DAT_D keeps the dump in its raw order, with the header block at the back, and replaces
        ' the empty array declared just above. ReadData then switches to the header-front copy
        ' before the checksum step, so anything that reads ReadData from here on sees that layout.
        DAT_D = ReadData.Clone
        ReadData = DAT_C.Clone

        'リストの最後の行を削除。
        Dim N_cnt As Integer = ListView1.Items.Count - 1
        Dim LI As New ListViewItem
        LI = ListView1.Items(N_cnt)
        ListView1.Items.Remove(LI)

        Dim NS As Boolean
        ' Compares the checksum stored from the header with the one computed from the dump. Both
        ' are shown as four hex digits, so 0x3A7 appears as "03A7", and a mismatch turns the line
        ' red and sets NS.
        Dim SUM1 As Integer = GB_SUM_CLC()
        If MMM01_HEAD_SUM = SUM1 Then
            LIST_MSG("ROM：サムOK " & Hex(MMM01_HEAD_SUM).PadLeft(4, "0"c) & "(" & Hex(SUM1).PadLeft(4, "0"c) & ")")
            NS = False
        Else
            LIST_MSG("ROM：サムNG " & Hex(MMM01_HEAD_SUM).PadLeft(4, "0"c) & "(" & Hex(SUM1).PadLeft(4, "0"c) & ")")
            LIST_COLOR(Color.Red)
            NS = True
        End If

        LIST_MSG("ROM：吸い出し完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        ' The default is vbYes, so a matching sum saves without asking, and only a mismatch
        ' prompts.
        Dim msgR As Integer = vbYes
        If NS = True Then
            msgR = MsgBox("サム不一致です。" & vbCrLf & "保存しますか？", vbYesNo + vbExclamation, "サム不一致")
        End If

        If msgR = vbYes Then
            ' The radio button picks which layout is saved: the header-front DAT_C or the raw
            ' DAT_D. The file name prefix records which one it was.
            If RadioButton_HEAD_F.Checked = True Then
                ファイル保存(DAT_C, "[H-FRONT] " & MMM01_ROM_TITLE, "GBファイル|*." & MMM01_拡張子)
            Else
                ファイル保存(DAT_D, "[H-BACK] " & MMM01_ROM_TITLE, "GBファイル|*." & MMM01_拡張子)
            End If
        End If

        カセット交換ポート設定()
        ボタンイネーブル(True)
    End Sub

    Private Sub Button_MMM_セーブ読込_Click(sender As Object, e As EventArgs) Handles Button_MMM01_セーブ読込.Click

        ' A RAM size of zero means there is no save to read. The handler returns before the
        ' buttons are disabled, so nothing has to be re-enabled, but the port is still reset.
        If MMM01_RAM_SIZE = 0 Then
            MsgBox("セーブデータがありません。", MsgBoxStyle.Exclamation, "セーブデータエラー")
            LIST_MSG("セーブデータ：読込キャンセル")
            LIST_MSG("")
            カセット交換ポート設定()
            Exit Sub
        End If

        ボタンイネーブル(False)

        LIST_MSG("セーブデータ：読込開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("セーブデータ：" & MMM01_ROM_TITLE)
        ' Sizes of 1024 or more are logged in Kbyte and smaller ones in bytes. "/" is floating
        ' division, so 8192 gives "8Kbyte ($2000)", 1536 gives "1.5Kbyte" and 512 gives "512byte
        ' ($200)".
        If MMM01_RAM_SIZE >= 1024 Then
            LIST_MSG("セーブデータ：" & MMM01_RAM_TYPE & " " & CStr(MMM01_RAM_SIZE / 1024) & "Kbyte ($" & Hex(MMM01_RAM_SIZE) & ")")
        Else
            LIST_MSG("セーブデータ：" & MMM01_RAM_TYPE & " " & CStr(MMM01_RAM_SIZE) & "byte ($" & Hex(MMM01_RAM_SIZE) & ")")
        End If

        Application.DoEvents()

        ' The save is read twice and the CRC32 strings are compared, so a mismatch flags an
        ' unstable read. The second read is left in ReadData, and that copy is what the dump view
        ' shows and what gets saved.
        LIST_MSG("セーブデータ：読込中(1回目)")
        My.Application.DoEvents()
        MMM01_SRAM_READ(MMM01_RAM_SIZE)
        Dim CRC_1 As String = CRC計算(ReadData, 0, ReadData.Length - 1)

        LIST_MSG("セーブデータ：読込中(2回目)")
        My.Application.DoEvents()
        MMM01_SRAM_READ(MMM01_RAM_SIZE)
        Dim CRC_2 As String = CRC計算(ReadData, 0, ReadData.Length - 1)

        If CheckBox_MMM01_DUMP.Checked = True Then
            ダンプ表示2(0, MMM01_RAM_SIZE)
        End If

        Label_MMM01_R_CRC.Text = CRC_2

        Dim crcNS As Boolean
        If CRC_1 = CRC_2 Then
            LIST_MSG("セーブデータ：読込状況 [読込OK 1回目と2回目のCRC32一致]")
            crcNS = False
        Else
            LIST_MSG("セーブデータ：読込状況 [読込NG 1回目と2回目のCRC32不一致]")
            LIST_COLOR(Color.Red)
            crcNS = True
        End If

        LIST_MSG("セーブデータ：読込完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        ' Saving happens only when the checkbox is ticked. A matching CRC saves without asking,
        ' and a mismatch asks first.
        If CheckBox_MMM01_保存.Checked = True Then
            Dim msgR As Integer = vbYes
            If crcNS = True Then
                msgR = MsgBox("CRC32不一致です。" & vbCrLf & "保存しますか？", vbYesNo + vbExclamation, "CRC32不一致")
            End If
            If msgR = vbYes Then
                ファイル保存(ReadData, MMM01_ROM_TITLE, "SAVファイル|*.sav")
            End If
        End If

        カセット交換ポート設定()
        ボタンイネーブル(True)
    End Sub

    Private Sub Button_MMM_セーブ書込_Click(sender As Object, e As EventArgs) Handles Button_MMM01_セーブ書込.Click

        ' The file is picked first, and cancelling leaves without touching the hardware. From here
        ' on the code treats WriteData as the bytes to write.
        If ファイルを開く("SAVファイル|*.sav") = False Then
            Exit Sub
        End If

        If MMM01_RAM_SIZE = 0 Then
            MsgBox("このカートリッジにはセーブデータがありません。", MsgBoxStyle.Exclamation, "セーブデータエラー")
            LIST_MSG("セーブデータ：書込キャンセル")
            LIST_MSG("")
            カセット交換ポート設定()
            Exit Sub
        End If

        ボタンイネーブル(False)

        ' WriteData is made exactly MMM01_RAM_SIZE long, truncating a longer file and padding a
        ' shorter one with 0xFF. For an 8192-byte RAM and a 2048-byte file, bytes 2048..8191
        ' become 0xFF.
        If WriteData.Length >= MMM01_RAM_SIZE Then
            ReDim Preserve WriteData(MMM01_RAM_SIZE - 1)
        Else
            Dim SD(MMM01_RAM_SIZE - 1) As Byte
            Dim idx As Integer
            For idx = 0 To (MMM01_RAM_SIZE - 1)
                SD(idx) = 255
            Next

            For idx = 0 To (WriteData.Length - 1)
                SD(idx) = WriteData(idx)
            Next
            WriteData = SD.Clone
        End If

        ' The CRC of the fitted buffer is the reference for the read-back check after writing. It
        ' is also shown on the label.
        Dim SVCRC As String = CRC計算(WriteData, 0, WriteData.Length - 1)
        Label_MMM01_W_CRC.Text = SVCRC

        LIST_MSG("セーブデータ：書込開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("セーブデータ：" & MMM01_ROM_TITLE)
        If MMM01_RAM_SIZE >= 1024 Then
            LIST_MSG("セーブデータ：" & MMM01_RAM_TYPE & " " & CStr(MMM01_RAM_SIZE / 1024) & "Kbyte ($" & Hex(MMM01_RAM_SIZE) & ")")
        Else
            LIST_MSG("セーブデータ：" & MMM01_RAM_TYPE & " " & CStr(MMM01_RAM_SIZE) & "byte ($" & Hex(MMM01_RAM_SIZE) & ")")
        End If

        LIST_MSG("セーブデータ：書込中")
        Application.DoEvents()

        MMM01_SRAM_WRITE(MMM01_RAM_SIZE)

        LIST_MSG("セーブデータ：書込確認中")
        My.Application.DoEvents()

        ' Reads the save RAM back after the write. The write is reported as OK only if the CRC of
        ' what was read equals SVCRC.
        MMM01_SRAM_READ(MMM01_RAM_SIZE)
        Dim jcrc As String = CRC計算(ReadData, 0, ReadData.Length - 1)

        If jcrc = SVCRC Then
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
    ''' Sets the two ports, then reads 16384 bytes from address 0 into ReadData. The header fields
    ''' below are taken from that read.
    ''' </summary>
    Private Sub Button_MBC6_ROM情報_Click(sender As Object, e As EventArgs) Handles Button_MBC6_ROM情報取得.Click

        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(14)

        カメレオン入出力ポート設定(&HFE)
        カメレオン制御ポート設定(11)

        'ROM情報取得
        ReDim ReadData(16383)
        データ読取(ReadData, 0, 16384)

        ' If the sum over the read data differs from the expected constant, the cartridge is
        ' treated as unrecognised. The handler returns with every MBC6 group box still disabled.
        If GB_ROGO_SUM(ReadData) <> &H1546 Then
            LIST_MSG("カートリッジ認識エラー")
            LIST_COLOR(Color.Red)
            LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")

            Exit Sub
        End If

        Dim MapR(1) As Integer
        ' GB_MBC returns two values: element 0 is the mapper code that picks the branch below, and
        ' element 1 is the RAM kind used for MBC6_RAM_TYPE.
        MapR = GB_MBC(ReadData)

        If MapR(0) = 6 Then

            Dim TiR(1) As String
            TiR = GB_ROM_TITLE_ID(ReadData)
            MBC6_ROM_TITLE = TiR(0)

            ' RAM kind codes 1, 2 and 3 map to names, and any other code leaves the type as an
            ' empty string. The type only appears in log lines.
            If MapR(1) = 1 Then
                MBC6_RAM_TYPE = "EEPROM"
            ElseIf MapR(1) = 2 Then
                MBC6_RAM_TYPE = "SRAM"
            ElseIf MapR(1) = 3 Then
                MBC6_RAM_TYPE = "MBC2内蔵RAM"
            Else
                MBC6_RAM_TYPE = ""
            End If

            ' GB_ROM_SIZE and GB_SRAM_SIZE give byte counts. The labels below divide them by 1024.
            Dim RomSize As Integer = GB_ROM_SIZE(ReadData)
            MBC6_ROM_SIZE = RomSize

            Dim RamSize As Integer = GB_SRAM_SIZE(ReadData)
            MBC6_RAM_SIZE = RamSize

            ' The header checksum and file extension are kept for the MBC6 dump handler, which
            ' compares against and saves with them.
            MBC6_HEAD_SUM = GB_HEAD_SUM()

            MBC6_拡張子 = GB_HEAD()

            Label_MBC6_TITLE.Text = TiR(0)
            Label_MBC6_CHIP.Text = "ROM+MBC6+SRAM+FLASH"
            ' Integer divided by 1024 gives a Double, so 32768 shows as "32Kbyte" and 0 as
            ' "0Kbyte". The flash size is a fixed text.
            Label_MBC6_ROMSIZE.Text = RomSize / 1024 & "Kbyte"
            Label_MBC6_RAMSIZE.Text = RamSize / 1024 & "Kbyte"
            Label_MBC6_FLASHSIZE.Text = "1024" & "Kbyte"
            LIST_MSG("カートリッジ認識ＯＫ")
            LIST_MSG("")

            ' Enables the MBC6 operations and locks the info button until the change-cartridge
            ' handler reverses this.
            GroupBox_MBC6_ROM吸い出し.Enabled = True
            GroupBox_MBC6_セーブ読書.Enabled = True
            GroupBox_MBC6_FLASH読書.Enabled = True

            Button_MBC6_カートリッジ交換.Enabled = True
            Button_MBC6_ROM情報取得.Enabled = False

        ElseIf MapR(0) = 0 OrElse MapR(0) = 1 OrElse MapR(0) = 2 OrElse MapR(0) = 3 OrElse MapR(0) = 5 OrElse MapR(0) = 7 OrElse
            MapR(0) = 30 OrElse MapR(0) = 40 Then

            ' For these mapper codes, control moves to another tab and that tab's info handler is
            ' triggered. The button is enabled first because PerformClick does nothing on a
            ' disabled button.
            TabControl1.SelectedIndex = 2
            Button_MBC17_ROM情報取得.Enabled = True
            Button_MBC17_ROM情報取得.PerformClick()

        ElseIf MapR(0) = 10 Then

            TabControl1.SelectedIndex = 3
            Button_MMM01_ROM情報取得.Enabled = True
            Button_MMM01_ROM情報取得.PerformClick()

        ElseIf MapR(0) = 20 Then

            ' Code 20 only switches the tab and triggers nothing.
            TabControl1.SelectedIndex = 6
            Exit Sub

        ElseIf MapR(0) = 50 Then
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

    Private Sub Button_MBC6_カートリッジ交換_Click(sender As Object, e As EventArgs) Handles Button_MBC6_カートリッジ交換.Click

        ' Puts the form back into its undetected state: labels cleared, operations disabled and
        ' detection available again.
        Label_MBC6_TITLE.Text = "-"
        Label_MBC6_CHIP.Text = "-"
        Label_MBC6_ROMSIZE.Text = "-"
        Label_MBC6_RAMSIZE.Text = "-"
        Label_MBC6_FLASHSIZE.Text = "-"

        GroupBox_MBC6_ROM吸い出し.Enabled = False
        GroupBox_MBC6_セーブ読書.Enabled = False
        GroupBox_MBC6_FLASH読書.Enabled = False

        Button_MBC6_カートリッジ交換.Enabled = False
        Button_MBC6_ROM情報取得.Enabled = True

        LIST_MSG("カートリッジを交換してください。")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        カセット交換ポート設定()

    End Sub

    Private Sub Button_MBC6_ROM吸い出し_Click(sender As Object, e As EventArgs) Handles Button_MBC6_ROM吸い出し.Click

        ボタンイネーブル(False)

        LIST_MSG("ROM：吸い出し開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("ROM：" & MBC6_ROM_TITLE)
        LIST_MSG("ROM：" & CStr(MBC6_ROM_SIZE / 1024) & "Kbyte ($" & Hex(MBC6_ROM_SIZE) & ")")

        LIST_MSG("ROM：吸い出し中")
        Application.DoEvents()

        ' Unlike the MMM01 dump, the ROM is saved in the order it was read, with no rotation. The
        ' True argument is what distinguishes this call from the flash read, which passes False.
        MBC6_ROM_READ(MBC6_ROM_SIZE, True)

        'リストの最後の行を削除。
        Dim N_cnt As Integer = ListView1.Items.Count - 1
        Dim LI As New ListViewItem
        LI = ListView1.Items(N_cnt)
        ListView1.Items.Remove(LI)

        Dim NS As Boolean
        Dim SUM1 As Integer = GB_SUM_CLC()
        If MBC6_HEAD_SUM = SUM1 Then
            LIST_MSG("ROM：サムOK " & Hex(MBC6_HEAD_SUM).PadLeft(4, "0"c) & "(" & Hex(SUM1).PadLeft(4, "0"c) & ")")
            NS = False
        Else
            LIST_MSG("ROM：サムNG " & Hex(MBC6_HEAD_SUM).PadLeft(4, "0"c) & "(" & Hex(SUM1).PadLeft(4, "0"c) & ")")
            LIST_COLOR(Color.Red)
            NS = True
        End If

        LIST_MSG("ROM：吸い出し完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        Dim msgR As Integer = vbYes
        If NS = True Then
            msgR = MsgBox("サム不一致です。" & vbCrLf & "保存しますか？", vbYesNo + vbExclamation, "サム不一致")
        End If
        If msgR = vbYes Then
            ファイル保存(ReadData, MBC6_ROM_TITLE, "GBファイル|*." & MBC6_拡張子)
        End If

        カセット交換ポート設定()
        ボタンイネーブル(True)
    End Sub

    Private Sub Button_MBC6_SAVE_R_Click(sender As Object, e As EventArgs) Handles Button_MBC6_セーブ読込.Click

        ' No save RAM means there is nothing to read. The handler returns before the buttons are
        ' disabled.
        If MBC6_RAM_SIZE = 0 Then
            MsgBox("セーブデータがありません。", MsgBoxStyle.Exclamation, "セーブデータエラー")
            LIST_MSG("セーブデータ：読込キャンセル")
            LIST_MSG("")
            カセット交換ポート設定()
            Exit Sub
        End If

        ボタンイネーブル(False)

        LIST_MSG("セーブデータ：読込開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("セーブデータ：" & MBC6_ROM_TITLE)
        If MBC6_RAM_SIZE >= 1024 Then
            LIST_MSG("セーブデータ：" & MBC6_RAM_TYPE & " " & CStr(MBC6_RAM_SIZE / 1024) & "Kbyte ($" & Hex(MBC6_RAM_SIZE) & ")")
        Else
            LIST_MSG("セーブデータ：" & MBC6_RAM_TYPE & " " & CStr(MBC6_RAM_SIZE) & "byte ($" & Hex(MBC6_RAM_SIZE) & ")")
        End If

        Application.DoEvents()

        ' Reads twice and compares CRC32. ReadData keeps the second read for the dump view and the
        ' file.
        LIST_MSG("セーブデータ：読込中(1回目)")
        My.Application.DoEvents()
        MBC6_SRAM_READ(MBC6_RAM_SIZE)
        Dim CRC_1 As String = CRC計算(ReadData, 0, ReadData.Length - 1)

        LIST_MSG("セーブデータ：読込中(2回目)")
        My.Application.DoEvents()
        MBC6_SRAM_READ(MBC6_RAM_SIZE)
        Dim CRC_2 As String = CRC計算(ReadData, 0, ReadData.Length - 1)

        If CheckBox_MBC6_DUMP.Checked = True Then
            ダンプ表示2(0, MBC6_RAM_SIZE)
        End If

        Label_MBC6_R_CRC.Text = CRC_2

        Dim crcNS As Boolean
        If CRC_1 = CRC_2 Then
            LIST_MSG("セーブデータ：読込状況 [読込OK 1回目と2回目のCRC32一致]")
            crcNS = False
        Else
            LIST_MSG("セーブデータ：読込状況 [読込NG 1回目と2回目のCRC32不一致]")
            LIST_COLOR(Color.Red)
            crcNS = True
        End If

        LIST_MSG("セーブデータ：読込完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        If CheckBox_MBC6_保存.Checked = True Then
            Dim msgR As Integer = vbYes
            If crcNS = True Then
                msgR = MsgBox("CRC32不一致です。" & vbCrLf & "保存しますか？", vbYesNo + vbExclamation, "CRC32不一致")
            End If
            If msgR = vbYes Then
                ファイル保存(ReadData, MBC6_ROM_TITLE, "SAVファイル|*.sav")
            End If
        End If

        カセット交換ポート設定()
        ボタンイネーブル(True)
    End Sub

    Private Sub Button_MBC6_SAVE_W_Click(sender As Object, e As EventArgs) Handles Button_MBC6_セーブ書込.Click

        If ファイルを開く("SAVファイル|*.sav") = False Then
            Exit Sub
        End If

        If MBC6_RAM_SIZE = 0 Then
            MsgBox("このカートリッジにはセーブデータがありません。", MsgBoxStyle.Exclamation, "セーブデータエラー")
            LIST_MSG("セーブデータ：書込キャンセル")
            LIST_MSG("")
            カセット交換ポート設定()
            Exit Sub
        End If

        ボタンイネーブル(False)

        ' Fits WriteData to MBC6_RAM_SIZE, truncating or padding with 0xFF as in the MMM01 write.
        ' The CRC below is taken after this resizing.
        If WriteData.Length >= MBC6_RAM_SIZE Then
            ReDim Preserve WriteData(MBC6_RAM_SIZE - 1)
        Else
            Dim SD(MBC6_RAM_SIZE - 1) As Byte
            Dim idx As Integer
            For idx = 0 To (MBC6_RAM_SIZE - 1)
                SD(idx) = 255
            Next

            For idx = 0 To (WriteData.Length - 1)
                SD(idx) = WriteData(idx)
            Next
            WriteData = SD.Clone
        End If

        Dim SVCRC As String = CRC計算(WriteData, 0, WriteData.Length - 1)
        Label_MBC6_W_CRC.Text = SVCRC

        LIST_MSG("セーブデータ：書込開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("セーブデータ：" & MBC6_ROM_TITLE)
        If MBC6_RAM_SIZE >= 1024 Then
            LIST_MSG("セーブデータ：" & MBC6_RAM_TYPE & " " & CStr(MBC6_RAM_SIZE / 1024) & "Kbyte ($" & Hex(MBC6_RAM_SIZE) & ")")
        Else
            LIST_MSG("セーブデータ：" & MBC6_RAM_TYPE & " " & CStr(MBC6_RAM_SIZE) & "byte ($" & Hex(MBC6_RAM_SIZE) & ")")
        End If

        LIST_MSG("セーブデータ：書込中")
        Application.DoEvents()

        ' Writes the save, then reads it back and compares the CRC of the read-back data with
        ' SVCRC.
        MBC6_SRAM_WRITE(MBC6_RAM_SIZE)

        LIST_MSG("セーブデータ：書込確認中")
        My.Application.DoEvents()

        MBC6_SRAM_READ(MBC6_RAM_SIZE)
        Dim jcrc As String = CRC計算(ReadData, 0, ReadData.Length - 1)

        If jcrc = SVCRC Then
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

    Private Sub Button_FL_R_Click(sender As Object, e As EventArgs) Handles Button_MBC6_FLASH読込.Click

        ' MBC6_FL_DEVICE leaves its result in ReadData, and the first two bytes must match the
        ' expected values. Otherwise the two One_Command calls are issued and the handler returns
        ' before the buttons are disabled.
        MBC6_FL_DEVICE()

        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H81 Then

            LIST_MSG("フラッシュ認識エラー")
            LIST_COLOR(Color.Red)
            LIST_MSG("")

            One_Command(&HC00, 0, 7, &HF)
            One_Command(&H1000, 0, 7, &HF)

            Exit Sub
        End If

        ボタンイネーブル(False)

        ' 1024 * 1024 = 1048576 bytes, which is $100000 and matches the size logged below.
        Const FL_SIZE As Integer = 1024 * 1024

        LIST_MSG("FLASH：読込開始")
        LIST_COLOR(Color.Blue)
        LIST_MSG("FLASH：サイズ 1024Kbyte($100000)")

        Dim CRC_f(1) As String
        Dim i1 As Integer
        ' The flash is read twice through the ROM routine with False. CRC_f(0) and CRC_f(1) hold
        ' the two CRCs, and ReadData ends with the second read.
        For i1 = 0 To 1
            LIST_MSG("FLASH：読込中(" & i1 + 1 & "回目)")
            Application.DoEvents()
            MBC6_ROM_READ(FL_SIZE, False)
            CRC_f(i1) = CRC計算(ReadData, 0, ReadData.Length - 1)
        Next

        Label_MBC6_FLASH_R_CRC.Text = CRC_f(1)

        Dim crcNS As Boolean
        If CRC_f(0) = CRC_f(1) Then
            LIST_MSG("FLASH：読込状況 [読込OK 1回目と2回目のCRC32一致]")
            crcNS = False
        Else
            LIST_MSG("FLASH：読込状況 [読込NG 1回目と2回目のCRC32不一致]")
            LIST_COLOR(Color.Red)
            crcNS = True
        End If

        LIST_MSG("FLASH：読込完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")

        ' An unverified read needs confirmation before saving. The file is saved under the ROM
        ' title with the .fla extension.
        Dim msgR As Integer = vbYes
        If crcNS = True Then
            msgR = MsgBox("CRC32不一致です。" & vbCrLf & "保存しますか？", vbYesNo + vbExclamation, "CRC32不一致")
        End If

        If msgR = vbYes Then
            ファイル保存(ReadData, MBC6_ROM_TITLE, "FLAファイル|*.fla")
        End If

        カセット交換ポート設定()
        ボタンイネーブル(True)
    End Sub

End Class
