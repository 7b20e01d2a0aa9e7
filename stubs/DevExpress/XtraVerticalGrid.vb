' Stands in for DevExpress: DevExpress.XtraVerticalGrid (compile-only; nothing places a vertical grid on a form).
Namespace DevExpress.XtraVerticalGrid.Rows
    Public Class BaseRow
    End Class
End Namespace

Namespace DevExpress.XtraVerticalGrid
    Public Enum LayoutViewStyle
        BandsView = 0
    End Enum

    Public Enum VGridState
        Regular = 0
        Editing = 1
    End Enum

    Public Class VGridControlBase
        Inherits Control
        Public Property FocusedRow As Rows.BaseRow
        ''' <summary>
        ''' This always gives Nothing here, while DevExpress returns the grid's first visible row.
        ''' GetLastVisible below also gives Nothing instead of the last visible row, and CloseEditor
        ''' does nothing.
        ''' </summary>
        Public Function GetFirstVisible() As Rows.BaseRow
            Return Nothing
        End Function
        Public Function GetLastVisible() As Rows.BaseRow
            Return Nothing
        End Function
        Public Sub CloseEditor()
        End Sub
    End Class

    Public Class VGridOptionsBehavior
        Public Property Editable As Boolean = True
        Public Property UseEnterAsTab As Boolean
    End Class

    Public Class VGridOptionsView
        Public Property AutoScaleBands As Boolean
    End Class

    Public Class VGridControl
        Inherits VGridControlBase
        Implements ISupportInitialize
        Public ReadOnly Property OptionsBehavior As New VGridOptionsBehavior
        Public ReadOnly Property OptionsView As New VGridOptionsView
        Public Property LayoutStyle As LayoutViewStyle
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class BaseHandler
        Public Sub New(owner As VGridControlBase)
            Me.Grid = owner
        End Sub
        Friend ReadOnly Grid As VGridControlBase
        Protected Overridable Function CreateState(state As VGridState) As ControlState
            If state = VGridState.Editing Then Return New EditingState(Me)
            Return New RegularState(Me)
        End Function
    End Class

    Public Class ControlState
        Private ReadOnly handler As BaseHandler
        Public Sub New(owner As BaseHandler)
            handler = owner
        End Sub
        Public ReadOnly Property Grid As VGridControlBase
            Get
                Return handler.Grid
            End Get
        End Property
        Public Overridable Sub KeyDown(e As KeyEventArgs)
        End Sub
    End Class

    Public Class RegularState
        Inherits ControlState
        Public Sub New(owner As BaseHandler)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class EditingState
        Inherits ControlState
        Public Sub New(owner As BaseHandler)
            MyBase.New(owner)
        End Sub
    End Class
End Namespace
