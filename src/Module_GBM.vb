''' <summary>
''' GBメモリカートリッジ（1Mbyteフラッシュ、隠しセクター、128KbyteSRAM）のコマンドと読書。
''' マッパーのポート：$0120 コマンド、$0121-$0127 引数、$013Fに$A5で実行（stubs/README.md「GB Memory」）。
''' フラッシュへのコマンドと書込みはすべてCMD_0Fのバスサイクルで送る。
''' </summary>
Module Module_GBM

    ''' <summary>
    ''' 1Mbyte, which is 64 banks of 16Kbyte. FLASH_WRITE clamps its size to this, and FLASH_ERASE
    ''' reads back all of it to verify the erase.
    ''' </summary>
    Const フラッシュ容量 As Integer = &H100000
    ''' <summary>
    ''' 128Kbyte of SRAM, written and then verified as a single block by GBM_SAVE_WRITE.
    ''' </summary>
    Const SRAM容量 As Integer = &H20000

#Region "マッパーのコマンド"

    'ポート開放（$0121=$AA $0122=$55）
    Sub CMD_09()
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(15)
        ' Sets the bus to output with every control line released before the register writes.
        ' CMD_0A and CMD_0F never set the port themselves, so they rely on an earlier call such as
        ' this one.
        MBC書込(&H120, &H9)
        MBC書込(&H121, &HAA)
        MBC書込(&H122, &H55)
        MBC書込(&H13F, &HA5)
    End Sub

    'フラッシュ書込許可（$0125=$62 $0126=$04）
    Sub CMD_0A()
        MBC書込(&H120, &HA)
        MBC書込(&H125, &H62)
        MBC書込(&H126, &H4)
        MBC書込(&H13F, &HA5)
    End Sub

    '04:フラッシュとSRAMの全体をMBC5として割当 08:ポート終了 10/11:フラッシュ書込線ON/OFF C0+n:隠しセクターの表n番を割当
    Sub CMD(ByVal COMMAND As Byte)
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(15)
        MBC書込(&H120, COMMAND)
        MBC書込(&H13F, &HA5)
    End Sub

    'フラッシュへのバスサイクル1回（DATA1:アドレス上位 DATA2:アドレス下位 DATA3:データ）
    Sub CMD_0F(ByVal DATA1 As Integer, ByVal DATA2 As Integer, ByVal DATA3 As Integer)
        ' One flash bus cycle, with the flash address split into a high byte ($0125) and a low
        ' byte ($0126). For example, CMD_0F(&H2A, &HAA, &H55) puts $55 on flash address $2AAA.
        MBC書込(&H120, &HF)
        MBC書込(&H125, DATA1)
        MBC書込(&H126, DATA2)
        MBC書込(&H127, DATA3)
        MBC書込(&H13F, &HA5)
    End Sub

#End Region

#Region "フラッシュのコマンド"

    'ポート開放、書込許可、書込線ON（この間だけCMD_0Fがフラッシュに届く）
    Sub フラッシュ開始()
        CMD_09()
        CMD_0A()
        CMD(&H10)
    End Sub

    Sub フラッシュ終了()
        ' Undoes フラッシュ開始 in reverse order: the write line goes off ($11) before the port is closed
        ' ($08), so no later CMD_0F cycle reaches the flash.
        CMD(&H11)
        CMD(&H8)
    End Sub

    '$5555=$AA $2AAA=$55 $5555=COMMAND
    Sub フラッシュコマンド(ByVal COMMAND As Integer)
        CMD_0F(&H55, &H55, &HAA)
        CMD_0F(&H2A, &HAA, &H55)
        CMD_0F(&H55, &H55, COMMAND)
    End Sub

    'ID読込モード（GBM_ROM_READで0:メーカー 1:デバイス）
    Sub DEVICE_READ_CMD()
        フラッシュ開始()
        フラッシュコマンド(&H90)
        フラッシュ終了()
    End Sub

    '読込状態へ
    Sub FLASH_RESET_CMD()
        フラッシュ開始()
        ' A single $F0 cycle, without the three-cycle prefix that フラッシュコマンド sends, returns the
        ' chip to array reads. 隠しセクター読込 relies on this afterwards.
        CMD_0F(0, 0, &HF0)
        フラッシュ終了()
    End Sub

    '隠しセクター読込モード（GBM_ROM_READ(256)で隠しセクター）
    Sub HIDDEN_SECTOR_READ_CMD()
        フラッシュ開始()
        フラッシュコマンド(&H77)
        フラッシュ終了()
    End Sub

#End Region

#Region "読込"

    '割り当てられているROMの先頭からSIZEバイトをReadDataへ（16Kbyteから先は$2000/$3000のバンクで$4000側に出す）
    Sub GBM_ROM_READ(ByVal SIZE As Integer)
        ' ReadData is replaced by a new array of exactly SIZE bytes, so its earlier contents are
        ' lost. SIZE 0 gives an empty array and the loop reads nothing.
        ReDim ReadData(SIZE - 1)
        For POS As Integer = 0 To SIZE - 1 Step &H4000
            Dim ADDR As Integer = 0
            ' Bank 0 is read straight from $0000-$3FFF. Each later 16Kbyte block is switched into
            ' the $4000 window; for example, POS=&H8000 selects bank 2 and reads from $4000.
            If POS > 0 Then
                バンク設定(POS >> 14)
                ADDR = &H4000
            End If
            バス読込(POS, ADDR, Math.Min(&H4000, SIZE - POS), 11)
        Next
    End Sub

    'ROMバンク（MBC5：$2000下位8ビット、$3000ビット8）
    Sub バンク設定(ByVal NO As Integer)
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(15)
        ' The bank number spans 9 bits. For the 1Mbyte flash (banks 0-63) the value written to
        ' $3000 is 0.
        MBC書込(&H2000, NO And &HFF)
        MBC書込(&H3000, NO >> 8)
    End Sub

    'フラッシュ全体（1Mbyte）をSIZEバイト読込
    Sub フラッシュ読込(ByVal SIZE As Integer)
        CMD_09()
        ' $04 maps the whole flash as MBC5 so that バンク設定 can reach every flash bank, and $08
        ' closes the port before the read.
        CMD(&H4)
        CMD(&H8)
        GBM_ROM_READ(SIZE)
    End Sub

    Sub 隠しセクター読込()
        HIDDEN_SECTOR_READ_CMD()
        GBM_ROM_READ(256)
        ' The chip is reset afterwards so that later reads see the flash array again instead of
        ' the hidden sector.
        FLASH_RESET_CMD()
    End Sub

#End Region

#Region "書込（ログ行：No/全工程数 SECTOR 処理内容、確認結果はCRC判定へ）"

    Sub 処理行(ByVal NO As String, ByVal NO_MAX As String, ByVal SECTOR As String, ByVal 内容 As String)
        ' SECTOR is padded to 7 characters so the messages line up; for example, BOOT becomes
        ' "BOOT   ".
        LIST_MSG(NO & "/" & NO_MAX & " " & SECTOR.PadRight(7) & 内容)
        ' Lets the window repaint between the long hardware steps.
        Application.DoEvents()
    End Sub

    Function 確認行(ByVal NO As String, ByVal NO_MAX As String, ByVal SECTOR As String, ByVal 内容 As String, ByVal OK As Boolean) As Boolean
        処理行(NO, NO_MAX, SECTOR, 内容 & If(OK, " [OK]", " [NG]"))
        ' Colours the line that 処理行 has just added. The result is returned so callers can store it
        ' in CRC判定.
        If Not OK Then LIST_COLOR(Color.Red)
        Return OK
    End Function

    Function 全てFF(ByVal DATA() As Byte) As Boolean
        ' An empty array also counts as all $FF, because TrueForAll is true when there are no
        ' elements.
        Return Array.TrueForAll(DATA, Function(B) B = &HFF)
    End Function

    Sub HIDDEN_SECTOR_ERASE(ByVal NO1 As String, ByVal NO2 As String, ByVal NO_MAX As String)
        処理行(NO1, NO_MAX, "BOOT", "ブートセクター：イレース")
        フラッシュ開始()
        フラッシュコマンド(&H80)
        フラッシュコマンド(&H60)
        フラッシュ終了()
        隠しセクター読込()
        ' The erase is judged by reading back the 256-byte hidden sector and requiring every byte
        ' to be $FF.
        CRC判定(0) = 確認行(NO2, NO_MAX, "BOOT", "ブートセクター：イレース確認", 全てFF(ReadData))
    End Sub

    'WriteData(0～255)を隠しセクターへ（$FFは書かない）
    Sub HIDDEN_SECTOR_WRITE(ByVal NO1 As String, ByVal NO2 As String, ByVal NO_MAX As String)
        処理行(NO1, NO_MAX, "BOOT", "ブートセクター：書込")
        フラッシュ開始()
        For I As Integer = 0 To 255
            ' Bytes equal to $FF are skipped because the sector is expected to be erased already.
            ' The CRC check still covers all 256 bytes, so WriteData needs at least 256 entries.
            If WriteData(I) <> &HFF Then
                フラッシュコマンド(&HE0)
                ' Each byte gets its own $E0 prefix, and the byte's index goes in the low address
                ' byte of the cycle.
                CMD_0F(0, I, WriteData(I))
            End If
        Next
        フラッシュ終了()
        隠しセクター読込()
        CRC判定(1) = 確認行(NO2, NO_MAX, "BOOT", "ブートセクター：書込確認 CRC32",
                           CRC計算(ReadData, 0, 255) = CRC計算(WriteData, 0, 255))
    End Sub

    'チップ全体のイレース
    Sub FLASH_ERASE(ByVal NO1 As String, ByVal NO2 As String, ByVal NO_MAX As String)
        処理行(NO1, NO_MAX, "00-0F", "フラッシュ：イレース")
        フラッシュ開始()
        フラッシュコマンド(&H80)
        フラッシュコマンド(&H10)
        フラッシュ終了()
        フラッシュ読込(フラッシュ容量)
        ' The chip erase is verified over the whole 1Mbyte, not only over the part that is written
        ' later.
        CRC判定(2) = 確認行(NO2, NO_MAX, "00-0F", "フラッシュ：イレース確認", 全てFF(ReadData))
    End Sub

    'WriteDataを先頭から（1Mbyteまで）フラッシュへ、1バイト毎にA0コマンド（$FFは書かない）
    Sub FLASH_WRITE(ByVal NO1 As String, ByVal NO2 As String, ByVal NO_MAX As String)
        ' Data beyond 1Mbyte is ignored; a 128Kbyte image gives SIZE=&H20000.
        Dim SIZE As Integer = Math.Min(WriteData.Length, フラッシュ容量)
        ' The label names the 64Kbyte sectors touched. SIZE=&H20000 gives &H1FFFF>>16 = 1, so
        ' "00-01", and a full 1Mbyte gives "00-0F".
        Dim SECTOR As String = "00-" & Hex((SIZE - 1) >> 16).PadLeft(2, "0"c)
        処理行(NO1, NO_MAX, SECTOR, "フラッシュ：書込")
        プログレスバー設定1(0, SIZE)
        フラッシュ開始()
        ' Sent inside the flash session, so the MBC5 bank registers written by バンク設定 select flash
        ' banks while the write line stays on.
        CMD(&H4)
        For POS As Integer = 0 To SIZE - 1 Step &H4000
            バンク設定(POS >> 14)
            For I As Integer = POS To Math.Min(POS + &H4000, SIZE) - 1
                If WriteData(I) <> &HFF Then
                    フラッシュコマンド(&HA0)
                    ' Rebuilds the address inside the $4000 window. For I=&H12345 the bank is 4,
                    ' and the cycle goes to high byte &H40+&H23=&H63 and low byte &H45, i.e.
                    ' $6345.
                    CMD_0F(&H40 + ((I >> 8) And &H3F), I And &HFF, WriteData(I))
                End If
            Next
            プログレスバー設定2(&H4000)
        Next
        フラッシュ終了()
        プログレスバー設定3()
        フラッシュ読込(SIZE)
        ' Only the first SIZE bytes of both buffers are compared, matching the length that was
        ' read back.
        CRC判定(3) = 確認行(NO2, NO_MAX, SECTOR, "フラッシュ：書込確認 CRC32",
                           CRC計算(ReadData, 0, SIZE - 1) = CRC計算(WriteData, 0, SIZE - 1))
    End Sub

    'WriteData(128Kbyte)をSRAM全体へ
    Sub GBM_SAVE_WRITE(ByVal NO1 As String, ByVal NO2 As String, ByVal NO_MAX As String, ByVal 処理 As String)
        処理行(NO1, NO_MAX, "SRAM", "セーブデータ：" & 処理)
        ' The SRAM is reached through the MBC5 mapping set by $04, and the port is closed with $08
        ' before the transfer.
        CMD_09()
        CMD(&H4)
        CMD(&H8)
        GBM_SRAM_WRITE(5, SRAM容量, 2, False)
        ' The read-back overwrites ReadData, so the CRC comparison covers what the cartridge holds
        ' after the write.
        GBM_SRAM_READ(5, SRAM容量, False)
        CRC判定(4) = 確認行(NO2, NO_MAX, "SRAM", "セーブデータ：" & 処理 & "確認 CRC32",
                           CRC計算(ReadData, 0, SRAM容量 - 1) = CRC計算(WriteData, 0, SRAM容量 - 1))
    End Sub

#End Region

End Module
