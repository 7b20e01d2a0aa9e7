' Stands in for DevExpress: DevExpress.XtraEditors.Popup (drop-down forms of the popup editors),
' .ViewInfo and .Drawing (painter and view-info types named by the editor registrations).
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraEditors.Popup
    ' The drop-down form of a PopupBaseEdit, shown under the editor; Escape or clicking elsewhere
    ' closes it.
    Public Class PopupBaseForm
        Inherits Form
        Implements IMessageFilter
        Friend ClosedAt As Integer
        Public Sub New(ownerEdit As PopupBaseEdit)
            Me.OwnerEdit = ownerEdit
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
            KeyPreview = True
            Size = New Size(Math.Max(200, ownerEdit.Width), 200)
        End Sub
        Public ReadOnly Property OwnerEdit As PopupBaseEdit

        Friend Sub ShowPopupForm()
            Location = OwnerEdit.PointToScreen(New Point(0, OwnerEdit.Height))
            If Width < OwnerEdit.Width Then Width = OwnerEdit.Width
            If Not Visible Then
                Dim owner = OwnerEdit.FindForm()
                If owner IsNot Nothing Then Show(owner) Else Show()
            End If
            Activate()
            Application.RemoveMessageFilter(Me)
            Application.AddMessageFilter(Me)
            OnPopupShown()
        End Sub

        Friend Sub HidePopupForm()
            Application.RemoveMessageFilter(Me)
            Hide()
            ClosedAt = Environment.TickCount
            OnPopupClosed()
        End Sub

        ' A mouse button pressed outside the popup closes it.
        Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Select Case m.Msg
                Case &H201, &H204, &H207, &HA1, &HA4
                    Dim c = Control.FromHandle(m.HWnd)
                    If Visible AndAlso (c Is Nothing OrElse c.FindForm() IsNot Me) Then OwnerEdit.ClosePopup()
            End Select
            Return False
        End Function

        ' Tab closes the popup and moves on from the editor.
        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            If (keyData And Keys.KeyCode) = Keys.Tab Then
                OwnerEdit.ClosePopup()
                OwnerEdit.MaskBox.Focus()
                OwnerEdit.ProcessTab(keyData)
                Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overridable Sub OnPopupShown()
        End Sub
        Protected Overridable Sub OnPopupClosed()
        End Sub

        Protected Overrides Sub OnDeactivate(e As EventArgs)
            MyBase.OnDeactivate(e)
            If Visible Then OwnerEdit.ClosePopup()
        End Sub
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.Escape Then
                OwnerEdit.ClosePopup()
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub
        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            MyBase.OnFormClosing(e)
            If e.CloseReason = CloseReason.UserClosing Then
                e.Cancel = True
                OwnerEdit.ClosePopup()
            End If
        End Sub
    End Class

    Public Class PopupDateEditForm
        Inherits PopupBaseForm
        ''' <summary>
        ''' The drop-down holds the WinForms MonthCalendar and closes as soon as a date is picked,
        ''' where the DevExpress date editor shows its own calendar control.
        ''' </summary>
        Private ReadOnly calendar As New MonthCalendar With {.Name = "Calendar", .MaxSelectionCount = 1, .Location = New Point(0, 0)}
        Public Sub New(ownerEdit As DateEdit)
            MyBase.New(ownerEdit)
            Controls.Add(calendar)
            ClientSize = calendar.Size
            AddHandler calendar.DateSelected, AddressOf Calendar_DateSelected
        End Sub
        Protected Overrides Sub OnPopupShown()
            Dim v = OwnerEdit.EditValue
            calendar.SetDate(If(TypeOf v Is Date, CDate(v), Date.Today))
            calendar.Focus()
        End Sub
        Private Sub Calendar_DateSelected(sender As Object, e As DateRangeEventArgs)
            Dim edit = OwnerEdit
            edit.ClosePopup()
            If Not edit.Properties.ReadOnly Then edit.SetEditValueByUser(e.Start.Date)
        End Sub
    End Class

    Public Class PopupContainerForm
        Inherits PopupBaseForm
        Public Sub New(ownerEdit As PopupContainerEdit)
            MyBase.New(ownerEdit)
        End Sub
        Protected Overrides Sub OnPopupShown()
            Dim edit = CType(OwnerEdit, PopupContainerEdit)
            Dim pc = edit.Properties.PopupControl
            If pc Is Nothing Then Return
            pc.OwnerEdit = edit
            If pc.Parent IsNot Me Then
                ClientSize = pc.Size
                Controls.Add(pc)
                pc.Dock = DockStyle.Fill
            End If
            pc.Visible = True
        End Sub
    End Class

    ' The search popup: a find box over the lookup's View. The find text goes through
    ' UpdateDisplayFilter and filters the rows; Enter, or a click on a row, picks a row.
    Public Class PopupSearchLookUpEditForm
        Inherits PopupBaseForm
        Private ReadOnly findBox As New TextBox With {.Name = "FindBox", .Dock = DockStyle.Top}
        Private attachedView As GridView
        Public Sub New(ownerEdit As SearchLookUpEdit)
            MyBase.New(ownerEdit)
            Size = New Size(Math.Max(450, ownerEdit.Width), 300)
            Controls.Add(findBox)
            AddHandler findBox.TextChanged, Sub(s, e) UpdateDisplayFilter(findBox.Text)
            AddHandler findBox.KeyDown, AddressOf FindBox_KeyDown
        End Sub

        Public Shadows ReadOnly Property OwnerEdit As SearchLookUpEdit
            Get
                Return CType(MyBase.OwnerEdit, SearchLookUpEdit)
            End Get
        End Property

        Public ReadOnly Property Properties As RepositoryItemSearchLookUpEdit
            Get
                Return OwnerEdit.Properties
            End Get
        End Property

        Protected Overrides Sub OnPopupShown()
            Dim grid = Properties.LookupGrid
            If grid.Parent IsNot Me Then
                grid.Dock = DockStyle.Fill
                Controls.Add(grid)
                grid.BringToFront()
            End If
            If attachedView IsNot Properties.View Then
                If attachedView IsNot Nothing Then
                    RemoveHandler attachedView.KeyDown, AddressOf View_KeyDown
                    RemoveHandler attachedView.MouseDown, AddressOf View_MouseDown
                End If
                attachedView = Properties.View
                AddHandler attachedView.KeyDown, AddressOf View_KeyDown
                AddHandler attachedView.MouseDown, AddressOf View_MouseDown
            End If
            SetFindText("")
            findBox.Focus()
        End Sub

        Protected Overrides Sub OnPopupClosed()
            Properties.SetFindFilter("")
        End Sub

        Friend Sub SetFindText(text As String)
            findBox.Text = text
            UpdateDisplayFilter(findBox.Text)
            findBox.SelectionStart = findBox.Text.Length
        End Sub

        ' Keeps the rows that contain every word of displayFilter (or the whole text when it is in
        ' double quotes) in any column.
        Protected Overridable Sub UpdateDisplayFilter(displayFilter As String)
            Dim dv = TryCast(Properties.LookupList, DataView)
            If dv Is Nothing Then Return
            Dim text = If(displayFilter, "").Trim()
            Dim words As String()
            If text.Length >= 2 AndAlso text.StartsWith("""") AndAlso text.EndsWith("""") Then
                words = {text.Substring(1, text.Length - 2)}
            Else
                words = text.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            End If
            Dim parts As New List(Of String)
            For Each w In words
                If w = "" OrElse dv.Table.Columns.Count = 0 Then Continue For
                Dim ors As New List(Of String)
                ' Every column of the source table is matched, shown in the View or not, where the
                ' DevExpress find panel by default searches only the View's visible columns.
                For Each col As DataColumn In dv.Table.Columns
                    ors.Add("Convert([" & col.ColumnName.Replace("]", "\]") & "], 'System.String') LIKE '%" & EscapeLike(w) & "%'")
                Next
                parts.Add("(" & String.Join(" OR ", ors) & ")")
            Next
            Properties.SetFindFilter(String.Join(" AND ", parts))
        End Sub

        Private Shared Function EscapeLike(s As String) As String
            Dim sb As New Text.StringBuilder
            For Each c In s
                Select Case c
                    Case "["c, "]"c, "%"c, "*"c : sb.Append("["c).Append(c).Append("]"c)
                    Case "'"c : sb.Append("''")
                    Case Else : sb.Append(c)
                End Select
            Next
            Return sb.ToString()
        End Function

        ' Sets the editor's value to the ValueMember of the row and closes the popup.
        Friend Sub PickRow(rowHandle As Integer)
            Dim edit = OwnerEdit
            Dim p = Properties
            Dim value As Object = Nothing
            Dim row = p.View.GetDataRow(rowHandle)
            If row IsNot Nothing AndAlso row.Table.Columns.Contains(p.ValueMember) Then
                value = row(p.ValueMember)
            Else
                value = p.GetKeyValue(rowHandle)
            End If
            edit.ClosePopup()
            If Not p.ReadOnly Then edit.SetEditValueByUser(value)
            edit.MaskBox.Focus()
        End Sub

        Private Sub PickFocusedRow()
            Dim h = Properties.View.FocusedRowHandle
            Dim list = Properties.LookupList
            If h < 0 AndAlso list IsNot Nothing AndAlso list.Count > 0 Then h = 0
            If h >= 0 Then PickRow(h)
        End Sub

        Private Sub FindBox_KeyDown(sender As Object, e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Enter
                    e.SuppressKeyPress = True
                    PickFocusedRow()
                Case Keys.Down
                    e.Handled = True
                    Properties.LookupGrid.Focus()
            End Select
        End Sub

        Private Sub View_KeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                PickFocusedRow()
            End If
        End Sub

        Private Sub View_MouseDown(sender As Object, e As MouseEventArgs)
            Dim hi = Properties.View.CalcHitInfo(e.Location)
            If hi IsNot Nothing AndAlso hi.InRow AndAlso hi.RowHandle >= 0 Then
                Dim h = hi.RowHandle
                BeginInvoke(New Action(Sub() PickRow(h)))
            End If
        End Sub
    End Class

    Public Class CustomBlobPopupFormViewInfo
        ''' <summary>
        ''' The form argument is ignored and the object holds no layout, unlike the DevExpress view
        ''' info, which keeps the popup form it describes.
        ''' </summary>
        Public Sub New(form As PopupBaseForm)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.ViewInfo
    Public Class GraphicsCache
        Private ReadOnly graphics As Graphics
        Public Sub New(graphics As Graphics)
            Me.graphics = graphics
        End Sub
        Public Function GetGraphics() As Graphics
            Return graphics
        End Function
    End Class

    Public Class BaseEditInfo
        Public Property BackgroundPaintAppearance As New AppearanceObject
        Public Property Cache As GraphicsCache
        Public Property Bounds As Rectangle
    End Class

    Public Class MemoEditViewInfo
        Inherits BaseEditInfo
    End Class

    Public Class SearchLookUpEditBaseViewInfo
        Inherits BaseEditInfo
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Drawing
    Public Class BaseEditPainter
        ''' <summary>
        ''' The body is empty, so nothing is drawn through this painter or any of its subclasses,
        ''' unlike the DevExpress painters, which draw the editor's content.
        ''' </summary>
        Protected Overridable Sub DrawContent(info As BaseEditInfo)
        End Sub
    End Class

    Public Class BaseEditPainter_Flat
        Inherits BaseEditPainter
    End Class

    Public Class MemoEditPainter
        Inherits BaseEditPainter
    End Class

    Public Class ButtonEditPainter
        Inherits BaseEditPainter
    End Class
End Namespace
