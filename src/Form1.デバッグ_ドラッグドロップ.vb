' Debug-menu commands that drive cartridge hardware, plus drag-and-drop loaders for the menu's ROM
' and bitmap slots. Each hardware command first reads the chip ID into ReadData and checks two ID
' bytes before going further. Erase, write and verify steps then exchange data through the shared
' ReadData and WriteData buffers. The GB-memory commands call カセット交換ポート設定 on every exit path,
' while the MBC6 commands send two One_Command calls when the ID check fails. Each drop handler
' stores the dropped path, checks its extension, loads the bytes into a per-slot field and the
' matching array entry, then hands them to a checking routine.
Imports System.IO

Partial Public Class Form1
    Inherits Form

#Region "GBデバッグ"
    ''' <summary>
    ''' Identifies the cartridge, asks for a file, then erases and writes flash sectors.
    ''' </summary>
    Private Sub デバッグ_フラッシュイレース書込_Click(sender As Object, e As EventArgs) Handles デバッグ_フラッシュイレース書込.Click
        ' The ID read, 256-byte ROM read and reset run in this order so that ReadData holds the
        ' two ID bytes tested just below.
        Call DEVICE_READ_CMD()
        Call GBM_ROM_READ(256)
        Call FLASH_RESET_CMD()

        '認識ができない場合
        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H89 Then
            Call LIST_MSG("GBメモリカートリッジの認識ができません。")
            Call LIST_COLOR(Color.Red)
            Call LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            Call LIST_COLOR(Color.Red)
            Call LIST_MSG("")
            Call カセット交換ポート設定()
            Exit Sub
        End If

        ' A cancelled or failed file open still restores the cassette port setting before leaving,
        ' just like the recognition failure.
        If ファイルを開く("") = False Then
            Call カセット交換ポート設定()
            Exit Sub
        End If

        ' Column header for the progress lines written to the log by the erase and write steps.
        Call LIST_MSG("No    SECTOR 処理内容")
        ' The erase comes before the write because flash must be erased before it can be
        ' programmed. The string arguments are passed through to the flash routines unchanged.
        Call FLASH_ERASE("01", "02", "04")
        Call FLASH_WRITE("03", "04", "10")



        ' Every path out of this handler ends here or in one of the earlier exits, and each of
        ' them calls カセット交換ポート設定.
        Call カセット交換ポート設定()

    End Sub
#End Region
    ''' <summary>
    ''' Dumps the full save area into ReadData, logs its CRC and offers to save it to a file.
    ''' </summary>
    Private Sub デバッグ_全セーブデータ読込20000_Click(sender As Object, e As EventArgs) Handles デバッグ_全セーブデータ読込20000.Click


        Call DEVICE_READ_CMD()
        Call GBM_ROM_READ(256)
        Call FLASH_RESET_CMD()

        '認識ができない場合
        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H89 Then
            Call LIST_MSG("GBメモリカートリッジの認識ができません。")
            Call LIST_COLOR(Color.Red)
            Call LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            Call LIST_COLOR(Color.Red)
            Call LIST_MSG("")
            Call カセット交換ポート設定()
            Exit Sub
        End If

        Call LIST_MSG("GBメモリ：セーブデータ読込中")
        ' Lets the status message appear before the long blocking read starts.
        Application.DoEvents()

        Dim CRC As String
        Call カメレオン入出力ポート設定(255) '出力

        Call カメレオン制御ポート設定(15) '/MR,/CSxxを解除し、FLASHアクセス


        Call CMD_09()  'Start bit設定終了

        Call CMD(4) 'READ_STROBE_CMD
        Call CMD(8)
        ' 131072 is &H20000, the size in the menu item's name. The read overwrites ReadData, so
        ' the ID bytes checked above are gone after this call.
        Call GBM_SRAM_READ(5, 131072, True)

        ' The CRC covers the whole buffer, from index 0 to ReadData.Length - 1.
        CRC = CRC計算(ReadData, 0, ReadData.Length - 1)

        Call LIST_MSG("GBメモリ：セーブデータ読込完了" + " CRC32[" + CRC + "]")
        Call LIST_MSG("")

        ' Saves whatever ReadData holds at this point, which is the save dump that was just read.
        Call ファイル保存(ReadData, "", "")

        Call カセット交換ポート設定()

    End Sub
    ''' <summary>
    ''' Writes a file into the save area after the same ID check used above.
    ''' </summary>
    Private Sub デバッグ_全セーブデータ書込20000_Click(sender As Object, e As EventArgs) Handles デバッグ_全セーブデータ書込20000.Click
        Call DEVICE_READ_CMD()
        Call GBM_ROM_READ(256)
        Call FLASH_RESET_CMD()

        '認識ができない場合
        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H89 Then
            Call LIST_MSG("GBメモリカートリッジの認識ができません。")
            Call LIST_COLOR(Color.Red)
            Call LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            Call LIST_COLOR(Color.Red)
            Call LIST_MSG("")
            Call カセット交換ポート設定()
            Exit Sub
        End If

        If ファイルを開く("") = False Then
            Call カセット交換ポート設定()
            Exit Sub
        End If

        ' WriteData is resized to exactly 131072 bytes, so the write always covers the full
        ' &H20000 area. A shorter file is padded with zeros, and a longer one is truncated.
        ReDim Preserve WriteData(131071)

        Call LIST_MSG("No    SECTOR 処理内容")
        Call GBM_SAVE_WRITE("01", "02", "02", "書込")


        Call カセット交換ポート設定()
    End Sub
    ''' <summary>
    ''' Saves the current ReadData from whichever read ran last. No hardware access happens here.
    ''' </summary>
    Private Sub デバッグ_データ保存_Click(sender As Object, e As EventArgs) Handles デバッグ_データ保存.Click
        Call ファイル保存(ReadData, "", "")
    End Sub
    ''' <summary>
    ''' PerformClick runs the rewrite button's Click handler synchronously, so that handler sees
    ''' メニュー保存 = True for its whole run. The flag is cleared again afterwards.
    ''' </summary>
    Private Sub デバッグ_メニュー保存_Click(sender As Object, e As EventArgs) Handles デバッグ_メニュー保存.Click
        メニュー保存 = True
        Button_GBメモリ書換.PerformClick()
        メニュー保存 = False
    End Sub
    Private Sub デバッグ_WINビットマップGBビットマップ変換_Click(sender As Object, e As EventArgs) Handles デバッグ_WINビットマップGBビットマップ変換.Click
        GBビットマップ.Show()
    End Sub

    ''' <summary>
    ''' Reads the MBC6 flash ID and logs the two bytes in hex next to the expected values C2 and 81.
    ''' </summary>
    Private Sub デバッグ_MBC6フラッシュデバイス読込_Click(sender As Object, e As EventArgs) Handles デバッグ_MBC6フラッシュデバイス読込.Click
        Call MBC6_FL_DEVICE()

        Call LIST_MSG("メーカー(C2):" + Hex(ReadData(0)))
        Call LIST_MSG("デバイズ(81):" + Hex(ReadData(1)))
        Call LIST_MSG("")

    End Sub
    ''' <summary>
    ''' Reads the MBC6 flash hidden sector and shows a 256-byte hex dump.
    ''' </summary>
    Private Sub デバッグ_MBC6フラッシュ隠しセクター読込_Click(sender As Object, e As EventArgs) Handles デバッグ_MBC6フラッシュ隠しセクター読込.Click
        Call カメレオン入出力ポート設定(255) '出力
        ' The port direction and control lines are set before the ID read, because the ID read
        ' depends on them.
        Call カメレオン制御ポート設定(14) '/FL,/REGにHを出力

        Call MBC6_FL_DEVICE()

        ' The expected ID pair here is &HC2/&H81, not the &HC2/&H89 used by the GB-memory
        ' commands.
        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H81 Then
            Call LIST_MSG("フラッシュ認識エラー")
            Call LIST_COLOR(Color.Red)
            Call LIST_MSG("")

            ' On an ID mismatch, these two commands are sent before leaving. They are the only
            ' cleanup on this path, since the MBC6 handlers do not call カセット交換ポート設定.
            Call One_Command(3072, 0, 7, 15)
            Call One_Command(4096, 0, 7, 15)

            Exit Sub
        End If

        Call MBC6_FL_HIDDEN_READ()
        ' The dump starts at offset 0 and covers 256 bytes of ReadData.
        Call ダンプ表示2(0, 256)
        Call LIST_MSG("")
    End Sub
    ''' <summary>
    ''' Erases the MBC6 hidden sector after the same ID check as the read command.
    ''' </summary>
    Private Sub デバッグ_MBC6フラッシュ隠しセクターイレース_Click(sender As Object, e As EventArgs) Handles デバッグ_MBC6フラッシュ隠しセクターイレース.Click
        Call カメレオン入出力ポート設定(255) '出力
        Call カメレオン制御ポート設定(14) '/FL,/REGにHを出力

        Call MBC6_FL_DEVICE()

        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H81 Then
            Call LIST_MSG("フラッシュ認識エラー")
            Call LIST_COLOR(Color.Red)
            Call LIST_MSG("")

            Call One_Command(3072, 0, 7, 15)
            Call One_Command(4096, 0, 7, 15)
            Exit Sub
        End If

        Call LIST_MSG("FLASH：イレース中")
        ' Lets the status message appear before the erase blocks the UI thread.
        Application.DoEvents()

        Call MBC6_FL_HIDDEN_ERASE()

        Call LIST_MSG("")
    End Sub
    ''' <summary>
    ''' Writes a file into the MBC6 hidden sector, reads it back and compares the CRCs.
    ''' </summary>
    Private Sub デバッグ_MBC6フラッシュ隠しセクター書込み_Click(sender As Object, e As EventArgs) Handles デバッグ_MBC6フラッシュ隠しセクター書込み.Click
        Dim CRC1, CRC2 As String
        Call カメレオン入出力ポート設定(255) '出力
        Call カメレオン制御ポート設定(14) '/FL,/REGにHを出力

        Call MBC6_FL_DEVICE()

        If ReadData(0) <> &HC2 OrElse ReadData(1) <> &H81 Then
            Call LIST_MSG("フラッシュ認識エラー")
            Call LIST_COLOR(Color.Red)
            Call LIST_MSG("")

            Call One_Command(3072, 0, 7, 15)
            Call One_Command(4096, 0, 7, 15)

            Exit Sub
        End If

        ' A cancelled file open exits without writing anything.
        If ファイルを開く("") = False Then
            Exit Sub
        End If

        ' WriteData is resized to 256 bytes, the same length as the hidden-sector dump. A file of
        ' a different size is padded or truncated to 256 bytes before it is written.
        ReDim Preserve WriteData(255)

        Call LIST_MSG("FLASH：書込中")
        Application.DoEvents()

        Call MBC6_FL_HIDDEN_WRITE()
        ' Reading back refills ReadData, and the CRC comparison below needs those bytes.
        Call MBC6_FL_HIDDEN_READ()

        CRC1 = CRC計算(WriteData, 0, WriteData.Length - 1)
        CRC2 = CRC計算(ReadData, 0, ReadData.Length - 1)
        ' Both CRCs are computed over each buffer's full length, so a difference in length also
        ' gives a mismatch. On a mismatch the completion message is still logged, but it is tagged
        ' 不一致 and shown in red.
        If CRC2 = CRC1 Then
            Call LIST_MSG("FLASH：書込完了 [CRC32一致]")
        Else
            Call LIST_MSG("FLASH：書込完了 [CRC32不一致]")
            Call LIST_COLOR(Color.Red)
        End If

        Call LIST_MSG("")

    End Sub
#Region "メニュー"
    ''' <summary>
    ''' Loads a dropped ROM into menu slot 0. Slots 1 to 7 below repeat the same steps with their
    ''' own index and fields.
    ''' </summary>
    Private Sub TextBox_DragDrop0(sender As Object, e As DragEventArgs) Handles TextBox_index0.DragDrop
        Try
            ' Only the first dropped path is used. FILENAME(0) is set before the extension check,
            ' so a rejected file still replaces the stored name while the slot's ROM data stays as
            ' it was.
            FILENAME(0) = e.Data.GetData(DataFormats.FileDrop)(0)
            ' The comparison is case-sensitive and accepts only these four exact spellings. For
            ' example, ".Gb" fails the check, and the drop is then silently ignored.
            If Path.GetExtension(FILENAME(0)) = ".gb" OrElse Path.GetExtension(FILENAME(0)) = ".GB" OrElse Path.GetExtension(FILENAME(0)) = ".gbc" OrElse Path.GetExtension(FILENAME(0)) = ".GBC" Then
                ' file_read receives the slot's current array and returns the loaded one.
                ' Assigning it to GB_ROM_FILE(0) shares the same array reference, so the field and
                ' the array entry stay in step.
                GB_ROM_FILE0 = file_read(FILENAME(0), GB_ROM_FILE0)
                GB_ROM_FILE(0) = GB_ROM_FILE0
                ' 読込 processes the loaded bytes, with the slot index telling it which menu entry
                ' they belong to.
                Call 読込(GB_ROM_FILE0, 0)
            End If
        Catch ex As Exception
            ' Any exception in the drop, read or processing steps is caught here and ends in this
            ' critical message box.
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    Private Sub TextBox_DragDrop1(sender As Object, e As DragEventArgs) Handles TextBox_index1.DragDrop
        Try
            FILENAME(1) = e.Data.GetData(DataFormats.FileDrop)(0)
            If Path.GetExtension(FILENAME(1)) = ".gb" OrElse Path.GetExtension(FILENAME(1)) = ".GB" OrElse Path.GetExtension(FILENAME(1)) = ".gbc" OrElse Path.GetExtension(FILENAME(1)) = ".GBC" Then
                GB_ROM_FILE1 = file_read(FILENAME(1), GB_ROM_FILE1)
                GB_ROM_FILE(1) = GB_ROM_FILE1
                Call 読込(GB_ROM_FILE1, 1)
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    Private Sub TextBox_DragDrop2(sender As Object, e As DragEventArgs) Handles TextBox_index2.DragDrop
        Try
            FILENAME(2) = e.Data.GetData(DataFormats.FileDrop)(0)
            If Path.GetExtension(FILENAME(2)) = ".gb" OrElse Path.GetExtension(FILENAME(2)) = ".GB" OrElse Path.GetExtension(FILENAME(2)) = ".gbc" OrElse Path.GetExtension(FILENAME(2)) = ".GBC" Then
                GB_ROM_FILE2 = file_read(FILENAME(2), GB_ROM_FILE2)
                GB_ROM_FILE(2) = GB_ROM_FILE2
                Call 読込(GB_ROM_FILE2, 2)
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    Private Sub TextBox_DragDrop3(sender As Object, e As DragEventArgs) Handles TextBox_index3.DragDrop
        Try
            FILENAME(3) = e.Data.GetData(DataFormats.FileDrop)(0)
            If Path.GetExtension(FILENAME(3)) = ".gb" OrElse Path.GetExtension(FILENAME(3)) = ".GB" OrElse Path.GetExtension(FILENAME(3)) = ".gbc" OrElse Path.GetExtension(FILENAME(3)) = ".GBC" Then
                GB_ROM_FILE3 = file_read(FILENAME(3), GB_ROM_FILE3)
                GB_ROM_FILE(3) = GB_ROM_FILE3
                Call 読込(GB_ROM_FILE3, 3)
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    Private Sub TextBox_DragDrop4(sender As Object, e As DragEventArgs) Handles TextBox_index4.DragDrop
        Try
            FILENAME(4) = e.Data.GetData(DataFormats.FileDrop)(0)
            If Path.GetExtension(FILENAME(4)) = ".gb" OrElse Path.GetExtension(FILENAME(4)) = ".GB" OrElse Path.GetExtension(FILENAME(4)) = ".gbc" OrElse Path.GetExtension(FILENAME(4)) = ".GBC" Then
                GB_ROM_FILE4 = file_read(FILENAME(4), GB_ROM_FILE4)
                GB_ROM_FILE(4) = GB_ROM_FILE4
                Call 読込(GB_ROM_FILE4, 4)
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    Private Sub TextBox_DragDrop5(sender As Object, e As DragEventArgs) Handles TextBox_index5.DragDrop
        Try
            FILENAME(5) = e.Data.GetData(DataFormats.FileDrop)(0)
            If Path.GetExtension(FILENAME(5)) = ".gb" OrElse Path.GetExtension(FILENAME(5)) = ".GB" OrElse Path.GetExtension(FILENAME(5)) = ".gbc" OrElse Path.GetExtension(FILENAME(5)) = ".GBC" Then
                GB_ROM_FILE5 = file_read(FILENAME(5), GB_ROM_FILE5)
                GB_ROM_FILE(5) = GB_ROM_FILE5
                Call 読込(GB_ROM_FILE5, 5)
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    Private Sub TextBox_DragDrop6(sender As Object, e As DragEventArgs) Handles TextBox_index6.DragDrop
        Try
            FILENAME(6) = e.Data.GetData(DataFormats.FileDrop)(0)
            If Path.GetExtension(FILENAME(6)) = ".gb" OrElse Path.GetExtension(FILENAME(6)) = ".GB" OrElse Path.GetExtension(FILENAME(6)) = ".gbc" OrElse Path.GetExtension(FILENAME(6)) = ".GBC" Then
                GB_ROM_FILE6 = file_read(FILENAME(6), GB_ROM_FILE6)
                GB_ROM_FILE(6) = GB_ROM_FILE6
                Call 読込(GB_ROM_FILE6, 6)
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    Private Sub TextBox_DragDrop7(sender As Object, e As DragEventArgs) Handles TextBox_index7.DragDrop
        Try
            FILENAME(7) = e.Data.GetData(DataFormats.FileDrop)(0)
            If Path.GetExtension(FILENAME(7)) = ".gb" OrElse Path.GetExtension(FILENAME(7)) = ".GB" OrElse Path.GetExtension(FILENAME(7)) = ".gbc" OrElse Path.GetExtension(FILENAME(7)) = ".GBC" Then
                GB_ROM_FILE7 = file_read(FILENAME(7), GB_ROM_FILE7)
                GB_ROM_FILE(7) = GB_ROM_FILE7
                Call 読込(GB_ROM_FILE7, 7)
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Loads a dropped bitmap into slot 1. Slots 2 to 6 below follow the same pattern, and slot 0
    ''' has no handler in this group.
    ''' </summary>
    Private Sub TextBox_DragDrop11(sender As Object, e As DragEventArgs)
        Try
            FILENAME_BITMAP(1) = e.Data.GetData(DataFormats.FileDrop)(0)
            ' Only ".bmp" and ".BMP" pass. Like the ROM handlers, FILENAME_BITMAP(1) is updated
            ' even when the file is rejected.
            If Path.GetExtension(FILENAME_BITMAP(1)) = ".bmp" OrElse Path.GetExtension(FILENAME_BITMAP(1)) = ".BMP" Then
                bitmap1 = file_read(FILENAME_BITMAP(1), bitmap1)
                bitmap(1) = bitmap1
                ' The check receives the path, the bytes and the slot number, so it can report
                ' which slot and file are affected.
                Call ビットマップエラー確認(FILENAME_BITMAP(1), bitmap1, 1)
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    Private Sub TextBox_DragDrop12(sender As Object, e As DragEventArgs)
        Try
            FILENAME_BITMAP(2) = e.Data.GetData(DataFormats.FileDrop)(0)
            If Path.GetExtension(FILENAME_BITMAP(2)) = ".bmp" OrElse Path.GetExtension(FILENAME_BITMAP(2)) = ".BMP" Then
                bitmap2 = file_read(FILENAME_BITMAP(2), bitmap2)
                bitmap(2) = bitmap2
                Call ビットマップエラー確認(FILENAME_BITMAP(2), bitmap2, 2)
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    Private Sub TextBox_DragDrop13(sender As Object, e As DragEventArgs)
        Try
            FILENAME_BITMAP(3) = e.Data.GetData(DataFormats.FileDrop)(0)
            If Path.GetExtension(FILENAME_BITMAP(3)) = ".bmp" OrElse Path.GetExtension(FILENAME_BITMAP(3)) = ".BMP" Then
                bitmap3 = file_read(FILENAME_BITMAP(3), bitmap3)
                bitmap(3) = bitmap3
                Call ビットマップエラー確認(FILENAME_BITMAP(3), bitmap3, 3)
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    Private Sub TextBox_DragDrop14(sender As Object, e As DragEventArgs)
        Try
            FILENAME_BITMAP(4) = e.Data.GetData(DataFormats.FileDrop)(0)
            If Path.GetExtension(FILENAME_BITMAP(4)) = ".bmp" OrElse Path.GetExtension(FILENAME_BITMAP(4)) = ".BMP" Then
                bitmap4 = file_read(FILENAME_BITMAP(4), bitmap4)
                bitmap(4) = bitmap4
                Call ビットマップエラー確認(FILENAME_BITMAP(4), bitmap4, 4)
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    Private Sub TextBox_DragDrop15(sender As Object, e As DragEventArgs)
        Try
            FILENAME_BITMAP(5) = e.Data.GetData(DataFormats.FileDrop)(0)
            If Path.GetExtension(FILENAME_BITMAP(5)) = ".bmp" OrElse Path.GetExtension(FILENAME_BITMAP(5)) = ".BMP" Then
                bitmap5 = file_read(FILENAME_BITMAP(5), bitmap5)
                bitmap(5) = bitmap5
                Call ビットマップエラー確認(FILENAME_BITMAP(5), bitmap5, 5)
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    Private Sub TextBox_DragDrop16(sender As Object, e As DragEventArgs)
        Try
            FILENAME_BITMAP(6) = e.Data.GetData(DataFormats.FileDrop)(0)
            If Path.GetExtension(FILENAME_BITMAP(6)) = ".bmp" OrElse Path.GetExtension(FILENAME_BITMAP(6)) = ".BMP" Then
                bitmap6 = file_read(FILENAME_BITMAP(6), bitmap6)
                bitmap(6) = bitmap6
                Call ビットマップエラー確認(FILENAME_BITMAP(6), bitmap6, 6)
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

#End Region
End Class
