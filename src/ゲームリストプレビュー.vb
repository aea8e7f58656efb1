''' <summary>
''' ゲームリスト（マルチメニュー）の表示確認。
''' </summary>
Public Class ゲームリストプレビュー
    Inherits Form

    Public Sub New()
        Throw New NotImplementedException("GB Memory write")
    End Sub

End Class
