Partial Public Class frmその他_簡便計算
    Inherits System.Windows.Forms.Form

    Private _isEditing As Boolean = False
    Private _isCalculating As Boolean = False
    Private _isDirty As Boolean = False
    ''' <summary>
    ''' Starts as an empty record rather than Nothing, so the form holds a calculation record from
    ''' construction onward.
    ''' </summary>
    Private _kanbenData As ClassBO2Data.ClsBo2Data.ClsKanbenData = New ClassBO2Data.ClsBo2Data.ClsKanbenData
    Private _isPrinting As Boolean = False
    Private _isClosing As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub


End Class
