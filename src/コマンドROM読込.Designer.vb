<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class コマンドROM読込
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(コマンドROM読込))
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Button_RAM設定 = New System.Windows.Forms.Button()
        Me.RadioButton_RAM_ENAB = New System.Windows.Forms.RadioButton()
        Me.RadioButton_RAM_DIS = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_MBC1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_MBC5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_MBC2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_MBC4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_MBC3 = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button_BANK4000 = New System.Windows.Forms.Button()
        Me.TextBox_BANK4000 = New System.Windows.Forms.TextBox()
        Me.TextBox_BANK6000 = New System.Windows.Forms.TextBox()
        Me.Button_BANK6000 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox_BANK3000 = New System.Windows.Forms.TextBox()
        Me.TextBox_BANK2000 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button_BANK3000 = New System.Windows.Forms.Button()
        Me.Button_BANK2000 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label_R_CRC = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox_ADDR = New System.Windows.Forms.ComboBox()
        Me.CheckBox_CL = New System.Windows.Forms.CheckBox()
        Me.TextBox_SIZE_ROMREAD = New System.Windows.Forms.TextBox()
        Me.RadioButton_ADDRA000 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CMT0B = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CNT_09 = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button_ROM読込 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button_CMD_C0 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button_CMD_F = New System.Windows.Forms.Button()
        Me.TextBox_DATA = New System.Windows.Forms.TextBox()
        Me.TextBox_DATA3 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_DATA2 = New System.Windows.Forms.TextBox()
        Me.TextBox_DATA1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button_CMD_2 = New System.Windows.Forms.Button()
        Me.RadioButton_CMD1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CMD11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CMD10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CMDA = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CMD9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CMD5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CMD8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CMD4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CMD2 = New System.Windows.Forms.RadioButton()
        Me.Button_MMM01_2000 = New System.Windows.Forms.Button()
        Me.TextBox_MMM01_2000 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox_MMM01_4000 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox_MMM01_6000 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox_MMM01_0000 = New System.Windows.Forms.TextBox()
        Me.Button_MMM01_4000 = New System.Windows.Forms.Button()
        Me.Button_MMM01_6000 = New System.Windows.Forms.Button()
        Me.Button_MMM01_0000 = New System.Windows.Forms.Button()
        Me.Button_RESET = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Button_MBC6_CMD = New System.Windows.Forms.Button()
        Me.TextBox_MBC6_CMD = New System.Windows.Forms.TextBox()
        Me.Button_MBC6_0C00 = New System.Windows.Forms.Button()
        Me.TextBox_MBC6_0C00 = New System.Windows.Forms.TextBox()
        Me.Button_MBC6_0800 = New System.Windows.Forms.Button()
        Me.TextBox_MBC6_0800 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button_MBC6_3800 = New System.Windows.Forms.Button()
        Me.Button_MBC6_3000 = New System.Windows.Forms.Button()
        Me.TextBox_MBC6_3800 = New System.Windows.Forms.TextBox()
        Me.Button_MBC6_2800 = New System.Windows.Forms.Button()
        Me.TextBox_MBC6_3000 = New System.Windows.Forms.TextBox()
        Me.Button_MBC6_2000 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox_MBC6_2800 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Button_MBC6_0400 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox_MBC6_2000 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox_MBC6_0400 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox_MBC6_1000 = New System.Windows.Forms.TextBox()
        Me.Button_MBC6_1000 = New System.Windows.Forms.Button()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.GroupBox3)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Button_BANK4000)
        Me.GroupBox5.Controls.Add(Me.TextBox_BANK4000)
        Me.GroupBox5.Controls.Add(Me.TextBox_BANK6000)
        Me.GroupBox5.Controls.Add(Me.Button_BANK6000)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.TextBox_BANK3000)
        Me.GroupBox5.Controls.Add(Me.TextBox_BANK2000)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Button_BANK3000)
        Me.GroupBox5.Controls.Add(Me.Button_BANK2000)
        Me.GroupBox5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(12, 157)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(387, 136)
        Me.GroupBox5.TabIndex = 11
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "BANK"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Button_RAM設定)
        Me.GroupBox6.Controls.Add(Me.RadioButton_RAM_ENAB)
        Me.GroupBox6.Controls.Add(Me.RadioButton_RAM_DIS)
        Me.GroupBox6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 69)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(180, 57)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        '
        'Button_RAM設定
        '
        Me.Button_RAM設定.Location = New System.Drawing.Point(107, 29)
        Me.Button_RAM設定.Name = "Button_RAM設定"
        Me.Button_RAM設定.Size = New System.Drawing.Size(64, 23)
        Me.Button_RAM設定.TabIndex = 4
        Me.Button_RAM設定.Text = "RAM設定"
        Me.Button_RAM設定.UseVisualStyleBackColor = True
        '
        'RadioButton_RAM_ENAB
        '
        Me.RadioButton_RAM_ENAB.AutoSize = True
        Me.RadioButton_RAM_ENAB.Checked = True
        Me.RadioButton_RAM_ENAB.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_RAM_ENAB.Location = New System.Drawing.Point(6, 10)
        Me.RadioButton_RAM_ENAB.Name = "RadioButton_RAM_ENAB"
        Me.RadioButton_RAM_ENAB.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton_RAM_ENAB.TabIndex = 3
        Me.RadioButton_RAM_ENAB.TabStop = True
        Me.RadioButton_RAM_ENAB.Text = "A000 RAM有効"
        Me.RadioButton_RAM_ENAB.UseVisualStyleBackColor = True
        '
        'RadioButton_RAM_DIS
        '
        Me.RadioButton_RAM_DIS.AutoSize = True
        Me.RadioButton_RAM_DIS.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_RAM_DIS.Location = New System.Drawing.Point(6, 32)
        Me.RadioButton_RAM_DIS.Name = "RadioButton_RAM_DIS"
        Me.RadioButton_RAM_DIS.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton_RAM_DIS.TabIndex = 3
        Me.RadioButton_RAM_DIS.Text = "A000 RAM無効"
        Me.RadioButton_RAM_DIS.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton_MBC1)
        Me.GroupBox3.Controls.Add(Me.RadioButton_MBC5)
        Me.GroupBox3.Controls.Add(Me.RadioButton_MBC2)
        Me.GroupBox3.Controls.Add(Me.RadioButton_MBC4)
        Me.GroupBox3.Controls.Add(Me.RadioButton_MBC3)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(180, 52)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        '
        'RadioButton_MBC1
        '
        Me.RadioButton_MBC1.AutoSize = True
        Me.RadioButton_MBC1.Checked = True
        Me.RadioButton_MBC1.Location = New System.Drawing.Point(6, 10)
        Me.RadioButton_MBC1.Name = "RadioButton_MBC1"
        Me.RadioButton_MBC1.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton_MBC1.TabIndex = 6
        Me.RadioButton_MBC1.TabStop = True
        Me.RadioButton_MBC1.Text = "MBC1"
        Me.RadioButton_MBC1.UseVisualStyleBackColor = True
        '
        'RadioButton_MBC5
        '
        Me.RadioButton_MBC5.AutoSize = True
        Me.RadioButton_MBC5.Location = New System.Drawing.Point(59, 32)
        Me.RadioButton_MBC5.Name = "RadioButton_MBC5"
        Me.RadioButton_MBC5.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton_MBC5.TabIndex = 6
        Me.RadioButton_MBC5.Text = "MBC5"
        Me.RadioButton_MBC5.UseVisualStyleBackColor = True
        '
        'RadioButton_MBC2
        '
        Me.RadioButton_MBC2.AutoSize = True
        Me.RadioButton_MBC2.Location = New System.Drawing.Point(59, 10)
        Me.RadioButton_MBC2.Name = "RadioButton_MBC2"
        Me.RadioButton_MBC2.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton_MBC2.TabIndex = 6
        Me.RadioButton_MBC2.Text = "MBC2"
        Me.RadioButton_MBC2.UseVisualStyleBackColor = True
        '
        'RadioButton_MBC4
        '
        Me.RadioButton_MBC4.AutoSize = True
        Me.RadioButton_MBC4.Location = New System.Drawing.Point(6, 32)
        Me.RadioButton_MBC4.Name = "RadioButton_MBC4"
        Me.RadioButton_MBC4.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton_MBC4.TabIndex = 6
        Me.RadioButton_MBC4.Text = "MBC4"
        Me.RadioButton_MBC4.UseVisualStyleBackColor = True
        '
        'RadioButton_MBC3
        '
        Me.RadioButton_MBC3.AutoSize = True
        Me.RadioButton_MBC3.Location = New System.Drawing.Point(112, 10)
        Me.RadioButton_MBC3.Name = "RadioButton_MBC3"
        Me.RadioButton_MBC3.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton_MBC3.TabIndex = 6
        Me.RadioButton_MBC3.Text = "MBC3"
        Me.RadioButton_MBC3.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(191, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 12)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "BANKA000 $4000"
        '
        'Button_BANK4000
        '
        Me.Button_BANK4000.Location = New System.Drawing.Point(323, 70)
        Me.Button_BANK4000.Name = "Button_BANK4000"
        Me.Button_BANK4000.Size = New System.Drawing.Size(56, 23)
        Me.Button_BANK4000.TabIndex = 2
        Me.Button_BANK4000.Text = "発行"
        Me.Button_BANK4000.UseVisualStyleBackColor = True
        '
        'TextBox_BANK4000
        '
        Me.TextBox_BANK4000.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BANK4000.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_BANK4000.Location = New System.Drawing.Point(286, 72)
        Me.TextBox_BANK4000.MaxLength = 2
        Me.TextBox_BANK4000.Name = "TextBox_BANK4000"
        Me.TextBox_BANK4000.Size = New System.Drawing.Size(31, 19)
        Me.TextBox_BANK4000.TabIndex = 1
        Me.TextBox_BANK4000.Text = "01"
        '
        'TextBox_BANK6000
        '
        Me.TextBox_BANK6000.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BANK6000.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_BANK6000.Location = New System.Drawing.Point(286, 101)
        Me.TextBox_BANK6000.MaxLength = 2
        Me.TextBox_BANK6000.Name = "TextBox_BANK6000"
        Me.TextBox_BANK6000.Size = New System.Drawing.Size(31, 19)
        Me.TextBox_BANK6000.TabIndex = 5
        Me.TextBox_BANK6000.Text = "00"
        '
        'Button_BANK6000
        '
        Me.Button_BANK6000.Location = New System.Drawing.Point(323, 99)
        Me.Button_BANK6000.Name = "Button_BANK6000"
        Me.Button_BANK6000.Size = New System.Drawing.Size(56, 23)
        Me.Button_BANK6000.TabIndex = 4
        Me.Button_BANK6000.Text = "発行"
        Me.Button_BANK6000.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(191, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 12)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "16/8 4/32 $6000"
        '
        'TextBox_BANK3000
        '
        Me.TextBox_BANK3000.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BANK3000.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_BANK3000.Location = New System.Drawing.Point(286, 43)
        Me.TextBox_BANK3000.MaxLength = 2
        Me.TextBox_BANK3000.Name = "TextBox_BANK3000"
        Me.TextBox_BANK3000.Size = New System.Drawing.Size(31, 19)
        Me.TextBox_BANK3000.TabIndex = 1
        Me.TextBox_BANK3000.Text = "01"
        '
        'TextBox_BANK2000
        '
        Me.TextBox_BANK2000.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BANK2000.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_BANK2000.Location = New System.Drawing.Point(286, 14)
        Me.TextBox_BANK2000.MaxLength = 2
        Me.TextBox_BANK2000.Name = "TextBox_BANK2000"
        Me.TextBox_BANK2000.Size = New System.Drawing.Size(31, 19)
        Me.TextBox_BANK2000.TabIndex = 1
        Me.TextBox_BANK2000.Text = "01"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(191, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 12)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "BANK4000 $3000"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(191, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 12)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "BANK4000 $2000"
        '
        'Button_BANK3000
        '
        Me.Button_BANK3000.Location = New System.Drawing.Point(323, 41)
        Me.Button_BANK3000.Name = "Button_BANK3000"
        Me.Button_BANK3000.Size = New System.Drawing.Size(56, 23)
        Me.Button_BANK3000.TabIndex = 0
        Me.Button_BANK3000.Text = "発行"
        Me.Button_BANK3000.UseVisualStyleBackColor = True
        '
        'Button_BANK2000
        '
        Me.Button_BANK2000.Location = New System.Drawing.Point(323, 12)
        Me.Button_BANK2000.Name = "Button_BANK2000"
        Me.Button_BANK2000.Size = New System.Drawing.Size(56, 23)
        Me.Button_BANK2000.TabIndex = 0
        Me.Button_BANK2000.Text = "発行"
        Me.Button_BANK2000.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label_R_CRC)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.ComboBox_ADDR)
        Me.GroupBox4.Controls.Add(Me.CheckBox_CL)
        Me.GroupBox4.Controls.Add(Me.TextBox_SIZE_ROMREAD)
        Me.GroupBox4.Controls.Add(Me.RadioButton_ADDRA000)
        Me.GroupBox4.Controls.Add(Me.RadioButton_CMT0B)
        Me.GroupBox4.Controls.Add(Me.RadioButton_CNT_09)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Button_ROM読込)
        Me.GroupBox4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 299)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(387, 88)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "READ"
        '
        'Label_R_CRC
        '
        Me.Label_R_CRC.AutoSize = True
        Me.Label_R_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_R_CRC.Location = New System.Drawing.Point(326, 39)
        Me.Label_R_CRC.Name = "Label_R_CRC"
        Me.Label_R_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_R_CRC.TabIndex = 9
        Me.Label_R_CRC.Text = "--------"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(279, 39)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 12)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "CRC32:"
        '
        'ComboBox_ADDR
        '
        Me.ComboBox_ADDR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_ADDR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_ADDR.FormattingEnabled = True
        Me.ComboBox_ADDR.Location = New System.Drawing.Point(55, 19)
        Me.ComboBox_ADDR.Name = "ComboBox_ADDR"
        Me.ComboBox_ADDR.Size = New System.Drawing.Size(87, 20)
        Me.ComboBox_ADDR.TabIndex = 8
        '
        'CheckBox_CL
        '
        Me.CheckBox_CL.AutoSize = True
        Me.CheckBox_CL.Checked = True
        Me.CheckBox_CL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_CL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_CL.Location = New System.Drawing.Point(281, 19)
        Me.CheckBox_CL.Name = "CheckBox_CL"
        Me.CheckBox_CL.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox_CL.TabIndex = 7
        Me.CheckBox_CL.Text = "ログクリア"
        Me.CheckBox_CL.UseVisualStyleBackColor = True
        '
        'TextBox_SIZE_ROMREAD
        '
        Me.TextBox_SIZE_ROMREAD.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_SIZE_ROMREAD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_SIZE_ROMREAD.Location = New System.Drawing.Point(55, 45)
        Me.TextBox_SIZE_ROMREAD.MaxLength = 4
        Me.TextBox_SIZE_ROMREAD.Name = "TextBox_SIZE_ROMREAD"
        Me.TextBox_SIZE_ROMREAD.Size = New System.Drawing.Size(52, 19)
        Me.TextBox_SIZE_ROMREAD.TabIndex = 6
        Me.TextBox_SIZE_ROMREAD.Text = "4000"
        '
        'RadioButton_ADDRA000
        '
        Me.RadioButton_ADDRA000.AutoSize = True
        Me.RadioButton_ADDRA000.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_ADDRA000.Location = New System.Drawing.Point(164, 58)
        Me.RadioButton_ADDRA000.Name = "RadioButton_ADDRA000"
        Me.RadioButton_ADDRA000.Size = New System.Drawing.Size(101, 16)
        Me.RadioButton_ADDRA000.TabIndex = 5
        Me.RadioButton_ADDRA000.Text = "RD:H / MREQ:L"
        Me.RadioButton_ADDRA000.UseVisualStyleBackColor = True
        '
        'RadioButton_CMT0B
        '
        Me.RadioButton_CMT0B.AutoSize = True
        Me.RadioButton_CMT0B.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CMT0B.Location = New System.Drawing.Point(164, 35)
        Me.RadioButton_CMT0B.Name = "RadioButton_CMT0B"
        Me.RadioButton_CMT0B.Size = New System.Drawing.Size(101, 16)
        Me.RadioButton_CMT0B.TabIndex = 5
        Me.RadioButton_CMT0B.Text = "RD:L / MREQ:H"
        Me.RadioButton_CMT0B.UseVisualStyleBackColor = True
        '
        'RadioButton_CNT_09
        '
        Me.RadioButton_CNT_09.AutoSize = True
        Me.RadioButton_CNT_09.Checked = True
        Me.RadioButton_CNT_09.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CNT_09.Location = New System.Drawing.Point(164, 13)
        Me.RadioButton_CNT_09.Name = "RadioButton_CNT_09"
        Me.RadioButton_CNT_09.Size = New System.Drawing.Size(101, 16)
        Me.RadioButton_CNT_09.TabIndex = 5
        Me.RadioButton_CNT_09.TabStop = True
        Me.RadioButton_CNT_09.Text = "RD:L / MREQ:L"
        Me.RadioButton_CNT_09.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(18, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "SIZE"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(18, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "ADDR"
        '
        'Button_ROM読込
        '
        Me.Button_ROM読込.Location = New System.Drawing.Point(281, 56)
        Me.Button_ROM読込.Name = "Button_ROM読込"
        Me.Button_ROM読込.Size = New System.Drawing.Size(98, 23)
        Me.Button_ROM読込.TabIndex = 4
        Me.Button_ROM読込.Text = "読込"
        Me.Button_ROM読込.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button_CMD_C0)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Button_CMD_F)
        Me.GroupBox2.Controls.Add(Me.TextBox_DATA)
        Me.GroupBox2.Controls.Add(Me.TextBox_DATA3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TextBox_DATA2)
        Me.GroupBox2.Controls.Add(Me.TextBox_DATA1)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(205, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(194, 139)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GBM CMD②"
        '
        'Button_CMD_C0
        '
        Me.Button_CMD_C0.Location = New System.Drawing.Point(129, 106)
        Me.Button_CMD_C0.Name = "Button_CMD_C0"
        Me.Button_CMD_C0.Size = New System.Drawing.Size(57, 23)
        Me.Button_CMD_C0.TabIndex = 1
        Me.Button_CMD_C0.Text = "発行"
        Me.Button_CMD_C0.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(53, 111)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "INDEX"
        '
        'Button_CMD_F
        '
        Me.Button_CMD_F.Location = New System.Drawing.Point(130, 63)
        Me.Button_CMD_F.Name = "Button_CMD_F"
        Me.Button_CMD_F.Size = New System.Drawing.Size(56, 23)
        Me.Button_CMD_F.TabIndex = 1
        Me.Button_CMD_F.Text = "発行"
        Me.Button_CMD_F.UseVisualStyleBackColor = True
        '
        'TextBox_DATA
        '
        Me.TextBox_DATA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_DATA.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_DATA.Location = New System.Drawing.Point(94, 108)
        Me.TextBox_DATA.MaxLength = 2
        Me.TextBox_DATA.Name = "TextBox_DATA"
        Me.TextBox_DATA.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_DATA.TabIndex = 1
        Me.TextBox_DATA.Text = "C0"
        '
        'TextBox_DATA3
        '
        Me.TextBox_DATA3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_DATA3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_DATA3.Location = New System.Drawing.Point(94, 65)
        Me.TextBox_DATA3.MaxLength = 2
        Me.TextBox_DATA3.Name = "TextBox_DATA3"
        Me.TextBox_DATA3.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_DATA3.TabIndex = 1
        Me.TextBox_DATA3.Text = "F0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "CMD C0"
        '
        'TextBox_DATA2
        '
        Me.TextBox_DATA2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_DATA2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_DATA2.Location = New System.Drawing.Point(94, 40)
        Me.TextBox_DATA2.MaxLength = 2
        Me.TextBox_DATA2.Name = "TextBox_DATA2"
        Me.TextBox_DATA2.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_DATA2.TabIndex = 1
        Me.TextBox_DATA2.Text = "55"
        '
        'TextBox_DATA1
        '
        Me.TextBox_DATA1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_DATA1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_DATA1.Location = New System.Drawing.Point(94, 15)
        Me.TextBox_DATA1.MaxLength = 2
        Me.TextBox_DATA1.Name = "TextBox_DATA1"
        Me.TextBox_DATA1.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_DATA1.TabIndex = 1
        Me.TextBox_DATA1.Text = "AA"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(53, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "DATA3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(53, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "DATA2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(53, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "DATA1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CMD 0F"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button_CMD_2)
        Me.GroupBox1.Controls.Add(Me.RadioButton_CMD1)
        Me.GroupBox1.Controls.Add(Me.RadioButton_CMD11)
        Me.GroupBox1.Controls.Add(Me.RadioButton_CMD10)
        Me.GroupBox1.Controls.Add(Me.RadioButton_CMDA)
        Me.GroupBox1.Controls.Add(Me.RadioButton_CMD9)
        Me.GroupBox1.Controls.Add(Me.RadioButton_CMD5)
        Me.GroupBox1.Controls.Add(Me.RadioButton_CMD8)
        Me.GroupBox1.Controls.Add(Me.RadioButton_CMD4)
        Me.GroupBox1.Controls.Add(Me.RadioButton_CMD2)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(187, 139)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GBM CMD①"
        '
        'Button_CMD_2
        '
        Me.Button_CMD_2.Location = New System.Drawing.Point(115, 106)
        Me.Button_CMD_2.Name = "Button_CMD_2"
        Me.Button_CMD_2.Size = New System.Drawing.Size(66, 23)
        Me.Button_CMD_2.TabIndex = 1
        Me.Button_CMD_2.Text = "発行"
        Me.Button_CMD_2.UseVisualStyleBackColor = True
        '
        'RadioButton_CMD1
        '
        Me.RadioButton_CMD1.AutoSize = True
        Me.RadioButton_CMD1.Checked = True
        Me.RadioButton_CMD1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CMD1.Location = New System.Drawing.Point(6, 18)
        Me.RadioButton_CMD1.Name = "RadioButton_CMD1"
        Me.RadioButton_CMD1.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton_CMD1.TabIndex = 0
        Me.RadioButton_CMD1.TabStop = True
        Me.RadioButton_CMD1.Text = "CMD 01"
        Me.RadioButton_CMD1.UseVisualStyleBackColor = True
        '
        'RadioButton_CMD11
        '
        Me.RadioButton_CMD11.AutoSize = True
        Me.RadioButton_CMD11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CMD11.Location = New System.Drawing.Point(83, 84)
        Me.RadioButton_CMD11.Name = "RadioButton_CMD11"
        Me.RadioButton_CMD11.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton_CMD11.TabIndex = 0
        Me.RadioButton_CMD11.Text = "CMD 11"
        Me.RadioButton_CMD11.UseVisualStyleBackColor = True
        '
        'RadioButton_CMD10
        '
        Me.RadioButton_CMD10.AutoSize = True
        Me.RadioButton_CMD10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CMD10.Location = New System.Drawing.Point(83, 62)
        Me.RadioButton_CMD10.Name = "RadioButton_CMD10"
        Me.RadioButton_CMD10.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton_CMD10.TabIndex = 0
        Me.RadioButton_CMD10.Text = "CMD 10"
        Me.RadioButton_CMD10.UseVisualStyleBackColor = True
        '
        'RadioButton_CMDA
        '
        Me.RadioButton_CMDA.AutoSize = True
        Me.RadioButton_CMDA.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CMDA.Location = New System.Drawing.Point(83, 40)
        Me.RadioButton_CMDA.Name = "RadioButton_CMDA"
        Me.RadioButton_CMDA.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton_CMDA.TabIndex = 0
        Me.RadioButton_CMDA.Text = "CMD 0A"
        Me.RadioButton_CMDA.UseVisualStyleBackColor = True
        '
        'RadioButton_CMD9
        '
        Me.RadioButton_CMD9.AutoSize = True
        Me.RadioButton_CMD9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CMD9.Location = New System.Drawing.Point(83, 18)
        Me.RadioButton_CMD9.Name = "RadioButton_CMD9"
        Me.RadioButton_CMD9.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton_CMD9.TabIndex = 0
        Me.RadioButton_CMD9.Text = "CMD 09"
        Me.RadioButton_CMD9.UseVisualStyleBackColor = True
        '
        'RadioButton_CMD5
        '
        Me.RadioButton_CMD5.AutoSize = True
        Me.RadioButton_CMD5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CMD5.Location = New System.Drawing.Point(6, 84)
        Me.RadioButton_CMD5.Name = "RadioButton_CMD5"
        Me.RadioButton_CMD5.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton_CMD5.TabIndex = 0
        Me.RadioButton_CMD5.Text = "CMD 05"
        Me.RadioButton_CMD5.UseVisualStyleBackColor = True
        '
        'RadioButton_CMD8
        '
        Me.RadioButton_CMD8.AutoSize = True
        Me.RadioButton_CMD8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CMD8.Location = New System.Drawing.Point(6, 106)
        Me.RadioButton_CMD8.Name = "RadioButton_CMD8"
        Me.RadioButton_CMD8.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton_CMD8.TabIndex = 0
        Me.RadioButton_CMD8.Text = "CMD 08"
        Me.RadioButton_CMD8.UseVisualStyleBackColor = True
        '
        'RadioButton_CMD4
        '
        Me.RadioButton_CMD4.AutoSize = True
        Me.RadioButton_CMD4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CMD4.Location = New System.Drawing.Point(6, 62)
        Me.RadioButton_CMD4.Name = "RadioButton_CMD4"
        Me.RadioButton_CMD4.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton_CMD4.TabIndex = 0
        Me.RadioButton_CMD4.Text = "CMD 04"
        Me.RadioButton_CMD4.UseVisualStyleBackColor = True
        '
        'RadioButton_CMD2
        '
        Me.RadioButton_CMD2.AutoSize = True
        Me.RadioButton_CMD2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CMD2.Location = New System.Drawing.Point(6, 40)
        Me.RadioButton_CMD2.Name = "RadioButton_CMD2"
        Me.RadioButton_CMD2.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton_CMD2.TabIndex = 0
        Me.RadioButton_CMD2.Text = "CMD 02"
        Me.RadioButton_CMD2.UseVisualStyleBackColor = True
        '
        'Button_MMM01_2000
        '
        Me.Button_MMM01_2000.Location = New System.Drawing.Point(323, 18)
        Me.Button_MMM01_2000.Name = "Button_MMM01_2000"
        Me.Button_MMM01_2000.Size = New System.Drawing.Size(56, 23)
        Me.Button_MMM01_2000.TabIndex = 12
        Me.Button_MMM01_2000.Text = "Button1"
        Me.Button_MMM01_2000.UseVisualStyleBackColor = True
        '
        'TextBox_MMM01_2000
        '
        Me.TextBox_MMM01_2000.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_MMM01_2000.Location = New System.Drawing.Point(287, 18)
        Me.TextBox_MMM01_2000.Name = "TextBox_MMM01_2000"
        Me.TextBox_MMM01_2000.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_MMM01_2000.TabIndex = 13
        Me.TextBox_MMM01_2000.Text = "00"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(120, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(161, 12)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "ROM START BLOCK $2000-3FFF"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(120, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(161, 12)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "RAM START BLOCK $4000-5FFF"
        '
        'TextBox_MMM01_4000
        '
        Me.TextBox_MMM01_4000.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_MMM01_4000.Location = New System.Drawing.Point(287, 44)
        Me.TextBox_MMM01_4000.Name = "TextBox_MMM01_4000"
        Me.TextBox_MMM01_4000.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_MMM01_4000.TabIndex = 13
        Me.TextBox_MMM01_4000.Text = "00"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(150, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(131, 12)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "BLOCK SIZE $6000-7FFF"
        '
        'TextBox_MMM01_6000
        '
        Me.TextBox_MMM01_6000.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_MMM01_6000.Location = New System.Drawing.Point(287, 69)
        Me.TextBox_MMM01_6000.Name = "TextBox_MMM01_6000"
        Me.TextBox_MMM01_6000.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_MMM01_6000.TabIndex = 13
        Me.TextBox_MMM01_6000.Text = "00"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(126, 97)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(155, 12)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Enable ROM/RAM $0000-1FFF"
        '
        'TextBox_MMM01_0000
        '
        Me.TextBox_MMM01_0000.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_MMM01_0000.Location = New System.Drawing.Point(287, 94)
        Me.TextBox_MMM01_0000.Name = "TextBox_MMM01_0000"
        Me.TextBox_MMM01_0000.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_MMM01_0000.TabIndex = 13
        Me.TextBox_MMM01_0000.Text = "00"
        '
        'Button_MMM01_4000
        '
        Me.Button_MMM01_4000.Location = New System.Drawing.Point(323, 42)
        Me.Button_MMM01_4000.Name = "Button_MMM01_4000"
        Me.Button_MMM01_4000.Size = New System.Drawing.Size(56, 23)
        Me.Button_MMM01_4000.TabIndex = 12
        Me.Button_MMM01_4000.Text = "Button1"
        Me.Button_MMM01_4000.UseVisualStyleBackColor = True
        '
        'Button_MMM01_6000
        '
        Me.Button_MMM01_6000.Location = New System.Drawing.Point(323, 67)
        Me.Button_MMM01_6000.Name = "Button_MMM01_6000"
        Me.Button_MMM01_6000.Size = New System.Drawing.Size(56, 23)
        Me.Button_MMM01_6000.TabIndex = 12
        Me.Button_MMM01_6000.Text = "Button1"
        Me.Button_MMM01_6000.UseVisualStyleBackColor = True
        '
        'Button_MMM01_0000
        '
        Me.Button_MMM01_0000.Location = New System.Drawing.Point(323, 92)
        Me.Button_MMM01_0000.Name = "Button_MMM01_0000"
        Me.Button_MMM01_0000.Size = New System.Drawing.Size(56, 23)
        Me.Button_MMM01_0000.TabIndex = 12
        Me.Button_MMM01_0000.Text = "発行"
        Me.Button_MMM01_0000.UseVisualStyleBackColor = True
        '
        'Button_RESET
        '
        Me.Button_RESET.Location = New System.Drawing.Point(12, 18)
        Me.Button_RESET.Name = "Button_RESET"
        Me.Button_RESET.Size = New System.Drawing.Size(95, 23)
        Me.Button_RESET.TabIndex = 14
        Me.Button_RESET.Text = "RESET"
        Me.Button_RESET.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Button_MMM01_2000)
        Me.GroupBox7.Controls.Add(Me.Button_RESET)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.TextBox_MMM01_0000)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Controls.Add(Me.TextBox_MMM01_6000)
        Me.GroupBox7.Controls.Add(Me.Button_MMM01_4000)
        Me.GroupBox7.Controls.Add(Me.Button_MMM01_0000)
        Me.GroupBox7.Controls.Add(Me.TextBox_MMM01_4000)
        Me.GroupBox7.Controls.Add(Me.Button_MMM01_6000)
        Me.GroupBox7.Controls.Add(Me.TextBox_MMM01_2000)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 393)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(387, 119)
        Me.GroupBox7.TabIndex = 15
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "MMM01"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Button_MBC6_1000)
        Me.GroupBox8.Controls.Add(Me.TextBox_MBC6_1000)
        Me.GroupBox8.Controls.Add(Me.Button_MBC6_CMD)
        Me.GroupBox8.Controls.Add(Me.TextBox_MBC6_CMD)
        Me.GroupBox8.Controls.Add(Me.Button_MBC6_0C00)
        Me.GroupBox8.Controls.Add(Me.TextBox_MBC6_0C00)
        Me.GroupBox8.Controls.Add(Me.Button_MBC6_0800)
        Me.GroupBox8.Controls.Add(Me.TextBox_MBC6_0800)
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.Controls.Add(Me.Button_MBC6_3800)
        Me.GroupBox8.Controls.Add(Me.Button_MBC6_3000)
        Me.GroupBox8.Controls.Add(Me.TextBox_MBC6_3800)
        Me.GroupBox8.Controls.Add(Me.Button_MBC6_2800)
        Me.GroupBox8.Controls.Add(Me.TextBox_MBC6_3000)
        Me.GroupBox8.Controls.Add(Me.Button_MBC6_2000)
        Me.GroupBox8.Controls.Add(Me.Label27)
        Me.GroupBox8.Controls.Add(Me.TextBox_MBC6_2800)
        Me.GroupBox8.Controls.Add(Me.Label21)
        Me.GroupBox8.Controls.Add(Me.Label25)
        Me.GroupBox8.Controls.Add(Me.Button_MBC6_0400)
        Me.GroupBox8.Controls.Add(Me.Label24)
        Me.GroupBox8.Controls.Add(Me.TextBox_MBC6_2000)
        Me.GroupBox8.Controls.Add(Me.Label23)
        Me.GroupBox8.Controls.Add(Me.Label19)
        Me.GroupBox8.Controls.Add(Me.Label22)
        Me.GroupBox8.Controls.Add(Me.TextBox_MBC6_0400)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Location = New System.Drawing.Point(12, 518)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(387, 134)
        Me.GroupBox8.TabIndex = 16
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "MBC6"
        '
        'Button_MBC6_CMD
        '
        Me.Button_MBC6_CMD.Location = New System.Drawing.Point(323, 106)
        Me.Button_MBC6_CMD.Name = "Button_MBC6_CMD"
        Me.Button_MBC6_CMD.Size = New System.Drawing.Size(55, 23)
        Me.Button_MBC6_CMD.TabIndex = 4
        Me.Button_MBC6_CMD.Text = "発行"
        Me.Button_MBC6_CMD.UseVisualStyleBackColor = True
        '
        'TextBox_MBC6_CMD
        '
        Me.TextBox_MBC6_CMD.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_MBC6_CMD.Location = New System.Drawing.Point(287, 108)
        Me.TextBox_MBC6_CMD.Name = "TextBox_MBC6_CMD"
        Me.TextBox_MBC6_CMD.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_MBC6_CMD.TabIndex = 3
        Me.TextBox_MBC6_CMD.Text = "90"
        '
        'Button_MBC6_0C00
        '
        Me.Button_MBC6_0C00.Location = New System.Drawing.Point(323, 59)
        Me.Button_MBC6_0C00.Name = "Button_MBC6_0C00"
        Me.Button_MBC6_0C00.Size = New System.Drawing.Size(55, 23)
        Me.Button_MBC6_0C00.TabIndex = 4
        Me.Button_MBC6_0C00.Text = "発行"
        Me.Button_MBC6_0C00.UseVisualStyleBackColor = True
        '
        'TextBox_MBC6_0C00
        '
        Me.TextBox_MBC6_0C00.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_MBC6_0C00.Location = New System.Drawing.Point(287, 61)
        Me.TextBox_MBC6_0C00.Name = "TextBox_MBC6_0C00"
        Me.TextBox_MBC6_0C00.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_MBC6_0C00.TabIndex = 3
        Me.TextBox_MBC6_0C00.Text = "00"
        '
        'Button_MBC6_0800
        '
        Me.Button_MBC6_0800.Location = New System.Drawing.Point(323, 34)
        Me.Button_MBC6_0800.Name = "Button_MBC6_0800"
        Me.Button_MBC6_0800.Size = New System.Drawing.Size(56, 23)
        Me.Button_MBC6_0800.TabIndex = 2
        Me.Button_MBC6_0800.Text = "発行"
        Me.Button_MBC6_0800.UseVisualStyleBackColor = True
        '
        'TextBox_MBC6_0800
        '
        Me.TextBox_MBC6_0800.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_MBC6_0800.Location = New System.Drawing.Point(287, 35)
        Me.TextBox_MBC6_0800.Name = "TextBox_MBC6_0800"
        Me.TextBox_MBC6_0800.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_MBC6_0800.TabIndex = 1
        Me.TextBox_MBC6_0800.Text = "00"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(198, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(83, 12)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "CMD ENA $0C00"
        '
        'Button_MBC6_3800
        '
        Me.Button_MBC6_3800.Location = New System.Drawing.Point(131, 82)
        Me.Button_MBC6_3800.Name = "Button_MBC6_3800"
        Me.Button_MBC6_3800.Size = New System.Drawing.Size(56, 23)
        Me.Button_MBC6_3800.TabIndex = 2
        Me.Button_MBC6_3800.Text = "発行"
        Me.Button_MBC6_3800.UseVisualStyleBackColor = True
        '
        'Button_MBC6_3000
        '
        Me.Button_MBC6_3000.Location = New System.Drawing.Point(131, 58)
        Me.Button_MBC6_3000.Name = "Button_MBC6_3000"
        Me.Button_MBC6_3000.Size = New System.Drawing.Size(56, 23)
        Me.Button_MBC6_3000.TabIndex = 2
        Me.Button_MBC6_3000.Text = "発行"
        Me.Button_MBC6_3000.UseVisualStyleBackColor = True
        '
        'TextBox_MBC6_3800
        '
        Me.TextBox_MBC6_3800.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_MBC6_3800.Location = New System.Drawing.Point(95, 86)
        Me.TextBox_MBC6_3800.Name = "TextBox_MBC6_3800"
        Me.TextBox_MBC6_3800.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_MBC6_3800.TabIndex = 1
        Me.TextBox_MBC6_3800.Text = "00"
        '
        'Button_MBC6_2800
        '
        Me.Button_MBC6_2800.Location = New System.Drawing.Point(131, 34)
        Me.Button_MBC6_2800.Name = "Button_MBC6_2800"
        Me.Button_MBC6_2800.Size = New System.Drawing.Size(56, 23)
        Me.Button_MBC6_2800.TabIndex = 2
        Me.Button_MBC6_2800.Text = "発行"
        Me.Button_MBC6_2800.UseVisualStyleBackColor = True
        '
        'TextBox_MBC6_3000
        '
        Me.TextBox_MBC6_3000.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_MBC6_3000.Location = New System.Drawing.Point(95, 61)
        Me.TextBox_MBC6_3000.Name = "TextBox_MBC6_3000"
        Me.TextBox_MBC6_3000.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_MBC6_3000.TabIndex = 1
        Me.TextBox_MBC6_3000.Text = "00"
        '
        'Button_MBC6_2000
        '
        Me.Button_MBC6_2000.Location = New System.Drawing.Point(131, 10)
        Me.Button_MBC6_2000.Name = "Button_MBC6_2000"
        Me.Button_MBC6_2000.Size = New System.Drawing.Size(56, 23)
        Me.Button_MBC6_2000.TabIndex = 2
        Me.Button_MBC6_2000.Text = "発行"
        Me.Button_MBC6_2000.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(198, 112)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(89, 12)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "5555 4AAA 5555"
        '
        'TextBox_MBC6_2800
        '
        Me.TextBox_MBC6_2800.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_MBC6_2800.Location = New System.Drawing.Point(95, 35)
        Me.TextBox_MBC6_2800.Name = "TextBox_MBC6_2800"
        Me.TextBox_MBC6_2800.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_MBC6_2800.TabIndex = 1
        Me.TextBox_MBC6_2800.Text = "00"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 89)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(83, 12)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "R/F SEL $3800"
        '
        'Button_MBC6_0400
        '
        Me.Button_MBC6_0400.Location = New System.Drawing.Point(323, 10)
        Me.Button_MBC6_0400.Name = "Button_MBC6_0400"
        Me.Button_MBC6_0400.Size = New System.Drawing.Size(56, 23)
        Me.Button_MBC6_0400.TabIndex = 2
        Me.Button_MBC6_0400.Text = "発行"
        Me.Button_MBC6_0400.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 64)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(83, 12)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "R/F6000 $3000"
        '
        'TextBox_MBC6_2000
        '
        Me.TextBox_MBC6_2000.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_MBC6_2000.Location = New System.Drawing.Point(95, 10)
        Me.TextBox_MBC6_2000.Name = "TextBox_MBC6_2000"
        Me.TextBox_MBC6_2000.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_MBC6_2000.TabIndex = 1
        Me.TextBox_MBC6_2000.Text = "00"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 38)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(83, 12)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "R/F SEL $2800"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(192, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 12)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "RAM B000 $0800"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 12)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "R/F4000 $2000"
        '
        'TextBox_MBC6_0400
        '
        Me.TextBox_MBC6_0400.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_MBC6_0400.Location = New System.Drawing.Point(287, 10)
        Me.TextBox_MBC6_0400.Name = "TextBox_MBC6_0400"
        Me.TextBox_MBC6_0400.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_MBC6_0400.TabIndex = 1
        Me.TextBox_MBC6_0400.Text = "00"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(192, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(89, 12)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "RAM A000 $0400"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(204, 87)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 12)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "WP ENA $1000"
        '
        'TextBox_MBC6_1000
        '
        Me.TextBox_MBC6_1000.Location = New System.Drawing.Point(287, 83)
        Me.TextBox_MBC6_1000.Name = "TextBox_MBC6_1000"
        Me.TextBox_MBC6_1000.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_MBC6_1000.TabIndex = 5
        Me.TextBox_MBC6_1000.Text = "00"
        '
        'Button_MBC6_1000
        '
        Me.Button_MBC6_1000.Location = New System.Drawing.Point(323, 82)
        Me.Button_MBC6_1000.Name = "Button_MBC6_1000"
        Me.Button_MBC6_1000.Size = New System.Drawing.Size(56, 23)
        Me.Button_MBC6_1000.TabIndex = 6
        Me.Button_MBC6_1000.Text = "発行"
        Me.Button_MBC6_1000.UseVisualStyleBackColor = True
        '
        'コマンドROM読込
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(413, 660)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "コマンドROM読込"
        Me.Text = "コマンドROM読込"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_RAM設定 As System.Windows.Forms.Button
    Friend WithEvents RadioButton_RAM_ENAB As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_RAM_DIS As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_MBC1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_MBC5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_MBC2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_MBC4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_MBC3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button_BANK4000 As System.Windows.Forms.Button
    Friend WithEvents TextBox_BANK4000 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_BANK6000 As System.Windows.Forms.TextBox
    Friend WithEvents Button_BANK6000 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox_BANK3000 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_BANK2000 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button_BANK3000 As System.Windows.Forms.Button
    Friend WithEvents Button_BANK2000 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_R_CRC As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_ADDR As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox_CL As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_SIZE_ROMREAD As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_ADDRA000 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CMT0B As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CNT_09 As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button_ROM読込 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_CMD_C0 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button_CMD_F As System.Windows.Forms.Button
    Friend WithEvents TextBox_DATA As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_DATA3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_DATA2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_DATA1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_CMD_2 As System.Windows.Forms.Button
    Friend WithEvents RadioButton_CMD1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CMD11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CMD10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CMDA As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CMD9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CMD5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CMD8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CMD4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CMD2 As System.Windows.Forms.RadioButton
    Friend WithEvents Button_MMM01_2000 As System.Windows.Forms.Button
    Friend WithEvents TextBox_MMM01_2000 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MMM01_4000 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MMM01_6000 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MMM01_0000 As System.Windows.Forms.TextBox
    Friend WithEvents Button_MMM01_4000 As System.Windows.Forms.Button
    Friend WithEvents Button_MMM01_6000 As System.Windows.Forms.Button
    Friend WithEvents Button_MMM01_0000 As System.Windows.Forms.Button
    Friend WithEvents Button_RESET As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_MBC6_0800 As System.Windows.Forms.Button
    Friend WithEvents TextBox_MBC6_0800 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button_MBC6_3800 As System.Windows.Forms.Button
    Friend WithEvents Button_MBC6_3000 As System.Windows.Forms.Button
    Friend WithEvents TextBox_MBC6_3800 As System.Windows.Forms.TextBox
    Friend WithEvents Button_MBC6_2800 As System.Windows.Forms.Button
    Friend WithEvents TextBox_MBC6_3000 As System.Windows.Forms.TextBox
    Friend WithEvents Button_MBC6_2000 As System.Windows.Forms.Button
    Friend WithEvents TextBox_MBC6_2800 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button_MBC6_0400 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MBC6_2000 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MBC6_0400 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button_MBC6_CMD As System.Windows.Forms.Button
    Friend WithEvents TextBox_MBC6_CMD As System.Windows.Forms.TextBox
    Friend WithEvents Button_MBC6_0C00 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MBC6_0C00 As System.Windows.Forms.TextBox
    Friend WithEvents Button_MBC6_1000 As System.Windows.Forms.Button
    Friend WithEvents TextBox_MBC6_1000 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
