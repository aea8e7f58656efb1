''' <summary>
''' Lets the user send single hand-typed values or fixed write sequences to the hardware layer, and
''' read a block of data back into the shared ReadData array. Text box entries are read as hex by
''' prefixing "&amp;H" and converting with CInt, and an empty box is first set to a default so the
''' conversion has something to parse. Every write handler calls カメレオン入出力ポート設定(&amp;HFF) and then
''' カメレオン制御ポート設定(15) before any One_Command, so that pair must stay ahead of the writes. The read
''' handler instead uses &amp;HFE and a chosen control value, then computes a CRC over ReadData and
''' dumps it. Most handlers end by logging through LIST_MSG followed by a blank line.
''' </summary>
Public Class コマンドROM読込
    Private Sub Button_CMD_2_Click(sender As Object, e As EventArgs) Handles Button_CMD_2.Click
        Dim CMD_NAME As String = ""

        ' Select Case True runs the first branch whose radio button is checked, in the listed
        ' order. If none is checked, no command is sent and CMD_NAME stays empty, so the log shows
        ' only " コマンド発行". CMD_09 and CMD_0A are called without an argument, unlike the CMD(code)
        ' branches.
        Select Case True
            Case RadioButton_CMD1.Checked = True : CMD(&H1) : CMD_NAME = "CMD_01"
            Case RadioButton_CMD2.Checked = True : CMD(&H2) : CMD_NAME = "CMD_02"
            Case RadioButton_CMD4.Checked = True : CMD(&H4) : CMD_NAME = "CMD_04"
            Case RadioButton_CMD5.Checked = True : CMD(&H5) : CMD_NAME = "CMD_05"
            Case RadioButton_CMD8.Checked = True : CMD(&H8) : CMD_NAME = "CMD_08"
            Case RadioButton_CMD9.Checked = True : CMD_09() : CMD_NAME = "CMD_09"
            Case RadioButton_CMDA.Checked = True : CMD_0A() : CMD_NAME = "CMD_0A"
            Case RadioButton_CMD10.Checked = True : CMD(&H10) : CMD_NAME = "CMD_10"
            Case RadioButton_CMD11.Checked = True : CMD(&H11) : CMD_NAME = "CMD_11"
        End Select

        LIST_MSG(CMD_NAME & " コマンド発行")
        LIST_MSG("")
    End Sub

    Private Sub Button_CMD_F_Click(sender As Object, e As EventArgs) Handles Button_CMD_F.Click
        Dim DATA1, DATA2, DATA3 As Integer
        If TextBox_DATA1.Text = "" Then : TextBox_DATA1.Text = "0" : End If
        If TextBox_DATA2.Text = "" Then : TextBox_DATA2.Text = "0" : End If
        If TextBox_DATA3.Text = "" Then : TextBox_DATA3.Text = "0" : End If

        ' Each box is read as hex, so "1F" becomes &H1F = 31. Text that is not valid hex makes
        ' CInt throw, and nothing here catches it.
        DATA1 = CInt("&H" & TextBox_DATA1.Text)
        DATA2 = CInt("&H" & TextBox_DATA2.Text)
        DATA3 = CInt("&H" & TextBox_DATA3.Text)

        CMD_0F(DATA1, DATA2, DATA3)

        LIST_MSG("CMD_0F コマンド発行")
        LIST_MSG("")
    End Sub

    Private Sub Button_CMD_C0_Click(sender As Object, e As EventArgs) Handles Button_CMD_C0.Click
        Dim DATA1 As Integer
        If TextBox_DATA.Text = "" Then : TextBox_DATA.Text = "0" : End If

        DATA1 = CInt("&H" & TextBox_DATA.Text)

        ' The order matters: CMD_09 goes first, then the typed value, then CMD(&H8). Reordering
        ' these calls changes the sequence that is sent.
        CMD_09()        'コマンド発行
        CMD(DATA1)      'データ発行
        CMD(&H8)        'INDEX設定

        LIST_MSG("CMD_C0 コマンド発行")
        LIST_MSG("")
    End Sub

    Private Sub Button_BANK_Click(sender As Object, e As EventArgs) Handles Button_BANK2000.Click
        Dim DATA As Integer
        If TextBox_BANK2000.Text = "" Then : TextBox_BANK2000.Text = "0" : End If

        DATA = CInt("&H" & TextBox_BANK2000.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)
        ' With MBC1 selected the value goes to &H2000, otherwise to &H2100. DATA is passed
        ' unchanged in both cases. The next two handlers follow the same pattern with
        ' &H3000/&H3100 and &H4000/&H4100.
        If RadioButton_MBC1.Checked Then
            One_Command(&H2000, DATA, 7, 15)
        Else
            One_Command(&H2100, DATA, 7, 15)
        End If

        LIST_MSG("BANK ADDR 4000-1 発行")
        LIST_MSG("")
    End Sub

    Private Sub Button_BANK3000_Click(sender As Object, e As EventArgs) Handles Button_BANK3000.Click
        Dim DATA As Integer
        If TextBox_BANK3000.Text = "" Then : TextBox_BANK3000.Text = "0" : End If

        DATA = CInt("&H" & TextBox_BANK3000.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)
        If RadioButton_MBC1.Checked Then
            One_Command(&H3000, DATA, 7, 15)
        Else
            One_Command(&H3100, DATA, 7, 15)
        End If


        LIST_MSG("BANK ADDR 4000-2 発行")
        LIST_MSG("")
    End Sub

    Private Sub Button_BANKA000_Click(sender As Object, e As EventArgs) Handles Button_BANK4000.Click
        Dim DATA As Integer
        If TextBox_BANK4000.Text = "" Then : TextBox_BANK4000.Text = "0" : End If

        DATA = CInt("&H" & TextBox_BANK4000.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)
        If RadioButton_MBC1.Checked Then
            One_Command(&H4000, DATA, 7, 15)
        Else
            One_Command(&H4100, DATA, 7, 15)
        End If

        LIST_MSG("BANK ADDR A000 発行")
        LIST_MSG("")
    End Sub

    Private Sub Button_BANK6000_Click(sender As Object, e As EventArgs) Handles Button_BANK6000.Click
        Dim DATA As Integer
        If TextBox_BANK6000.Text = "" Then : TextBox_BANK6000.Text = "0" : End If

        DATA = CInt("&H" & TextBox_BANK6000.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)
        ' This address has no MBC1 branch, so the same write is sent whichever radio button is
        ' selected.
        One_Command(&H6000, DATA, 7, 15)

        LIST_MSG("16/8 4/32 発行")
        LIST_MSG("")
    End Sub

    Private Sub Button_RAM設定_Click(sender As Object, e As EventArgs) Handles Button_RAM設定.Click
        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)
        ' When disabled, 0 is written to address 0; otherwise &HA is written to the same address.
        If RadioButton_RAM_DIS.Checked Then
            One_Command(&H0, &H0, 7, 15)
        Else
            One_Command(&H0, &HA, 7, 15)
        End If

        LIST_MSG("RAM設定")
        LIST_MSG("")
    End Sub

    Private Sub Button_ROM読込_Click(sender As Object, e As EventArgs) Handles Button_ROM読込.Click
        Dim ADDR As Integer
        Dim SIZE As Integer
        Dim AREA As Integer
        Dim CT As Integer
        ' The default "100" is hex, so an empty box means 256 bytes.
        If TextBox_SIZE_ROMREAD.Text = "" Then : TextBox_SIZE_ROMREAD.Text = "100" : End If

        SIZE = CInt("&H" & TextBox_SIZE_ROMREAD.Text)
        If CheckBox_CL.Checked Then
            Form1.ListView1.Items.Clear()
        End If

        ' Indices 0 to 2 differ only in the start address. Index 3 also sets AREA to 2, which
        ' later chooses the MBC2 path, and forces SIZE to &H200 (512), writing that back to the
        ' box. The item order must match the list built in コマンドROM読込_Load.
        If ComboBox_ADDR.SelectedIndex = 0 Then
            ADDR = &H0
            AREA = 0
        ElseIf ComboBox_ADDR.SelectedIndex = 1 Then
            ADDR = &H4000
            AREA = 0
        ElseIf ComboBox_ADDR.SelectedIndex = 2 Then
            ADDR = &HA000
            AREA = 0
        ElseIf ComboBox_ADDR.SelectedIndex = 3 Then
            ADDR = &HA000
            AREA = 2
            SIZE = &H200
            TextBox_SIZE_ROMREAD.Text = "200"
        End If

        ' If none of the three radio buttons is checked, CT keeps its default of 0. That 0 is then
        ' passed to カメレオン制御ポート設定.
        If RadioButton_CNT_09.Checked Then
            CT = 9
        ElseIf RadioButton_CMT0B.Checked Then
            CT = 11
        ElseIf RadioButton_ADDRA000.Checked Then
            CT = 13
        End If

        ' SIZE is clamped to the range &H10 to &H4000. The box text is rewritten so the user sees
        ' the value actually used.
        If SIZE > &H4000 Then
            SIZE = &H4000
            TextBox_SIZE_ROMREAD.Text = "4000"
        ElseIf SIZE < &H10 Then
            SIZE = &H10
            TextBox_SIZE_ROMREAD.Text = "10"
        End If

        ' SIZE is rounded down to a multiple of 16, for example "1A5" gives 421, then 416 (&H1A0).
        ' The box is not updated for this rounding. Because the minimum is 16, SIZE never reaches
        ' 0, so SIZE - 1 in the ReDim is at least 15.
        SIZE = (SIZE \ 16) * 16

        カメレオン入出力ポート設定(&HFE)
        カメレオン制御ポート設定(CT)

        ' The MBC2 path does not ReDim ReadData. The loop therefore relies on ReadData holding at
        ' least 512 entries after GBM_SRAM_READ_MBC2 returns.
        If AREA = 2 Then
            GBM_SRAM_READ_MBC2()
            For I As Integer = 0 To 511
                ' Only the low four bits are kept and the upper four are forced on. For example
                ' &H3C becomes &HC + &HF0 = &HFC, so each result lies between &HF0 and &HFF.
                ReadData(I) = (ReadData(I) And &HF) + &HF0
            Next
        Else
            ' ReDim without Preserve discards the previous contents and makes the array exactly
            ' SIZE entries long before データ読取 fills it.
            ReDim ReadData(SIZE - 1)
            データ読取(ReadData, ADDR, SIZE)
        End If
        ' The CRC covers the whole array, from 0 to Length - 1. On the MBC2 path that is whatever
        ' length ReadData already had, not just the 512 adjusted entries.
        Label_R_CRC.Text = CRC計算(ReadData, 0, ReadData.Length - 1)
        ダンプ表示2(ADDR, SIZE)

        LIST_MSG("")
    End Sub

    Private Sub コマンドROM読込_Load(sender As Object, e As EventArgs) Handles Me.Load
        ComboBox_ADDR.Items.Add("0000")
        ComboBox_ADDR.Items.Add("4000")
        ComboBox_ADDR.Items.Add("A000")
        ComboBox_ADDR.Items.Add("A000[MBC2]")

        ' Selecting index 0 here means the first read starts at 0000 without the user picking an
        ' address.
        ComboBox_ADDR.SelectedIndex = 0
    End Sub

    Private Sub Button_MMM01_2000_Click(sender As Object, e As EventArgs) Handles Button_MMM01_2000.Click
        Dim DATA As Integer
        If TextBox_MMM01_2000.Text = "" Then : TextBox_MMM01_2000.Text = "0" : End If

        DATA = CInt("&H" & TextBox_MMM01_2000.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)

        ' The MMM01 handlers share one pattern and differ only in the target address: &H1FFF,
        ' &H3FFF, &H5FFF or &H7FFF.
        One_Command(&H3FFF, DATA, 7, 15)

        LIST_MSG("3FFFバンク設定")
        LIST_MSG("")
    End Sub

    Private Sub Button_MMM01_4000_Click(sender As Object, e As EventArgs) Handles Button_MMM01_4000.Click
        Dim DATA As Integer
        If TextBox_MMM01_4000.Text = "" Then : TextBox_MMM01_4000.Text = "0" : End If

        DATA = CInt("&H" & TextBox_MMM01_4000.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)

        One_Command(&H5FFF, DATA, 7, 15)

        LIST_MSG("5FFFバンク設定")
        LIST_MSG("")
    End Sub

    Private Sub Button_MMM01_6000_Click(sender As Object, e As EventArgs) Handles Button_MMM01_6000.Click
        Dim DATA As Integer
        If TextBox_MMM01_6000.Text = "" Then : TextBox_MMM01_6000.Text = "0" : End If

        DATA = CInt("&H" & TextBox_MMM01_6000.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)

        One_Command(&H7FFF, DATA, 7, 15)

        LIST_MSG("7FFFFバンク設定")
        LIST_MSG("")
    End Sub

    Private Sub Button_MMM01_0000_Click(sender As Object, e As EventArgs) Handles Button_MMM01_0000.Click
        Dim DATA As Integer
        If TextBox_MMM01_0000.Text = "" Then : TextBox_MMM01_0000.Text = "0" : End If

        DATA = CInt("&H" & TextBox_MMM01_0000.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)

        One_Command(&H1FFF, DATA, 7, 15)

        LIST_MSG("1FFFバンク設定")
        LIST_MSG("")
    End Sub

    ''' <summary>
    ''' Reset only sets control value 14. It does not change port direction and writes nothing to
    ''' the log.
    ''' </summary>
    Private Sub Button_RESET_Click(sender As Object, e As EventArgs) Handles Button_RESET.Click
        カメレオン制御ポート設定(14)
    End Sub

    Private Sub Button_MBC6_0400_Click(sender As Object, e As EventArgs) Handles Button_MBC6_0400.Click
        Dim DATA As Integer
        If TextBox_MBC6_0400.Text = "" Then : TextBox_MBC6_0400.Text = "0" : End If

        DATA = CInt("&H" & TextBox_MBC6_0400.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)

        ' The MBC6 handlers each write the typed value to one fixed address, from &H400 through
        ' &H3800. The &HC00 handler adds extra steps.
        One_Command(&H400, DATA, 7, 15)

        LIST_MSG("MBC6 $0400 設定")
        LIST_MSG("")
    End Sub

    Private Sub Button_MBC6_0800_Click(sender As Object, e As EventArgs) Handles Button_MBC6_0800.Click
        Dim DATA As Integer
        If TextBox_MBC6_0800.Text = "" Then : TextBox_MBC6_0800.Text = "0" : End If

        DATA = CInt("&H" & TextBox_MBC6_0800.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)

        One_Command(&H800, DATA, 7, 15)

        LIST_MSG("MBC6 $0800 設定")
        LIST_MSG("")
    End Sub

    Private Sub Button_MBC6_2000_Click(sender As Object, e As EventArgs) Handles Button_MBC6_2000.Click
        Dim DATA As Integer
        If TextBox_MBC6_2000.Text = "" Then : TextBox_MBC6_2000.Text = "0" : End If

        DATA = CInt("&H" & TextBox_MBC6_2000.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)

        One_Command(&H2000, DATA, 7, 15)

        LIST_MSG("MBC6 $2000 設定")
        LIST_MSG("")
    End Sub

    Private Sub Button_MBC6_2800_Click(sender As Object, e As EventArgs) Handles Button_MBC6_2800.Click
        Dim DATA As Integer
        If TextBox_MBC6_2800.Text = "" Then : TextBox_MBC6_2800.Text = "0" : End If

        DATA = CInt("&H" & TextBox_MBC6_2800.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)

        One_Command(&H2800, DATA, 7, 15)

        LIST_MSG("MBC6 $2800 設定")
        LIST_MSG("")
    End Sub

    Private Sub Button_MBC6_3000_Click(sender As Object, e As EventArgs) Handles Button_MBC6_3000.Click
        Dim DATA As Integer
        If TextBox_MBC6_3000.Text = "" Then : TextBox_MBC6_3000.Text = "0" : End If

        DATA = CInt("&H" & TextBox_MBC6_3000.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)

        One_Command(&H3000, DATA, 7, 15)

        LIST_MSG("MBC6 $3000 設定")
        LIST_MSG("")
    End Sub

    Private Sub Button_MBC6_3800_Click(sender As Object, e As EventArgs) Handles Button_MBC6_3800.Click
        Dim DATA As Integer
        If TextBox_MBC6_3800.Text = "" Then : TextBox_MBC6_3800.Text = "0" : End If

        DATA = CInt("&H" & TextBox_MBC6_3800.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)

        One_Command(&H3800, DATA, 7, 15)

        LIST_MSG("MBC6 $3800 設定")
        LIST_MSG("")
    End Sub

    Private Sub Button_MBC6_0C00_Click(sender As Object, e As EventArgs) Handles Button_MBC6_0C00.Click
        Dim DATA As Integer
        If TextBox_MBC6_0C00.Text = "" Then : TextBox_MBC6_0C00.Text = "0" : End If

        DATA = CInt("&H" & TextBox_MBC6_0C00.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)

        ' The &HC00 write is bracketed by writes of 1 and then 0 to &H1000, the same address
        ' Button_MBC6_1000 writes. As a result, the last value sent to &H1000 by this handler is
        ' always 0.
        One_Command(&H1000, &H1, 7, 15)
        One_Command(&HC00, DATA, 7, 15)
        One_Command(&H1000, &H0, 7, 15)

        LIST_MSG("MBC6 $0C00 設定")
        LIST_MSG("")
    End Sub

    Private Sub Button_MBC6_1000_Click(sender As Object, e As EventArgs) Handles Button_MBC6_1000.Click
        Dim DATA As Integer
        If TextBox_MBC6_1000.Text = "" Then : TextBox_MBC6_1000.Text = "0" : End If

        DATA = CInt("&H" & TextBox_MBC6_1000.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)

        One_Command(&H1000, DATA, 7, 15)

        LIST_MSG("MBC6 $1000 設定")
        LIST_MSG("")
    End Sub

    Private Sub Button_MBC6_CMD_Click(sender As Object, e As EventArgs) Handles Button_MBC6_CMD.Click
        Dim DATA As Integer
        If TextBox_MBC6_CMD.Text = "" Then : TextBox_MBC6_CMD.Text = "0" : End If

        DATA = CInt("&H" & TextBox_MBC6_CMD.Text)

        カメレオン入出力ポート設定(&HFF)     '上位7-0番ポートを出力ポートに設定
        カメレオン制御ポート設定(15)

        ' Nine writes are sent in a fixed order. Before each of the three data writes (&H5555,
        ' &H4AAA, &H5555), the pair &H2000 then &H2800 is written, with &H2000 taking 2, 1 and 2
        ' in turn. Only the final write carries the typed DATA, and the order must be kept.
        One_Command(&H2000, &H2, 7, 15)
        One_Command(&H2800, &H8, 7, 15)
        One_Command(&H5555, &HAA, 7, 15)
        One_Command(&H2000, &H1, 7, 15)
        One_Command(&H2800, &H8, 7, 15)
        One_Command(&H4AAA, &H55, 7, 15)
        One_Command(&H2000, &H2, 7, 15)
        One_Command(&H2800, &H8, 7, 15)
        One_Command(&H5555, DATA, 7, 15)

        LIST_MSG("MBC6 CMD 設定")
        LIST_MSG("")
    End Sub
End Class
