Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  ツールバーの画像などを読み出す、厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ListCalculator.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '開くボタンの画像
        Friend ReadOnly Property open() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("open"), System.Drawing.Bitmap)
            End Get
        End Property

        '保存ボタンの画像
        Friend ReadOnly Property save() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
