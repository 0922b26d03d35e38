Option Strict On
Option Explicit On


Namespace My.Resources
    
    '厳密に型指定されたリソース クラス
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ValneLin.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property
        
        ''' <summary>
        ''' 7セグメントのTrueTypeフォント (7barSP.TTF)
        ''' </summary>
        Friend ReadOnly Property _7barSP() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_7barSP"), Byte())
            End Get
        End Property
        
        ''' <summary>
        ''' 地図ページ (form.html)
        ''' </summary>
        Friend ReadOnly Property form() As String
            Get
                Return ResourceManager.GetString("form")
            End Get
        End Property
    End Module
End Namespace
