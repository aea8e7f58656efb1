''' <summary>
''' MMM01カートリッジのROM吸い出しとセーブデータ読書。
''' </summary>
Module Module_MMM01

    Sub MMM01_ROM_READ(ByVal ROM_SIZE As Integer)
        Throw New NotImplementedException("MMM01")
    End Sub

    Sub MMM01_SRAM_READ(ByVal SRAM_SIZE As Integer)
        Throw New NotImplementedException("MMM01")
    End Sub

    Sub MMM01_SRAM_WRITE(ByVal SRAM_SIZE As Integer)
        Throw New NotImplementedException("MMM01")
    End Sub

End Module
