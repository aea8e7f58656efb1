Namespace My.Resources

    '''<summary>
    '''  GBメモリ書換のリソース（Resources.resx）
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("GBメモリ書換.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>メニュー用フォント 8x8ドット 2ビット（16Kbyte）</summary>
        Friend ReadOnly Property GBフォント2() As Byte()
            Get
                Return CType(ResourceManager.GetObject("GBフォント2"), Byte())
            End Get
        End Property

        '''<summary>NPタイトル一覧（タブ区切り、1行目はヘッダ）</summary>
        Friend ReadOnly Property GBM_NPタイトル() As String
            Get
                Return ResourceManager.GetString("GBM_NPタイトル")
            End Get
        End Property

    End Module

End Namespace
