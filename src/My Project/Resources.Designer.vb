Namespace My.Resources

    ''' <summary>
    ''' Resources.resx の、厳密に型指定されたリソース クラスです。
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("画像一括リサイザー.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' 画像の下に敷く、全面透明の下地
        ''' </summary>
        Friend ReadOnly Property 下地データ_透過_() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("下地データ_透過_"), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' 読み込めなかった画像の代わりに、保存・表示する標識
        ''' </summary>
        Friend ReadOnly Property 読み込めなかったファイル標識() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("読み込めなかったファイル標識"), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' 各画面のアイコン
        ''' </summary>
        Friend ReadOnly Property _2010_11_03_mem_20() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("_2010_11_03_mem_20"), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
