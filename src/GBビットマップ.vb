' Loads a dropped bitmap file into memory. On a button click it turns 128 of the file's bytes into
' an inverted 256-byte array and saves that as a .bin file. The drop handler stores the path, the
' extension check decides whether the file is read, and the read sets the text box that the button
' handler checks before converting.
Option Explicit On


Imports System.IO
Imports System.Windows.Forms.TextBox

Public Class GBビットマップ

    Dim FullFileName As String
    Dim WIN_BITMAP_BIN() As Byte

    Private Sub TextBox_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox_WIN_BITMAP.DragDrop

        Try
            ' Only the first of several dropped files is used; any exception here or during the
            ' read shows the error box and abandons the work.
            FullFileName = e.Data.GetData(DataFormats.FileDrop)(0)
            拡張子判定()

        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", vbCritical, "エラー")
        End Try

    End Sub

    Public Sub TextBox_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox_WIN_BITMAP.DragEnter

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    '拡張子判定
    Public Sub 拡張子判定()

        ' The comparison is case-sensitive, so only ".bmp" and ".BMP" pass; a name like "x.Bmp" is
        ' silently ignored and nothing is loaded.
        If System.IO.Path.GetExtension(FullFileName) = ".bmp" OrElse System.IO.Path.GetExtension(FullFileName) = ".BMP" Then
            読込()
        End If
    End Sub

    '読込
    Public Sub 読込()

        'オープンするファイルのパスを適切な値にしてください。
        'ファイル名のみを指定した場合は、実行ファイルと
        '同じディレクトリにあるファイルを開く
        Dim fs As New FileStream(FullFileName, FileMode.Open, FileAccess.Read)

        '必要な大きさのバイト配列を作成する
        WIN_BITMAP_BIN = New Byte(fs.Length - 1) {}
        Dim BinaryReader As New BinaryReader(fs)

        '読み込む
        BinaryReader.Read(WIN_BITMAP_BIN, 0, WIN_BITMAP_BIN.Length)
        '閉じる
        BinaryReader.Close()
        fs.Close()

        TextBox_WIN_BITMAP.Text = System.IO.Path.GetFileName(FullFileName)

    End Sub

    Private Sub Button_GBビットマップ変換_Click(sender As Object, e As EventArgs) Handles Button_GBビットマップ変換.Click
        Dim GB_Bit_iMap() As Byte
        Dim GB_BIT_Reverse() As Byte

        If TextBox_WIN_BITMAP.Text <> "" Then
            ' Pixel bytes are read starting at offset 62, so a file shorter than 190 bytes is refused.
            If WIN_BITMAP_BIN.Length < 62 + 128 Then
                MsgBox("エラーが発生しました。現在の作業を中止します。", vbCritical, "エラー")
                Exit Sub
            End If
            WIN_BITMAP()
            ReDim GB_Bit_iMap(255)
            ReDim GB_BIT_Reverse(255)
            ' Each source byte is written to two adjacent output slots, so for x = 0 byte 62 goes
            ' to both BITMAP_FILE(0) and BITMAP_FILE(0) + 1.
            For x As Integer = 0 To 128 - 1
                Dim W_Bit As Byte = WIN_BITMAP_BIN(x + 62)
                GB_Bit_iMap(BITMAP_FILE(x)) = W_Bit
                GB_Bit_iMap(BITMAP_FILE(x) + 1) = W_Bit
            Next

            For y As Integer = 0 To 256 - 1
                ' Every bit is flipped, so &H0F becomes &HF0 before saving.
                GB_BIT_Reverse(y) = (Not GB_Bit_iMap(y)) And &HFF
            Next
            ファイル保存(GB_BIT_Reverse, "GB_bitmap", "BINファイル|*.bin")
        End If
    End Sub
End Class
