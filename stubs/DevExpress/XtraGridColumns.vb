' Stands in for DevExpress: DevExpress.XtraGrid.Columns (GridColumn, its collections and options,
' the column summary item) and the small evaluator for GridColumn.UnboundExpression.
Imports System.Collections.ObjectModel
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Columns
    Public Enum AutoFilterCondition
        [Default] = 0
        Contains = 3
    End Enum

    Public Class OptionsColumn
        Friend Owner As GridColumn
        Private fReadOnly As Boolean
        Public Property [ReadOnly] As Boolean
            Get
                Return fReadOnly
            End Get
            Set(value As Boolean)
                fReadOnly = value
                If Owner IsNot Nothing Then Owner.Changed()
            End Set
        End Property
    End Class

    Public Class OptionsColumnFilter
        Public Property AutoFilterCondition As AutoFilterCondition
    End Class

    Public Class GridColumnSummaryItem
        Public Property SummaryValue As Object
    End Class

    Public Class GridColumn
        Inherits Component
        Friend fView As ColumnView
        Friend fVisibleIndex As Integer = -1
        Friend ReadOnly UnboundValues As New Dictionary(Of Object, Object)
        Private fCaption As String = ""
        Private fFieldName As String = ""
        Private fWidth As Integer = 75
        Private fUnboundExpression As String = ""
        Private fUnboundType As UnboundColumnType = UnboundColumnType.Bound
        Private fColumnEdit As RepositoryItem
        Private defaultEdit As RepositoryItem

        Public Sub New()
            OptionsColumn.Owner = Me
        End Sub

        Public Property Name As String = ""
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property SummaryItem As New GridColumnSummaryItem

        Public Property FieldName As String
            Get
                Return fFieldName
            End Get
            Set(value As String)
                fFieldName = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Caption As String
            Get
                Return fCaption
            End Get
            Set(value As String)
                fCaption = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return fWidth
            End Get
            Set(value As Integer)
                If fWidth = value Then Return
                fWidth = value
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return fVisibleIndex >= 0
            End Get
            Set(value As Boolean)
                If value = Visible Then Return
                VisibleIndex = If(value, Integer.MaxValue \ 2, -1)
            End Set
        End Property

        ''' <summary>-1 hides the column; otherwise the column moves to that place among the visible ones.</summary>
        Public Property VisibleIndex As Integer
            Get
                Return fVisibleIndex
            End Get
            Set(value As Integer)
                If value < -1 Then value = -1
                If fView IsNot Nothing AndAlso Not fView.Initializing Then
                    fView.MoveColumn(Me, value)
                Else
                    fVisibleIndex = value
                End If
                Changed()
            End Set
        End Property

        Public Property ColumnEdit As RepositoryItem
            Get
                Return fColumnEdit
            End Get
            Set(value As RepositoryItem)
                fColumnEdit = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property RealColumnEdit As RepositoryItem
            Get
                If fColumnEdit IsNot Nothing Then Return fColumnEdit
                If defaultEdit Is Nothing Then
                    If ColumnType Is GetType(DateTime) Then
                        defaultEdit = New RepositoryItemDateEdit()
                    Else
                        ' Boolean columns also get a text editor in this stub, unlike XtraGrid,
                        ' which gives them a check editor by default.
                        defaultEdit = New RepositoryItemTextEdit()
                    End If
                End If
                Return defaultEdit
            End Get
        End Property

        Public Property UnboundExpression As String
            Get
                Return fUnboundExpression
            End Get
            Set(value As String)
                fUnboundExpression = If(value, "")
                Changed()
            End Set
        End Property

        Public Property UnboundType As UnboundColumnType
            Get
                Return fUnboundType
            End Get
            Set(value As UnboundColumnType)
                fUnboundType = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property ColumnType As Type
            Get
                ' An UnboundType other than Boolean or Decimal falls through to the bound field's
                ' type, or Object, in this stub; XtraGrid takes an unbound column's type from its
                ' UnboundType.
                Select Case fUnboundType
                    Case UnboundColumnType.Boolean : Return GetType(Boolean)
                    Case UnboundColumnType.Decimal : Return GetType(Decimal)
                End Select
                Dim t As Type = Nothing
                If fView IsNot Nothing Then t = fView.FieldType(fFieldName)
                Return If(t, GetType(Object))
            End Get
        End Property

        Friend ReadOnly Property IsUnbound As Boolean
            Get
                Return fUnboundType <> UnboundColumnType.Bound
            End Get
        End Property

        Friend Sub Changed()
            If fView IsNot Nothing Then fView.ColumnsChanged()
        End Sub

        Public Overrides Function ToString() As String
            Return fFieldName
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)
        Private ReadOnly view As ColumnView

        Public Sub New(view As ColumnView)
            Me.view = view
        End Sub

        ''' <summary>The column with this field name (or name), Nothing when there is none.</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property

        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            If fieldName Is Nothing Then Return Nothing
            For Each c In Me
                If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            For Each c In Me
                If String.Equals(c.Name, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                If c IsNot Nothing AndAlso Not Contains(c) Then Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            item.fView = view
            view.ColumnsChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).fView = Nothing
            MyBase.RemoveItem(index)
            view.ColumnsChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c In Me
                c.fView = Nothing
            Next
            MyBase.ClearItems()
            view.ColumnsChanged()
        End Sub
    End Class

    Public Class GridColumnReadOnlyCollection
        Inherits ReadOnlyCollection(Of GridColumn)
        Public Sub New(view As ColumnView, list As IList(Of GridColumn))
            MyBase.New(list)
            Me.View = view
        End Sub
        Public ReadOnly Property View As ColumnView
    End Class

    ''' <summary>Evaluates a product such as "[gia] * [id] * 10": field references and numbers joined by *.
    ''' A null operand makes the result Nothing.</summary>
    Friend NotInheritable Class UnboundExpressionEvaluator
        ''' <summary>
        ''' Only field references and numbers joined by * are read, and any other operator makes
        ''' Decimal.Parse throw; XtraGrid's unbound expressions accept its full criteria language.
        ''' The result is always a Decimal, whatever the column's UnboundType.
        ''' </summary>
        Public Shared Function Evaluate(text As String, getValue As Func(Of String, Object)) As Object
            Dim result = 1D
            For Each part In text.Split("*"c)
                Dim s = part.Trim()
                Dim v As Object
                If s.StartsWith("[") AndAlso s.EndsWith("]") Then
                    v = getValue(s.Substring(1, s.Length - 2))
                Else
                    v = Decimal.Parse(s, Globalization.CultureInfo.InvariantCulture)
                End If
                If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
                result *= Convert.ToDecimal(v)
            Next
            Return result
        End Function
    End Class
End Namespace
