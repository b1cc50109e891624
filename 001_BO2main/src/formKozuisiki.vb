' Designer-generated partial form that holds the load and modification flags, the selected pond
' and stage, and pixel offsets for laying out control arrays; Dispose passes this form to
' ο.DisposeWithForm rather than calling the base class itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm横越流式
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private _components As System.ComponentModel.IContainer

    Private _isLoaded As Boolean = False
    Private _isDirty As Boolean = False
    Private _dataModified As Boolean = False

    ' 配列設定されたコントロール配列作成

    Private _selectedPond As Integer

    Private _currentStage As Integer

    ' CtrlArray controlの配置位置調整定数
    Private _labelOffsetY As Integer = 25
    Private _originX As Integer = 40
    Private _originY As Integer = 130
    Private _pondHeight As Integer = 200
    Private _scrollOffset As Integer = 0
    Private _maxPondCount As Integer = 4

    ''' <summary>
    ''' InitializeComponent builds the designer controls, so it must run before any code touches
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ο.DisposeWithForm(Me, disposing)
    End Sub

    '基本クラスの破棄（ο.DisposeForm から呼ばれる）
    Private Sub BaseDispose(ByVal disposing As Boolean)
        ' Private wrapper that reaches Form.Dispose, because the override above never calls it
        ' directly.
        MyBase.Dispose(disposing)
    End Sub
End Class
