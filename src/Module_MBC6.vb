''' <summary>
''' MBC6カートリッジのROM・FLASH吸い出し、SRAM読書、FLASH書込と隠しセクター。
'''   $0000 RAMイネーブル($0A)  $0400/$0800 RAMバンクA($A000)/B($B000) 4KB単位
'''   $0C00 bit0 フラッシュ有効（$1000のbit0が1の時だけ書ける）  $1000 bit0 フラッシュ書込許可
'''   $2000/$3000 バンクA($4000)/B($6000) 8KB単位  $2800/$3800 $08=フラッシュ $00=ROM
''' フラッシュのコマンドはバンクAで送る：$5555はバンク2の$5555、$2AAAはバンク1の$4AAA。
''' </summary>
Module Module_MBC6

    'ROM（ROM=True）またはフラッシュ1MB（False）をバンクA・Bで8KBずつReadDataへ。
    'ROMの時は進行状況をログの最後の行に出す（呼び出し側が削除する）。
    Sub MBC6_ROM_READ(ByVal SIZE As Integer, ByVal ROM As Boolean)
        ' Banks are 8Kbyte, but both windows are filled on each pass, so each pass reads 16Kbyte.
        ' SIZE=&H100000 gives 128 banks in 64 passes.
        Dim BANK_CNT As Integer = SIZE \ &H2000
        ReDim ReadData(SIZE - 1)

        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(15)
        If ROM = True Then
            ' Writing $00 to $2800 and $3800 puts both windows on ROM. The flash path instead uses
            ' フラッシュ設定(1), which writes $08.
            One_Command(&H2800, &H0, 7, 15)
            One_Command(&H3800, &H0, 7, 15)
            ' Adds the line that the loop rewrites in place on every pass.
            LIST_MSG("ROM：0/" & CStr(BANK_CNT) & "バンク")
        Else
            フラッシュ設定(1)
        End If
        プログレスバー設定1(0, BANK_CNT)

        For BANK As Integer = 0 To BANK_CNT - 1 Step 2
            ' Bank A at $4000 takes the even bank and bank B at $6000 the next one. This way the
            ' 16Kbyte read from $4000 lands contiguously at BANK*&H2000.
            One_Command(&H2000, BANK, 7, 15)
            One_Command(&H3000, BANK + 1, 7, 15)
            バス読込(BANK * &H2000, &H4000, &H4000, 11)

            If ROM = True Then
                ' Counts in banks, so after the first pass a 1Mbyte ROM shows 2/128.
                LIST1.Items(LIST1.Items.Count - 1).Text = "ROM：" & CStr(BANK + 2) & "/" & CStr(BANK_CNT) & "バンク"
            End If
            プログレスバー設定2(2)
        Next

        ' Leaves the cartridge with both windows on ROM and flash writes disabled.
        If ROM = False Then
            フラッシュ設定(0)
        End If
        プログレスバー設定3()
    End Sub

    'SRAMをReadDataへ（RAMバンクA・Bで4KBずつ）
    Sub MBC6_SRAM_READ(ByVal SRAM_SIZE As Integer)
        ReDim ReadData(SRAM_SIZE - 1)

        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(15)
        One_Command(&H0, &HA, 7, 15)        'RAMイネーブル

        ' RAM banks are 4Kbyte, with A at $A000 and B at $B000, so each pass reads 8Kbyte. &H8000
        ' of SRAM takes 4 passes over banks 0-7.
        For BANK As Integer = 0 To SRAM_SIZE \ &H1000 - 1 Step 2
            One_Command(&H400, BANK, 7, 15)
            One_Command(&H800, BANK + 1, 7, 15)
            バス読込(BANK * &H1000, &HA000, &H2000, 9)
        Next

        One_Command(&H0, &H0, 7, 15)        'RAMディセーブル
    End Sub

    'WriteDataをSRAMへ（4KB毎にRAMバンクAを切替）
    Sub MBC6_SRAM_WRITE(ByVal SRAM_SIZE As Integer)
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(15)
        One_Command(&H0, &HA, 7, 15)        'RAMイネーブル

        For I As Integer = 0 To SRAM_SIZE - 1
            If (I And &HFFF) = 0 Then
                One_Command(&H400, I >> 12, 7, 15)
            End If
            ' Control value 5 asserts /CS as well as /WR, whereas the register writes here use 7,
            ' which asserts /WR only.
            One_Command(&HA000 + (I And &HFFF), WriteData(I), 5, 15)
        Next

        One_Command(&H0, &H0, 7, 15)        'RAMディセーブル
    End Sub

    'フラッシュのID（メーカー、デバイス）をReadData(0),(1)へ。
    'フラッシュ有効・書込許可のまま戻る（呼び出し側が$0C00、$1000の順に0を書いて解除する）。
    Sub MBC6_FL_DEVICE()
        ReDim ReadData(1)

        フラッシュ設定(1)
        フラッシュコマンド(&H90)            'IDモード

        ' The command sequence leaves bank A at 2, so bank 0 is selected again. The manufacturer
        ' byte is then read at $4000 and the device byte at $4001.
        One_Command(&H2000, &H0, 7, 15)
        バス読込(0, &H4000, 2, 11)

        One_Command(&H4000, &HF0, 7, 15)    'リセット（読出しモード）
    End Sub

    'チップイレースしてからWriteDataのSIZEバイトを1バイトずつ書込（データはバンクBで書く）
    Sub MBC6_FLASH_WRITE(ByVal SIZE As Integer)
        Dim BUF(0) As Byte

        フラッシュ設定(1)
        フラッシュコマンド(&H80)
        フラッシュコマンド(&H10)            'チップイレース

        'イレース完了（$FFが読める）まで待つ（最大10000回）
        カメレオン入出力ポート設定(&HFE)
        カメレオン制御ポート設定(11)
        ' Polls the first byte in bank A until it reads $FF. After 10000 reads the loop ends
        ' anyway and writing goes on.
        For 待ち As Integer = 1 To 10000
            データ読取(BUF, &H4000, 1)
            If BUF(0) = &HFF Then Exit For
        Next
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(15)

        プログレスバー設定1(0, SIZE \ &H2000)
        ' Data goes through bank B because every フラッシュコマンド rewrites $2000 (bank A), which would
        ' otherwise move the target bank.
        For I As Integer = 0 To SIZE - 1
            If (I And &H1FFF) = 0 Then
                One_Command(&H3000, I >> 13, 7, 15)
                プログレスバー設定2(1)
            End If
            'イレース後は$FFなので書かない
            If WriteData(I) <> &HFF Then
                フラッシュコマンド(&HA0)
                ' For I=&H2345, bank B holds bank 1 and the byte goes to $6000+&H0345, i.e. $6345.
                One_Command(&H6000 + (I And &H1FFF), WriteData(I), 7, 15)
            End If
        Next
        プログレスバー設定3()

        フラッシュ設定(0)
    End Sub

    '隠しセクター256バイトをReadDataへ
    Sub MBC6_FL_HIDDEN_READ()
        ReDim ReadData(255)

        フラッシュ設定(1)
        フラッシュコマンド(&H77)            '隠しセクター読出しモード

        ' Bank 0 is selected again because the command sequence left bank A at 2.
        One_Command(&H2000, &H0, 7, 15)
        バス読込(0, &H4000, 256, 11)

        One_Command(&H4000, &HF0, 7, 15)
        フラッシュ設定(0)
    End Sub

    '隠しセクターを消去（全て$FF）
    Sub MBC6_FL_HIDDEN_ERASE()
        フラッシュ設定(1)
        フラッシュコマンド(&H80)
        フラッシュコマンド(&H60)
        One_Command(&H4000, &HF0, 7, 15)
        フラッシュ設定(0)
    End Sub

    'WriteDataの256バイトを隠しセクターへ書込
    Sub MBC6_FL_HIDDEN_WRITE()
        フラッシュ設定(1)
        ' Every one of the 256 bytes is sent at $4000+I, each with its own $E0 sequence.
        For I As Integer = 0 To 255
            フラッシュコマンド(&HE0)        '隠しセクター1バイト書込
            One_Command(&H4000 + I, WriteData(I), 7, 15)
        Next
        フラッシュ設定(0)
    End Sub

    '有効=1:フラッシュ有効、書込許可、バンクA・Bをフラッシュに  有効=0:全て解除、バンクA・BをROMに
    Private Sub フラッシュ設定(ByVal 有効 As Integer)
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(15)
        ' $1000 bit0 is set first because $0C00 only accepts a write while that bit is 1. When
        ' disabling, $0C00 is therefore cleared before $1000.
        One_Command(&H1000, &H1, 7, 15)
        One_Command(&HC00, 有効, 7, 15)
        One_Command(&H1000, 有効, 7, 15)
        ' 有効*8 gives $08 (flash) or $00 (ROM) for both windows.
        One_Command(&H2800, 有効 * 8, 7, 15)
        One_Command(&H3800, 有効 * 8, 7, 15)
    End Sub

    'JEDECコマンド：AA→$5555、55→$2AAA、CMD→$5555（デバッグの「MBC6 CMD」と同じ）
    Private Sub フラッシュコマンド(ByVal CMD As Integer)
        ' The two unlock addresses lie in different 8Kbyte banks: $5555 is bank 2 at offset $1555,
        ' and $2AAA is bank 1 at offset $0AAA. Bank A is therefore switched before each address
        ' and is left at 2 at the end.
        One_Command(&H2000, &H2, 7, 15)
        One_Command(&H5555, &HAA, 7, 15)
        One_Command(&H2000, &H1, 7, 15)
        One_Command(&H4AAA, &H55, 7, 15)
        One_Command(&H2000, &H2, 7, 15)
        One_Command(&H5555, CMD, 7, 15)
    End Sub

End Module
