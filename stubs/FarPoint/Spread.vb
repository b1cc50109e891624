' Stands in for the commercial FarPoint Spread grid: a working replacement with only the members this program calls.
' FarPoint.Win.Spread: enums, print settings (kept as set; nothing is printed), grid lines, event arguments;
' FarPoint.Win.Spread.Model: CellRange.

Namespace FarPoint.Win.Spread

    Public Enum CellHorizontalAlignment
        General     ' 数値は右、文字は左
        Left
        Center
        Right
    End Enum

    <Flags()> Public Enum NonEmptyItemFlag
        Data = 1
    End Enum

    Public Enum PrintOrientation
        Portrait
        Landscape
    End Enum

    Public Enum ResetOption
        None
        All
    End Enum

    Public Enum GridLineType
        Flat
        None
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded
        Always
    End Enum

    Public Class GridLine
        Public ReadOnly Property Type As GridLineType
        Public Sub New(type As GridLineType)
            Me.Type = type
        End Sub
    End Class

    ' 印刷設定：値を保持するだけ（印刷はしない）
    Public Class PrintInfo
        Public Property RepeatColStart As Integer = -1
        Public Property RepeatColEnd As Integer = -1
        Public Property RepeatRowStart As Integer = -1
        Public Property RepeatRowEnd As Integer = -1
        Public Property FirstPageNumber As Integer = 1
        Public Property PageStart As Integer = -1
        Public Property Footer As String = ""
        Public Property Orientation As PrintOrientation
        Public Property ShowGrid As Boolean = True
        Public Property ShowBorder As Boolean = True
        Public Property UseSmartPrint As Boolean
        Public Property SmartPrintPagesWide As Integer = 1
        Public Property SmartPrintPagesTall As Integer = 1
        Public Property SmartPrintRules As SmartPrintRulesCollection
    End Class

    Public MustInherit Class SmartPrintRule
        Public Property ResetOption As ResetOption
    End Class

    Public Class BestFitColumnRule
        Inherits SmartPrintRule
        Public Sub New(option1 As ResetOption)
            ResetOption = option1
        End Sub
    End Class

    Public Class LandscapeRule
        Inherits SmartPrintRule
        Public Sub New(option1 As ResetOption)
            ResetOption = option1
        End Sub
    End Class

    Public Class ScaleRule
        Inherits SmartPrintRule
        Public Property StartFactor As Single
        Public Property EndFactor As Single
        Public Property Interval As Single
        Public Sub New(option1 As ResetOption, startFactor As Single, endFactor As Single, interval As Single)
            ResetOption = option1 : Me.StartFactor = startFactor : Me.EndFactor = endFactor : Me.Interval = interval
        End Sub
    End Class

    Public Class SmartPrintRulesCollection
        Inherits System.Collections.ObjectModel.Collection(Of SmartPrintRule)
    End Class

    ' セルを描くときの見た目（PaintCell に渡す）
    Public Class Appearance
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public Property HorizontalAlignment As CellHorizontalAlignment
    End Class

    Public Class ChangeEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public Sub New(row As Integer, column As Integer)
            Me.Row = row : Me.Column = column
        End Sub
    End Class

    Public Class LeaveCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property NewRow As Integer
        Public ReadOnly Property NewColumn As Integer
        Public Property Cancel As Boolean
        Public Sub New(row As Integer, column As Integer, newRow As Integer, newColumn As Integer)
            Me.Row = row : Me.Column = column : Me.NewRow = newRow : Me.NewColumn = newColumn
        End Sub
    End Class

    Public Class ActiveSheetChangingEventArgs
        Inherits System.ComponentModel.CancelEventArgs
    End Class

End Namespace

Namespace FarPoint.Win.Spread.Model

    Public Class CellRange
        Public Row As Integer
        Public Column As Integer
        Public RowCount As Integer
        Public ColumnCount As Integer
        Public Sub New(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Me.Row = row : Me.Column = column : Me.RowCount = rowCount : Me.ColumnCount = columnCount
        End Sub
        Friend Function Contains(r As Integer, c As Integer) As Boolean
            Return r >= Row AndAlso r < Row + RowCount AndAlso c >= Column AndAlso c < Column + ColumnCount
        End Function
    End Class

End Namespace
