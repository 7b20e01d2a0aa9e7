' Stands in for DevExpress: DevExpress.XtraGrid.Columns (GridColumn, its collections and options,
' the column summary item) and the small evaluator for GridColumn.UnboundExpression.
Imports System.Collections.ObjectModel
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Columns
    Public Enum AutoFilterCondition
        [Default] = 0
        [Like] = 1
        Equals = 2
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
        Public Property SummaryType As SummaryItemType = SummaryItemType.None
        Public Property DisplayFormat As String = ""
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
                Select Case fUnboundType
                    Case UnboundColumnType.Boolean : Return GetType(Boolean)
                    Case UnboundColumnType.Decimal : Return GetType(Decimal)
                    Case UnboundColumnType.Integer : Return GetType(Integer)
                    Case UnboundColumnType.DateTime : Return GetType(DateTime)
                    Case UnboundColumnType.String : Return GetType(String)
                    Case UnboundColumnType.Object : Return GetType(Object)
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

    ''' <summary>Evaluates "[field] * 10 + ([a] - [b]) / 2": fields, numbers, 'text', + - * / and ().
    ''' A null operand makes the result Nothing.</summary>
    Friend Class UnboundExpressionEvaluator
        Private ReadOnly text As String
        Private ReadOnly getValue As Func(Of String, Object)
        Private pos As Integer

        Private Sub New(text As String, getValue As Func(Of String, Object))
            Me.text = text
            Me.getValue = getValue
        End Sub

        Public Shared Function Evaluate(text As String, getValue As Func(Of String, Object)) As Object
            Dim ev As New UnboundExpressionEvaluator(text, getValue)
            Dim v = ev.ParseSum()
            ev.SkipSpaces()
            If ev.pos < text.Length Then Throw New FormatException("Bad expression: " & text)
            Return v
        End Function

        Private Sub SkipSpaces()
            While pos < text.Length AndAlso Char.IsWhiteSpace(text(pos))
                pos += 1
            End While
        End Sub

        Private Function Peek() As Char
            SkipSpaces()
            Return If(pos < text.Length, text(pos), ChrW(0))
        End Function

        Private Function ParseSum() As Object
            Dim left = ParseProduct()
            Do
                Dim c = Peek()
                If c <> "+"c AndAlso c <> "-"c Then Return left
                pos += 1
                left = Apply(c, left, ParseProduct())
            Loop
        End Function

        Private Function ParseProduct() As Object
            Dim left = ParseFactor()
            Do
                Dim c = Peek()
                If c <> "*"c AndAlso c <> "/"c Then Return left
                pos += 1
                left = Apply(c, left, ParseFactor())
            Loop
        End Function

        Private Function ParseFactor() As Object
            Dim c = Peek()
            If c = "("c Then
                pos += 1
                Dim v = ParseSum()
                If Peek() <> ")"c Then Throw New FormatException("Missing ) in " & text)
                pos += 1
                Return v
            ElseIf c = "-"c Then
                pos += 1
                Return Apply("-"c, 0D, ParseFactor())
            ElseIf c = "["c Then
                Dim close = text.IndexOf("]"c, pos)
                If close < 0 Then Throw New FormatException("Missing ] in " & text)
                Dim name = text.Substring(pos + 1, close - pos - 1)
                pos = close + 1
                Return getValue(name)
            ElseIf c = "'"c Then
                Dim close = text.IndexOf("'"c, pos + 1)
                If close < 0 Then Throw New FormatException("Missing ' in " & text)
                Dim s = text.Substring(pos + 1, close - pos - 1)
                pos = close + 1
                Return s
            Else
                Dim start = pos
                While pos < text.Length AndAlso (Char.IsDigit(text(pos)) OrElse text(pos) = "."c)
                    pos += 1
                End While
                If start = pos Then Throw New FormatException("Bad expression: " & text)
                Return Decimal.Parse(text.Substring(start, pos - start), Globalization.CultureInfo.InvariantCulture)
            End If
        End Function

        Private Shared Function Apply(op As Char, a As Object, b As Object) As Object
            If a Is Nothing OrElse IsDBNull(a) OrElse b Is Nothing OrElse IsDBNull(b) Then Return Nothing
            If op = "+"c AndAlso (TypeOf a Is String OrElse TypeOf b Is String) Then Return a.ToString() & b.ToString()
            Dim x = Convert.ToDecimal(a), y = Convert.ToDecimal(b)
            Select Case op
                Case "+"c : Return x + y
                Case "-"c : Return x - y
                Case "*"c : Return x * y
                Case Else
                    If y = 0D Then Return Nothing
                    Return x / y
            End Select
        End Function
    End Class
End Namespace
