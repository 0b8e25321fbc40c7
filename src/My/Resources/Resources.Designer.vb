Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  ローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("IpChanger.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  すべてについて、現在のスレッドの CurrentUICulture プロパティをオーバーライドします
        '''  厳密に型指定されたこのリソース クラスを使用する リソース検索。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  icoClosed に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property icoClosed() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("icoClosed", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  icoDelete に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property icoDelete() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("icoDelete", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  icoLogo に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property icoLogo() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("icoLogo", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  icoOpened に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property icoOpened() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("icoOpened", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  icoPlay に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property icoPlay() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("icoPlay", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  icoSave に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property icoSave() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("icoSave", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  icoStop に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property icoStop() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("icoStop", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  icoSwitch に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property icoSwitch() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("icoSwitch", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  pngCaution に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property pngCaution() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pngCaution", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  pngDelete に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property pngDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pngDelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  pngHelp に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property pngHelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pngHelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  pngNode に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property pngNode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pngNode", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  pngRefresh に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property pngRefresh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pngRefresh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  pngRight に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property pngRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pngRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  pngSave に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property pngSave() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pngSave", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  pngWrong に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property pngWrong() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pngWrong", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  temppic に類似したローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property temppic() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("temppic", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
    
    '''<summary>
    '''  ローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class MsgResource
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("IpChanger.MsgResource", GetType(MsgResource).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  すべてについて、現在のスレッドの CurrentUICulture プロパティをオーバーライドします
        '''  厳密に型指定されたこのリソース クラスを使用する リソース検索。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property CopyConfirm() As String
            Get
                Return ResourceManager.GetString("CopyConfirm", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property errMsg001() As String
            Get
                Return ResourceManager.GetString("errMsg001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property errMsg002() As String
            Get
                Return ResourceManager.GetString("errMsg002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property errMsg003() As String
            Get
                Return ResourceManager.GetString("errMsg003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property errMsg004() As String
            Get
                Return ResourceManager.GetString("errMsg004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property errMsg005() As String
            Get
                Return ResourceManager.GetString("errMsg005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property errMsg006() As String
            Get
                Return ResourceManager.GetString("errMsg006", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property errMsg007() As String
            Get
                Return ResourceManager.GetString("errMsg007", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property errMsg008() As String
            Get
                Return ResourceManager.GetString("errMsg008", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg001() As String
            Get
                Return ResourceManager.GetString("prmMsg001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg002() As String
            Get
                Return ResourceManager.GetString("prmMsg002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg003() As String
            Get
                Return ResourceManager.GetString("prmMsg003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg004() As String
            Get
                Return ResourceManager.GetString("prmMsg004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg005() As String
            Get
                Return ResourceManager.GetString("prmMsg005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg006() As String
            Get
                Return ResourceManager.GetString("prmMsg006", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg007() As String
            Get
                Return ResourceManager.GetString("prmMsg007", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg008() As String
            Get
                Return ResourceManager.GetString("prmMsg008", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg009() As String
            Get
                Return ResourceManager.GetString("prmMsg009", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg010() As String
            Get
                Return ResourceManager.GetString("prmMsg010", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg011() As String
            Get
                Return ResourceManager.GetString("prmMsg011", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg012() As String
            Get
                Return ResourceManager.GetString("prmMsg012", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg013() As String
            Get
                Return ResourceManager.GetString("prmMsg013", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg014() As String
            Get
                Return ResourceManager.GetString("prmMsg014", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg015() As String
            Get
                Return ResourceManager.GetString("prmMsg015", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg016() As String
            Get
                Return ResourceManager.GetString("prmMsg016", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg017() As String
            Get
                Return ResourceManager.GetString("prmMsg017", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg018() As String
            Get
                Return ResourceManager.GetString("prmMsg018", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg019() As String
            Get
                Return ResourceManager.GetString("prmMsg019", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg020() As String
            Get
                Return ResourceManager.GetString("prmMsg020", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg021() As String
            Get
                Return ResourceManager.GetString("prmMsg021", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property prmMsg022() As String
            Get
                Return ResourceManager.GetString("prmMsg022", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
