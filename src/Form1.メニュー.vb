' Main window of a tool that drives a PIC32 USB device to back up, restore and inspect GB memory
' flash cartridges. Opening the device through the connect menu enables the operation groups, and
' closing it disables them again. Each cartridge operation first reads the two chip ID bytes and
' stops unless they are C2 and 89. Reads land in the shared ReadData buffer and writes take their
' input from the shared WriteData buffer, so every result is copied or used before the next
' transfer overwrites it. Each operation ends with カセット交換ポート設定.
Imports System.IO.Ports

Partial Public Class Form1
    Inherits Form


    ''' <summary>
    ''' Most per-slot arrays below use indices 0 to 7, giving eight parallel slots, one per index.
    ''' </summary>
    Dim GB_ROM_FILE0(0) As Byte
    Dim GB_ROM_FILE1(0) As Byte
    Dim GB_ROM_FILE2(0) As Byte
    Dim GB_ROM_FILE3(0) As Byte
    Dim GB_ROM_FILE4(0) As Byte
    Dim GB_ROM_FILE5(0) As Byte
    Dim GB_ROM_FILE6(0) As Byte
    Dim GB_ROM_FILE7(0) As Byte
    Dim GB_ROM_FILE(7) As Object
    ''' <summary>
    ''' 256 bytes, the same size as the boot sector image read and written in this file.
    ''' </summary>
    Dim Hidden_Sector_file(255) As Byte
    Dim bitmap1(0) As Byte
    Dim bitmap2(0) As Byte
    Dim bitmap3(0) As Byte
    Dim bitmap4(0) As Byte
    Dim bitmap5(0) As Byte
    Dim bitmap6(0) As Byte
    Dim bitmap7(0) As Byte
    Dim bitmap(7) As Object

    ''' <summary>
    ''' Eight rows of three integers.
    ''' </summary>
    Dim Hidden_Sector(7, 2) As Integer
    Dim GB_ROM_TITLE(7) As String
    Dim GB_GAME_ID(7) As String
    Dim GB_ROM_SET(7) As Boolean
    Dim TB_ROMFILE_NAME(7) As TextBox
    Dim TextBox_bitmap(7) As TextBox
    Dim Button_CL(7) As Button
    Dim Label_FBLOCK(7) As Label
    Dim Label_BBLOCK(7) As Label
    Dim Label_TITLE(7) As Label
    Dim Label_MBC(7) As Label
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Dim メニュー保存 As Boolean = False
    Dim FILENAME(7) As String
    Dim FILENAME_BITMAP(7) As String
    Dim INDEX(7) As Byte
    Dim ROM_TITLE(7) As String
    Dim F_BLOCK(7) As String
    Dim B_BLOCK(7) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load


        ' Fills the control arrays so later code can address the eight slots by index instead of
        ' by control name.
        Try

            TB_ROMFILE_NAME(0) = TextBox_index0
            TB_ROMFILE_NAME(1) = TextBox_index1
            TB_ROMFILE_NAME(2) = TextBox_index2
            TB_ROMFILE_NAME(3) = TextBox_index3
            TB_ROMFILE_NAME(4) = TextBox_index4
            TB_ROMFILE_NAME(5) = TextBox_index5
            TB_ROMFILE_NAME(6) = TextBox_index6
            TB_ROMFILE_NAME(7) = TextBox_index7

            ' Only indices 1 to 7 are filled here, so TextBox_bitmap(0) stays Nothing.
            TextBox_bitmap(1) = TextBox_bitmap1
            TextBox_bitmap(2) = TextBox_bitmap2
            TextBox_bitmap(3) = TextBox_bitmap3
            TextBox_bitmap(4) = TextBox_bitmap4
            TextBox_bitmap(5) = TextBox_bitmap5
            TextBox_bitmap(6) = TextBox_bitmap6
            TextBox_bitmap(7) = TextBox_bitmap7

            Button_CL(0) = Button_CL0
            Button_CL(1) = Button_CL1
            Button_CL(2) = Button_CL2
            Button_CL(3) = Button_CL3
            Button_CL(4) = Button_CL4
            Button_CL(5) = Button_CL5
            Button_CL(6) = Button_CL6
            Button_CL(7) = Button_CL7

            Label_FBLOCK(0) = Label_FBLOCK0
            Label_FBLOCK(1) = Label_FBLOCK1
            Label_FBLOCK(2) = Label_FBLOCK2
            Label_FBLOCK(3) = Label_FBLOCK3
            Label_FBLOCK(4) = Label_FBLOCK4
            Label_FBLOCK(5) = Label_FBLOCK5
            Label_FBLOCK(6) = Label_FBLOCK6
            Label_FBLOCK(7) = Label_FBLOCK7

            Label_BBLOCK(0) = Label_BBLOCK0
            Label_BBLOCK(1) = Label_BBLOCK1
            Label_BBLOCK(2) = Label_BBLOCK2
            Label_BBLOCK(3) = Label_BBLOCK3
            Label_BBLOCK(4) = Label_BBLOCK4
            Label_BBLOCK(5) = Label_BBLOCK5
            Label_BBLOCK(6) = Label_BBLOCK6
            Label_BBLOCK(7) = Label_BBLOCK7

            Label_MBC(0) = Label_MBC0
            Label_MBC(1) = Label_MBC1
            Label_MBC(2) = Label_MBC2
            Label_MBC(3) = Label_MBC3
            Label_MBC(4) = Label_MBC4
            Label_MBC(5) = Label_MBC5
            Label_MBC(6) = Label_MBC6
            Label_MBC(7) = Label_MBC7

            Label_TITLE(0) = Label_TITLE0
            Label_TITLE(1) = Label_TITLE1
            Label_TITLE(2) = Label_TITLE2
            Label_TITLE(3) = Label_TITLE3
            Label_TITLE(4) = Label_TITLE4
            Label_TITLE(5) = Label_TITLE5
            Label_TITLE(6) = Label_TITLE6
            Label_TITLE(7) = Label_TITLE7

            ' The process list includes this instance, so a count above 1 means another copy with
            ' the same process name is already running.
            If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
                MessageBox.Show(Me, "多重起動はできません。", "ＲＡＭツール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Exit Sub leaves before the AddHandler after the Try block, so a refused second
                ' instance never subscribes to ApplicationExit.
                Me.Close()
                Exit Sub
            End If

            ' Font bitmap, handle, lookup tables and list view are set up before 初期設定完了 is set to
            ' 1.
            GBM_CHR_BITMAP = My.Resources.GBフォント2

            メイン_HDL = Me

            表示１６進文字列テーブル初期設定()
            表示文字列テーブル初期設定()

            LIST1 = ListView1

            初期設定完了 = 1
            Dim ScreenSize As Rectangle
            ScreenSize = Screen.PrimaryScreen.WorkingArea

            ' Starts in the compact 580-pixel width. Minimum and maximum widths are equal, so only
            ' the height can be resized, from 380 pixels up to the work-area height.
            Me.Size = New System.Drawing.Size(580, 550)
            Me.MinimumSize = New System.Drawing.Size(580, 380)
            Me.MaximumSize = New System.Drawing.Size(580, ScreenSize.Height)

        Catch ex As Exception

            ' On any setup error the message is shown and Exit Sub skips the ApplicationExit
            ' subscription.
            MessageBox.Show(ex.Message)
            Exit Sub

        End Try

        AddHandler Application.ApplicationExit, AddressOf Application_ApplicationExit

    End Sub


    ''' <summary>
    ''' Closes the USB device if it is still open when the application exits.
    ''' </summary>
    Private Sub Application_ApplicationExit(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Clearing オープンＳＷ after closing means whichever of this handler or FormClosing runs first
        ' does the close, and the other skips it.
        If オープンＳＷ = 1 Then
            DLL_USB_CLOSE(CUSB_HANDLE)
            オープンＳＷ = 0
        End If

        ' Unsubscribes so the static ApplicationExit event no longer holds a reference to this
        ' form.
        RemoveHandler Application.ApplicationExit, AddressOf Application_ApplicationExit

    End Sub

    ''' <summary>
    ''' Opens the PIC32 USB device. On success it enables the operation groups and runs the initial
    ''' port setup. It refuses if the device is already open.
    ''' </summary>
    Private Sub PIC32接続ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIC32接続_Menu.Click

        Dim port(16) As Byte
        Dim com1 As String
        Dim coutData As Byte

        ' Minutes and seconds of the current time as four digits. For example, 12:34:56 gives
        ' "3456", so port(0..3) become 3, 4, 5, 6 and port(4) is 0.
        com1 = Format(Now, "mmss")

        If オープンＳＷ = 1 Then
            System.Media.SystemSounds.Beep.Play()
            LIST_MSG("ＰＩＣ３２ＵＳＢ装置を既に使用中です")
            LIST_MSG("")
            Exit Sub
        End If



        port(0) = CByte(Mid(com1, 1, 1))
        port(1) = CByte(Mid(com1, 2, 1))
        port(2) = CByte(Mid(com1, 3, 1))
        port(3) = CByte(Mid(com1, 4, 1))
        port(4) = 0

        CUSB_HANDLE = 0
        ' A result of 0 is treated as success. Any other value leaves オープンＳＷ at 0 and the menus
        ' unchanged.
        coutData = DLL_USB_INIT(CUSB_HANDLE, fw_bin_HEX, port)

        If coutData = 0 Then
            LIST_MSG("ＰＩＣ３２ＵＳＢ装置使用出来ます")
            LIST_MSG("")
            オープンＳＷ = 1
            PIC32接続_Menu.Enabled = False
            PI32切断_Menu.Enabled = True
            オプションToolStripMenuItem.Enabled = True

            'ボタン全部有効にする
            GroupBox_書き換え.Enabled = True
            GroupBox_GBM.Enabled = True
            GroupBox_MBC17.Enabled = True
            GroupBox_MMM01.Enabled = True
            GroupBox_MBC6.Enabled = True
            GroupBox_MAC_GBD.Enabled = True

        Else
            System.Media.SystemSounds.Beep.Play()
            LIST_MSG("ＰＩＣ３２ＵＳＢ装置を使用できません")
            LIST_MSG("")
            Exit Sub
        End If


        カメレオン初期設定()
        カメレオン入出力ポート設定(&HF1)

    End Sub

    ''' <summary>
    ''' Closes the device and reverses the enabling done on connect, but only when DLL_USB_CLOSE
    ''' returns 0. On failure the flag stays 1, so another disconnect can be tried.
    ''' </summary>
    Private Sub PI32切断ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PI32切断_Menu.Click
        Dim coutData As Byte

        If オープンＳＷ = 0 Then
            LIST_MSG("ＰＩＣ３２ＵＳＢ装置は使用中ではありません")
            LIST_MSG("")
            System.Media.SystemSounds.Beep.Play()
            Exit Sub
        End If
        coutData = DLL_USB_CLOSE(CUSB_HANDLE)
        If coutData = 0 Then
            メッセージ = "ＰＩＣ３２ＵＳＢ装置使用を終了しました"
            オープンＳＷ = 0
            PIC32接続_Menu.Enabled = True
            PI32切断_Menu.Enabled = False
            オプションToolStripMenuItem.Enabled = False

            'ボタン全部無効にする
            GroupBox_書き換え.Enabled = False
            GroupBox_GBM.Enabled = False
            GroupBox_MBC17.Enabled = False
            GroupBox_MMM01.Enabled = False
            GroupBox_MBC6.Enabled = False
            GroupBox_MAC_GBD.Enabled = False
        Else
            メッセージ = "ＰＩＣ３２ＵＳＢ装置を使用を終了出来ません"
            System.Media.SystemSounds.Beep.Play()
        End If
        LIST_MSG(メッセージ)
        LIST_MSG("")
    End Sub

    ''' <summary>
    ''' While a write is running (書込中SW = 1), closing is refused unless the user chooses to force
    ''' it. Environment.Exit ends the process at once, without closing the USB handle.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If 書込中SW = 1 Then

            MsgBox("現在書き込み中なので終了できません。" & vbCrLf & "書込み中止ボタンを押して書き込みが終了してから終了させてください")

            If MessageBox.Show("現在書き込み中なので終了できません。" & vbCr & "強制終了しますか?", "書込み中止", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then

                MsgBox("強制終了しますので、吸出し機本体はＵＳＢケーブルから抜いて、起動後再接続して下さい。")

                Environment.Exit(10)
            End If
            ' Cancelling keeps the form open. Exit Sub also skips the USB close below.
            e.Cancel = True
            Exit Sub
        End If

        ' Normal close path: release the device if it is open.
        If オープンＳＷ = 1 Then
            DLL_USB_CLOSE(CUSB_HANDLE)
            オープンＳＷ = 0
        End If

    End Sub


    Private Sub ログクリアToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ログクリアToolStripMenuItem.Click
        ListView1.Items.Clear()
    End Sub

    ''' <summary>
    ''' Toggles between the 580-pixel compact width and the 860-pixel detailed width, choosing by
    ''' the link's current text. The current height is kept and the same height limits apply.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Dim ScreenSize As Rectangle
        ScreenSize = Screen.PrimaryScreen.WorkingArea

        Dim Fsize As Integer = Me.Height


        If LinkLabel1.Text = "<< 簡略表示" Then

            Me.Size = New System.Drawing.Size(580, Fsize)
            Me.MinimumSize = New System.Drawing.Size(580, 380)
            Me.MaximumSize = New System.Drawing.Size(580, ScreenSize.Height)
            LinkLabel1.Text = "詳細表示 >>"
        Else
            Me.Size = New System.Drawing.Size(860, Fsize)
            Me.MinimumSize = New System.Drawing.Size(860, 380)
            Me.MaximumSize = New System.Drawing.Size(860, ScreenSize.Height)
            LinkLabel1.Text = "<< 簡略表示"
        End If

    End Sub

    ''' <summary>
    ''' Enables or disables the options menu and all six operation groups together, so long
    ''' operations can lock the UI. The connect and disconnect menu items are left unchanged.
    ''' </summary>
    Public Sub ボタンイネーブル(ByVal TF As Boolean)

        オプションToolStripMenuItem.Enabled = TF

        GroupBox_書き換え.Enabled = TF
        GroupBox_GBM.Enabled = TF
        GroupBox_MBC17.Enabled = TF
        GroupBox_MMM01.Enabled = TF
        GroupBox_MBC6.Enabled = TF
        GroupBox_MAC_GBD.Enabled = TF

    End Sub

    ''' <summary>
    ''' Reads the cartridge ROM (1 MiB), SRAM (128 KiB) and boot sector (256 bytes) twice each. Any
    ''' pair whose CRCs differ cancels the backup. If all pairs match, the first copies are joined
    ''' and a 16-byte trailer holding a CRC of the joined image is appended before saving as .gbm.
    ''' </summary>
    Private Sub 全バックアップToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全バックアップToolStripMenuItem.Click

        DEVICE_READ_CMD()

        GBM_ROM_READ(256)

        FLASH_RESET_CMD()

        ' The ID check runs before ボタンイネーブル(False), so this early return leaves the buttons as
        ' they were.
        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H89 Then
            LIST_MSG("GBメモリカートリッジの認識ができません。")
            LIST_COLOR(Color.Red)
            LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            カセット交換ポート設定()
            Return
        End If

        ボタンイネーブル(False)

        LIST_MSG("■GBメモリ バックアップ開始")
        LIST_MSG("")

        LIST_MSG("バックアップ：読込中(お待ちください)")
        LIST_MSG("")
        ' Lets the log messages paint before the long blocking reads begin.
        Application.DoEvents()

        プログレスバー設定1(0, 2359807)

        Const block_size As Integer = 1024 * 1024
        Const sram_size As Integer = 1024 * 128

        '＜ＧＢＭ ROM バックアップ＞
        Dim ROM_CRC(1) As String
        Dim ROM_IMAGE0(block_size - 1) As Byte
        Dim ROM_IMAGE1(block_size - 1) As Byte

        ' Each pass resets and re-selects before reading, and Clone copies the result out of
        ' ReadData before the next read reuses it.
        For k = 0 To 1
            FLASH_RESET_CMD()
            カメレオン入出力ポート設定(255)
            カメレオン制御ポート設定(15)
            CMD_09()
            CMD(4)
            CMD(8)
            GBM_ROM_READ(block_size)
            If k = 0 Then
                ROM_IMAGE0 = ReadData.Clone
            Else
                ROM_IMAGE1 = ReadData.Clone
            End If
            ROM_CRC(k) = CRC計算(ReadData, 0, ReadData.Length - 1)
            プログレスバー設定2(block_size)

        Next

        '＜ＧＢＭ SRAM バックアップ＞
        Dim SRAM_CRC(1) As String
        Dim SRAM_IMAGE0(sram_size - 1) As Byte
        Dim SRAM_IMAGE1(sram_size - 1) As Byte

        For k = 0 To 1
            FLASH_RESET_CMD()
            カメレオン入出力ポート設定(255)
            カメレオン制御ポート設定(15)
            CMD_09()
            CMD(4)
            CMD(8)
            ' SRAM is read with GBM_SRAM_READ instead of GBM_ROM_READ, after the same reset and
            ' command sequence used for the ROM.
            GBM_SRAM_READ(5, sram_size, False)
            If k = 0 Then
                SRAM_IMAGE0 = ReadData.Clone
            Else
                SRAM_IMAGE1 = ReadData.Clone
            End If
            SRAM_CRC(k) = CRC計算(ReadData, 0, ReadData.Length - 1)
            プログレスバー設定2(sram_size)

        Next

        '<ブートセクター バックアップ>
        Dim HIDDEN_CRC(1) As String
        Dim HIDDEN_IMAGE0(255) As Byte
        Dim HIDDEN_IMAGE1(255) As Byte

        For k = 0 To 1
            FLASH_RESET_CMD()
            ' The boot sector is read through HIDDEN_SECTOR_READ_CMD rather than the normal ROM
            ' mapping.
            HIDDEN_SECTOR_READ_CMD()
            GBM_ROM_READ(256)
            HIDDEN_CRC(k) = CRC計算(ReadData, 0, ReadData.Length - 1)
            If k = 0 Then
                HIDDEN_IMAGE0 = ReadData.Clone
            Else
                HIDDEN_IMAGE1 = ReadData.Clone
            End If
            プログレスバー設定2(256)
        Next


        ' Leaves the chip reset after the last boot-sector read.
        FLASH_RESET_CMD()


        '-<CRC比較>
        Dim バックアップNG As Boolean = False
        Dim バックアップNGメッセージ As String = ""

        ' The checks run in the order ROM, SRAM, boot sector, so when several pairs differ the
        ' message names the last failing one. For example, a ROM and SRAM mismatch reports "SRAM".
        If ROM_CRC(0) <> ROM_CRC(1) Then
            バックアップNG = True
            バックアップNGメッセージ = "ROM"
        End If

        If SRAM_CRC(0) <> SRAM_CRC(1) Then
            バックアップNG = True
            バックアップNGメッセージ = "SRAM"
        End If

        If HIDDEN_CRC(0) <> HIDDEN_CRC(1) Then
            バックアップNG = True
            バックアップNGメッセージ = "ブートセクター"
        End If

        If バックアップNG = True Then
            LIST_MSG("バックアップ：キャンセル")
            LIST_MSG(バックアップNGメッセージ & "読込が不安定です。")
            LIST_COLOR(Color.Red)
            LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてから再度バックアップしてください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            プログレスバー設定3()

            ボタンイネーブル(True)

            カセット交換ポート設定()
            Exit Sub
        End If

        '<ＧＢＭヘッダ用にブートイメージを結合>
        Dim BOOT_IMAGE(block_size + sram_size + 256 - 1) As Byte
        Array.Copy(ROM_IMAGE0, 0, BOOT_IMAGE, 0, block_size)
        Array.Copy(SRAM_IMAGE0, 0, BOOT_IMAGE, block_size, sram_size)
        Array.Copy(HIDDEN_IMAGE0, 0, BOOT_IMAGE, block_size + sram_size, 256)
        ReadData = BOOT_IMAGE.Clone
        ' The CRC text is parsed as hexadecimal and split into four bytes, most significant first,
        ' for the trailer.
        Dim CRC_WORK As Integer = Convert.ToInt32(CRC計算(ReadData, 0, ReadData.Length - 1), 16)
        Dim CRC1, CRC2, CRC3, CRC4 As Integer
        CRC1 = (CRC_WORK >> 24) And &HFF
        CRC2 = (CRC_WORK >> 16) And &HFF
        CRC3 = (CRC_WORK >> 8) And &HFF
        CRC4 = CRC_WORK And &HFF

        '-<GBMヘッダーを付ける>
        ReDim Preserve ReadData(block_size + sram_size + 256 + 16 - 1)
        ReadData(block_size + sram_size + 256) = &H47
        ReadData(block_size + sram_size + 256 + 1) = &H42
        ReadData(block_size + sram_size + 256 + 2) = &H4D
        ReadData(block_size + sram_size + 256 + 3) = &H42
        ReadData(block_size + sram_size + 256 + 4) = &H55
        ReadData(block_size + sram_size + 256 + 5) = CByte(CRC1)
        ReadData(block_size + sram_size + 256 + 6) = CByte(CRC2)
        ReadData(block_size + sram_size + 256 + 7) = CByte(CRC3)
        ReadData(block_size + sram_size + 256 + 8) = CByte(CRC4)

        LIST_MSG("■GBメモリ バックアップ完了")
        LIST_MSG("")
        プログレスバー設定3()

        ボタンイネーブル(True)

        カセット交換ポート設定()

        ファイル保存(ReadData, "GBメモリバックアップ", "GBMファイル|*.gbm")

    End Sub

    ''' <summary>
    ''' Checks the cartridge, then loads a .gbm file and validates its length, its five fixed
    ''' trailer bytes and its CRC. It then writes the boot sector, the ROM and the SRAM back in that
    ''' order, each taken from its fixed offset in the image.
    ''' </summary>
    Private Sub 復元ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 復元ToolStripMenuItem1.Click

        DEVICE_READ_CMD()

        GBM_ROM_READ(256)

        FLASH_RESET_CMD()

        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H89 Then
            LIST_MSG("GBメモリカートリッジの認識ができません。")
            LIST_COLOR(Color.Red)
            LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            カセット交換ポート設定()
            Return
        End If

        If ファイルを開く("GBMファイル|*.gbm") = False Then
            Exit Sub
        End If

        ' 1179920 = 1048576 ROM + 131072 SRAM + 256 boot sector + 16 trailer, which is exactly the
        ' size the backup handler produces.
        If WriteData.Length <> 1179920 Then
            LIST_MSG("GBメモリのバックアップファイルではありません。[ERR:1]")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            Exit Sub
        End If
        If WriteData(1179904) <> &H47 OrElse WriteData(1179905) <> &H42 OrElse WriteData(1179906) <> &H4D OrElse WriteData(1179907) <> &H42 OrElse WriteData(1179908) <> &H55 Then
            LIST_MSG("GBメモリのバックアップファイルではありません。[ERR:2]")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            Exit Sub
        End If
        'CRCチェック
        Dim CRC1 As String = Hex(WriteData(1179909)).PadLeft(2, "0"c)
        Dim CRC2 As String = Hex(WriteData(1179910)).PadLeft(2, "0"c)
        Dim CRC3 As String = Hex(WriteData(1179911)).PadLeft(2, "0"c)
        Dim CRC4 As String = Hex(WriteData(1179912)).PadLeft(2, "0"c)
        Dim CRC_HEADER As String = CRC1 & CRC2 & CRC3 & CRC4

        If CRC計算(WriteData, 0, 1179903) <> CRC_HEADER Then
            LIST_MSG("GBメモリのバックアップファイルではありません。[ERR:3]")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            Exit Sub
        End If
        ' Drops the 16-byte trailer, keeping only the image.
        ReDim Preserve WriteData(1179904 - 1)
        Dim BOOT_IMAGE(1179904 - 1) As Byte
        BOOT_IMAGE = WriteData.Clone

        ボタンイネーブル(False)

        ' The five CRC判定 flags start as True here, ahead of the write steps and the 書き換えCRC判定
        ' report that follows them.
        CRC判定(0) = True
        CRC判定(1) = True
        CRC判定(2) = True
        CRC判定(3) = True
        CRC判定(4) = True
        LIST_MSG("■GBメモリ 復元開始")
        LIST_MSG("")
        LIST_MSG("No    SECTOR 処理内容")
        Application.DoEvents()

        ' Each write step takes its input from WriteData, so the buffer is resized and refilled
        ' with the matching slice of BOOT_IMAGE before each step.
        ReDim WriteData(256 - 1)
        Array.Copy(BOOT_IMAGE, 1179648, WriteData, 0, 256)

        ' The string arguments are step numbers out of a total. The ten steps 01 to 10 run across
        ' the four calls, and the third argument "10" is the highest step number used.
        HIDDEN_SECTOR_ERASE("01", "02", "10")
        HIDDEN_SECTOR_WRITE("03", "04", "10")

        ReDim WriteData(1048576 - 1)
        Array.Copy(BOOT_IMAGE, 0, WriteData, 0, 1048576)

        FLASH_ERASE("05", "06", "10")
        FLASH_WRITE("07", "08", "10")

        ReDim WriteData(131072 - 1)
        Array.Copy(BOOT_IMAGE, 1048576, WriteData, 0, 131072)

        GBM_SAVE_WRITE("09", "10", "10", "書込")

        LIST_MSG("")
        書き換えCRC判定("正常に復元されました")
        LIST_MSG("")
        LIST_MSG("■GBメモリ 復元完了")
        LIST_MSG("")
        ボタンイネーブル(True)

        カセット交換ポート設定()

    End Sub

    ''' <summary>
    ''' Dumps the multi-menu area of a cartridge. It first reads 16 KiB to check that the ROM title
    ''' is NPMENU or NP M-MENU. It then reads 128 KiB twice and saves the second read as .gbc only
    ''' if both CRCs match.
    ''' </summary>
    Private Sub GBメモリNPMMENU吸い出しToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GBメモリNPMMENU吸い出しToolStripMenuItem.Click

        Const SZ128KB As Integer = 1024 * 128
        DEVICE_READ_CMD()

        GBM_ROM_READ(256)

        FLASH_RESET_CMD()

        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H89 Then
            LIST_MSG("GBメモリカートリッジの認識ができません。")
            LIST_COLOR(Color.Red)
            LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            カセット交換ポート設定()
            Return
        End If

        CMD_09()
        CMD(4)
        CMD(8)

        ' The 16 KiB read is the data passed to GB_ROM_TITLE_ID, and element 0 of its result is
        ' compared with the two accepted names.
        GBM_ROM_READ(1024 * 16)


        Dim GAME_IDTITLE(1) As String

        GAME_IDTITLE = GB_ROM_TITLE_ID(ReadData)

        If GAME_IDTITLE(0) <> "NPMENU" AndAlso GAME_IDTITLE(0) <> "NP M-MENU" Then
            LIST_MSG("このGBメモリカートリッジにはマルチメニュー(NP M-MENU)がありません。")
            LIST_COLOR(Color.Red)
            LIST_MSG("複数ゲームが入っているGBメモリカートリッジをセットしてください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")

            カセット交換ポート設定()
            Return
        End If

        ボタンイネーブル(False)

        LIST_MSG("マルチメニュー：吸い出し中")

        Application.DoEvents()

        プログレスバー設定1(0, (SZ128KB * 2) - 1)

        Dim CheckCRC(1) As String

        For i = 0 To 1
            CMD_09()
            CMD(4)
            CMD(8)
            GBM_ROM_READ(SZ128KB)

            プログレスバー設定2(SZ128KB)

            CheckCRC(i) = CRC計算(ReadData, 0, ReadData.Length - 1)
            FLASH_RESET_CMD()
        Next


        プログレスバー設定3()
        ボタンイネーブル(True)

        If CheckCRC(0) <> CheckCRC(1) Then
            LIST_MSG("")
            LIST_MSG("読込が不安定です。")
            LIST_COLOR(Color.Red)
            LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてから再度吸い出してください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            カセット交換ポート設定()
            Exit Sub
        End If


        LIST_MSG("マルチメニュー：保存するファイル名を入力してください。")
        ' ReadData still holds the second 128 KiB read, which equals the first by CRC at this
        ' point.
        If ファイル保存(ReadData, "NP M-MENU", "GBCファイル|*.gbc") = True Then
            LIST_MSG("マルチメニュー：吸い出し完了")
        Else
            LIST_MSG("マルチメニュー：吸い出し完了(保存キャンセル)")
        End If

        LIST_MSG("")


        カセット交換ポート設定()

    End Sub

    Private Sub MBCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MBCToolStripMenuItem.Click
        特殊MBC.Show()
    End Sub

    Private Sub GBメモリコピー品判定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GBメモリコピー品判定ToolStripMenuItem.Click

        ' Shown modally and disposed once the dialog returns.
        Dim FRM As New コピー品判定
        FRM.ShowDialog(Me)
        FRM.Dispose()

    End Sub

    Private Sub NPタイトルToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NPタイトルToolStripMenuItem.Click
        NPタイトル.Show()
    End Sub

    Private Sub デバッグ_コマンドバンクROM読込RAM読込_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles デバッグ_コマンドバンクROM読込RAM読込.Click
        コマンドROM読込.Show()
    End Sub

    ''' <summary>
    ''' Prints the two ID bytes without checking them. The labels show the expected C2 and 89 values
    ''' for comparison.
    ''' </summary>
    Private Sub デバッグ_フラッシュデバイス読込_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles デバッグ_フラッシュデバイス読込.Click

        DEVICE_READ_CMD()

        GBM_ROM_READ(256)

        FLASH_RESET_CMD()


        LIST_MSG("メーカー(C2)：" & Hex(ReadData(0)))
        LIST_MSG("デバイス(89)：" & Hex(ReadData(1)))
        LIST_MSG("")

        カセット交換ポート設定()

    End Sub

    ''' <summary>
    ''' Reads the 256-byte boot sector and shows it as a hex dump starting at offset 0.
    ''' </summary>
    Private Sub デバッグ_ブートセクター読込_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles デバッグ_ブートセクター読込.Click

        DEVICE_READ_CMD()

        GBM_ROM_READ(256)

        FLASH_RESET_CMD()

        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H89 Then
            LIST_MSG("GBメモリカートリッジの認識ができません。")
            LIST_COLOR(Color.Red)
            LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            カセット交換ポート設定()
            Return
        End If

        HIDDEN_SECTOR_READ_CMD()

        GBM_ROM_READ(256)

        FLASH_RESET_CMD()

        ダンプ表示2(0, 256)

        LIST_MSG("")

        カセット交換ポート設定()

    End Sub

    ''' <summary>
    ''' Writes any chosen file to the boot sector. The file is fitted to 256 bytes first, then the
    ''' sector is erased and written as steps 01 to 04.
    ''' </summary>
    Private Sub デバッグ_ブートセクター書込100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles デバッグ_ブートセクター書込100.Click

        DEVICE_READ_CMD()

        GBM_ROM_READ(256)

        FLASH_RESET_CMD()

        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H89 Then
            LIST_MSG("GBメモリカートリッジの認識ができません。")
            LIST_COLOR(Color.Red)
            LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            カセット交換ポート設定()
            Return
        End If

        If ファイルを開く("") = False Then
            カセット交換ポート設定()
            Exit Sub
        End If

        ' Files shorter than 256 bytes are padded with zeros and longer ones are cut. For example,
        ' a 100-byte file leaves bytes 100 to 255 as zero.
        ReDim Preserve WriteData(256 - 1)

        LIST_MSG("No    SECTOR 処理内容")

        HIDDEN_SECTOR_ERASE("01", "02", "04")
        HIDDEN_SECTOR_WRITE("03", "04", "04")

        カセット交換ポート設定()


    End Sub

    ''' <summary>
    ''' Erases the flash as steps 01 to 02 without writing anything afterwards.
    ''' </summary>
    Private Sub デバッグ_フラッシュイレースのみ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles デバッグ_フラッシュイレースのみ.Click

        DEVICE_READ_CMD()

        GBM_ROM_READ(256)

        FLASH_RESET_CMD()

        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H89 Then
            LIST_MSG("GBメモリカートリッジの認識ができません。")
            LIST_COLOR(Color.Red)
            LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            LIST_COLOR(Color.Red)
            LIST_MSG("")
            カセット交換ポート設定()
            Return
        End If


        LIST_MSG("No    SECTOR 処理内容")

        FLASH_ERASE("01", "02", "02")

        LIST_MSG("")

        カセット交換ポート設定()

    End Sub

End Class
