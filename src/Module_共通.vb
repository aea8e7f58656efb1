Imports System.IO

''' <summary>
''' 共通変数、ログ表示、ダンプ表示、プログレスバー、ファイル入出力、CRC32、文字変換。
''' </summary>
Module Module_共通

    ''' <summary>
    ''' Shared by all modules. The read routines replace ReadData with a new array sized to each
    ''' read, and ファイルを開く replaces WriteData with a file's contents.
    ''' </summary>
    Public ReadData() As Byte
    Public WriteData() As Byte
    '書き換え時の確認結果 0:隠しセクター消去 1:隠しセクター書込 2:フラッシュ消去 3:フラッシュ書込 4:SRAM書込
    Public CRC判定(4) As Boolean
    Public 書込中SW As Integer
    Public メッセージ As String
    Public GBM_CHR_BITMAP() As Byte
    ''' <summary>
    ''' LIST_MSG, LIST_COLOR and the progress routines use these directly, so both must be assigned
    ''' before any of those routines runs.
    ''' </summary>
    Public メイン_HDL As Form1
    Public LIST1 As ListView

    ''' <summary>
    ''' Filled by the two table-setup routines. Until they run the entries are Nothing, and ダンプ表示2
    ''' shows blank text.
    ''' </summary>
    Dim 表示１６進文字列(255) As String
    Dim 表示文字列(255) As String
    ''' <summary>
    ''' Built once, on the first call to CRC計算.
    ''' </summary>
    Dim CRCテーブル() As UInteger

#Region "ログ表示"

    Sub LIST_MSG(ByVal MSG As String)
        LIST1.Items.Add(MSG)
        LIST1.Items(LIST1.Items.Count - 1).EnsureVisible()
    End Sub

    Sub LIST_COLOR(ByVal COLOR As Color)
        ' Colours the most recent line, so at least one line must already exist.
        LIST1.Items(LIST1.Items.Count - 1).ForeColor = COLOR
    End Sub

    Sub 表示１６進文字列テーブル初期設定()
        For I As Integer = 0 To 255
            表示１６進文字列(I) = Hex(I).PadLeft(2, "0"c)
        Next
    End Sub

    Sub 表示文字列テーブル初期設定()
        For I As Integer = 0 To 255
            ' Only printable ASCII $20-$7E is shown; every other byte prints as ".".
            If I >= &H20 AndAlso I < &H7F Then
                表示文字列(I) = ChrW(I)
            Else
                表示文字列(I) = "."
            End If
        Next
    End Sub

    'ReadData(0)からSIZEバイトを16バイト毎に、アドレスADDRから表示
    Sub ダンプ表示2(ByVal ADDR As Integer, ByVal SIZE As Integer)
        LIST1.BeginUpdate()
        For I As Integer = 0 To SIZE - 1 Step 16
            ' Each row starts with a 6-digit address, as in "000000 : A8 00 00 ", followed by the
            ' text column after a second colon. The last row may hold fewer than 16 bytes.
            Dim HEX_ST As New System.Text.StringBuilder(Hex(ADDR + I).PadLeft(6, "0"c) & " : ")
            Dim CHR_ST As New System.Text.StringBuilder()
            For J As Integer = I To Math.Min(I + 15, SIZE - 1)
                HEX_ST.Append(表示１６進文字列(ReadData(J)) & " ")
                CHR_ST.Append(表示文字列(ReadData(J)))
            Next
            LIST1.Items.Add(HEX_ST.ToString() & ": " & CHR_ST.ToString())
        Next
        LIST1.EndUpdate()
        ' A blank line separates the dump from later messages.
        LIST_MSG("")
    End Sub

#End Region

#Region "プログレスバー"

    Sub プログレスバー設定1(ByVal MIN As Integer, ByVal MAX As Integer)
        メイン_HDL.ProgressBar1.Minimum = MIN
        メイン_HDL.ProgressBar1.Maximum = MAX
        メイン_HDL.ProgressBar1.Value = MIN
    End Sub

    Sub プログレスバー設定2(ByVal STP As Integer)
        With メイン_HDL.ProgressBar1
            ' Clamped because callers may step past Maximum; FLASH_WRITE, for example, steps by
            ' &H4000 even for a short last bank. A Value above Maximum would throw.
            .Value = Math.Min(.Value + STP, .Maximum)
        End With
        Application.DoEvents()
    End Sub

    Sub プログレスバー設定3()
        メイン_HDL.ProgressBar1.Value = メイン_HDL.ProgressBar1.Minimum
    End Sub

#End Region

#Region "ファイル"

    Function ファイル保存(ByVal DATA() As Byte, ByVal FILE_NAME As String, ByVal FILTER As String) As Boolean
        Using SFD As New SaveFileDialog()
            SFD.FileName = FILE_NAME
            SFD.Filter = FILTER
            If SFD.ShowDialog() <> DialogResult.OK Then
                Return False
            End If
            ' An existing file is overwritten, and a cancelled dialog returns False without
            ' writing anything.
            File.WriteAllBytes(SFD.FileName, DATA)
        End Using
        Return True
    End Function

    Function ファイルを開く(ByVal FILTER As String) As Boolean
        Using OFD As New OpenFileDialog()
            If FILTER <> "" Then
                OFD.Filter = FILTER
            End If
            If OFD.ShowDialog() <> DialogResult.OK Then
                Return False
            End If
            ' On cancel, WriteData keeps its previous contents.
            WriteData = File.ReadAllBytes(OFD.FileName)
        End Using
        Return True
    End Function

#End Region

    'CRC32（8桁の16進大文字）
    Function CRC計算(ByVal DATA() As Byte, ByVal FIRST As Integer, ByVal LAST As Integer) As String
        If CRCテーブル Is Nothing Then
            ReDim CRCテーブル(255)
            For I As UInteger = 0 To 255
                Dim C As UInteger = I
                For J As Integer = 0 To 7
                    ' Builds the standard reflected CRC-32 table with polynomial &HEDB88320.
                    C = If((C And 1UI) <> 0, &HEDB88320UI Xor (C >> 1), C >> 1)
                Next
                CRCテーブル(I) = C
            Next
        End If
        Dim CRC As UInteger = &HFFFFFFFFUI
        ' LAST is inclusive, so CRC計算(D, 0, 255) covers 256 bytes.
        For I As Integer = FIRST To LAST
            CRC = CRCテーブル((CRC Xor DATA(I)) And &HFFUI) Xor (CRC >> 8)
        Next
        ' Hex gives upper case and the padding keeps leading zeros, so two results can be compared
        ' as strings.
        Return Hex(CRC Xor &HFFFFFFFFUI).PadLeft(8, "0"c)
    End Function

    'ファイル名からメニュー用タイトル（全角、カナはひらがな）
    Function ひらがな全角変換(ByVal STR As String) As String
        ' The text is made full width first so that half-width katakana are converted before the
        ' hiragana step; &H411 is the Japanese locale.
        Dim 全角 As String = StrConv(STR, VbStrConv.Wide, &H411)
        Return StrConv(全角, VbStrConv.Hiragana, &H411)
    End Function

End Module
