' Stands in for DevExpress: DevExpress.XtraEditors.Controls, .Mask, .DXErrorProvider, .Registrator and
' .Repository (editor settings objects, the editor registry, buttons, event args).
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Registrator
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        NoBorder = 1
    End Enum

    Public Enum TextEditStyles
        Standard = 0
        HideTextEditor = 2
    End Enum

    Public Enum ButtonPredefines
        Ellipsis = 0
        Combo = 1
    End Enum

    Public Enum ExceptionMode
        DisplayError = 0
        NoAction = 2
    End Enum

    Public Class EditorButton
        Private fVisible As Boolean = True
        Friend Owner As EditorButtonCollection
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Public Property Kind As ButtonPredefines
        Public Property Visible As Boolean
            Get
                Return fVisible
            End Get
            Set(value As Boolean)
                fVisible = value
                If Owner IsNot Nothing Then Owner.Changed()
            End Set
        End Property
    End Class

    ' The buttons of a RepositoryItemButtonEdit. A new item holds one default button, which the
    ' designer's AddRange replaces.
    Public Class EditorButtonCollection
        Inherits Collections.ObjectModel.Collection(Of EditorButton)
        Private ReadOnly ownerItem As Repository.RepositoryItem
        Friend OnlyDefault As Boolean
        Friend Sub New(item As Repository.RepositoryItem)
            ownerItem = item
        End Sub
        Public Sub AddRange(buttons As EditorButton())
            If OnlyDefault Then Clear()
            For Each b In buttons
                Add(b)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, b As EditorButton)
            OnlyDefault = False
            b.Owner = Me
            MyBase.InsertItem(index, b)
            Changed()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Changed()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed()
        End Sub
        Friend Sub Changed()
            If ownerItem IsNot Nothing Then ownerItem.RaisePropertiesChanged()
        End Sub
    End Class

    Public Class ChangingEventArgs
        Inherits CancelEventArgs
        Public Sub New(newValue As Object)
            Me.NewValue = newValue
        End Sub
        Public Property NewValue As Object
    End Class
    Public Delegate Sub ChangingEventHandler(sender As Object, e As ChangingEventArgs)

    Public Class InvalidValueExceptionEventArgs
        Inherits EventArgs
        Public Sub New(errorText As String)
            Me.ErrorText = errorText
        End Sub
        Public Property ErrorText As String
        Public Property ExceptionMode As ExceptionMode = ExceptionMode.DisplayError
    End Class
    Public Delegate Sub InvalidValueExceptionEventHandler(sender As Object, e As InvalidValueExceptionEventArgs)

    Public Class BaseContainerValidateEditorEventArgs
        Inherits EventArgs
        Public Sub New(value As Object)
            Me.Value = value
        End Sub
        Public Property Value As Object
        Public Property ErrorText As String = ""
        Public Property Valid As Boolean = True
    End Class
    Public Delegate Sub BaseContainerValidateEditorEventHandler(sender As Object, e As BaseContainerValidateEditorEventArgs)
End Namespace

Namespace DevExpress.XtraEditors.Mask
    Public Enum MaskType
        Numeric = 2
    End Enum

    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class
End Namespace

Namespace DevExpress.XtraEditors.DXErrorProvider
    Public Enum ValidationMode
        Auto = 1
        Manual = 2
    End Enum

    ''' <summary>
    ''' This provider holds no validation rules and never validates a control: BeginInit, EndInit
    ''' and ValidationMode have no effect, unlike the DevExpress provider, which checks the rules
    ''' set on the controls it watches.
    ''' </summary>
    Public Class DXValidationProvider
        Inherits Component
        Implements ISupportInitialize
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Property ValidationMode As ValidationMode
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Registrator
    Public Enum EditImageIndexes
        MemoEdit = 0
    End Enum

    <AttributeUsage(AttributeTargets.Class)>
    Public Class UserRepositoryItemAttribute
        Inherits Attribute
        Public Sub New(registerMethodName As String)
            Me.RegisterMethodName = registerMethodName
        End Sub
        Public ReadOnly Property RegisterMethodName As String
    End Class

    Public Class EditorClassInfo
        ''' <summary>
        ''' Only the name, editor type and repository item type are kept: the view info type,
        ''' painter, design-time flag and image are ignored, where DevExpress stores all of them on
        ''' the registration.
        ''' </summary>
        Public Sub New(name As String, editorType As Type, repositoryItemType As Type, viewInfoType As Type, painter As BaseEditPainter, designTimeVisible As Boolean, image As Object)
            Me.Name = name
            Me.EditorType = editorType
            Me.RepositoryItemType = repositoryItemType
        End Sub
        Public ReadOnly Property Name As String
        Public ReadOnly Property EditorType As Type
        Public ReadOnly Property RepositoryItemType As Type
    End Class

    ' Registered editors by name; adding a name again replaces the earlier entry.
    Public Class EditorClassInfoCollection
        Inherits Collections.ObjectModel.Collection(Of EditorClassInfo)
        Default Public Overloads ReadOnly Property Item(name As String) As EditorClassInfo
            Get
                For Each info In Me
                    If String.Equals(info.Name, name, StringComparison.OrdinalIgnoreCase) Then Return info
                Next
                Return Nothing
            End Get
        End Property
        Public Function FindByEditorType(editorType As Type) As EditorClassInfo
            For Each info In Me
                If info.EditorType Is editorType Then Return info
            Next
            Return Nothing
        End Function
        Protected Overrides Sub InsertItem(index As Integer, info As EditorClassInfo)
            For i = Count - 1 To 0 Step -1
                If String.Equals(Me(i).Name, info.Name, StringComparison.OrdinalIgnoreCase) Then
                    MyBase.RemoveItem(i)
                    If i < index Then index -= 1
                End If
            Next
            MyBase.InsertItem(Math.Min(index, Count), info)
        End Sub
    End Class

    Public Class EditorRegistrationInfo
        Private Shared ReadOnly fDefault As New EditorRegistrationInfo
        Public Shared ReadOnly Property [Default] As EditorRegistrationInfo
            Get
                Return fDefault
            End Get
        End Property
        Public ReadOnly Property Editors As New EditorClassInfoCollection
        Private Sub New()
            ' Only these ten editors are registered, so a lookup by name for others that
            ' DevExpress registers, such as "CheckEdit", gives Nothing even though
            ' RepositoryItemCheckEdit exists here.
            Add("TextEdit", GetType(TextEdit), GetType(Repository.RepositoryItemTextEdit))
            Add("MemoEdit", GetType(MemoEdit), GetType(Repository.RepositoryItemMemoEdit))
            Add("ButtonEdit", GetType(ButtonEdit), GetType(Repository.RepositoryItemButtonEdit))
            Add("SpinEdit", GetType(SpinEdit), GetType(Repository.RepositoryItemSpinEdit))
            Add("PopupBaseEdit", GetType(PopupBaseEdit), GetType(Repository.RepositoryItemPopupBase))
            Add("ComboBoxEdit", GetType(ComboBoxEdit), GetType(Repository.RepositoryItemComboBox))
            Add("DateEdit", GetType(DateEdit), GetType(Repository.RepositoryItemDateEdit))
            Add("LookUpEdit", GetType(LookUpEdit), GetType(Repository.RepositoryItemLookUpEdit))
            Add("SearchLookUpEdit", GetType(SearchLookUpEdit), GetType(Repository.RepositoryItemSearchLookUpEdit))
            Add("PopupContainerEdit", GetType(PopupContainerEdit), GetType(Repository.RepositoryItemPopupContainerEdit))
        End Sub
        Private Sub Add(name As String, editorType As Type, itemType As Type)
            Editors.Add(New EditorClassInfo(name, editorType, itemType, Nothing, Nothing, True, Nothing))
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ' The settings object behind each editor. Its events are raised with the owner editor as sender.
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize
        Private Shared ReadOnly editValueChangingKey As New Object
        Private fReadOnly As Boolean
        Private fNullText As String = ""
        Private fBorderStyle As BorderStyles
        Private updateCount As Integer
        Friend OwnerEdit As BaseEdit

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property Tag As Object
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo

        Public Property [ReadOnly] As Boolean
            Get
                Return fReadOnly
            End Get
            Set(value As Boolean)
                fReadOnly = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property NullText As String
            Get
                Return fNullText
            End Get
            Set(value As String)
                fNullText = If(value, "")
                OnPropertiesChanged()
            End Set
        End Property

        Public Property BorderStyle As BorderStyles
            Get
                Return fBorderStyle
            End Get
            Set(value As BorderStyles)
                fBorderStyle = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overridable ReadOnly Property EditorTypeName As String
            Get
                Return "BaseEdit"
            End Get
        End Property

        Public Custom Event EditValueChanging As ChangingEventHandler
            AddHandler(value As ChangingEventHandler)
                Events.AddHandler(editValueChangingKey, value)
            End AddHandler
            RemoveHandler(value As ChangingEventHandler)
                Events.RemoveHandler(editValueChangingKey, value)
            End RemoveHandler
            RaiseEvent(sender As Object, e As ChangingEventArgs)
                Dim h = CType(Events(editValueChangingKey), ChangingEventHandler)
                If h IsNot Nothing Then h(sender, e)
            End RaiseEvent
        End Event

        Friend Sub RaiseEditValueChanging(e As ChangingEventArgs)
            RaiseEvent EditValueChanging(GetEventSender(), e)
        End Sub

        Protected Friend Function GetEventSender() As Object
            If OwnerEdit IsNot Nothing Then Return OwnerEdit
            Return Me
        End Function

        Public Overridable Sub Assign(item As RepositoryItem)
            If item Is Nothing Then Return
            fReadOnly = item.ReadOnly
            fNullText = item.NullText
            fBorderStyle = item.BorderStyle
            Name = item.Name
            AutoHeight = item.AutoHeight
            Tag = item.Tag
            ' Appearance is not copied by Assign, so the target keeps its own appearance settings,
            ' where the DevExpress Assign copies the appearance along with the other settings.
            DisplayFormat.FormatType = item.DisplayFormat.FormatType
            DisplayFormat.FormatString = item.DisplayFormat.FormatString
            EditFormat.FormatType = item.EditFormat.FormatType
            EditFormat.FormatString = item.EditFormat.FormatString
            Events.AddHandler(editValueChangingKey, item.Events(editValueChangingKey))
            OnPropertiesChanged()
        End Sub

        ' The text an editor shows for a value: NullText for no value, else the display format.
        Public Overridable Function GetDisplayText(editValue As Object) As String
            If editValue Is Nothing OrElse IsDBNull(editValue) Then Return NullText
            Return DisplayFormat.GetDisplayText(editValue)
        End Function

        Public Sub BeginUpdate()
            updateCount += 1
        End Sub
        Public Sub EndUpdate()
            If updateCount > 0 Then updateCount -= 1
            If updateCount = 0 Then OnPropertiesChanged()
        End Sub

        Protected Overridable Sub OnPropertiesChanged()
            If updateCount = 0 AndAlso OwnerEdit IsNot Nothing Then OwnerEdit.OnPropertiesChanged()
        End Sub
        Friend Sub RaisePropertiesChanged()
            OnPropertiesChanged()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            EndUpdate()
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property Mask As New MaskProperties
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "TextEdit"
            End Get
        End Property
        Public Overrides Function GetDisplayText(editValue As Object) As String
            If Mask.UseMaskAsDisplayFormat AndAlso Mask.EditMask <> "" AndAlso TypeOf editValue Is IFormattable Then
                Try
                    Return DirectCast(editValue, IFormattable).ToString(Mask.EditMask, Globalization.CultureInfo.CurrentCulture)
                Catch ex As FormatException
                End Try
            End If
            Return MyBase.GetDisplayText(editValue)
        End Function
        Public Overrides Sub Assign(item As RepositoryItem)
            Dim src = TryCast(item, RepositoryItemTextEdit)
            If src IsNot Nothing Then
                AllowNullInput = src.AllowNullInput
                Mask.EditMask = src.Mask.EditMask
                Mask.MaskType = src.Mask.MaskType
                Mask.UseMaskAsDisplayFormat = src.Mask.UseMaskAsDisplayFormat
            End If
            MyBase.Assign(item)
        End Sub
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "MemoEdit"
            End Get
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private fTextEditStyle As TextEditStyles
        Public Sub New()
            Buttons = New EditorButtonCollection(Me)
            Buttons.Add(New EditorButton(DefaultButtonKind))
            Buttons.OnlyDefault = True
        End Sub
        Protected Overridable ReadOnly Property DefaultButtonKind As ButtonPredefines
            Get
                Return ButtonPredefines.Ellipsis
            End Get
        End Property
        Public ReadOnly Property Buttons As EditorButtonCollection
        Public Property TextEditStyle As TextEditStyles
            Get
                Return fTextEditStyle
            End Get
            Set(value As TextEditStyles)
                fTextEditStyle = value
                OnPropertiesChanged()
            End Set
        End Property
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "ButtonEdit"
            End Get
        End Property
        Public Overrides Sub Assign(item As RepositoryItem)
            Dim src = TryCast(item, RepositoryItemButtonEdit)
            If src IsNot Nothing Then
                fTextEditStyle = src.TextEditStyle
                Buttons.Clear()
                For Each b In src.Buttons
                    Buttons.Add(New EditorButton(b.Kind) With {.Visible = b.Visible})
                Next
            End If
            MyBase.Assign(item)
        End Sub
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit
        Public Sub New()
            ' The constructor removes the default button and adds none back, so a spin editor here
            ' has no buttons, unlike DevExpress, whose spin editor shows up and down spin buttons.
            Buttons.Clear()
        End Sub
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "SpinEdit"
            End Get
        End Property
    End Class

    ''' <summary>
    ''' EditorTypeName is not overridden, so this item reports "ButtonEdit", where DevExpress
    ''' reports "TimeEdit" for a time editor's settings.
    ''' </summary>
    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
        Public Property AllowDropDownWhenReadOnly As DefaultBoolean = DefaultBoolean.Default
        Protected Overrides ReadOnly Property DefaultButtonKind As ButtonPredefines
            Get
                Return ButtonPredefines.Combo
            End Get
        End Property
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "PopupBaseEdit"
            End Get
        End Property
        Public Overrides Sub Assign(item As RepositoryItem)
            Dim src = TryCast(item, RepositoryItemPopupBase)
            If src IsNot Nothing Then AllowDropDownWhenReadOnly = src.AllowDropDownWhenReadOnly
            MyBase.Assign(item)
        End Sub
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase
        Public ReadOnly Property VistaTimeProperties As New RepositoryItemTimeEdit
        Public Property EditMask As String
            Get
                Return Mask.EditMask
            End Get
            Set(value As String)
                Mask.EditMask = value
            End Set
        End Property
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "DateEdit"
            End Get
        End Property
        ' The date format: the mask when it doubles as display format, else the display format.
        Friend ReadOnly Property DateFormat As String
            Get
                If Mask.EditMask <> "" AndAlso (Mask.UseMaskAsDisplayFormat OrElse DisplayFormat.FormatString = "") Then Return Mask.EditMask
                If DisplayFormat.FormatString <> "" Then Return DisplayFormat.FormatString
                Return "d"
            End Get
        End Property
        Public Overrides Function GetDisplayText(editValue As Object) As String
            If TypeOf editValue Is Date Then Return CDate(editValue).ToString(DateFormat, Globalization.CultureInfo.CurrentCulture)
            Return MyBase.GetDisplayText(editValue)
        End Function
    End Class

    Public Class RepositoryItemPopupBaseAutoSearchEdit
        Inherits RepositoryItemPopupBase
        Public Property ImmediatePopup As Boolean
        Public Overrides Sub Assign(item As RepositoryItem)
            Dim src = TryCast(item, RepositoryItemPopupBaseAutoSearchEdit)
            If src IsNot Nothing Then ImmediatePopup = src.ImmediatePopup
            MyBase.Assign(item)
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBaseAutoSearchEdit
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "ComboBoxEdit"
            End Get
        End Property
    End Class

    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemPopupBase
        Public Property PopupControl As PopupContainerControl
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "PopupContainerEdit"
            End Get
        End Property
        Public Overrides Sub Assign(item As RepositoryItem)
            Dim src = TryCast(item, RepositoryItemPopupContainerEdit)
            If src IsNot Nothing Then PopupControl = src.PopupControl
            MyBase.Assign(item)
        End Sub
    End Class

    Public Class RepositoryItemLookUpEditBase
        Inherits RepositoryItemPopupBaseAutoSearchEdit
    End Class

    ''' <summary>
    ''' This item has no DataSource, DisplayMember or ValueMember, and its display text comes from
    ''' the base display format, unlike the DevExpress lookup settings, which map a key value to a
    ''' display value from the data source.
    ''' </summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemLookUpEditBase
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "LookUpEdit"
            End Get
        End Property
    End Class

    ' A lookup into DataSource shown in a grid View: EditValue holds the ValueMember of the chosen
    ' row and the editor shows its DisplayMember. The View is kept bound (through a GridControl of
    ' its own) to a DataView over the source, which the popup's find box filters.
    Public Class RepositoryItemGridLookUpEditBase
        Inherits RepositoryItemLookUpEditBase
        Private fView As GridView
        Private fDataSource As Object
        Private fGrid As GridControl
        Private fList As IList

        Public Property View As GridView
            Get
                If fView Is Nothing Then fView = New GridView()
                Return fView
            End Get
            Set(value As GridView)
                fView = value
                fGrid = Nothing
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return fDataSource
            End Get
            Set(value As Object)
                fDataSource = value
                fList = Nothing
                If fGrid IsNot Nothing Then fGrid.DataSource = LookupList
                OnPropertiesChanged()
            End Set
        End Property

        Public Property DisplayMember As String = ""
        Public Property ValueMember As String = ""

        ' The rows the View shows: an own DataView over the source's table when there is one.
        Friend ReadOnly Property LookupList As IList
            Get
                If fList Is Nothing AndAlso fDataSource IsNot Nothing Then
                    Dim list = ListBindingHelper.GetList(fDataSource)
                    If TypeOf list Is BindingSource Then list = DirectCast(list, BindingSource).List
                    If TypeOf list Is DataView Then
                        fList = New DataView(DirectCast(list, DataView).Table)
                    Else
                        fList = TryCast(list, IList)
                    End If
                End If
                Return fList
            End Get
        End Property

        ' The GridControl that hosts View; created on first use.
        Friend ReadOnly Property LookupGrid As GridControl
            Get
                If fGrid Is Nothing OrElse fGrid.IsDisposed Then
                    fGrid = New GridControl()
                    fGrid.MainView = View
                    fGrid.DataSource = LookupList
                    fGrid.ForceInitialize()
                End If
                Return fGrid
            End Get
        End Property

        Friend Sub SetFindFilter(rowFilter As String)
            Dim dv = TryCast(LookupList, DataView)
            If dv IsNot Nothing AndAlso dv.RowFilter <> rowFilter Then dv.RowFilter = rowFilter
        End Sub

        Private Function MemberValue(item As Object, member As String) As Object
            If item Is Nothing Then Return Nothing
            If member = "" Then Return item
            Dim pd = ListBindingHelper.GetListItemProperties(LookupList).Find(member, True)
            If pd Is Nothing Then Return Nothing
            Return pd.GetValue(item)
        End Function

        Friend Function GetKeyValue(index As Integer) As Object
            Dim list = LookupList
            If list Is Nothing OrElse index < 0 OrElse index >= list.Count Then Return Nothing
            Return MemberValue(list(index), ValueMember)
        End Function

        ' The index of the row whose ValueMember equals keyValue, or -1.
        Public Function GetIndexByKeyValue(keyValue As Object) As Integer
            If keyValue Is Nothing OrElse IsDBNull(keyValue) Then Return -1
            Dim grid = LookupGrid
            Dim list = LookupList
            If list Is Nothing Then Return -1
            For i = 0 To list.Count - 1
                Dim v = MemberValue(list(i), ValueMember)
                If Equals(v, keyValue) OrElse (v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso v.ToString() = keyValue.ToString()) Then Return i
            Next
            Return -1
        End Function

        Public Overrides Function GetDisplayText(editValue As Object) As String
            If editValue Is Nothing OrElse IsDBNull(editValue) Then Return NullText
            Dim i = GetIndexByKeyValue(editValue)
            If i < 0 Then Return editValue.ToString()
            Dim v = MemberValue(LookupList(i), DisplayMember)
            Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString())
        End Function

        Public Overrides Sub Assign(item As RepositoryItem)
            Dim src = TryCast(item, RepositoryItemGridLookUpEditBase)
            If src IsNot Nothing Then
                fView = src.View
                fDataSource = src.DataSource
                DisplayMember = src.DisplayMember
                ValueMember = src.ValueMember
                fList = Nothing
                fGrid = Nothing
            End If
            MyBase.Assign(item)
        End Sub
    End Class

    Public Class RepositoryItemSearchLookUpEdit
        Inherits RepositoryItemGridLookUpEditBase
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "SearchLookUpEdit"
            End Get
        End Property
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Public Overrides ReadOnly Property EditorTypeName As String
            Get
                Return "CheckEdit"
            End Get
        End Property
    End Class

    Public Class RepositoryItemCollection
        Inherits Collections.ObjectModel.Collection(Of RepositoryItem)
        Public Sub AddRange(items As RepositoryItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class PersistentRepository
        Inherits Component
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public ReadOnly Property Items As New RepositoryItemCollection
    End Class
End Namespace
