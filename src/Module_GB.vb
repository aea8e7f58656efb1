''' <summary>
''' 通常カートリッジ（MBC1/2/3/5/7, HuC1/3, ポケットカメラ）のROM吸い出しとセーブデータ読書。
''' </summary>
Module Module_GB

    Sub GBM_ROM_DUMP(ByVal MBC As Integer, ByVal ROM_SIZE As Integer)
        Throw New NotImplementedException("reader")
    End Sub

    Sub MBC1_44_ROM_DUMP(ByVal MBC As Integer, ByVal ROM_SIZE As Integer)
        Throw New NotImplementedException("reader")
    End Sub

    Sub MBC1_2222_ROM_DUMP(ByVal MBC As Integer, ByVal ROM_SIZE As Integer)
        Throw New NotImplementedException("reader")
    End Sub

    Sub GBM_SRAM_READ(ByVal MBC As Integer, ByVal SRAM_SIZE As Integer, ByVal FLAG As Boolean)
        Throw New NotImplementedException("reader")
    End Sub

    Sub GBM_SRAM_WRITE(ByVal MBC As Integer, ByVal SRAM_SIZE As Integer, ByVal SAVE_TYPE As Integer, ByVal FLAG As Boolean)
        Throw New NotImplementedException("reader")
    End Sub

    Sub GBM_SRAM_READ_MBC2()
        Throw New NotImplementedException("reader")
    End Sub

    Sub GB_RAM_WRITE_MBC2()
        Throw New NotImplementedException("reader")
    End Sub

    Sub GB_EEP_READ(ByVal SIZE As Integer)
        Throw New NotImplementedException("reader")
    End Sub

    Sub GB_EEP_ALL_WRITE(ByVal SIZE As Integer)
        Throw New NotImplementedException("reader")
    End Sub

End Module
