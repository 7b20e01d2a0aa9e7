' Stands in for DevExpress: DevExpress.XtraEditors (the editors, message box and container controls).
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Registrator
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Enum FindMode
        Always = 1
    End Enum

    ' The text box inside an editor. Tab moves past the whole editor.
    Public Class TextBoxMaskBox
        Inherits TextBox
        Friend Sub New(edit As BaseEdit)
            OwnerEdit = edit
        End Sub
        Public ReadOnly Property OwnerEdit As BaseEdit
        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            If (keyData And Keys.KeyCode) = Keys.Tab AndAlso (keyData And (Keys.Control Or Keys.Alt)) = 0 Then
                OwnerEdit.ProcessTab(keyData)
                Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function
    End Class

    ' Base of all editors: a Control hosting a TextBoxMaskBox. EditValue is the value; the box shows
    ' Properties.GetDisplayText(EditValue), and typed text is parsed back into EditValue.
    Public Class BaseEdit
        Inherits Control
        Protected fProperties As RepositoryItem
        Private fEditValue As Object
        Private lockText As Integer

        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler

        Public Sub New()
            MaskBox = New TextBoxMaskBox(Me) With {.Dock = DockStyle.Fill, .TabStop = False, .BorderStyle = Windows.Forms.BorderStyle.None}
            Controls.Add(MaskBox)
            Padding = New Padding(0, 0, 0, 1)
            Size = New Size(100, 20)
            AddHandler MaskBox.TextChanged, AddressOf MaskBox_TextChanged
            AddHandler MaskBox.KeyDown, AddressOf MaskBox_KeyDown
            AddHandler MaskBox.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler MaskBox.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler MaskBox.Click, Sub(s, e) OnClick(e)
            AddHandler MaskBox.Validating, Sub(s, e) CommitText()
            OnPropertiesChanged()
        End Sub

        Public ReadOnly Property MaskBox As TextBoxMaskBox

        Public Overridable ReadOnly Property EditorTypeName As String
            Get
                Return "BaseEdit"
            End Get
        End Property

        ' Created from the editor registry by EditorTypeName; else the nearest registered base type.
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Properties As RepositoryItem
            Get
                If fProperties Is Nothing Then fProperties = CreateProperties()
                If fProperties.OwnerEdit Is Nothing Then fProperties.OwnerEdit = Me
                Return fProperties
            End Get
        End Property

        Private Function CreateProperties() As RepositoryItem
            Dim editors = EditorRegistrationInfo.Default.Editors
            Dim info = editors(EditorTypeName)
            Dim t = Me.GetType()
            While info Is Nothing AndAlso t IsNot Nothing
                info = editors.FindByEditorType(t)
                t = t.BaseType
            End While
            If info Is Nothing OrElse info.RepositoryItemType Is Nothing Then Return New RepositoryItem()
            Return CType(Activator.CreateInstance(info.RepositoryItemType), RepositoryItem)
        End Function

        <Bindable(True)>
        Public Property EditValue As Object
            Get
                Return fEditValue
            End Get
            Set(value As Object)
                SetEditValue(value, True)
            End Set
        End Property

        Private Function SetEditValue(value As Object, updateText As Boolean) As Boolean
            If Equals(value, fEditValue) Then
                If updateText AndAlso lockText = 0 Then Me.UpdateText()
                Return True
            End If
            Dim e As New ChangingEventArgs(value)
            Properties.RaiseEditValueChanging(e)
            RaiseEvent EditValueChanging(Me, e)
            If e.Cancel Then
                Me.UpdateText()
                Return False
            End If
            fEditValue = e.NewValue
            If updateText Then Me.UpdateText()
            OnEditValueChanged()
            Return True
        End Function

        Protected Overridable Sub OnEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        ' Shows EditValue in the box.
        Friend Sub UpdateText()
            lockText += 1
            Try
                MaskBox.Text = Properties.GetDisplayText(fEditValue)
            Finally
                lockText -= 1
            End Try
            IsModified = False
        End Sub

        ' Turns the box's text into a value. strict is True while typing (only complete input counts).
        Protected Overridable Function ParseEditText(text As String, ByRef value As Object, strict As Boolean) As Boolean
            If text = "" OrElse text = Properties.NullText Then
                value = If(IsDBNull(fEditValue), fEditValue, Nothing)
            Else
                value = text
            End If
            Return True
        End Function

        Private Sub MaskBox_TextChanged(sender As Object, e As EventArgs)
            If lockText > 0 OrElse MaskBox.ReadOnly Then Return
            IsModified = True
            Dim v As Object = Nothing
            If ParseEditText(MaskBox.Text, v, True) Then
                lockText += 1
                Try
                    If SetEditValue(v, False) Then WriteBindings()
                Finally
                    lockText -= 1
                End Try
            End If
        End Sub

        ' A value the user chose (typed or picked) goes to the bound data source at once, as
        ' Windows Forms would do when the BindingSource ends the edit.
        Private Sub WriteBindings()
            For Each b As Binding In DataBindings
                ' Every update mode except Never is written at once, even while the user is still
                ' typing. A binding set to OnValidation therefore gets the value before the editor
                ' is validated, whereas Windows Forms writes such a binding only on validation.
                If b.PropertyName = "EditValue" AndAlso b.DataSourceUpdateMode <> DataSourceUpdateMode.Never Then
                    Try
                        b.WriteValue()
                    Catch ex As Exception
                    End Try
                End If
            Next
        End Sub

        Friend Sub SetEditValueByUser(value As Object)
            If SetEditValue(value, True) Then WriteBindings()
        End Sub

        ' Puts the box's text into EditValue (or restores the text when it does not parse).
        Private Sub CommitText()
            If Not IsModified Then Return
            Dim v As Object = Nothing
            If ParseEditText(MaskBox.Text, v, False) Then SetEditValueByUser(v) Else Me.UpdateText()
            IsModified = False
        End Sub

        Public Function DoValidate() As Boolean
            CommitText()
            Dim ce As New CancelEventArgs()
            OnValidating(ce)
            If ce.Cancel Then Return False
            OnValidated(EventArgs.Empty)
            Return True
        End Function

        Public Property IsModified As Boolean
        Public Property EnterMoveNextControl As Boolean
        Public Property StyleController As Object

        Public Property BorderStyle As BorderStyles
            Get
                Return Properties.BorderStyle
            End Get
            Set(value As BorderStyles)
                Properties.BorderStyle = value
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If MaskBox Is Nothing Then Return MyBase.Text
                Return MaskBox.Text
            End Get
            Set(value As String)
                If MaskBox Is Nothing Then MyBase.Text = value Else MaskBox.Text = value
            End Set
        End Property

        Protected Overridable ReadOnly Property IsTextEditable As Boolean
            Get
                Return True
            End Get
        End Property

        ' Called by the RepositoryItem when a setting changes.
        Friend Overridable Sub OnPropertiesChanged()
            MaskBox.ReadOnly = Properties.ReadOnly OrElse Not IsTextEditable
            If Not IsModified Then Me.UpdateText()
        End Sub

        Private Sub MaskBox_KeyDown(sender As Object, e As KeyEventArgs)
            OnKeyDown(e)
            If Not e.Handled AndAlso e.KeyCode = Keys.Enter AndAlso EnterMoveNextControl AndAlso Not MaskBox.Multiline Then
                e.Handled = True
                e.SuppressKeyPress = True
                If ContainsFocus Then MoveFocus(True)
            End If
        End Sub

        Friend Sub ProcessTab(keyData As Keys)
            Dim e As New KeyEventArgs(keyData)
            OnKeyDown(e)
            If Not e.Handled AndAlso ContainsFocus Then MoveFocus((keyData And Keys.Shift) = 0)
        End Sub

        Private Sub MoveFocus(forward As Boolean)
            CommitText()
            Dim f = FindForm()
            If f IsNot Nothing Then f.SelectNextControl(Me, forward, True, True, True)
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            If MaskBox.CanFocus Then MaskBox.Focus()
        End Sub

        ' Mono raises Enter/Leave again when focus moves between the editor and its own box.
        Private entered As Boolean
        Protected Overrides Sub OnEnter(e As EventArgs)
            If entered Then Return
            entered = True
            MyBase.OnEnter(e)
        End Sub
        Protected Overrides Sub OnLeave(e As EventArgs)
            If ContainsFocus AndAlso Not MaskBox.ContainsFocus Then Return
            If Not entered Then Return
            entered = False
            MyBase.OnLeave(e)
        End Sub
    End Class

    Public Class TextEdit
        Inherits BaseEdit
        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "TextEdit"
            End Get
        End Property
        Public Property SelectionStart As Integer
            Get
                Return MaskBox.SelectionStart
            End Get
            Set(value As Integer)
                MaskBox.SelectionStart = value
            End Set
        End Property
        Public Overloads Sub [Select](start As Integer, length As Integer)
            MaskBox.Select(start, length)
        End Sub
        Protected Overrides Function ParseEditText(text As String, ByRef value As Object, strict As Boolean) As Boolean
            Dim p = TryCast(MyBase.Properties, RepositoryItemTextEdit)
            ' Only the Numeric mask type is honoured here, and only when the text is parsed: the
            ' box is a plain TextBox that accepts any keystroke, while DevExpress masks restrict
            ' what can be typed as it is entered.
            If p IsNot Nothing AndAlso p.Mask.MaskType = MaskType.Numeric AndAlso text <> "" Then
                Dim d As Decimal
                If Not Decimal.TryParse(text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then Return False
                value = d
                Return True
            End If
            Return MyBase.ParseEditText(text, value, strict)
        End Function
    End Class

    Public Class MemoEdit
        Inherits TextEdit
        Public Sub New()
            MaskBox.Multiline = True
            MaskBox.AcceptsReturn = True
            MaskBox.ScrollBars = ScrollBars.Vertical
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "MemoEdit"
            End Get
        End Property
    End Class

    ' A text editor with buttons (one small Button per visible EditorButton, docked right).
    Public Class ButtonEdit
        Inherits TextEdit
        Private buttonControls As List(Of Button)
        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "ButtonEdit"
            End Get
        End Property
        Protected Overrides ReadOnly Property IsTextEditable As Boolean
            Get
                Dim p = TryCast(MyBase.Properties, RepositoryItemButtonEdit)
                Return p Is Nothing OrElse p.TextEditStyle = TextEditStyles.Standard
            End Get
        End Property
        Friend Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            Dim p = TryCast(MyBase.Properties, RepositoryItemButtonEdit)
            If buttonControls Is Nothing Then buttonControls = New List(Of Button)
            For Each c In buttonControls
                Controls.Remove(c)
                c.Dispose()
            Next
            buttonControls.Clear()
            If p Is Nothing Then Return
            For i = 0 To p.Buttons.Count - 1
                Dim eb = p.Buttons(i)
                If Not eb.Visible Then Continue For
                Dim b As New Button With {.Name = "EditorButton" & i, .Text = If(eb.Kind = ButtonPredefines.Combo, "▼", "..."),
                    .Dock = DockStyle.Right, .Width = 18, .TabStop = False, .FlatStyle = FlatStyle.Flat}
                b.FlatAppearance.BorderSize = 0
                AddHandler b.Click, Sub(s, e) OnEditorButtonClick(eb)
                buttonControls.Add(b)
                Controls.Add(b)
            Next
        End Sub
        ''' <summary>
        ''' This method is empty, so clicking a button on a plain ButtonEdit does nothing and no
        ''' ButtonClick event is raised, unlike DevExpress, which raises ButtonClick for the clicked
        ''' EditorButton.
        ''' </summary>
        Protected Overridable Sub OnEditorButtonClick(button As EditorButton)
        End Sub
    End Class

    Public Class SpinEdit
        Inherits ButtonEdit
        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemSpinEdit)
            End Get
        End Property
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "SpinEdit"
            End Get
        End Property
        ''' <summary>
        ''' Any decimal that parses is accepted. Nothing here keeps it within MinValue and MaxValue,
        ''' and clicks on the editor's buttons do nothing, whereas the DevExpress SpinEdit clamps
        ''' the value and steps it up or down on its spin buttons.
        ''' </summary>
        Protected Overrides Function ParseEditText(text As String, ByRef value As Object, strict As Boolean) As Boolean
            If text = "" Then Return MyBase.ParseEditText(text, value, strict)
            Dim d As Decimal
            If Not Decimal.TryParse(text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then Return False
            value = d
            Return True
        End Function
    End Class

    ' An editor with a drop-down form: ShowPopup/ClosePopup, the button, F4 or Alt+Down.
    Public Class PopupBaseEdit
        Inherits ButtonEdit
        Private fPopupForm As PopupBaseForm
        Public Shadows ReadOnly Property Properties As RepositoryItemPopupBase
            Get
                Return CType(MyBase.Properties, RepositoryItemPopupBase)
            End Get
        End Property
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "PopupBaseEdit"
            End Get
        End Property
        Protected Overridable Function CreatePopupForm() As PopupBaseForm
            Return New PopupBaseForm(Me)
        End Function
        Public ReadOnly Property PopupForm As PopupBaseForm
            Get
                Return fPopupForm
            End Get
        End Property
        Public ReadOnly Property IsPopupOpen As Boolean
            Get
                Return fPopupForm IsNot Nothing AndAlso Not fPopupForm.IsDisposed AndAlso fPopupForm.Visible
            End Get
        End Property
        Public Sub ShowPopup()
            If Properties.ReadOnly AndAlso Properties.AllowDropDownWhenReadOnly = DefaultBoolean.False Then Return
            If Not ContainsFocus AndAlso MaskBox.CanFocus Then MaskBox.Focus()
            If fPopupForm Is Nothing OrElse fPopupForm.IsDisposed Then fPopupForm = CreatePopupForm()
            fPopupForm.ShowPopupForm()
        End Sub
        Public Sub ClosePopup()
            If IsPopupOpen Then fPopupForm.HidePopupForm()
        End Sub
        Protected Overrides Sub OnEditorButtonClick(button As EditorButton)
            If IsPopupOpen Then
                ClosePopup()
            ElseIf fPopupForm Is Nothing OrElse Math.Abs(Environment.TickCount - fPopupForm.ClosedAt) > 300 Then
                ShowPopup()
            End If
        End Sub
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If Properties.TextEditStyle = TextEditStyles.HideTextEditor AndAlso Not IsPopupOpen Then ShowPopup()
        End Sub
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Not e.Handled AndAlso (e.KeyCode = Keys.F4 OrElse (e.KeyCode = Keys.Down AndAlso e.Alt)) Then
                ShowPopup()
                e.Handled = True
            End If
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso fPopupForm IsNot Nothing Then fPopupForm.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class PopupBaseAutoSearchEdit
        Inherits PopupBaseEdit
        Public Shadows ReadOnly Property Properties As RepositoryItemPopupBaseAutoSearchEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemPopupBaseAutoSearchEdit)
            End Get
        End Property
    End Class

    Public Class ComboBoxEdit
        Inherits PopupBaseAutoSearchEdit
        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "ComboBoxEdit"
            End Get
        End Property
    End Class

    ' Dates typed with the mask/display format (e.g. dd/MM/yyyy) or picked from a calendar.
    Public Class DateEdit
        Inherits PopupBaseEdit
        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "DateEdit"
            End Get
        End Property
        Protected Overrides Function CreatePopupForm() As PopupBaseForm
            Return New PopupDateEditForm(Me)
        End Function
        Protected Overrides Function ParseEditText(text As String, ByRef value As Object, strict As Boolean) As Boolean
            If text.Trim() = "" Then Return MyBase.ParseEditText("", value, strict)
            Dim culture = Globalization.CultureInfo.CurrentCulture
            Dim d As Date
            Dim formats = If(strict, {Properties.DateFormat}, {Properties.DateFormat, "d/M/yyyy", "d/M/yy", "ddMMyyyy", "ddMMyy", "d-M-yyyy", "d.M.yyyy"})
            If Date.TryParseExact(text.Trim(), formats, culture, Globalization.DateTimeStyles.None, d) OrElse
                (Not strict AndAlso Date.TryParse(text, culture, Globalization.DateTimeStyles.None, d)) Then
                value = d
                Return True
            End If
            Return False
        End Function
    End Class

    Public Class LookUpEditBase
        Inherits PopupBaseAutoSearchEdit
        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEditBase
            Get
                Return CType(MyBase.Properties, RepositoryItemLookUpEditBase)
            End Get
        End Property
    End Class

    Public Class LookUpEdit
        Inherits LookUpEditBase
        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemLookUpEdit)
            End Get
        End Property
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "LookUpEdit"
            End Get
        End Property
    End Class

    ' A lookup whose value is chosen in a grid popup; the box only shows the DisplayMember text.
    Public Class GridLookUpEditBase
        Inherits LookUpEditBase
        Public Shadows ReadOnly Property Properties As RepositoryItemGridLookUpEditBase
            Get
                Return CType(MyBase.Properties, RepositoryItemGridLookUpEditBase)
            End Get
        End Property
        Protected Overrides ReadOnly Property IsTextEditable As Boolean
            Get
                Return False
            End Get
        End Property
    End Class

    Public Class SearchLookUpEdit
        Inherits GridLookUpEditBase
        Public Shadows ReadOnly Property Properties As RepositoryItemSearchLookUpEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemSearchLookUpEdit)
            End Get
        End Property
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "SearchLookUpEdit"
            End Get
        End Property
        Protected Overrides Function CreatePopupForm() As PopupBaseForm
            Return New PopupSearchLookUpEditForm(Me)
        End Function
        ' Typing a character opens the popup with it in the find box.
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Char.IsControl(e.KeyChar) OrElse MyBase.Properties.ReadOnly Then Return
            ShowPopup()
            Dim f = TryCast(PopupForm, PopupSearchLookUpEditForm)
            If f IsNot Nothing AndAlso f.Visible Then f.SetFindText(e.KeyChar.ToString())
            e.Handled = True
        End Sub
    End Class

    ' Drops down Properties.PopupControl.
    Public Class PopupContainerEdit
        Inherits PopupBaseEdit
        Public Shadows ReadOnly Property Properties As RepositoryItemPopupContainerEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemPopupContainerEdit)
            End Get
        End Property
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "PopupContainerEdit"
            End Get
        End Property
        Protected Overrides Function CreatePopupForm() As PopupBaseForm
            Return New PopupContainerForm(Me)
        End Function
    End Class

    ' The panel a PopupContainerEdit drops down. Hidden until it is shown in the popup.
    Public Class PopupContainerControl
        Inherits Panel
        Implements ISupportInitialize
        Public Sub New()
            Visible = False
        End Sub
        Public Property OwnerEdit As PopupContainerEdit
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraUserControl
        Inherits UserControl
    End Class

    Public Class XtraScrollableControl
        Inherits ScrollableControl
        Public Sub New()
            AutoScroll = True
        End Sub
    End Class

    ' Two panels side by side with a movable splitter; SplitterPosition is the width of Panel1.
    Public Class SplitContainerControl
        Inherits Control
        Implements ISupportInitialize
        Private ReadOnly split As New SplitContainer
        Private fPosition As Integer = 100
        Public Sub New()
            Controls.Add(split)
            AddHandler split.SplitterMoved, Sub(s, e) fPosition = split.SplitterDistance
        End Sub
        Public ReadOnly Property Panel1 As SplitterPanel
            Get
                Return split.Panel1
            End Get
        End Property
        Public ReadOnly Property Panel2 As SplitterPanel
            Get
                Return split.Panel2
            End Get
        End Property
        Public Property SplitterPosition As Integer
            Get
                Return fPosition
            End Get
            Set(value As Integer)
                fPosition = value
                ApplyPosition()
            End Set
        End Property
        Private Sub ApplyPosition()
            Dim max = split.Width - split.SplitterWidth - split.Panel2MinSize
            If max > split.Panel1MinSize Then split.SplitterDistance = Math.Max(split.Panel1MinSize, Math.Min(fPosition, max))
        End Sub
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            split.Bounds = ClientRectangle
            ApplyPosition()
        End Sub
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            PerformLayout()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A modal message box of its own (a plain Form), so that tests can answer it by clicking a
    ' button: each button is named after its DialogResult ("Yes", "No", "OK", "Cancel", ...).
    Public NotInheritable Class XtraMessageBox
        Private Sub New()
        End Sub
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            ' The icon argument is ignored and the form shows no icon, while DevExpress draws the
            ' chosen icon beside the message text.
            Using f As New XtraMessageBoxForm(text, caption, buttons)
                Dim owner = Form.ActiveForm
                If owner IsNot Nothing AndAlso owner.Visible Then Return f.ShowDialog(owner)
                Return f.ShowDialog()
            End Using
        End Function
    End Class

    Public Class XtraMessageBoxForm
        Inherits Form
        Public Sub New(text As String, caption As String, buttons As MessageBoxButtons)
            Name = "XtraMessageBoxForm"
            Me.Text = caption
            FormBorderStyle = FormBorderStyle.FixedDialog
            MinimizeBox = False
            MaximizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterScreen
            Dim results As DialogResult()
            Select Case buttons
                Case MessageBoxButtons.OKCancel : results = {DialogResult.OK, DialogResult.Cancel}
                Case MessageBoxButtons.YesNo : results = {DialogResult.Yes, DialogResult.No}
                Case MessageBoxButtons.YesNoCancel : results = {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
                Case MessageBoxButtons.RetryCancel : results = {DialogResult.Retry, DialogResult.Cancel}
                Case MessageBoxButtons.AbortRetryIgnore : results = {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
                Case Else : results = {DialogResult.OK}
            End Select
            Dim label As New Label With {.Name = "MessageLabel", .Text = text, .AutoSize = True, .MaximumSize = New Size(420, 0), .Location = New Point(16, 16)}
            Controls.Add(label)
            Dim size = label.GetPreferredSize(New Size(420, 0))
            Dim width = Math.Max(size.Width + 32, results.Length * 88 + 24)
            Dim top = size.Height + 32
            For i = 0 To results.Length - 1
                Dim r = results(i)
                Dim b As New Button With {.Name = r.ToString(), .Text = r.ToString(), .DialogResult = r, .Size = New Size(80, 26),
                    .Location = New Point(width - (results.Length - i) * 88, top), .TabIndex = i}
                Controls.Add(b)
                If i = 0 Then AcceptButton = b
                If r = DialogResult.Cancel OrElse (r = DialogResult.No AndAlso Not results.Contains(DialogResult.Cancel)) Then CancelButton = b
            Next
            If results.Length = 1 Then CancelButton = CType(Controls(results(0).ToString()), Button)
            ClientSize = New Size(width, top + 40)
        End Sub
    End Class
End Namespace
