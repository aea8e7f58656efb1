''' <summary>
''' 通常カートリッジ（MBC1/2/3/5/7, HuC1/3, ポケットカメラ）のROM吸い出しとセーブデータ読書。
''' セーブ読書はGBメモリ（5:全体をMBC5として）、MAC-GBD（20:ポケットカメラ）、MMM01（10:マップ前）にも使う。
''' </summary>
Module Module_GB

    Const ROMバンク As Integer = &H4000
    Const RAMバンク As Integer = &H2000

#Region "進捗表示"

    '吸い出しの進み具合をログの最終行に（呼び出し側が最後に削除する）
    Sub 進捗行(ByVal 済 As Integer, ByVal 全体 As Integer)
        ' Shows completed and total Kbyte using integer division; for example, bank 3 of a 256
        ' Kbyte ROM shows "ROM：48/256Kbyte". It overwrites the last log item, so the caller must
        ' add an empty line with LIST_MSG first.
        LIST1.Items(LIST1.Items.Count - 1).Text = "ROM：" & CStr(済 \ 1024) & "/" & CStr(全体 \ 1024) & "Kbyte"
        Application.DoEvents()
    End Sub

#End Region

#Region "ROM吸い出し"

    'バンクNOを$4000-$7FFFに出す（MBC1の$20/$40/$60は出せない）
    Sub ROMバンク設定(ByVal MBC As Integer, ByVal NO As Integer)
        Select Case MBC
            Case 1
                ' MBC1 takes bits 5-6 of the bank at $4000 and the low 5 bits at $2000; for
                ' example, bank $25 writes 1 and then 5.
                MBC書込(&H4000, NO >> 5)
                MBC書込(&H2000, NO And &H1F)
            Case 2
                'アドレスbit8=1でROMバンク
                MBC書込(&H2100, NO)
            Case 5
                ' The MBC5 bank number is split into a low 8 bits at $2000 and the higher bits at
                ' $3000; for example, bank $1A3 writes $A3 and then 1.
                MBC書込(&H2000, NO And &HFF)
                MBC書込(&H3000, NO >> 8)
            Case Else
                ' All other MBCs take the whole bank number at $2000.
                MBC書込(&H2000, NO)
        End Select
    End Sub

    'ROM_SIZEバイトをReadDataへ（MBC 0,1,2,3,5,7,30,40）
    Sub GBM_ROM_DUMP(ByVal MBC As Integer, ByVal ROM_SIZE As Integer)
        ReDim ReadData(ROM_SIZE - 1)
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(15)
        ' Mode 0 keeps the $4000 register acting as the upper ROM bank bits for the $4000-$7FFF
        ' window.
        If MBC = 1 Then MBC書込(&H6000, 0)
        LIST_MSG("")
        ' One pass per 16 Kbyte bank, each stored at NO*$4000 in ReadData.
        For NO As Integer = 0 To ROM_SIZE \ ROMバンク - 1
            進捗行(NO * ROMバンク, ROM_SIZE)
            ' Bank 0 is fixed at $0000, so no register write is needed.
            If NO = 0 Then
                バス読込(0, &H0, ROMバンク, 11)
            ElseIf MBC = 1 AndAlso (NO And &H1F) = 0 Then
                'MBC1の$20/$40/$60は$4000側に出ないので、モード1で$0000側に出す
                MBC書込(&H4000, NO >> 5)
                ' Mode 1 maps bank (upper bits << 5) at $0000; for example, NO=$40 writes 2 and
                ' reads bank $40 there. Mode 0 is restored before the next bank.
                MBC書込(&H6000, 1)
                バス読込(NO * ROMバンク, &H0, ROMバンク, 11)
                MBC書込(&H6000, 0)
            Else
                ROMバンク設定(MBC, NO)
                バス読込(NO * ROMバンク, &H4000, ROMバンク, 11)
            End If
        Next
    End Sub

    '特殊MBC1 [BANK:4-4] 512Kbyteずつ2つ
    Sub MBC1_44_ROM_DUMP(ByVal MBC As Integer, ByVal ROM_SIZE As Integer)
        ' 512 Kbyte sections hold 32 banks each.
        MBC1_分割吸い出し(ROM_SIZE, &H80000)
    End Sub

    '特殊MBC1 [BANK:2-2-2-2] 多本入り配線（下位4ビット）の256Kbyteずつ4つ
    Sub MBC1_2222_ROM_DUMP(ByVal MBC As Integer, ByVal ROM_SIZE As Integer)
        ' 256 Kbyte sections hold 16 banks each.
        MBC1_分割吸い出し(ROM_SIZE, &H40000)
    End Sub

    '$4000の上位ビットで区画を選び、区画の先頭バンクはモード1で$0000側、残りは$2000で$4000側に出す
    Sub MBC1_分割吸い出し(ByVal ROM_SIZE As Integer, ByVal 区画 As Integer)
        ReDim ReadData(ROM_SIZE - 1)
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(15)
        LIST_MSG("")
        ' For example, a 1 Mbyte ROM with $80000 sections loops with K=0 and K=1.
        For K As Integer = 0 To ROM_SIZE \ 区画 - 1
            進捗行(K * 区画, ROM_SIZE)
            ' The section is chosen at $4000; mode 1 then shows the section's first bank at $0000,
            ' which is stored at K*区画.
            MBC書込(&H4000, K)
            MBC書込(&H6000, 1)
            バス読込(K * 区画, &H0, ROMバンク, 11)
            MBC書込(&H6000, 0)
            ' The remaining banks go through $2000; with 256 Kbyte sections, NO runs from 1 to 15
            ' and each bank lands at K*区画+NO*$4000.
            For NO As Integer = 1 To 区画 \ ROMバンク - 1
                MBC書込(&H2000, NO)
                バス読込(K * 区画 + NO * ROMバンク, &H4000, ROMバンク, 11)
            Next
        Next
        ' Resets the section select to 0 after the dump.
        MBC書込(&H4000, 0)
    End Sub

#End Region

#Region "SRAM"

    'RAM有効（MBC2はアドレスbit8=0）、MBC1はRAMバンク切替のためモード1
    Sub RAM有効(ByVal MBC As Integer)
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(15)
        MBC書込(&H0, &HA)
        ' In mode 1, the $4000 write in RAMバンク設定 selects the RAM bank.
        If MBC = 1 Then MBC書込(&H6000, 1)
    End Sub

    Sub RAM無効(ByVal MBC As Integer)
        ' Undoes RAM有効 in reverse order: mode 0 first, then RAM off.
        If MBC = 1 Then MBC書込(&H6000, 0)
        MBC書込(&H0, &H0)
    End Sub

    'RAMバンク（$4000、8Kbyte単位）、MBC2はバンクなし
    Sub RAMバンク設定(ByVal MBC As Integer, ByVal NO As Integer)
        ' MBC2 has no bank register, so its RAM is always read at $A000.
        If MBC <> 2 Then MBC書込(&H4000, NO)
    End Sub

    'SRAM_SIZEバイトをReadDataへ
    'FLAG=True:プログレスバーをここで進める（単独の読込）、False:呼び出し側に任せる（書込確認、全バックアップ）
    Sub GBM_SRAM_READ(ByVal MBC As Integer, ByVal SRAM_SIZE As Integer, ByVal FLAG As Boolean)
        ReDim ReadData(SRAM_SIZE - 1)
        RAM有効(MBC)
        If FLAG Then プログレスバー設定1(0, SRAM_SIZE)
        ' Steps one 8 Kbyte bank at a time and shortens the last chunk; for example, $200 bytes
        ' gives one pass of $200, and 32 Kbyte gives banks 0-3.
        For POS As Integer = 0 To SRAM_SIZE - 1 Step RAMバンク
            Dim SIZE As Integer = Math.Min(RAMバンク, SRAM_SIZE - POS)
            RAMバンク設定(MBC, POS \ RAMバンク)
            バス読込(POS, &HA000, SIZE, 9)
            If FLAG Then プログレスバー設定2(SIZE)
        Next
        RAM無効(MBC)
        If FLAG Then プログレスバー設定3()
    End Sub

    'WriteDataのSRAM_SIZEバイトを書込（SAVE_TYPE 2:SRAM、呼び出し側は常に2）
    'FLAGはGBM_SRAM_READと同じ
    Sub GBM_SRAM_WRITE(ByVal MBC As Integer, ByVal SRAM_SIZE As Integer, ByVal SAVE_TYPE As Integer, ByVal FLAG As Boolean)
        RAM有効(MBC)
        If FLAG Then プログレスバー設定1(0, SRAM_SIZE)
        For POS As Integer = 0 To SRAM_SIZE - 1 Step RAMバンク
            Dim SIZE As Integer = Math.Min(RAMバンク, SRAM_SIZE - POS)
            RAMバンク設定(MBC, POS \ RAMバンク)
            For I As Integer = 0 To SIZE - 1
                One_Command(&HA000 + I, WriteData(POS + I), 5, 15)
            Next
            If FLAG Then プログレスバー設定2(SIZE)
        Next
        RAM無効(MBC)
        If FLAG Then プログレスバー設定3()
    End Sub

    'MBC2内蔵RAM 512×4ビット（下位4ビットが有効）
    Sub GBM_SRAM_READ_MBC2()
        ' $200 bytes fit in one pass, and MBC=2 skips the bank register.
        GBM_SRAM_READ(2, &H200, False)
    End Sub

    Sub GB_RAM_WRITE_MBC2()
        GBM_SRAM_WRITE(2, &H200, 3, False)
    End Sub

#End Region

#Region "MBC7 EEPROM"

    ' $A080 bit7:CS bit6:CLK bit1:DI bit0:DO、93Cxx型16ビット語（stubs/README.md）
    ' 命令はスタートビット1、命令2ビット、アドレス8ビット：READ 10、WRITE 01、EWEN 00 11xxxxxx、EWDS 00 00xxxxxx
    ' 語Wは ReadData(2W)=下位 (2W+1)=上位
    Const EEP_READ As Integer = &H600
    ''' <summary>
    ''' Each constant is an 11-bit value made of the start bit, the opcode and an empty address:
    ''' READ is 1 10 00000000 = $600, and EWEN is 1 00 11000000 = $4C0.
    ''' </summary>
    Const EEP_WRITE As Integer = &H500
    Const EEP_EWEN As Integer = &H4C0
    Const EEP_EWDS As Integer = &H400

    Sub EEPROM有効()
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(15)
        MBC書込(&H0, &HA)
        MBC書込(&H4000, &H40)
    End Sub

    Sub EEPROM無効()
        ' Undoes EEPROM有効 in reverse order.
        MBC書込(&H4000, &H0)
        MBC書込(&H0, &H0)
    End Sub

    Sub EEPROM線(ByVal DATA As Integer)
        One_Command(&HA080, DATA, 5, 15)
    End Sub

    'CLKを下げてDIを置き、上げて取り込ませる
    Sub EEPROMクロック(ByVal BIT As Integer)
        ' CS (&H80) stays high while CLK goes low and then high, with BIT placed on DI at bit 1.
        EEPROM線(&H80 Or (BIT << 1))
        EEPROM線(&HC0 Or (BIT << 1))
    End Sub

    Function EEPROM_DO() As Integer
        Dim BUF(0) As Byte
        カメレオン入出力ポート設定(&HFE)
        カメレオン制御ポート設定(9)
        データ読取(BUF, &HA080, 1)
        カメレオン制御ポート設定(15)
        カメレオン入出力ポート設定(&HFF)
        ' Port settings are switched for the read and restored before returning only DO.
        Return BUF(0) And 1
    End Function

    'CSを一度下げてから上げ、VALUEの下位BITSビットを上位から送る
    Sub EEPROM命令(ByVal VALUE As Integer, ByVal BITS As Integer)
        ' Dropping CS before raising it ends any earlier command so the next start bit begins a
        ' fresh one.
        EEPROM線(&H0)
        EEPROM線(&H80)
        For I As Integer = BITS - 1 To 0 Step -1
            EEPROMクロック((VALUE >> I) And 1)
        Next
    End Sub

    Sub GB_EEP_READ(ByVal SIZE As Integer)
        ReDim ReadData(SIZE - 1)
        EEPROM有効()
        For W As Integer = 0 To SIZE \ 2 - 1
            'アドレスの後はダミーの0、続いて16ビット（上位から）
            EEPROM命令(EEP_READ Or W, 11)
            Dim DATA As Integer = 0
            For I As Integer = 1 To 16
                EEPROMクロック(0)
                ' DO is shifted in MSB first over the 16 clocks.
                DATA = (DATA << 1) Or EEPROM_DO()
            Next
            ' Lowering CS ends the read.
            EEPROM線(&H0)
            ' For example, DATA=$1234 stores $34 at 2W and $12 at 2W+1.
            ReadData(W * 2) = CByte(DATA And &HFF)
            ReadData(W * 2 + 1) = CByte(DATA >> 8)
        Next
        EEPROM無効()
    End Sub

    Sub GB_EEP_ALL_WRITE(ByVal SIZE As Integer)
        EEPROM有効()
        ' EWEN must come before any WRITE; EWDS at the end locks writes again.
        EEPROM命令(EEP_EWEN, 11)
        For W As Integer = 0 To SIZE \ 2 - 1
            Dim DATA As Integer = WriteData(W * 2) Or (CInt(WriteData(W * 2 + 1)) << 8)
            ' 27 bits are sent: 11 command bits, then 16 data bits. For example, W=1 and
            ' DATA=$ABCD send $501ABCD.
            EEPROM命令(((EEP_WRITE Or W) << 16) Or DATA, 27)
            'CSを下げると書込開始、上げ直してDO=1（完了）を待つ
            EEPROM線(&H0)
            EEPROM線(&H80)
            ' Waits with no limit until the EEPROM reports completion on DO.
            Do Until EEPROM_DO() = 1
            Loop
        Next
        EEPROM命令(EEP_EWDS, 11)
        EEPROM線(&H0)
        EEPROM無効()
    End Sub

#End Region

End Module
