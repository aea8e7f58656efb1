''' <summary>
''' Reads a flash cartridge through the device commands and shows a genuine-or-copy verdict for each
''' game it holds in the list view when the form loads. The load handler checks the chip ID, then
''' reads the header. If the header names a menu, it walks the 512-byte slot records; otherwise it
''' reads one hidden-sector record. Each record's title, write date and shop code pass through the
''' same three checks, and any failure marks it as a copy. DATA_FF tells an all-FF (blank) field
''' apart from a filled one, so blank fields are shown as unregistered.
''' </summary>
Public Class コピー品判定

    Private Sub コピー品判定_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'リード FLASH デバイス ソフトウェアIDコマンド発行処理
        Call DEVICE_READ_CMD()

        '最初の256バイトを読込む
        Call GBM_ROM_READ(&H100)

        'FLASH ROMリセット（読込み状態へ）
        Call FLASH_RESET_CMD()

        ' The ID bytes are only valid while the ID command is in effect, which is why the reset
        ' comes after the read and before this check. On a mismatch the user is told to clean the
        ' contacts, and the handler leaves with no rows added.
        If ReadData(0) = &HC2 And ReadData(1) = &H89 Then
            GoTo 読込続行
        Else
            Call LIST_MSG("GBメモリカートリッジの認識ができません。")
            Call LIST_COLOR(Color.Red)
            Call LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            Call LIST_COLOR(Color.Red)
            Call LIST_MSG("")
            Call カセット交換ポート設定()
            Exit Sub
        End If
読込続行:
        Call CMD_09()
        Call CMD(&H4)
        Call CMD(&H8)
        Call GBM_ROM_READ(&H4000)

        Dim MENU_TITLE_ID(1) As String
        MENU_TITLE_ID = GB_ROM_TITLE_ID(ReadData)

        ' These are indexed by slot number, so eight entries cover the most records the slot scan
        ' below can count.
        Dim NO(7) As String
        Dim GAME_TITLE(7) As String
        Dim COPY_DATE(7) As String
        Dim COPY_TIME(7) As String
        Dim COPY_MONTH(7) As String
        Dim COPY_DAY(7) As String
        Dim COPY_MENU_YEAR(7) As String
        Dim COPY_SHOP_ALL(7) As String
        Dim COPY_SHOP(7) As String
        Dim CHECK_CNT As Integer
        Dim COPY_JUDG(3) As String

        '非日本語ソフト用　GBメモリ書込処理
        If MENU_TITLE_ID(0) = "NPMENU" Or MENU_TITLE_ID(0) = "NP M-MENU" Then
            ' This reread must cover the whole record area at &H1C000 to &H1CFFF, so it is longer
            ' than the header read.
            Call GBM_ROM_READ(&H20000)

            '書き込み済みのNo 探索
            Dim i As Byte = 0
            ' The area holds &H1000 / 512 = 8 records, and the scan stops at the first one whose
            ' first byte is FF. For example, used records at &H1C000 and &H1C200 with FF at
            ' &H1C400 give i = 2.
            For ADDR = &H1C000 To &H1CFFF Step 512
                If ReadData(ADDR) = &HFF Then
                    Exit For
                Else
                    i = i + 1
                End If
            Next

            ' The loop starts at record 1, at &H1C200, and ends at i - 1. With i = 2 only NUM = 1
            ' is read, and when i is 0 or 1 no rows are added. Because i is a Byte, i - 1 is
            ' evaluated as Integer, so i = 0 gives -1 rather than wrapping.
            For NUM = 1 To (i - 1)

                ' The raw byte is stored as its decimal text in the number column.
                NO(NUM) = ReadData((NUM * 512) + &H1C000)

                'GAME_TITLE
                If DATA_FF(ReadData, (NUM * 512) + &H1C013, 44) Then
                    GAME_TITLE(NUM) = "(登録なし)"
                Else
                    GAME_TITLE(NUM) = GB_TITLE(ReadData, (NUM * 512) + &H1C013, 44)
                End If

                'COPY_DATE
                If DATA_FF(ReadData, (NUM * 512) + &H1C1BF, 10) Then
                    COPY_DATE(NUM) = "(登録なし)"
                    ' Month, day and year are cut from the same 10 bytes as COPY_DATE
                    ' (offsets 0, 3 and 6), and are read even when that field is all FF.
                    COPY_MONTH(NUM) = GB_TITLE(ReadData, (NUM * 512) + &H1C1BF, 2)
                    COPY_DAY(NUM) = GB_TITLE(ReadData, (NUM * 512) + &H1C1C2, 2)
                    COPY_MENU_YEAR(NUM) = GB_TITLE(ReadData, (NUM * 512) + &H1C1C5, 4)
                Else
                    COPY_DATE(NUM) = GB_TITLE(ReadData, (NUM * 512) + &H1C1BF, 10)
                    COPY_MONTH(NUM) = GB_TITLE(ReadData, (NUM * 512) + &H1C1BF, 2)
                    COPY_DAY(NUM) = GB_TITLE(ReadData, (NUM * 512) + &H1C1C2, 2)
                    COPY_MENU_YEAR(NUM) = GB_TITLE(ReadData, (NUM * 512) + &H1C1C5, 4)
                End If

                'COPY_TIME
                If DATA_FF(ReadData, (NUM * 512) + &H1C1C9, 8) Then
                    COPY_TIME(NUM) = "(登録なし)"
                Else
                    COPY_TIME(NUM) = GB_TITLE(ReadData, (NUM * 512) + &H1C1C9, 8)
                End If

                'COPY_SHOP
                If DATA_FF(ReadData, (NUM * 512) + &H1C1D1, 8) Then
                    COPY_SHOP_ALL(NUM) = "(登録なし)"
                    ' The three-character shop prefix is read even from a blank field, so FF bytes
                    ' reach the prefix test below and fail it.
                    COPY_SHOP(NUM) = GB_TITLE(ReadData, (NUM * 512) + &H1C1D1, 3)
                Else
                    COPY_SHOP_ALL(NUM) = GB_TITLE(ReadData, (NUM * 512) + &H1C1D1, 8)
                    COPY_SHOP(NUM) = GB_TITLE(ReadData, (NUM * 512) + &H1C1D1, 3)
                End If

                COPY_JUDG(0) = ""
                COPY_JUDG(1) = ""
                COPY_JUDG(2) = ""
                COPY_JUDG(3) = ""
                ' CHECK_CNT acts as a flag: any failed check sets it to 1, and it is never counted
                ' up.
                CHECK_CNT = 0

                'タイトル
                If GAME_TITLE(NUM) = "(登録なし)" Then
                    COPY_JUDG(0) = " タイトル：X"
                    CHECK_CNT = 1
                End If

                ' Both texts must parse before Convert.ToInt32 is called, so an unparsable year or
                ' month counts as a failure instead of throwing. A year equal to the cutoff year
                ' with a month at or past the cutoff month fails, and so does any later year. For
                ' example, year text "2008" fails on the year alone.
                Dim result As Double
                If Double.TryParse(COPY_MENU_YEAR(NUM), result) AndAlso
                Double.TryParse(COPY_MONTH(NUM), result) Then
                    '2007年3月8日書換処理終了
                    If (Convert.ToInt32(COPY_MENU_YEAR(NUM)) = 2007 AndAlso Convert.ToInt32(COPY_MONTH(NUM)) >= 3) OrElse Convert.ToInt32(COPY_MENU_YEAR(NUM)) > 2007 Then
                        COPY_JUDG(1) = " 書換日：X"
                        CHECK_CNT = 1
                    End If
                Else
                    COPY_JUDG(1) = " 書換日：X"
                    CHECK_CNT = 1
                End If

                '書換ショップ
                If COPY_SHOP_ALL(NUM) = "LAW01234" OrElse COPY_SHOP_ALL(NUM) = "LAW99999" Then
                    COPY_JUDG(2) = " 書換店：X(「GBメモリ書換」にて書き換え)"
                    CHECK_CNT = 1
                ElseIf COPY_SHOP(NUM) <> "LAW" Then
                    COPY_JUDG(2) = " 書換店：X"
                    CHECK_CNT = 1
                ElseIf COPY_SHOP_ALL(NUM) = "(登録なし)" Then
                    COPY_JUDG(2) = " 書換店：X"
                    CHECK_CNT = 1
                Else
                    'OK
                End If

                '判定
                If CHECK_CNT = 1 Then
                    ' The failure texts are joined in title, date, shop order. For example, a
                    ' blank title and a bad shop give "コピー品です。 タイトル：X 書換店：X".
                    COPY_JUDG(0) = "コピー品です。" & COPY_JUDG(0) & COPY_JUDG(1) & COPY_JUDG(2)
                Else
                    COPY_JUDG(0) = "正規品です。"
                End If

                ' Columns follow the designer order, so COPY_DATE fills the 書換日 column and the full
                ' shop code fills 書換店.
                Dim item() As String = {NO(NUM), GAME_TITLE(NUM), COPY_DATE(NUM), COPY_SHOP_ALL(NUM), COPY_JUDG(0)}
                Call ListView_コピー判定.Items.Add(New ListViewItem(item))
            Next

            ' When the scan found no rows, there is nothing to select, but focus is still moved to
            ' the list.
            If ListView_コピー判定.Items.Count > 0 Then
                ListView_コピー判定.Items(0).Selected = True    'アイテムを選択状態にする
            End If
            ListView_コピー判定.Select()    'ListViewにフォーカスを設定する。

            Call カセット交換ポート設定()
            Exit Sub
        End If

        'ROMタイトルチェック
        If GB_ROGO_SUM(ReadData) = &H1546 Then
            GoTo ROM_OK
        Else
            Exit Sub
        End If
ROM_OK:

        'クリアコマンド発行処理
        Call HIDDEN_SECTOR_READ_CMD()

        '最初の256バイトを読込む
        Call GBM_ROM_READ(&H100)

        'FLASH ROMリセット（読込み状態へ）
        Call FLASH_RESET_CMD()

        'GAME_TITLE
        If DATA_FF(ReadData, &H28, 44) Then
            GAME_TITLE(1) = "(登録なし)"
        Else
            GAME_TITLE(1) = GB_TITLE(ReadData, &H28, 44)
        End If

        'COPY_DATE
        If DATA_FF(ReadData, &H54, 10) Then
            COPY_DATE(1) = "(登録なし)"
        Else
            COPY_DATE(1) = GB_TITLE(ReadData, &H54, 10)
        End If

        ' Same relative layout as the slot records: month at +0, day at +3, year at +6 of the
        ' COPY_DATE field.
        COPY_MONTH(1) = GB_TITLE(ReadData, &H54, 2)
        COPY_DAY(1) = GB_TITLE(ReadData, &H57, 2)
        COPY_MENU_YEAR(1) = GB_TITLE(ReadData, &H5A, 4)

        'COPY_TIME
        If DATA_FF(ReadData, &H5E, 8) Then
            COPY_TIME(1) = "(登録なし)"
        Else
            COPY_TIME(1) = GB_TITLE(ReadData, &H5E, 8)
        End If

        'COPY_SHOP
        If DATA_FF(ReadData, &H66, 8) Then
            COPY_SHOP_ALL(1) = "(登録なし)"
        Else
            COPY_SHOP_ALL(1) = GB_TITLE(ReadData, &H66, 8)
        End If

        ' As in the slot path, the prefix is taken whether or not the shop field is blank.
        COPY_SHOP(1) = GB_TITLE(ReadData, &H66, 3)

        COPY_JUDG(0) = ""
        COPY_JUDG(1) = ""
        COPY_JUDG(2) = ""
        COPY_JUDG(3) = ""
        CHECK_CNT = 0

        'タイトル
        If GAME_TITLE(1) = "(登録なし)" Then
            COPY_JUDG(0) = " タイトル：X"
            CHECK_CNT = 1
        End If

        Dim result2 As Double
        If Double.TryParse(COPY_MENU_YEAR(1), result2) AndAlso
        Double.TryParse(COPY_MONTH(1), result2) Then
            '2007年3月8日書換処理終了
            If (Convert.ToInt32(COPY_MENU_YEAR(1)) = 2007 AndAlso Convert.ToInt32(COPY_MONTH(1)) >= 3) OrElse Convert.ToInt32(COPY_MENU_YEAR(1)) > 2007 Then
                COPY_JUDG(1) = " 書換日：X"
                CHECK_CNT = 1
            End If
        Else
            COPY_JUDG(1) = " 書換日：X"
            CHECK_CNT = 1
        End If

        '書換ショップ
        If COPY_SHOP_ALL(1) = "LAW01234" OrElse COPY_SHOP_ALL(1) = "LAW99999" Then
            COPY_JUDG(2) = " 書換店：X(「GBメモリ書換」にて書き換え)"
            CHECK_CNT = 1
        ElseIf COPY_SHOP(1) <> "LAW" Then
            COPY_JUDG(2) = " 書換店：X"
            CHECK_CNT = 1
        ElseIf COPY_SHOP_ALL(1) = "(登録なし)" Then
            COPY_JUDG(2) = " 書換店：X"
            CHECK_CNT = 1
        Else
            'OK
        End If

        '判定
        If CHECK_CNT = 1 Then
            COPY_JUDG(0) = "コピー品です。" & COPY_JUDG(0) & COPY_JUDG(1) & COPY_JUDG(2)
        Else
            COPY_JUDG(0) = "正規品です。"
        End If

        ' This path produces exactly one row, so its number is the fixed text "1".
        Dim item2() As String = {"1", GAME_TITLE(1), COPY_DATE(1), COPY_SHOP_ALL(1), COPY_JUDG(0)}
        Call ListView_コピー判定.Items.Add(New ListViewItem(item2))

        ' The row was just added, so index 0 exists without a count check.
        ListView_コピー判定.Items(0).Selected = True    'アイテムを選択状態にする
        ListView_コピー判定.Select()    'ListViewにフォーカスを設定する。

        Call カセット交換ポート設定()
    End Sub

    ''' <summary>
    ''' Returns True only when every byte from ADDR through ADDR + SIZE - 1 is &amp;HFF, and it
    ''' stops at the first other byte. A SIZE of 0 returns True, and a range past the end of FILE
    ''' throws an index exception.
    ''' </summary>
    Function DATA_FF(ByVal FILE() As Byte, ByVal ADDR As Integer, ByVal SIZE As Integer) As Boolean
        'DATAが全部"FF"ならTrueを返す

        DATA_FF = True
        For i = ADDR To ADDR + SIZE - 1
            If FILE(i) <> &HFF Then
                DATA_FF = False
                Exit Function
            End If
        Next
    End Function

End Class
