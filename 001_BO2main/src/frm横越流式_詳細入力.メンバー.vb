' Declares the state of one Windows Forms dialog instance: status flags, page and sheet indices, a
' graph model and two input-data objects, each set when the form is created, along with its
' constructor and disposal.
Imports 部品集G.部品集
Imports ClassBO2Data.ClsBo2Data.ClsModName
Partial Public Class frm横越流式_詳細入力
    Inherits System.Windows.Forms.Form

#Region "メンバー変数定義"

#Region "エラー・ホイールローカル変数"
    Private _hasChanges As Boolean = False
    Private _hasHoryuData As Boolean = False
    Private _isCalculated As Boolean = False
    ''' <summary>
    ''' Read once from the global data when the form is constructed, before InitializeComponent
    ''' runs; later changes to the global value do not update it.
    ''' </summary>
    Private _activePond As Integer = BochoApp.AppGlobals.Bo2data.ActivePond_J  '表示池No.

#End Region

#Region "日本語対応"
    Private _isCancelled As Boolean = False
    Private _isCalculated2 As Boolean = False
    Private _currentPage As Integer = 0
    Private _pageIndex As Integer = 0
    Private _lastSheetIndex As Integer = 0
#End Region
#Region "GRACHAN関連"
    '---------------------------------------
    ' [   GRACHAN関連 ]
    '---------------------------------------
    Private _graphModel As New classGraMod
#End Region

#Region "帳票印刷処理関連"
    Private _isInitialized As Boolean = False

#End Region

    Private _activeSheetIndex As Integer = 0
    Private _sintouInput As New ClassBO2Data.ClsBo2Data.ClsSintouInputData
    Private _horyuInput As New ClassBO2Data.ClsBo2Data.ClsHoryuInputData

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposal only defers to the base form.
        MyBase.Dispose(disposing)
    End Sub

End Class
