Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  ローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CrossPt.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  厳密に型指定されたこのリソース クラスを使用して、すべての検索リソースに対し、
        '''  現在のスレッドの CurrentUICulture プロパティをオーバーライドします。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  指定した画像ファイルは、存在しません。 に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_CU_NOEXIST_IMAGE() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_CU_NOEXIST_IMAGE", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  画像が選択されていません に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_CU_NOSELECT_BG() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_CU_NOSELECT_BG", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  背景色が選択されていません に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_CU_NOSELECT_BGCOLOR() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_CU_NOSELECT_BGCOLOR", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  画面が選択されていません に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_CU_NOSELECT_DISP() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_CU_NOSELECT_DISP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  透過色が選択されていません に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_CU_NOSELECT_TRCOLOR() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_CU_NOSELECT_TRCOLOR", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  修飾キーを選択してください に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_HK_NOSELECT_MODI() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_HK_NOSELECT_MODI", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  キーを選択してください に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_HK_NOSELECT_VKEY() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_HK_NOSELECT_VKEY", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  同一のキーの組み合わせは、すでに使用されています。 に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_HK_SAME_COMBI() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_HK_SAME_COMBI", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  設定ファイルの保存に失敗しました に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_SAVE_CONFIG() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_SAVE_CONFIG", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  フォントが選択されていません に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_TT_NOSELECT_FONT() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_TT_NOSELECT_FONT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  表示書式が入力されていません に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_TT_NOSELECT_FORMAT() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_TT_NOSELECT_FORMAT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  数値のみフィルター有効時は、数値以外を設定できません に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_ZM_NONUM_FILTER() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_ZM_NONUM_FILTER", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  表示する画面が選択されていません に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_ZM_NOSELECT_DISP() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_ZM_NOSELECT_DISP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  カテゴリが選択されていません に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_ERR_ZM_NOSELECT_PRESET() As String
            Get
                Return ResourceManager.GetString("MSG_ERR_ZM_NOSELECT_PRESET", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  すべての画像ファイル(*.bmp;*.jpg;*.png;*.gif;)|*.bmp;*.gif;*.jpg;*.jpeg;*.jpe;*.jfif;*.png に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_OFD_IMG_FILTER_ALLIMAGE() As String
            Get
                Return ResourceManager.GetString("MSG_OFD_IMG_FILTER_ALLIMAGE", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  画像を開く に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_OFD_IMG_TITLE() As String
            Get
                Return ResourceManager.GetString("MSG_OFD_IMG_TITLE", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  システムの設定で決まります に類似しているローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MSG_TT_NUD_RANGE() As String
            Get
                Return ResourceManager.GetString("MSG_TT_NUD_RANGE", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
