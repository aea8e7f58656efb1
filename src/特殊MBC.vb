''' <summary>
''' 特殊MBC1（1Mbyte、マルチカートリッジ配線）のカートリッジとバンク構成の一覧。
''' </summary>
Public Class 特殊MBC
    Inherits Form

    Private Sub 特殊MBC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim LV As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
        LV.Columns.Add("タイトル", 160)
        LV.Columns.Add("バンク", 110)
        ' The ChrW(128) suffix is part of the title passed to 特殊MBC1検索 and is trimmed only for
        ' display.
        Dim 一覧 As String() = {"POCKET LOVE 2", "BOMBERMAN QUEST" & ChrW(128), "STUDYBOY KAN1006", "SUPERCHINESE 123",
                               "MOMOCOL", "BOMCOL", "GENCOL", "SUPER BLACK BASS", "BASS POCKET 2", "YUGIOU"}
        For Each タイトル As String In 一覧
            Dim バンク As String
            ' Only results 4 and 2 name a bank layout; any other result is listed as normal.
            Select Case Form1.特殊MBC1検索(タイトル)
                Case 4 : バンク = "[BANK:4-4]"
                Case 2 : バンク = "[BANK:2-2-2-2]"
                Case Else : バンク = "通常"
            End Select
            LV.Items.Add(New ListViewItem(New String() {タイトル.TrimEnd(ChrW(128)), バンク}))
        Next
        Controls.Add(LV)
        Text = "特殊MBC"
        ClientSize = New Size(300, 240)
    End Sub

End Class
