Imports System.Runtime.InteropServices

''' <summary>
''' PIC32 USB装置（カメレオン）のDLL呼び出しと、バス操作の下位関数。
''' </summary>
Module Module_USB

    Declare Function DLL_USB_INIT Lib "PIC32USB.dll" (ByRef handle As Integer, ByVal fw() As Byte, ByVal port() As Byte) As Byte
    Declare Function DLL_USB_CLOSE Lib "PIC32USB.dll" (ByVal handle As Integer) As Byte
    Declare Function DLL_USB_IO Lib "PIC32USB.dll" (ByVal handle As Integer, ByVal value As Integer) As Byte
    Declare Function DLL_USB_CTRL Lib "PIC32USB.dll" (ByVal handle As Integer, ByVal value As Integer) As Byte
    Declare Function DLL_USB_WRITE Lib "PIC32USB.dll" (ByVal handle As Integer, ByVal addr As Integer, ByVal data As Integer, ByVal ctlOn As Integer, ByVal ctlOff As Integer) As Byte
    ''' <summary>
    ''' The buffer is marshalled in both directions, so the bytes the DLL fills in reach the
    ''' caller's array.
    ''' </summary>
    Declare Function DLL_USB_READ Lib "PIC32USB.dll" (ByVal handle As Integer, <[In](), Out()> ByVal buf() As Byte, ByVal addr As Integer, ByVal size As Integer) As Byte

    'PIC32 USB装置のハンドル、接続中=1
    Public CUSB_HANDLE As Integer
    Public オープンＳＷ As Integer
    'ファームウエア（装置が無いため空）
    Public fw_bin_HEX() As Byte = New Byte() {}

    '待機状態（バス出力、制御線すべて解除）、リセットでマッパー初期化
    Sub カメレオン初期設定()
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(14)
        カメレオン制御ポート設定(15)
    End Sub

    'bit0 = 1:出力(書込) 0:入力(読込)
    Sub カメレオン入出力ポート設定(ByVal 値 As Integer)
        ' &HFF drives the data bus for writes. &HFE (bit0 clear) switches it to input, as バス読込 and
        ' the erase poll do.
        DLL_USB_IO(CUSB_HANDLE, 値)
    End Sub

    'bit0 /RST, bit1 /CS, bit2 /RD, bit3 /WR（負論理）
    Sub カメレオン制御ポート設定(ByVal 値 As Integer)
        ' A line is asserted by clearing its bit: 15 releases all of them, 7 asserts /WR, 11 /RD,
        ' 9 /CS and /RD, 5 /CS and /WR, and 14 /RST.
        DLL_USB_CTRL(CUSB_HANDLE, 値)
    End Sub

    Sub One_Command(ByVal ADDR As Integer, ByVal DATA As Integer, ByVal CTL_ON As Integer, ByVal CTL_OFF As Integer)
        DLL_USB_WRITE(CUSB_HANDLE, ADDR, DATA, CTL_ON, CTL_OFF)
    End Sub

    Sub データ読取(ByVal BUF() As Byte, ByVal ADDR As Integer, ByVal SIZE As Integer)
        DLL_USB_READ(CUSB_HANDLE, BUF, ADDR, SIZE)
    End Sub

    'マッパーのレジスタへ書込（/WR）
    Sub MBC書込(ByVal ADDR As Integer, ByVal DATA As Integer)
        ' Control value 7 pulses only /WR and leaves /CS released.
        One_Command(ADDR, DATA, 7, 15)
    End Sub

    'ADDRからSIZEバイトを制御値CTL（11:ROM 9:RAM）で読み、ReadData(POS)から入れる
    Sub バス読込(ByVal POS As Integer, ByVal ADDR As Integer, ByVal SIZE As Integer, ByVal CTL As Integer)
        ' The steps run in order: bus to input, assert the read lines, read, release the lines,
        ' bus back to output. ReadData must already hold at least POS+SIZE bytes.
        Dim BUF(SIZE - 1) As Byte
        カメレオン入出力ポート設定(&HFE)
        カメレオン制御ポート設定(CTL)
        データ読取(BUF, ADDR, SIZE)
        カメレオン制御ポート設定(15)
        カメレオン入出力ポート設定(&HFF)
        Array.Copy(BUF, 0, ReadData, POS, SIZE)
    End Sub

    'カセット交換できるように全ての線を解除
    Sub カセット交換ポート設定()
        カメレオン入出力ポート設定(&HFE)
        カメレオン制御ポート設定(15)
    End Sub

End Module
