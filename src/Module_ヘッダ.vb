''' <summary>
''' GBのROMヘッダ（$0100～$014F）の解析。
''' </summary>
Module Module_ヘッダ

    'ロゴ($0104～$0133)の合計、正規のROMは&H1546
    Function GB_ROGO_SUM(ByVal DATA() As Byte) As Integer
        ' Sums the 48 logo bytes. The largest possible sum is 48*255 = 12240, so the 16-bit mask
        ' never cuts anything off.
        Dim SUM As Integer = 0
        For I As Integer = &H104 To &H133
            SUM += DATA(I)
        Next
        Return SUM And &HFFFF
    End Function

    '(0):タイトル($0134～$0143、1バイト1文字) (1):ゲームID($013F～$0142)
    Function GB_ROM_TITLE_ID(ByVal DATA() As Byte) As String()
        Dim TITLE_ID(1) As String
        TITLE_ID(0) = ""
        For I As Integer = &H134 To &H143
            ' Zero bytes are skipped rather than ending the title, and each byte becomes one
            ' character with no code-page conversion.
            If DATA(I) <> 0 Then TITLE_ID(0) &= ChrW(DATA(I))
        Next
        TITLE_ID(1) = ""
        ' The ID range lies inside the title range, so any non-zero ID bytes also appear at the
        ' end of TITLE_ID(0).
        For I As Integer = &H13F To &H142
            If DATA(I) <> 0 Then TITLE_ID(1) &= ChrW(DATA(I))
        Next
        Return TITLE_ID
    End Function

    'シフトJISの文字列、後ろの空白とNULは削除
    Function GB_TITLE(ByVal DATA() As Byte, ByVal ADDR As Integer, ByVal LENGTH As Integer) As String
        ' Code page 932 is Shift-JIS. The trim removes trailing ASCII spaces, NULs and full-width
        ' spaces.
        Dim ST As String = System.Text.Encoding.GetEncoding(932).GetString(DATA, ADDR, LENGTH)
        Return ST.TrimEnd(" "c, ChrW(0), "　"c)
    End Function

    '(0):マッパー 0:ROM 1:MBC1 2:MBC2 3:MBC3 5:MBC5 6:MBC6 7:MBC7 10:MMM01 20:ポケットカメラ
    '    30:HuC1 40:HuC3 50:TAMA5 99:不明
    '(1):セーブ 0:なし 1:EEPROM 2:SRAM 3:MBC2内蔵RAM
    Function GB_MBC(ByVal DATA() As Byte) As Integer()
        Dim MBC(1) As Integer
        ' $0147 is the cartridge-type byte. For example, &H03 gives MBC1 with SRAM and &H1B gives
        ' MBC5 with SRAM, as the tests build them. Any value not listed gives 99 with no save.
        Select Case DATA(&H147)
            Case &H0 : MBC(0) = 0 : MBC(1) = 0
            Case &H8, &H9 : MBC(0) = 0 : MBC(1) = 2
            Case &H1 : MBC(0) = 1 : MBC(1) = 0
            Case &H2, &H3 : MBC(0) = 1 : MBC(1) = 2
            ' MBC2 types report save type 3 (the mapper's built-in RAM) instead of SRAM.
            Case &H5, &H6 : MBC(0) = 2 : MBC(1) = 3
            Case &HB : MBC(0) = 10 : MBC(1) = 0
            Case &HC, &HD : MBC(0) = 10 : MBC(1) = 2
            Case &HF, &H11 : MBC(0) = 3 : MBC(1) = 0
            Case &H10, &H12, &H13 : MBC(0) = 3 : MBC(1) = 2
            Case &H19, &H1C : MBC(0) = 5 : MBC(1) = 0
            Case &H1A, &H1B, &H1D, &H1E : MBC(0) = 5 : MBC(1) = 2
            Case &H20 : MBC(0) = 6 : MBC(1) = 2
            ' MBC7 is the only type that reports EEPROM.
            Case &H22 : MBC(0) = 7 : MBC(1) = 1
            Case &HFC : MBC(0) = 20 : MBC(1) = 2
            Case &HFD : MBC(0) = 50 : MBC(1) = 0
            Case &HFE : MBC(0) = 40 : MBC(1) = 2
            Case &HFF : MBC(0) = 30 : MBC(1) = 2
            Case Else : MBC(0) = 99 : MBC(1) = 0
        End Select
        Return MBC
    End Function

    Function MBC_TYPE_ST(ByVal MBC As Integer) As String
        Select Case MBC
            Case 0 : Return "ROM"
            Case 1 : Return "MBC1"
            Case 2 : Return "MBC2"
            Case 3 : Return "MBC3"
            Case 5 : Return "MBC5"
            Case 6 : Return "MBC6"
            Case 7 : Return "MBC7"
            Case 10 : Return "MMM01"
            Case 20 : Return "POCKET CAMERA"
            Case 30 : Return "HuC1"
            Case 40 : Return "HuC3"
            Case 50 : Return "TAMA5"
            Case Else : Return "不明"
        End Select
    End Function

    Function SRAM_TYPE_ST(ByVal SRAM As Integer) As String
        Select Case SRAM
            Case 1 : Return "EEPROM"
            Case 2 : Return "SRAM"
            Case 3 : Return "MBC2内蔵RAM"
            Case Else : Return "なし"
        End Select
    End Function

    'ROM容量($0148)をバイト数で
    Function GB_ROM_SIZE(ByVal DATA() As Byte) As Integer
        Select Case DATA(&H148)
            ' Codes 0-8 double from 32Kbyte: code 2 gives &H8000<<2 = &H20000 (128Kbyte), code 3
            ' gives 256Kbyte and code 8 gives 8Mbyte. Unknown codes give 0.
            Case 0 To 8 : Return &H8000 << DATA(&H148)
            ' These three codes give sizes that are not powers of two.
            Case &H52 : Return &H120000
            Case &H53 : Return &H140000
            Case &H54 : Return &H180000
            Case Else : Return 0
        End Select
    End Function

    'SRAM容量($0149)をバイト数で
    Function GB_SRAM_SIZE(ByVal DATA() As Byte) As Integer
        Select Case DATA(&H149)
            ' Code 5 (64Kbyte) is smaller than code 4 (128Kbyte). Code 0 and unknown codes give 0.
            Case 1 : Return &H800
            Case 2 : Return &H2000
            Case 3 : Return &H8000
            Case 4 : Return &H20000
            Case 5 : Return &H10000
            Case Else : Return 0
        End Select
    End Function

    'ReadDataのヘッダのグローバルチェックサム($014E～$014F)
    Function GB_HEAD_SUM() As Integer
        ' Big-endian: $014E holds the high byte.
        Return (CInt(ReadData(&H14E)) << 8) Or ReadData(&H14F)
    End Function

    'ReadData全体のチェックサム($014E～$014Fは除く)
    Function GB_SUM_CLC() As Integer
        Dim SUM As Integer = 0
        For I As Integer = 0 To ReadData.Length - 1
            ' The sum wraps at 16 bits on every step. The two checksum bytes are left out so the
            ' result can be compared with GB_HEAD_SUM.
            If I <> &H14E AndAlso I <> &H14F Then SUM = (SUM + ReadData(I)) And &HFFFF
        Next
        Return SUM
    End Function

    '拡張子 カラー対応($0143のbit7)はgbc
    Function GB_HEAD() As String
        ' Only bit 7 decides, so both $80 and $C0 give gbc.
        If (ReadData(&H143) And &H80) <> 0 Then
            Return "gbc"
        End If
        Return "gb"
    End Function

End Module
