Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '外部ROMファイル読込み用

    '隠しセクター

#Region "D&D"
    '***********************************************************************************************
    'ドラック＆ドロップに関して
    '***********************************************************************************************

    'ビットマップのテキストボックスへのドラッグアンドドロップ

    Private Sub TextBox_DragDrop17(sender As Object, e As DragEventArgs)

        ' Any exception while reading or checking the dropped file lands here with one generic
        ' message, so nothing after the failing step runs.
        Try

            ' This handler always fills slot 7. The slot number is fixed and is not taken from the
            ' sender.
            Dim INDEX = 7
            ' Only the first of several dropped files is used.
            FILENAME_BITMAP(INDEX) = e.Data.GetData(DataFormats.FileDrop)(0)
            ' Only the two spellings shown pass, so a name ending in ".Bmp" is skipped without any
            ' message.
            If System.IO.Path.GetExtension(FILENAME_BITMAP(INDEX)) = ".bmp" Or System.IO.Path.GetExtension(FILENAME_BITMAP(INDEX)) = ".BMP" Then
                ' file_read builds a new array instead of filling the one passed in, so its return
                ' value must be assigned back.
                bitmap7 = file_read(FILENAME_BITMAP(INDEX), bitmap7)

                ' The bytes go into the shared bitmap table before they are checked. A failed
                ' check below only clears the shown name.
                bitmap(INDEX) = bitmap7
                ビットマップエラー確認(FILENAME_BITMAP(INDEX), bitmap7, INDEX)

            End If

        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub


    'TextBox_index0 も同じです。

    Public Sub TextBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles TextBox_index0.DragEnter, TextBox_index1.DragEnter, TextBox_index2.DragEnter, TextBox_index3.DragEnter, TextBox_index4.DragEnter, TextBox_index5.DragEnter, TextBox_index6.DragEnter, TextBox_index7.DragEnter

        ' Only file drops get the Copy effect. Any other data leaves Effect at its default, so the
        ' drop is refused and no DragDrop follows.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            'この「DragEventArgs e」の「.Effect」をコピーにして置かないと
            'ドラッグアンドドロップしても認識されなかった

            e.Effect = DragDropEffects.Copy

        End If

    End Sub

#End Region

    'ビットマップの処理をします。

    Sub ビットマップエラー確認(ByVal FILE_NAME As String, ByVal ROM_FILE() As Byte, ByVal INDEX As Integer)

        ' The name is shown first, so a failing check below wipes it again through ビットマップクリア.
        TextBox_bitmap(INDEX).Text = System.IO.Path.GetFileName(FILE_NAME)

        ' The checks follow the BMP header in order and stop at the first failure. The file must
        ' begin with the two BMP signature bytes.
        If Not (ROM_FILE(&H0) = &H42 AndAlso ROM_FILE(&H1) = &H4D) Then
            MsgBox("ファイル名：" & System.IO.Path.GetFileName(FILE_NAME) & vbCrLf & vbCrLf & "ビットマップファイルではありません。", MsgBoxStyle.Exclamation, "BMPファイルエラー")
            ビットマップクリア(INDEX)
            Exit Sub

        End If
        ' The pixel-data offset field at &HA must be 62.
        If Not ROM_FILE(&HA) = &H3E Then
            MsgBox("ファイル名：" & System.IO.Path.GetFileName(FILE_NAME) & vbCrLf & vbCrLf & "ビットマップのオフセットが違います。", MsgBoxStyle.Exclamation, "BMPオフセットエラー")
            ビットマップクリア(INDEX)
            Exit Sub

        End If
        ' The info-header size at &HE must be 40, the size of the Windows header form.
        If Not ROM_FILE(&HE) = &H28 Then
            MsgBox("ファイル名：" & System.IO.Path.GetFileName(FILE_NAME) & vbCrLf & vbCrLf & "Windows用のBMPではありません。", MsgBoxStyle.Exclamation, "BMPファイルエラー")
            ビットマップクリア(INDEX)
            Exit Sub

        End If
        ' Width at &H12 and height at &H16 are little-endian 32-bit fields, and they must be
        ' exactly 128 and 8.
        If Not (ROM_FILE(&H12) = &H80 AndAlso ROM_FILE(&H13) = &H0 AndAlso ROM_FILE(&H14) = &H0 AndAlso ROM_FILE(&H15) = &H0 _
            AndAlso ROM_FILE(&H16) = &H8 AndAlso ROM_FILE(&H17) = &H0 AndAlso ROM_FILE(&H18) = &H0 AndAlso ROM_FILE(&H19) = &H0) Then

            '横幅ロングで判定
            Dim ロングL4 As Integer = (((ROM_FILE(&H12) And &HFF) << 0) + ((ROM_FILE(&H13) And &HFFFF) << 8) + ((ROM_FILE(&H14) And &HFFFFFF) << 16) + ((ROM_FILE(&H15) And &HFFFFFFFF) << 24))
            '高さロングで判定
            Dim ロングH4 As Integer = (((ROM_FILE(&H16) And &HFF) << 0) + ((ROM_FILE(&H17) And &HFFFF) << 8) + ((ROM_FILE(&H18) And &HFFFFFF) << 16) + ((ROM_FILE(&H19) And &HFFFFFFFF) << 24))
            ' Width and height are rebuilt from their four bytes only for this message. For
            ' example, bytes 40 00 00 00 give 64.
            MsgBox("ファイル名：" & System.IO.Path.GetFileName(FILE_NAME) & vbCrLf & "幅：" & ロングL4 & "ピクセル 高さ：" & ロングH4 & "ピクセル" & vbCrLf & vbCrLf & "画像の幅・高さが違います。" & vbCrLf & "幅：128ピクセル　高さ：8ピクセル となります。", MsgBoxStyle.Exclamation, "BMPサイズエラー")
            ビットマップクリア(INDEX)
            Exit Sub

        End If
        ' Planes at &H1A and bit count at &H1C must both be 1. This last failure needs no Exit Sub
        ' because nothing follows it.
        If Not (ROM_FILE(&H1A) = &H1 AndAlso ROM_FILE(&H1C) = &H1) Then
            MsgBox("ファイル名：" & System.IO.Path.GetFileName(FILE_NAME) & vbCrLf & vbCrLf & "色ビット数が違います。" & vbCrLf & "2色ビットのモノクロビットマップとなります。", MsgBoxStyle.Exclamation, "フォーマットエラー")
            ビットマップクリア(INDEX)

        End If


    End Sub


    ''' <summary>
    ''' Only the shown name is cleared. The bitmap bytes stored by the caller stay in place.
    ''' </summary>
    Sub ビットマップクリア(ByVal INDEX As Integer)

        TextBox_bitmap(INDEX).Text = ""

    End Sub

    ''' <summary>
    ''' Reads the whole file into a new array sized from the stream length. An empty file gives an
    ''' empty array, because ReDim with -1 makes zero elements.
    ''' </summary>
    Function file_read(ByVal FILE_NAME As String, ByVal ROM_FILE() As Byte)

        'FileStreamオブジェクトを作成する
        Dim bf As System.IO.FileStream = New System.IO.FileStream( _
            FILE_NAME, _
            System.IO.FileMode.Open, _
            System.IO.FileAccess.Read)

        '読み込むbyte数
        Dim ROM_SIZE As Integer = CType(bf.Length - 1, Integer)

        'ファイルの中身をすべて読み込む
        ReDim ROM_FILE(ROM_SIZE)
        Dim br As System.IO.BinaryReader = New System.IO.BinaryReader(bf)
        ' A single Read call is made for the full length.
        br.Read(ROM_FILE, 0, ROM_FILE.Length)

        '閉じる
        br.Close()
        ' Closing the reader also closes its stream, so this second Close has nothing left to
        ' release.
        bf.Close()

        file_read = ROM_FILE

    End Function


    '******************************************************************************
    'ファイルを選択してROMイメージを読み込んで表示
    '******************************************************************************

    Sub 読込(ByVal ROM_FILE() As Byte, ByVal INDEX As Integer)

        ' The file name is shown before any check runs, and クリア erases it again when a check
        ' fails.
        TB_ROMFILE_NAME(INDEX).Text = System.IO.Path.GetFileName(FILENAME(INDEX))
        ' Slot 0 holds the menu ROM and gets no display name. Other slots take one from the file
        ' name, and マルチメニュー later turns it into the menu title and glyphs.
        If INDEX > 0 Then

            Dim A As String = ひらがな全角変換(System.IO.Path.GetFileNameWithoutExtension(FILENAME(INDEX)))
            ' The display name is cut to 16 characters, so a 20-character name keeps its first 16.
            If A.Length > 16 Then
                TextBox_bitmap(INDEX).Text = A.Substring(0, 16)
            Else
                TextBox_bitmap(INDEX).Text = A
            End If

        End If

        '8Mbit以上は排除
        If ROM_FILE.Length > &H100000 Then
            ' The message gives the size in Mbit as Length / &H20000, so a 2 MB file shows 16.
            MsgBox("ファイル名：" & System.IO.Path.GetFileName(FILENAME(INDEX)) & vbCrLf & ROM_FILE.Length / &H20000 & "Mbitの書込みできません。（8Mbitまで)", MsgBoxStyle.Exclamation, "サイズエラー")
            クリア(INDEX)
            Exit Sub

        End If
        ' The header check below indexes up to &H133, so a shorter array throws.
        Dim CHED As Integer
        ' Sums the 48 bytes from &H104 to &H133 and keeps the low 16 bits. 5446 is &H1546, the
        ' same sum GB_ROGO_SUM must give when a cartridge is read in the GBM tab.
        For I As Integer = &H104 To &H133
            CHED = CHED + ROM_FILE(I)
        Next
        CHED = CHED And &HFFFF

        ' The Then branch is empty, so only a matching sum continues.
        If CHED = 5446 Then '定型文の場合
        Else
            MsgBox("GBのROMファイルではありません。", MsgBoxStyle.Exclamation, "ファイルエラー")
            クリア(INDEX)
            Exit Sub

        End If


        '1個目はMenu専用のROM　2個目以降でNPMENUを選択しなかった場合はエラー
        If INDEX > 0 AndAlso (Not Label_TITLE(0).Text = "NPMENU" AndAlso Not Label_TITLE(0).Text = "NP M-MENU") Then
            ' A later slot is accepted only when slot 0 already shows the title NPMENU or NP
            ' M-MENU, so slot 0 must be filled first.
            MsgBox("複数書込みの場合は" & vbCrLf & "「menu/1」にROMタイトル「NP M-MENU」又は「NPMENU」の" & vbCrLf & "メニューファイルをセットして下さい。", MsgBoxStyle.Exclamation, "メニューエラー")
            クリア(INDEX)
            Exit Sub
        End If

        Dim MBC_SIZE(1) As Integer
        ' GB_MBC returns the mapper code in element 0. Element 1 is not used here.
        MBC_SIZE = GB_MBC(ROM_FILE)
        Label_MBC(INDEX).Text = MBC_TYPE_ST(MBC_SIZE(0))
        ' Hidden_Sector column 0 keeps the mapper code, column 1 the F block count and column 2
        ' the B block count. 隠しセクター and マルチメニュー build their tables from these.
        Hidden_Sector(INDEX, 0) = MBC_SIZE(0)

        ' Codes 6, 7, 10, 20 and 50 are refused after the code is already stored, and クリア resets
        ' it to 0.
        If MBC_SIZE(0) = 6 OrElse MBC_SIZE(0) = 7 OrElse MBC_SIZE(0) = 10 OrElse MBC_SIZE(0) = 20 OrElse _
            MBC_SIZE(0) = 50 Then
            MsgBox("「" & MBC_TYPE_ST(MBC_SIZE(0)) & "」チップは動作しません。", MsgBoxStyle.Exclamation, "チップエラー")
            クリア(INDEX)
            Exit Sub
        End If

        Dim ROM_SIZE_SIZE_K As Integer = GB_ROM_SIZE(ROM_FILE)
        Dim ROM_SIZE_SIZE As Integer
        ' One F block is 128 KB. A ROM under 128 KB still takes one block, and 512 KB gives 4.
        If ROM_SIZE_SIZE_K < &H20000 Then
            Label_FBLOCK(INDEX).Text = 1
            ROM_SIZE_SIZE = 1
        Else
            Label_FBLOCK(INDEX).Text = ROM_SIZE_SIZE_K / &H20000
            ' The division yields a Double, which is converted to Integer on assignment.
            ROM_SIZE_SIZE = ROM_SIZE_SIZE_K / &H20000
        End If

        Hidden_Sector(INDEX, 1) = ROM_SIZE_SIZE


        ' MBC2 always takes one B block, whatever the header size says.
        If MBC_SIZE(0) = 2 Then

            Label_BBLOCK(INDEX).Text = 1
            Hidden_Sector(INDEX, 2) = 1
        Else
            Dim SRAM_SIZE_K As Integer = GB_SRAM_SIZE(ROM_FILE)
            Dim SRAM_SIZE_SIZE As Integer
            ' One B block is 8 KB. No save gives 0, any size under 8 KB gives 1, and 32 KB gives
            ' 4.
            If SRAM_SIZE_K = 0 Then
                Label_BBLOCK(INDEX).Text = 0
                SRAM_SIZE_SIZE = 0
            ElseIf SRAM_SIZE_K > 0 AndAlso SRAM_SIZE_K < &H2000 Then
                Label_BBLOCK(INDEX).Text = 1
                SRAM_SIZE_SIZE = 1
            Else
                Label_BBLOCK(INDEX).Text = SRAM_SIZE_K / &H2000
                SRAM_SIZE_SIZE = SRAM_SIZE_K / &H2000
            End If

            Hidden_Sector(INDEX, 2) = SRAM_SIZE_SIZE

        End If

        'タイトルの取得
        Dim ROM_TITLE_ID(1) As String
        ' The title goes to the label, which the slot 0 menu check reads, and to GB_ROM_TITLE,
        ' which names the saved image and the single-ROM title.
        ROM_TITLE_ID = GB_ROM_TITLE_ID(ROM_FILE)
        Label_TITLE(INDEX).Text = ROM_TITLE_ID(0)
        GB_ROM_TITLE(INDEX) = ROM_TITLE_ID(0)

        ' On an over-limit total, the slot is cleared and the totals are redrawn for the slots
        ' before it. For slot 0, F_Bブロック数(-1) falls back to slot 0's now-zeroed row and shows 0/8
        ' and 0/16.
        If Not ブロック数処理(INDEX) Then
            クリア(INDEX)
            F_Bブロック数(INDEX - 1)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Returns True when a total is over its limit, not when the totals are fine.
    ''' </summary>
    Function F_Bブロック数(ByVal INDEX As Integer) As Boolean
        F_Bブロック数 = False

        Dim FBLOCK_CUNT As Integer
        Dim BBLOCK_CUNT As Integer
        ' Sums slots 0 through INDEX inclusive. An INDEX of 0 or below uses slot 0 alone.
        If INDEX > 0 Then
            Dim ROM_BLOCK As Integer
            Dim SRAM_BLOCK As Integer
            For I As Integer = 0 To INDEX Step 1
                ROM_BLOCK = Hidden_Sector(I, 1)
                SRAM_BLOCK = Hidden_Sector(I, 2)
                FBLOCK_CUNT = FBLOCK_CUNT + ROM_BLOCK
                BBLOCK_CUNT = BBLOCK_CUNT + SRAM_BLOCK
            Next
        Else
            FBLOCK_CUNT = Hidden_Sector(0, 1)
            BBLOCK_CUNT = Hidden_Sector(0, 2)
        End If
        ' The labels show the totals even when they exceed the limit.
        Label_F_TOTAL.Text = FBLOCK_CUNT & "/8"
        Label_B_TOTAL.Text = BBLOCK_CUNT & "/16"
        ' 8 F blocks fill the 1 MB image, and 16 B blocks make 128 KB of save space. When both
        ' totals are over, only the F error is reported.
        If FBLOCK_CUNT > 8 Then
            MsgBox("Fブロック合計数：" & FBLOCK_CUNT & vbCrLf & "Fブロックの合計が8ブロック以上は書込みできません。", MsgBoxStyle.Exclamation, "Fブロックエラー")
            F_Bブロック数 = True
        ElseIf BBLOCK_CUNT > 16 Then
            MsgBox("Bブロック合計数：" & BBLOCK_CUNT & vbCrLf & "Bブロックの合計が16ブロック以上は書込みできません。", MsgBoxStyle.Exclamation, "Bブロックエラー")
            F_Bブロック数 = True
        End If


    End Function

    ''' <summary>
    ''' Returns True on success, the opposite sense of F_Bブロック数.
    ''' </summary>
    Function ブロック数処理(ByVal INDEX As Integer) As Boolean

        ブロック数処理 = True
        If F_Bブロック数(INDEX) Then
            ブロック数処理 = False

        Else
            ' Marks the slot as loaded. The write button copies slots in order only up to the
            ' first slot without this flag.
            GB_ROM_SET(INDEX) = True

            ' Filling a slot locks its drop target and opens the next slot. For slots above 0 it
            ' also disables the previous clear button, so only the last filled slot can be
            ' cleared.
            If INDEX = 0 Then
                Button_CL(INDEX).Enabled = True
                TB_ROMFILE_NAME(INDEX).AllowDrop = False
                TB_ROMFILE_NAME(INDEX + 1).AllowDrop = True

                TB_ROMFILE_NAME(INDEX + 1).Enabled = True
                TextBox_bitmap(INDEX + 1).Enabled = True
            End If

            If INDEX >= 1 AndAlso INDEX <= 6 Then

                Button_CL(INDEX - 1).Enabled = False
                Button_CL(INDEX).Enabled = True

                TB_ROMFILE_NAME(INDEX).AllowDrop = False
                TB_ROMFILE_NAME(INDEX + 1).AllowDrop = True

                TB_ROMFILE_NAME(INDEX + 1).Enabled = True
                TextBox_bitmap(INDEX + 1).Enabled = True
            End If
            ' Slot 7 is the last one, so there is no next slot to open.
            If INDEX = 7 Then

                Button_CL(INDEX - 1).Enabled = False
                Button_CL(INDEX).Enabled = True

                TB_ROMFILE_NAME(INDEX).AllowDrop = False
            End If

        End If

    End Function

#Region "クリア"

    '******************************************************************************
    'クリアボタン
    '******************************************************************************

    Private Sub Button_クリア0_Click(sender As Object, e As EventArgs) Handles Button_CL0.Click

        クリア_ボタン(0)

    End Sub

    Private Sub Button_クリア1_Click(sender As Object, e As EventArgs) Handles Button_CL1.Click

        クリア_ボタン(1)

    End Sub
    Private Sub Button_クリア2_Click(sender As Object, e As EventArgs) Handles Button_CL2.Click

        クリア_ボタン(2)

    End Sub
    Private Sub Button_クリア3_Click(sender As Object, e As EventArgs) Handles Button_CL3.Click

        クリア_ボタン(3)

    End Sub
    Private Sub Button_クリア4_Click(sender As Object, e As EventArgs) Handles Button_CL4.Click

        クリア_ボタン(4)

    End Sub
    Private Sub Button_クリア5_Click(sender As Object, e As EventArgs) Handles Button_CL5.Click

        クリア_ボタン(5)

    End Sub
    Private Sub Button_クリア6_Click(sender As Object, e As EventArgs) Handles Button_CL6.Click

        クリア_ボタン(6)

    End Sub
    Private Sub Button_クリア7_Click(sender As Object, e As EventArgs) Handles Button_CL7.Click

        クリア_ボタン(7)

    End Sub
    Private Sub Button_全クリア_Click(sender As Object, e As EventArgs) Handles Button_全クリア.Click

        ' Runs from slot 7 down to 0, so each slot is cleared after the ones above it, the same
        ' order the single clear buttons allow.
        For I As Integer = 0 To 7
            クリア_ボタン(7 - I)
        Next I

    End Sub


    'すべてのクリアはこの処理で

    Sub クリア(ByVal INDEX As Integer)

        ' Resets one slot's text, labels and table row. Enable states are left to クリア_ボタン.
        TB_ROMFILE_NAME(INDEX).Text = ""

        ' Clearing slot 0 empties slot 1's display name. Slots 1 to 6 empty their own and the next
        ' slot's, and slot 7 only its own.
        If INDEX = 0 Then
            TextBox_bitmap(INDEX + 1).Text = ""
        End If
        If INDEX >= 1 AndAlso INDEX <= 6 Then
            TextBox_bitmap(INDEX).Text = ""
            TextBox_bitmap(INDEX + 1).Text = ""
        End If
        If INDEX = 7 Then
            TextBox_bitmap(INDEX).Text = ""
        End If

        Label_TITLE(INDEX).Text = "----------------"
        Label_MBC(INDEX).Text = "----"
        Label_FBLOCK(INDEX).Text = "-"
        Label_BBLOCK(INDEX).Text = "-"

        ' Totals return to dashes only for slot 0. For other slots, the callers redraw them
        ' through F_Bブロック数.
        If INDEX = 0 Then
            Label_F_TOTAL.Text = "-/8"
            Label_B_TOTAL.Text = "-/16"
        End If

        ' Zeroing the row keeps this slot out of the block sums and out of the hidden sector
        ' table.
        Hidden_Sector(INDEX, 0) = 0
        Hidden_Sector(INDEX, 1) = 0
        Hidden_Sector(INDEX, 2) = 0
        GB_ROM_TITLE(INDEX) = ""

    End Sub

    'クリアボタン

    Sub クリア_ボタン(ByVal INDEX As Integer)

        ' Each branch clears the slot, disables the next slot's inputs and gives the clear button
        ' back to the slot before it.
        If INDEX = 0 Then
            クリア(INDEX)
            Button_CL(INDEX).Enabled = False
            TB_ROMFILE_NAME(INDEX).Enabled = True
            TB_ROMFILE_NAME(INDEX + 1).Enabled = False
            TB_ROMFILE_NAME(INDEX).AllowDrop = True
            TB_ROMFILE_NAME(INDEX + 1).AllowDrop = False

            TextBox_bitmap(INDEX + 1).Enabled = False
            GB_ROM_SET(INDEX) = False
        End If

        If INDEX >= 1 AndAlso INDEX <= 6 Then
            クリア(INDEX)
            Button_CL(INDEX - 1).Enabled = True
            Button_CL(INDEX).Enabled = False
            TB_ROMFILE_NAME(INDEX).Enabled = True
            TB_ROMFILE_NAME(INDEX + 1).Enabled = False
            TB_ROMFILE_NAME(INDEX).AllowDrop = True
            TB_ROMFILE_NAME(INDEX + 1).AllowDrop = False

            TextBox_bitmap(INDEX + 1).Enabled = False
            GB_ROM_SET(INDEX) = False
            ' Totals are redrawn over the slots that remain, 0 to INDEX-1.
            F_Bブロック数(INDEX - 1)
        End If
        If INDEX = 7 Then
            クリア(INDEX)
            Button_CL(INDEX - 1).Enabled = True
            Button_CL(INDEX).Enabled = False
            TB_ROMFILE_NAME(INDEX).Enabled = True

            TB_ROMFILE_NAME(INDEX).AllowDrop = True

            ' Slot 7's display name box stays enabled after clearing.
            TextBox_bitmap(INDEX).Enabled = True
            GB_ROM_SET(INDEX) = False
            F_Bブロック数(INDEX - 1)
        End If

    End Sub

#End Region

#Region "GBメモリ書換"

    'セットしたROMを1Mbyteのイメージにまとめ、ブートセクターとフラッシュに書き込む
    Private Sub Button_GBメモリ書換_Click(sender As Object, e As EventArgs) Handles Button_GBメモリ書換.Click

        ' Slot 0 must hold a ROM before anything is read from the cartridge.
        If Not GB_ROM_SET(0) Then
            MsgBox("「menu/1」にROMファイルをセットして下さい。", MsgBoxStyle.Exclamation, "ファイルエラー")
            Exit Sub
        End If

        ' This is the same identification the GBM tab uses: read 256 bytes, reset the flash, then
        ' expect &HC2 and &H89 as the first two bytes.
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
            Exit Sub
        End If

        'ROMの無い所は&HFF、各ROMは前のROMのFブロック(128Kbyte)の合計の位置
        Dim CUNT As Integer = 0
        Dim ADDR As Integer = 0
        ' The image is 1 MB and starts as all &HFF, so space without a ROM stays &HFF.
        ReDim GB_FILE_CONB(&HFFFFF)
        For I As Integer = 0 To &HFFFFF
            GB_FILE_CONB(I) = &HFF
        Next
        ' Slots are copied in order up to the first empty one. CUNT <= 7 is tested first, so
        ' AndAlso never indexes slot 8.
        Do While CUNT <= 7 AndAlso GB_ROM_SET(CUNT)
            Array.Copy(GB_ROM_FILE(CUNT), 0, GB_FILE_CONB, ADDR, GB_ROM_FILE(CUNT).Length)
            ' Each ROM starts at the sum of the earlier F blocks times 128 KB. With 1 block in
            ' slot 0 and 4 in slot 1, slot 2 starts at &HA0000.
            ADDR += Hidden_Sector(CUNT, 1) * &H20000
            CUNT += 1
        Loop

        ' The menu table is written only when two or more ROMs are loaded. The hidden sector table
        ' is always built, with CUNT as the count of loaded slots.
        If CUNT > 1 Then
            マルチメニュー(CUNT)
        End If
        隠しセクター(CUNT)

        ' When メニュー保存 is set, the image is saved to a file and nothing is written to the
        ' cartridge.
        If メニュー保存 Then
            ファイル保存(GB_FILE_CONB, GB_ROM_TITLE(0), "GBファイル|*.gb")
            カセット交換ポート設定()
            Exit Sub
        End If

        書込中SW = 1
        ボタンイネーブル(False)
        ' All five result flags start True, and 書き換えCRC判定 reports each one that is False
        ' afterwards.
        For I As Integer = 0 To 4
            CRC判定(I) = True
        Next
        LIST_MSG("■GBメモリ 書換開始")
        LIST_MSG("")
        LIST_MSG("No    SECTOR 処理内容")
        Application.DoEvents()

        ' WriteData is set before each erase and write pair: first to the hidden sector table,
        ' then to the 1 MB image. The order of these lines matters.
        WriteData = Hidden_Sector_file.Clone()
        HIDDEN_SECTOR_ERASE("01", "02", "08")
        HIDDEN_SECTOR_WRITE("03", "04", "08")

        WriteData = GB_FILE_CONB.Clone()
        FLASH_ERASE("05", "06", "08")
        FLASH_WRITE("07", "08", "08")

        LIST_MSG("")
        書き換えCRC判定("正常に書き換えられました")
        LIST_MSG("")
        LIST_MSG("■GBメモリ 書換完了")
        LIST_MSG("")
        書込中SW = 0
        ボタンイネーブル(True)

        カセット交換ポート設定()

    End Sub

#End Region

#Region "書換後のCRC判定"

    '書き換えCRC判定

    Sub 書き換えCRC判定(ByVal STR As String)

        ' The success line needs all five flags True. Otherwise each False flag adds its own red
        ' line, so several can appear.
        If (CRC判定(0) = True AndAlso CRC判定(1) = True AndAlso CRC判定(2) = True AndAlso CRC判定(3) = True AndAlso CRC判定(4) = True) Then
            LIST_MSG("判定：" & STR & "(全てのCRC32が一致)")
        Else

            If CRC判定(0) = False Then
                LIST_MSG("判定：ブートセクターのイレースがNGです")
                LIST_COLOR(Color.Red)
            End If
            If CRC判定(1) = False Then
                LIST_MSG("判定：ブートセクターのCRC32が不一致です")
                LIST_COLOR(Color.Red)
            End If
            If CRC判定(2) = False Then
                LIST_MSG("判定：データセクターのイレースがNGです")
                LIST_COLOR(Color.Red)
            End If
            If CRC判定(3) = False Then
                LIST_MSG("判定：データセクターのCRC32が不一致です")
                LIST_COLOR(Color.Red)
            End If
            If CRC判定(4) = False Then
                LIST_MSG("判定：セーブデセクターのCRC32が不一致です")
                LIST_COLOR(Color.Red)
            End If
        End If

    End Sub

#End Region

#Region "隠しセクター書込み処理"

    '隠しセクターファイル作成
    Sub 隠しセクター(ByVal CUNT As Integer)
        Dim I As Integer

        ' The first 256 bytes are reset to &HFF before any entry is written.
        For I = 0 To &HFF Step 1
            Hidden_Sector_file(I) = &HFF
        Next

        ' Each loaded slot gets a three-byte entry at I2 * 3: a type byte, then the A offset, then
        ' the B offset.
        For I2 As Integer = 0 To CUNT - 1 Step 1

            Dim SRAM As Integer = Hidden_Sector(I2, 2)
            Dim FLASH As Integer = Hidden_Sector(I2, 1)
            Dim ROM_IC As Integer = Hidden_Sector(I2, 0)
            Dim BCNAME As String
            Dim FCNAME As String

            ' The type byte is built as a binary string: three bits of mapper code, with codes
            ' above 7 becoming 011, then three bits for F blocks, then two bits for B blocks.
            Dim FFName As String

            'MSN(上位ニブル＝上位4bit)のチェック
            '000(0h)=ROM　001(1h)=MBC1　010(2h)=MBC2　011=MBC3　100(4h)=MBC4　101(5h)=MBC5
            If ROM_IC = 0 Then
                FFName = "000"
            ElseIf ROM_IC = 1 Then
                FFName = "001"
            ElseIf ROM_IC = 2 Then
                FFName = "010"
            ElseIf ROM_IC = 3 Then
                FFName = "011"
            ElseIf ROM_IC = 4 Then
                FFName = "100"
            ElseIf ROM_IC = 5 Then
                FFName = "101"
            ElseIf ROM_IC = 6 Then
                FFName = "110"
            ElseIf ROM_IC = 7 Then
                FFName = "111"
            Else
                FFName = "011"
            End If

            'LSN(下位ニブル＝下位4bit)のチェック
            'ROMサイズ
            '001(1h,2M),010(2h,4M),011(3h,8M),100(4h,16M)以上が書き込めます
            If FLASH = 1 Then
                ' F counts map 1 to 010, 2 to 011 and 4 to 100. A count of 8, or any other value,
                ' gives 101.
                FCNAME = "010"
            ElseIf FLASH = 2 Then
                FCNAME = "011"
            ElseIf FLASH = 4 Then
                FCNAME = "100"
            ElseIf FLASH = 8 Then
                FCNAME = "101"
            Else
                FCNAME = "101"
            End If


            'LSN(下位ニブル＝下位4bit)のチェック
            'SRAMサイズ
            '00(0h,なし),01(2h,2k),10(3h,16k),11(4h,128k),1収録は未確認)

            If ROM_IC = 2 Then
                ' MBC2 always gets 00. B counts of 1 or 4 give 01, 0 gives 00, and any other count
                ' gives 10.
                BCNAME = "00"
            ElseIf SRAM = 0 Then
                BCNAME = "00"
            ElseIf SRAM = 1 Then
                BCNAME = "01"
            ElseIf SRAM = 4 Then
                BCNAME = "01"
            ElseIf SRAM = 8 Then
                BCNAME = "10"
            Else
                BCNAME = "10"
            End If

            ' For example, MBC5 (code 5) with 8 F blocks and 4 B blocks gives "101" & "101" & "01"
            ' = &HB5, and MBC1 with 4 F blocks and no save gives &H30.
            Dim FF As Integer = Convert.ToInt32(FFName & FCNAME & BCNAME, 2)


            Dim BOOT_TBL_A As Integer
            Dim BOOT_TBL_B As Integer
            ' The first slot starts at offset 0.
            If I2 = 0 Then
                BOOT_TBL_A = 0
                BOOT_TBL_B = 0
            Else
                Dim BI As Integer = 0
                Dim BM As Integer = 0
                Dim TB1 As Integer = 0
                Dim TB2 As Integer = 0

                'ROMに記録する位置情報の作成
                For I3 As Integer = 0 To I2 - 1 Step 1
                    ' The A and B offsets are the earlier slots' block sums times 4. If slots 0
                    ' and 1 hold 1 and 4 F blocks, slot 2's A offset is 20.
                    TB1 = Hidden_Sector(I3, 1) * 4
                    TB2 = Hidden_Sector(I3, 2) * 4
                    BI = BI + TB1
                    BM = BM + TB2
                Next
                BOOT_TBL_A = BI
                BOOT_TBL_B = BM
            End If


            ' Bit &H80 of the A offset is set for MBC2 or for a B count of 4 or 16. With at most 8
            ' F blocks, the offset itself stays at or below 32.
            If Hidden_Sector(I2, 0) = 2 OrElse Hidden_Sector(I2, 2) = 4 OrElse Hidden_Sector(I2, 2) = 16 Then

                BOOT_TBL_A = BOOT_TBL_A + &H80

            End If

            ' Entries for up to 8 slots fill bytes 0 to &H17, just ahead of the single-ROM fields
            ' at &H18.
            Hidden_Sector_file(0 + I2 * 3) = FF
            Hidden_Sector_file(1 + I2 * 3) = BOOT_TBL_A
            Hidden_Sector_file(2 + I2 * 3) = BOOT_TBL_B

        Next

        Dim CLDATE As Date
        CLDATE = DateTime.Now

        Hidden_Sector_file(&H6E) = 1
        Hidden_Sector_file(&H6F) = 0
        Hidden_Sector_file(&H70) = &H30
        Hidden_Sector_file(&H71) = &H11

        ' Each decimal date part is parsed as if its digits were hex, so month 12 becomes &H12.
        ' The year keeps only its last two digits after And &HFF.
        Hidden_Sector_file(&H72) = (CType("&H" & CLDATE.Year, Long)) And &HFF
        Hidden_Sector_file(&H73) = CType("&H" & CLDATE.Month, Byte)

        Hidden_Sector_file(&H74) = CType("&H" & CLDATE.Day, Byte)
        Hidden_Sector_file(&H75) = CType("&H" & CLDATE.Hour, Byte)

        Hidden_Sector_file(&H76) = CType("&H" & CLDATE.Minute, Byte)
        Hidden_Sector_file(&H77) = CType("&H" & CLDATE.Second, Byte)

        Hidden_Sector_file(&H7E) = &H0
        Hidden_Sector_file(&H7F) = &H0

        ' With a single ROM, the table also gets fields laid out like a menu entry: F blocks at
        ' &H18 and the save size at &H1A and &H1B.
        If CUNT = 1 Then
            Hidden_Sector_file(&H18) = Hidden_Sector(0, 1)
            Hidden_Sector_file(&H19) = 0
            Dim BT As Integer
            If Hidden_Sector(0, 0) = 2 Then
                Hidden_Sector_file(&H1A) = &H40
                Hidden_Sector_file(&H1B) = 0

            Else
                ' The save size is B blocks times &H40, stored little-endian, so 4 blocks give
                ' &H100 as 00 then 01. Menu entries use the same form, which the GBM tab divides
                ' by 64.
                BT = Hidden_Sector(0, 2) * &H40
                Hidden_Sector_file(&H1A) = BT And &HFF
                Hidden_Sector_file(&H1B) = BT >> 8

            End If

            ゲームＩＤ(Hidden_Sector_file, &H1C)

            ' The 44-byte title area is filled with spaces first, so a shorter Shift-JIS title
            ' ends up space-padded.
            For I = 0 To 43 Step 1
                Hidden_Sector_file(&H28 + I) = &H20
            Next

            Dim BTITLE() As Byte
            BTITLE = System.Text.Encoding.GetEncoding("sjis").GetBytes(GB_ROM_TITLE(0))
            For I = 0 To BTITLE.Length - 1 Step 1
                Hidden_Sector_file(&H28 + I) = BTITLE(I)
            Next

            書換日(Hidden_Sector_file, &H54)

        End If


    End Sub

#End Region

#Region "マルチメニュー書込みバイナリーデータ生成"

    'マルチメニュー書込みファイル作成

    Sub マルチメニュー(ByVal CUNT As Integer)

        ' Entries 1 to 7 are reset to &HFF, while entry 0 at &H1C000 stays as the menu ROM
        ' supplied it. An &HFF first byte is where the GBM tab stops counting titles.
        For I = &H1C200 To &H1CFFF Step 1
            GB_FILE_CONB(I) = &HFF
        Next

        ' Each entry takes &H200 bytes at &H1C000 + I * &H200, the offsets the GBM tab reads back.
        For I As Integer = 1 To CUNT - 1 Step 1

            GB_FILE_CONB(&H1C000 + I * &H200) = I

            Dim BI As Integer = 0
            Dim BM As Integer = 0
            Dim AT As Integer = 0
            Dim BT As Integer = 0
            Dim BTITLE() As Byte

            For I2 As Integer = 0 To I - 1 Step 1
                AT = Hidden_Sector(I2, 1)
                BT = Hidden_Sector(I2, 2)
                BI = BI + AT
                BM = BM + BT
            Next
            ' Bytes 1 and 2 hold the raw F and B sums of the earlier slots, not multiplied by 4 as
            ' in the hidden sector table. Byte 3 is the slot's own F count, which the GBM tab
            ' shows as its F block column.
            GB_FILE_CONB(&H1C001 + I * &H200) = BI
            GB_FILE_CONB(&H1C002 + I * &H200) = BM
            GB_FILE_CONB(&H1C003 + I * &H200) = Hidden_Sector(I, 1)
            GB_FILE_CONB(&H1C004 + I * &H200) = 0
            Dim BTSTAL As Integer
            If Hidden_Sector(I, 0) = 2 Then
                ' Bytes 5 and 6 hold the save size in the units the GBM tab divides by 64, so an
                ' MBC2 slot shows one block.
                GB_FILE_CONB(&H1C005 + I * &H200) = &H40
                GB_FILE_CONB(&H1C006 + I * &H200) = 0
            Else
                BTSTAL = Hidden_Sector(I, 2) * &H40
                GB_FILE_CONB(&H1C005 + I * &H200) = BTSTAL And &HFF
                GB_FILE_CONB(&H1C006 + I * &H200) = BTSTAL >> 8
            End If

            ゲームＩＤ(GB_FILE_CONB, &H1C007 + I * &H200)

            ' The title area at +&H13 is 44 bytes of spaces with the display name written over
            ' them, the range GB_TITLE reads in the GBM tab.
            For I2 = 0 To 43 Step 1
                GB_FILE_CONB(&H1C013 + I * &H200 + I2) = &H20
            Next

            BTITLE = System.Text.Encoding.GetEncoding("sjis").GetBytes(TextBox_bitmap(I).Text)

            For I3 As Integer = 0 To BTITLE.Length - 1 Step 1
                GB_FILE_CONB(&H1C013 + I * &H200 + I3) = BTITLE(I3)
            Next

            ' The &H180 bytes from +&H3F hold the title glyphs and are zeroed first. Sixteen
            ' characters of 16 bytes each use 256 of them.
            For I2 As Integer = 0 To &H17F Step 1
                GB_FILE_CONB(&H1C03F + I2 + I * &H200) = 0
            Next
            Dim PDOT As Integer = 0
            For I2 As Integer = 0 To BTITLE.Length - 1 Step 1

                Dim CHRNUM As Integer
                Dim LNUM As Integer
                Dim SNUM As Integer
                ' Single-byte codes, meaning up to &H7F or the half-width range &HA0 to &HDF, use
                ' the 16-byte glyph at code * 16.
                If BTITLE(I2) <= &H7F OrElse BTITLE(I2) >= &HA0 AndAlso BTITLE(I2) <= &HDF Then
                    CHRNUM = BTITLE(I2) * &H10
                    For I3 As Integer = 0 To 15 Step 1
                        GB_FILE_CONB(&H1C03F + PDOT + I3 + I * &H200) = GBM_CHR_BITMAP(CHRNUM + I3)
                    Next
                ElseIf BTITLE(I2) >= &H81 AndAlso BTITLE(I2) <= &H83 Then
                    '全角文字char判定してます
                    LNUM = (BTITLE(I2) - 128) * &H1000
                    ' Lead bytes &H81 to &H83 take the next byte as the trail, so &H82 followed by
                    ' &HA0 gives 2 * &H1000 + &HA00 = &H2A00.
                    SNUM = BTITLE(I2 + 1) * &H10
                    CHRNUM = LNUM + SNUM

                    For I3 As Integer = 0 To 15 Step 1
                        GB_FILE_CONB(&H1C03F + PDOT + I3 + I * &H200) = GBM_CHR_BITMAP(CHRNUM + I3)
                    Next
                    ' Raising the loop variable skips the trail byte, so each character, one byte
                    ' or two, moves PDOT on by 16 once.
                    I2 = I2 + 1
                Else
                    ' Any other lead byte shows the glyph at offset 0 and also skips one byte.
                    For I3 As Integer = 0 To 15 Step 1
                        GB_FILE_CONB(&H1C03F + PDOT + I3 + I * &H200) = GBM_CHR_BITMAP(I3)
                    Next
                    I2 = I2 + 1
                End If
                PDOT = PDOT + &H10

            Next

            書換日(GB_FILE_CONB, &H1C1BF + I * &H200)

        Next

    End Sub

#End Region

    'GBゲームにある「DMG-????-JP」の書込み　バイナリーデータ生成
    '****************************************************************************************
    'ゲームIDを作成
    Sub ゲームＩＤ(ByVal FILE() As Byte, ByVal START_ADDR As Integer)

        ' Writes 12 fixed bytes at START_ADDR. Both tables leave exactly this much room before
        ' their title areas, at &H1C and at +7.
        FILE(START_ADDR) = &H44
        FILE(START_ADDR + 1) = &H4D
        FILE(START_ADDR + 2) = &H47
        FILE(START_ADDR + 3) = &H20
        FILE(START_ADDR + 4) = &H2D
        FILE(START_ADDR + 5) = &H20
        FILE(START_ADDR + 6) = &H20
        FILE(START_ADDR + 7) = &H20
        FILE(START_ADDR + 8) = &H4A
        FILE(START_ADDR + 9) = &H2D
        FILE(START_ADDR + 10) = &H20
        FILE(START_ADDR + 11) = &H20


    End Sub

    '****************************************************************************************
    '書き換え日を作成
    Sub 書換日(ByVal FILE() As Byte, ByVal START_ADDR As Integer)

        ' Builds a 26-byte text record: month and day with separators after each, then the
        ' four-digit year directly followed by the hour, then minute and second with separators
        ' before each, then 8 fixed bytes.
        Dim CLOCK = DateTime.Now
        Dim CLOCK_M(1) As Integer
        Dim CLOCK_D(1) As Integer
        Dim CLOCK_Y(3) As Integer
        Dim CLOCK_HH(1) As Integer
        Dim CLOCK_MM(1) As Integer
        Dim CLOCK_SS(1) As Integer

        ' HL_DATA turns each part into ASCII digit codes.
        CLOCK_M = HL_DATA(CLOCK.Month, 2)
        CLOCK_D = HL_DATA(CLOCK.Day, 2)
        CLOCK_Y = HL_DATA(CLOCK.Year, 4)
        CLOCK_HH = HL_DATA(CLOCK.Hour, 2)
        CLOCK_MM = HL_DATA(CLOCK.Minute, 2)
        CLOCK_SS = HL_DATA(CLOCK.Second, 2)

        FILE(START_ADDR) = CLOCK_M(0)
        FILE(START_ADDR + 1) = CLOCK_M(1)
        FILE(START_ADDR + 2) = &H2F
        FILE(START_ADDR + 3) = CLOCK_D(0)
        FILE(START_ADDR + 4) = CLOCK_D(1)
        FILE(START_ADDR + 5) = &H2F
        FILE(START_ADDR + 6) = CLOCK_Y(0)
        FILE(START_ADDR + 7) = CLOCK_Y(1)
        FILE(START_ADDR + 8) = CLOCK_Y(2)
        FILE(START_ADDR + 9) = CLOCK_Y(3)
        FILE(START_ADDR + 10) = CLOCK_HH(0)
        FILE(START_ADDR + 11) = CLOCK_HH(1)
        FILE(START_ADDR + 12) = &H3A
        FILE(START_ADDR + 13) = CLOCK_MM(0)
        FILE(START_ADDR + 14) = CLOCK_MM(1)
        FILE(START_ADDR + 15) = &H3A
        FILE(START_ADDR + 16) = CLOCK_SS(0)
        FILE(START_ADDR + 17) = CLOCK_SS(1)

        FILE(START_ADDR + 18) = &H4C
        FILE(START_ADDR + 19) = &H41
        FILE(START_ADDR + 20) = &H57
        FILE(START_ADDR + 21) = &H39
        FILE(START_ADDR + 22) = &H39
        FILE(START_ADDR + 23) = &H39
        FILE(START_ADDR + 24) = &H39
        FILE(START_ADDR + 25) = &H39

    End Sub

    Function HL_DATA(ByVal DATA1 As Integer, ByVal I As Integer)

        Dim BTODAY As String
        BTODAY = DATA1.ToString.PadLeft(2, "0")
        Dim HBTODAY(I - 1) As String
        Dim BTODAY_DATA(I - 1) As Integer

        For J As Integer = 0 To I - 1 Step 1
            HBTODAY(J) = BTODAY.Substring(J, 1)
            BTODAY_DATA(J) = Convert.ToInt32(HBTODAY(J)) + 48
        Next

        HL_DATA = BTODAY_DATA

    End Function

#Region "ゲームリストプレビュー"

    Private Sub Button_ゲームリストプレビュー_Click(sender As Object, e As EventArgs) Handles Button_ゲームリストプレビュー.Click

        ' The preview is shown modally and disposed once it closes.
        Dim FRM2 As New ゲームリストプレビュー()

        FRM2.ShowDialog(Me)
        FRM2.Dispose()

    End Sub

#End Region

End Class
