''' <summary>
''' GBメモリカートリッジ（1Mbyteフラッシュ、隠しセクター、128KbyteSRAM）のコマンドと読書。
''' </summary>
Module Module_GBM

    Sub CMD_09()
        Throw New NotImplementedException("GB Memory")
    End Sub

    Sub CMD_0A()
        Throw New NotImplementedException("GB Memory")
    End Sub

    Sub CMD(ByVal COMMAND As Byte)
        Throw New NotImplementedException("GB Memory")
    End Sub

    Sub CMD_0F(ByVal DATA1 As Integer, ByVal DATA2 As Integer, ByVal DATA3 As Integer)
        Throw New NotImplementedException("GB Memory")
    End Sub

    Sub DEVICE_READ_CMD()
        Throw New NotImplementedException("GB Memory")
    End Sub

    Sub FLASH_RESET_CMD()
        Throw New NotImplementedException("GB Memory")
    End Sub

    Sub HIDDEN_SECTOR_READ_CMD()
        Throw New NotImplementedException("GB Memory")
    End Sub

    Sub GBM_ROM_READ(ByVal SIZE As Integer)
        Throw New NotImplementedException("GB Memory")
    End Sub

    Sub HIDDEN_SECTOR_ERASE(ByVal NO1 As String, ByVal NO2 As String, ByVal NO_MAX As String)
        Throw New NotImplementedException("GB Memory")
    End Sub

    Sub HIDDEN_SECTOR_WRITE(ByVal NO1 As String, ByVal NO2 As String, ByVal NO_MAX As String)
        Throw New NotImplementedException("GB Memory")
    End Sub

    Sub FLASH_ERASE(ByVal NO1 As String, ByVal NO2 As String, ByVal NO_MAX As String)
        Throw New NotImplementedException("GB Memory")
    End Sub

    Sub FLASH_WRITE(ByVal NO1 As String, ByVal NO2 As String, ByVal NO_MAX As String)
        Throw New NotImplementedException("GB Memory")
    End Sub

    Sub GBM_SAVE_WRITE(ByVal NO1 As String, ByVal NO2 As String, ByVal NO_MAX As String, ByVal 処理 As String)
        Throw New NotImplementedException("GB Memory")
    End Sub

End Module
