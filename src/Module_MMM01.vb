''' <summary>
''' MMM01カートリッジのROM吸い出しとセーブデータ読書。
''' リセット直後（マップ前）はROMの最後の32KB（メニューとヘッダ）が$0000-$7FFFに見える。
''' マップ前に書いた設定は$0000のbit6（マップ）で確定し、その後はMBC1のようにバンク切替する。
'''   $0000-$1FFF bit3-0 RAMイネーブル($0A) bit5-4 RAMバンクマスク bit6 マップ
'''   $2000-$3FFF bit4-0 ROMバンク下位 bit6-5 ROMバンク中位（ROMスタートブロック、マップ前のみ）
'''   $4000-$5FFF bit1-0 RAMバンク下位 bit3-2 RAMバンク上位（RAMスタートブロック、マップ前のみ）
'''               bit5-4 ROMバンク上位（マップ前のみ）
'''   $6000-$7FFF bit5-2 ROMバンクマスク（ブロックサイズ、マップ前のみ）
''' </summary>
Module Module_MMM01

    'ROM全体をバンク順にReadDataへ（ヘッダの32KBは最後）。進行状況はログの最後の行、呼び出し側が削除する。
    Sub MMM01_ROM_READ(ByVal ROM_SIZE As Integer)
        Dim BANK_CNT As Integer = ROM_SIZE \ &H4000
        ReDim ReadData(ROM_SIZE - 1)

        LIST_MSG("ROM：0/" & CStr(BANK_CNT) & "バンク")
        プログレスバー設定1(0, BANK_CNT)

        For BANK As Integer = 0 To BANK_CNT - 1
            If (BANK And &H1F) = 0 Then
                '512KB(32バンク)毎にリセットし、中位・上位ビットをスタートブロックにしてマップ
                カメレオン初期設定()
                ' Bits 6-5 of the bank go to $2000 bits 6-5, and bits 8-7 go to $4000 bits 5-4.
                ' For example, BANK=&H40 writes $40 and $00, while BANK=&H80 writes $00 and $10.
                One_Command(&H2000, ((BANK >> 5) And 3) << 5, 7, 15)
                One_Command(&H4000, ((BANK >> 7) And 3) << 4, 7, 15)
                One_Command(&H6000, &H0, 7, 15)
                ' Writing $40 sets the map bit; after that the start-block settings stay fixed
                ' until the next reset.
                One_Command(&H0, &H40, 7, 15)
                'ブロックの先頭バンクは$0000-$3FFFに見える
                バス読込(BANK * &H4000, &H0, &H4000, 11)
            Else
                ' Within a block only the low 5 bits change, and the bank is read through the
                ' $4000-$7FFF window.
                One_Command(&H2000, BANK And &H1F, 7, 15)
                バス読込(BANK * &H4000, &H4000, &H4000, 11)
            End If

            LIST1.Items(LIST1.Items.Count - 1).Text = "ROM：" & CStr(BANK + 1) & "/" & CStr(BANK_CNT) & "バンク"
            プログレスバー設定2(1)
        Next

        プログレスバー設定3()
    End Sub

    'セーブRAMをReadDataへ。マップ前（リセット直後）はRAMバンクの4ビット（下位と上位）を$4000に書ける。
    Sub MMM01_SRAM_READ(ByVal SRAM_SIZE As Integer)
        カメレオン初期設定()
        ' The reset puts the mapper back in its unmapped state before the shared SRAM routine
        ' runs.
        GBM_SRAM_READ(10, SRAM_SIZE, False)
    End Sub

    'WriteDataをセーブRAMへ
    Sub MMM01_SRAM_WRITE(ByVal SRAM_SIZE As Integer)
        カメレオン初期設定()
        GBM_SRAM_WRITE(10, SRAM_SIZE, 2, False)
    End Sub

End Module
