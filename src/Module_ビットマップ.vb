''' <summary>
''' 128x8ドット白黒BMP（下の行から、オフセット62から）をGBの16タイルに並べ替える表。
''' </summary>
Module Module_ビットマップ

    'BMPの画素バイトx(0～127)のGBタイル上の位置
    Public BITMAP_FILE(127) As Integer

    Sub WIN_BITMAP()
        For X As Integer = 0 To 127
            'x \ 16 は下からの行、x Mod 16 はタイル番号
            BITMAP_FILE(X) = (X Mod 16) * 16 + (7 - X \ 16) * 2
        Next
    End Sub

End Module
