<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GBビットマップ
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GBビットマップ))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_GBビットマップ変換 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_WIN_BITMAP = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "128×8 MONO"
        '
        'Button_GBビットマップ変換
        '
        Me.Button_GBビットマップ変換.Location = New System.Drawing.Point(14, 75)
        Me.Button_GBビットマップ変換.Name = "Button_GBビットマップ変換"
        Me.Button_GBビットマップ変換.Size = New System.Drawing.Size(243, 23)
        Me.Button_GBビットマップ変換.TabIndex = 6
        Me.Button_GBビットマップ変換.Text = "GB ビットマップ変換"
        Me.Button_GBビットマップ変換.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "WIN BMP"
        '
        'TextBox_WIN_BITMAP
        '
        Me.TextBox_WIN_BITMAP.AllowDrop = True
        Me.TextBox_WIN_BITMAP.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_WIN_BITMAP.Location = New System.Drawing.Point(71, 33)
        Me.TextBox_WIN_BITMAP.Name = "TextBox_WIN_BITMAP"
        Me.TextBox_WIN_BITMAP.ReadOnly = True
        Me.TextBox_WIN_BITMAP.Size = New System.Drawing.Size(186, 19)
        Me.TextBox_WIN_BITMAP.TabIndex = 4
        '
        'GBビットマップ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(273, 116)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button_GBビットマップ変換)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox_WIN_BITMAP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "GBビットマップ"
        Me.Text = "GBビットマップ"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button_GBビットマップ変換 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_WIN_BITMAP As System.Windows.Forms.TextBox
End Class
