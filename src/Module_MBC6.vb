''' <summary>
''' MBC6カートリッジのROM・FLASH吸い出し、SRAM読書、FLASH書込と隠しセクター。
''' </summary>
Module Module_MBC6

    Sub MBC6_ROM_READ(ByVal SIZE As Integer, ByVal ROM As Boolean)
        Throw New NotImplementedException("MBC6")
    End Sub

    Sub MBC6_SRAM_READ(ByVal SRAM_SIZE As Integer)
        Throw New NotImplementedException("MBC6")
    End Sub

    Sub MBC6_SRAM_WRITE(ByVal SRAM_SIZE As Integer)
        Throw New NotImplementedException("MBC6")
    End Sub

    Sub MBC6_FL_DEVICE()
        Throw New NotImplementedException("MBC6")
    End Sub

    Sub MBC6_FLASH_WRITE(ByVal SIZE As Integer)
        Throw New NotImplementedException("MBC6")
    End Sub

    Sub MBC6_FL_HIDDEN_READ()
        Throw New NotImplementedException("MBC6")
    End Sub

    Sub MBC6_FL_HIDDEN_ERASE()
        Throw New NotImplementedException("MBC6")
    End Sub

    Sub MBC6_FL_HIDDEN_WRITE()
        Throw New NotImplementedException("MBC6")
    End Sub

End Module
