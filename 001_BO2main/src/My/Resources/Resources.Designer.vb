Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  ローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BO2main.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  現在のスレッドの CurrentUICulture プロパティをすべてのリソース参照に対してオーバーライドします。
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
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _1_一定量差引モデル() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1_一定量差引モデル", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _1_一定量差引モデル入力ガイド図() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1_一定量差引モデル入力ガイド図", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _1_矩形オリフィス() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1_矩形オリフィス", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _2_円形オリフィス() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_2_円形オリフィス", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _2_砕石空隙貯留_底面浸透_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_2_砕石空隙貯留_底面浸透_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _2槽式平面図() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_2槽式平面図", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _2槽式断面図() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_2槽式断面図", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _2槽式越流幅() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_2槽式越流幅", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _3_ポンプ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_3_ポンプ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _3_砕石空隙貯留_トレンチ_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_3_砕石空隙貯留_トレンチ_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _3_砕石空隙貯留_トレンチ_入力ガイド図() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_3_砕石空隙貯留_トレンチ_入力ガイド図", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _4_矩形フラップゲート() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_4_矩形フラップゲート", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _4_砕石空隙貯留_円筒ます_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_4_砕石空隙貯留_円筒ます_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _4_砕石空隙貯留_円筒ます_入力ガイド図() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_4_砕石空隙貯留_円筒ます_入力ガイド図", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _5_円形フラップゲート() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_5_円形フラップゲート", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _5_砕石空隙貯留_正方形ます_入力ガイド図() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_5_砕石空隙貯留_正方形ます_入力ガイド図", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _5_砕石空隙貯留_矩形ます_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_5_砕石空隙貯留_矩形ます_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _5_砕石空隙貯留_矩形ます_入力ガイド図() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_5_砕石空隙貯留_矩形ます_入力ガイド図", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _6_大型貯留槽_矩形_入力ガイド図() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_6_大型貯留槽_矩形_入力ガイド図", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _6_矩形洪水吐() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_6_矩形洪水吐", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _7_台形洪水吐() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_7_台形洪水吐", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property _8_越流堰() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_8_越流堰", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SuperBO2_128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SuperBO2_128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Icon 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SuperBO2_32() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("SuperBO2_32", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ハイドロ_修正_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ハイドロ_修正_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ハイドロ_修正__A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ハイドロ_修正__A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ハイドロ_未_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ハイドロ_未_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ハイドロ_未__A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ハイドロ_未__A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ハイドロ_済_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ハイドロ_済_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ハイドロ_済__A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ハイドロ_済__A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 一般池断面図() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("一般池断面図", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 不完全越流公式() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("不完全越流公式", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 不完全越流公式_バックグレー() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("不完全越流公式_バックグレー", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 中央集中() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("中央集中", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 前方集中() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("前方集中", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 前画面() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("前画面", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 台形堰の流量係数() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("台形堰の流量係数", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 呑口断面() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("呑口断面", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 呑口断面計算() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("呑口断面計算", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 堰の流量係数の選択() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("堰の流量係数の選択", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 完全越流公式() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("完全越流公式", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 完全越流公式_バックグレー() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("完全越流公式_バックグレー", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 実績降雨() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("実績降雨", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 後方集中() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("後方集中", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 放流管の断面検討式１() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("放流管の断面検討式１", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 放流管の断面検討式２() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("放流管の断面検討式２", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 施設なし() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("施設なし", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 横越流堰_AA断面() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("横越流堰_AA断面", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 横越流堰_BB断面() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("横越流堰_BB断面", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 横越流堰_平面() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("横越流堰_平面", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 横越流池_修正_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("横越流池_修正_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 横越流池_修正__A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("横越流池_修正__A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 横越流池_未_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("横越流池_未_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 横越流池_未__A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("横越流池_未__A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 横越流池_済_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("横越流池_済_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 横越流池_済__A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("横越流池_済__A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 次画面() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("次画面", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 池_修正() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("池_修正", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 池_修正_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("池_修正_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 池_修正__A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("池_修正__A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 池_修正_A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("池_修正_A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 池_未() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("池_未", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 池_未_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("池_未_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 池_未__A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("池_未__A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 池_未_A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("池_未_A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 池_済() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("池_済", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 池_済_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("池_済_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 池_済__A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("池_済__A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 池_済_A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("池_済_A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 河川() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("河川", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 河川1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("河川1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 河道単断面() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("河道単断面", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 河道複断面() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("河道複断面", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 洪水吐台形式QLH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("洪水吐台形式QLH", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 洪水吐台形形状() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("洪水吐台形形状", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 洪水吐排水塔形式() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("洪水吐排水塔形式", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 洪水吐比流量曲線流出量式() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("洪水吐比流量曲線流出量式", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 洪水吐矩形式QLH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("洪水吐矩形式QLH", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 洪水吐矩形形状() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("洪水吐矩形形状", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 流入槽断面図() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("流入槽断面図", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 浸透施設() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("浸透施設", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 潜り越流公式() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("潜り越流公式", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 潜り越流公式_バックグレー() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("潜り越流公式_バックグレー", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 石黒() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("石黒", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 簡便法_静岡基準_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("簡便法_静岡基準_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 計算開始河道_流量入力() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("計算開始河道_流量入力", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 設計技術基準() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("設計技術基準", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 貯留施設() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("貯留施設", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 貯留量式１() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("貯留量式１", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 貯留量式２() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("貯留量式２", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 越流堰式QLH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("越流堰式QLH", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 越流堰横断面図() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("越流堰横断面図", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 降雨式_一般_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("降雨式_一般_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 降雨式_一般_S() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("降雨式_一般_S", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 降雨式_山梨_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("降雨式_山梨_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 降雨式_山梨_ｒ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("降雨式_山梨_ｒ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 降雨式_山梨_S() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("降雨式_山梨_S", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 降雨式_近畿_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("降雨式_近畿_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 降雨式_近畿_S() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("降雨式_近畿_S", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 降雨式_長野_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("降雨式_長野_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 降雨式_長野_S() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("降雨式_長野_S", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 降雨式ｒ_一般_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("降雨式ｒ_一般_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 降雨式ｒ_近畿_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("降雨式ｒ_近畿_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property 降雨式ｒ_長野_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("降雨式ｒ_長野_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
