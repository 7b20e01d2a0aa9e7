' Stands in for DevExpress: DevExpress.XtraGrid (GridControl), DevExpress.XtraGrid.Registrator and
' DevExpress.XtraGrid.Menu. GridControl is a UserControl hosting a DataGridView (rows filled by its
' MainView), a find panel and an auto-filter row of TextBoxes.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Registrator
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = -2147483648
        Public Const NewItemRowHandle As Integer = -2147483647
        Public Const AutoFilterRowHandle As Integer = -2147483646

        Friend ReadOnly Dgv As GridDataGridView
        Private ReadOnly filterPanel As Panel
        Private ReadOnly findPanel As Panel
        Friend initCount As Integer
        Friend ActiveMenu As ContextMenuStrip
        Private fMainView As BaseView
        Private fDataSource As Object
        Private ownBs As BindingSource
        Private fAvailableViews As InfoCollection

        Public Sub New()
            Dgv = New GridDataGridView(Me)
            Dgv.Name = "dataGridView"
            Dgv.Dock = DockStyle.Fill
            Dgv.AutoGenerateColumns = False
            Dgv.AllowUserToAddRows = False
            Dgv.AllowUserToDeleteRows = False
            Dgv.MultiSelect = False
            Dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            filterPanel = New Panel With {.Name = "autoFilterRow", .Dock = DockStyle.Top, .Height = 24, .Visible = False}
            findPanel = New Panel With {.Name = "findPanel", .Dock = DockStyle.Top, .Height = 28, .Visible = False}
            Dim findLabel As New Label With {.Text = "Tìm:", .AutoSize = True, .Location = New Point(4, 6)}
            Dim findBox As New TextBox With {.Name = "findText", .Location = New Point(40, 3), .Width = 200}
            AddHandler findBox.TextChanged, Sub(s, e) If CurView IsNot Nothing Then CurView.SetFindText(findBox.Text)
            findPanel.Controls.Add(findLabel)
            findPanel.Controls.Add(findBox)
            Controls.Add(Dgv)
            Controls.Add(filterPanel)
            Controls.Add(findPanel)
            AddHandler Dgv.CurrentCellChanged, Sub(s, e) If CurView IsNot Nothing Then CurView.DgvCurrentCellChanged()
            AddHandler Dgv.CellBeginEdit, Sub(s, e) If CurView IsNot Nothing Then CurView.DgvCellBeginEdit(e)
            AddHandler Dgv.EditingControlShowing, Sub(s, e) If CurView IsNot Nothing Then CurView.DgvEditorShown(e)
            AddHandler Dgv.CellValidating, Sub(s, e) If CurView IsNot Nothing Then CurView.DgvCellValidating(e)
            AddHandler Dgv.CellValueChanged, Sub(s, e) If CurView IsNot Nothing Then CurView.DgvCellValueChanged(e)
            AddHandler Dgv.DataError, Sub(s, e) If CurView IsNot Nothing Then CurView.DgvDataError(e)
            AddHandler Dgv.CurrentCellDirtyStateChanged, AddressOf DgvDirtyStateChanged
            AddHandler Dgv.ColumnWidthChanged, AddressOf DgvColumnWidthChanged
            AddHandler Dgv.Scroll, Sub(s, e) LayoutFilterBoxes()
            AddHandler Dgv.Resize, Sub(s, e) LayoutFilterBoxes()
            AddHandler filterPanel.VisibleChanged, Sub(s, e) LayoutFilterBoxes()
        End Sub

        Friend ReadOnly Property CurView As ColumnView
            Get
                Return TryCast(fMainView, ColumnView)
            End Get
        End Property

        Public Property MainView As BaseView
            Get
                Return fMainView
            End Get
            Set(value As BaseView)
                If fMainView Is value Then Return
                fMainView = value
                If value Is Nothing Then Return
                If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
                value.Attach(Me)
            End Set
        End Property

        ''' <summary>
        ''' Always the main view in this stub, unlike XtraGrid, where a focused detail view is
        ''' returned instead.
        ''' </summary>
        Public ReadOnly Property FocusedView As BaseView
            Get
                Return fMainView
            End Get
        End Property

        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public Property ExternalRepository As PersistentRepository
        Public Property MenuManager As Object

        Public Property DataSource As Object
            Get
                Return fDataSource
            End Get
            Set(value As Object)
                fDataSource = value
                ownBs = Nothing
                If fMainView IsNot Nothing Then fMainView.DataSourceChanged()
            End Set
        End Property

        ''' <summary>The BindingSource the view reads: DataSource itself, or one wrapping a table/view/list.</summary>
        Friend ReadOnly Property DataBindingSource As BindingSource
            Get
                If TypeOf fDataSource Is BindingSource Then Return DirectCast(fDataSource, BindingSource)
                If fDataSource Is Nothing Then Return Nothing
                If ownBs Is Nothing Then ownBs = New BindingSource(fDataSource, "")
                Return ownBs
            End Get
        End Property

        Public Event ProcessGridKey As KeyEventHandler

        Friend Sub RaiseProcessGridKey(e As KeyEventArgs)
            RaiseEvent ProcessGridKey(Me, e)
        End Sub

#Region "Views"
        Private ReadOnly Property AvailableViews As InfoCollection
            Get
                If fAvailableViews Is Nothing Then
                    fAvailableViews = New InfoCollection()
                    RegisterAvailableViewsCore(fAvailableViews)
                End If
                Return fAvailableViews
            End Get
        End Property

        Protected Overridable Sub RegisterAvailableViewsCore(collection As InfoCollection)
            collection.Add(New GridInfoRegistrator())
        End Sub

        ''' <summary>Creates a view through the registrator with that view name (the last registered wins).</summary>
        Public Function CreateView(viewName As String) As BaseView
            For i = AvailableViews.Count - 1 To 0 Step -1
                If AvailableViews(i).ViewName = viewName Then Return AvailableViews(i).CreateView(Me)
            Next
            Return Nothing
        End Function

        Protected Overridable Function CreateDefaultView() As BaseView
            Return CreateView("GridView")
        End Function

        Public Sub ForceInitialize()
            If fMainView Is Nothing Then MainView = CreateDefaultView()
            If CurView IsNot Nothing Then CurView.SyncNow()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If fMainView Is Nothing AndAlso initCount = 0 Then MainView = CreateDefaultView()
            If CurView IsNot Nothing Then CurView.SyncNow()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If initCount > 0 Then initCount -= 1
            If initCount = 0 AndAlso fMainView IsNot Nothing AndAlso fMainView.initCount = 0 Then fMainView.EndInitCore()
        End Sub
#End Region

#Region "Host DataGridView"
        Friend Sub BuildColumns(view As ColumnView, cols As List(Of GridColumn))
            Dgv.Columns.Clear()
            For Each col In cols
                Dim t = col.ColumnType
                Dim dc As DataGridViewColumn
                If t Is GetType(Boolean) Then
                    dc = New DataGridViewCheckBoxColumn()
                Else
                    dc = New DataGridViewTextBoxColumn()
                    If t IsNot GetType(Object) Then dc.ValueType = t
                    If t Is GetType(DateTime) Then dc.DefaultCellStyle.Format = "d"
                End If
                dc.Name = If(col.Name <> "", col.Name, col.FieldName)
                dc.HeaderText = If(col.Caption <> "", col.Caption, col.FieldName)
                dc.Width = Math.Max(col.Width, 20)
                ' Header clicks never sort in this stub, unlike XtraGrid's GridView, where
                ' clicking a column header sorts by that column by default.
                dc.SortMode = DataGridViewColumnSortMode.NotSortable
                dc.Tag = col
                Dgv.Columns.Add(dc)
            Next
            Dgv.ReadOnly = Not view.OptionsBehavior.Editable
            If Not Dgv.ReadOnly Then
                For Each dc As DataGridViewColumn In Dgv.Columns
                    Dim col = DirectCast(dc.Tag, GridColumn)
                    dc.ReadOnly = col.OptionsColumn.ReadOnly OrElse (col.UnboundExpression <> "" AndAlso col.UnboundType <> Data.UnboundColumnType.Bound)
                Next
            End If
            Dim gv = TryCast(view, GridView)
            If gv IsNot Nothing Then
                If gv.IndicatorWidth > 0 Then Dgv.RowHeadersWidth = Math.Max(gv.IndicatorWidth, 20)
                If gv.OptionsView.EnableAppearanceOddRow AndAlso gv.Appearance.OddRow.BackColor <> Color.Empty Then
                    Dgv.AlternatingRowsDefaultCellStyle.BackColor = gv.Appearance.OddRow.BackColor
                End If
            End If
            findPanel.Visible = view.OptionsFind.AlwaysVisible
            filterPanel.Visible = view.OptionsView.ShowAutoFilterRow
            filterPanel.Controls.Clear()
            If view.OptionsView.ShowAutoFilterRow Then
                For Each dc As DataGridViewColumn In Dgv.Columns
                    Dim col = DirectCast(dc.Tag, GridColumn)
                    Dim tb As New TextBox With {.Name = "filter_" & col.FieldName, .Tag = col, .Text = view.GetAutoFilterText(col)}
                    AddHandler tb.TextChanged, Sub(s, e) If CurView IsNot Nothing Then CurView.SetAutoFilterText(col, tb.Text)
                    filterPanel.Controls.Add(tb)
                Next
                LayoutFilterBoxes()
            End If
        End Sub

        Private Sub LayoutFilterBoxes()
            Dim x = If(Dgv.RowHeadersVisible, Dgv.RowHeadersWidth, 0) - Dgv.HorizontalScrollingOffset
            Dim i = 0
            For Each tb As Control In filterPanel.Controls
                If i >= Dgv.Columns.Count Then Exit For
                tb.SetBounds(x, 1, Dgv.Columns(i).Width, 22)
                x += Dgv.Columns(i).Width
                i += 1
            Next
        End Sub

        Private Sub DgvColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs)
            Dim col = TryCast(e.Column.Tag, GridColumn)
            If col IsNot Nothing AndAlso CurView IsNot Nothing AndAlso Not CurView.filling Then col.Width = e.Column.Width
            LayoutFilterBoxes()
        End Sub

        Private Sub DgvDirtyStateChanged(sender As Object, e As EventArgs)
            If Dgv.IsCurrentCellDirty AndAlso TypeOf Dgv.CurrentCell Is DataGridViewCheckBoxCell Then
                Dgv.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End Sub

#End Region
    End Class

    ''' <summary>The DataGridView inside GridControl: routes mouse-down and keys through the view first.</summary>
    Friend Class GridDataGridView
        Inherits DataGridView
        Private ReadOnly grid As GridControl

        Public Sub New(grid As GridControl)
            Me.grid = grid
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Dim view = grid.CurView
            If view IsNot Nothing Then
                Dim args As New DXMouseEventArgs(e)
                view.RaiseMouseDown(args)
                If args.Handled Then Return
                If e.Button = MouseButtons.Right Then
                    Dim ht = HitTest(e.X, e.Y)
                    If ht.Type = DataGridViewHitTestType.ColumnHeader AndAlso ht.ColumnIndex >= 0 Then
                        view.ShowColumnMenu(TryCast(Columns(ht.ColumnIndex).Tag, GridColumn), e.Location)
                        Return
                    End If
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            Dim view = grid.CurView
            If view IsNot Nothing Then
                Dim e As New KeyEventArgs(keyData)
                view.RaiseKeyDown(e)
                If Not e.Handled Then grid.RaiseProcessGridKey(e)
                If e.Handled Then Return True
                If keyData = Keys.Enter AndAlso view.MoveNextColumn() Then Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Registrator
    Public MustInherit Class BaseInfoRegistrator
        Public MustOverride ReadOnly Property ViewName As String
        Public MustOverride Function CreateView(grid As GridControl) As BaseView
    End Class

    Public Class GridInfoRegistrator
        Inherits BaseInfoRegistrator
        Public Overrides ReadOnly Property ViewName As String
            Get
                Return "GridView"
            End Get
        End Property
        Public Overrides Function CreateView(grid As GridControl) As BaseView
            Return New GridView(grid)
        End Function
    End Class

    Public Class InfoCollection
        Inherits Collections.ObjectModel.Collection(Of BaseInfoRegistrator)
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Menu
    Public Class GridViewMenu
        Public ReadOnly Property Items As New DXMenuItemCollection
    End Class

    Public Class GridViewColumnMenu
        Inherits GridViewMenu
        Public Sub New(column As GridColumn)
            Me.Column = column
        End Sub
        Public ReadOnly Property Column As GridColumn
    End Class
End Namespace
