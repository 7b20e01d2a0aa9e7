Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Registrator
Imports DevExpress.XtraEditors.ViewInfo
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Base

Imports System.Windows.Forms
Imports System.Drawing

Namespace DaldaRel.DaldaRels

Public Class ISearchLookupEdit

    ''' <summary>
    ''' The row indicator numbering below fires only for the view assigned to this field.
    ''' </summary>
    Private WithEvents view As GridView
    Private flag As Boolean
    ''' <summary>
    ''' setNotShowPopUpEnter sets this flag and the Enter handler reads it. Nothing here resets it,
    ''' so once it is set the popup stays closed on every later focus entry.
    ''' </summary>
    Private flagEnter As Boolean
    Private flagPaint As Boolean
    ''' <summary>
    ''' Holds the data row matching the value being entered. EditValueChanging captures it and
    ''' getRows returns it.
    ''' </summary>
    Dim rows As DataRow
    Dim bd As BindingSource
    Dim colFilter As String
    Dim txt As TextEdit
    Private lst As ArrayList

    Public Sub setNotShowPopUpEnter()
        flagEnter = True
    End Sub

    Private Sub view_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles view.CustomDrawRowIndicator
        Dim bAdvanced As Boolean = False
        ' Negative handles (group and special rows) are skipped, and data rows get 1-based
        ' numbers, so handle 0 shows 1 and handle 4 shows 5. bAdvanced is always False, so
        ' ImageIndex -1 always removes the indicator glyph.
        If e.RowHandle >= 0 Then
            If e.Info.IsRowIndicator Then
                e.Info.DisplayText = (e.RowHandle + 1).ToString
                If Not bAdvanced Then
                    e.Info.ImageIndex = -1
                End If
            End If
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal pe As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(pe)
        ControlPaint.DrawBorder(pe.Graphics, Me.ClientRectangle, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Color.Black, 1, ButtonBorderStyle.Dotted)
    End Sub

    Private Sub ISearchLookupEdit_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs)

    End Sub

    
    Private Sub fPropertiesView_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs)
        Dim bAdvanced As Boolean = False
        If e.RowHandle >= 0 Then
            If e.Info.IsRowIndicator Then
                e.Info.DisplayText = (e.RowHandle + 1).ToString
                If Not bAdvanced Then
                    e.Info.ImageIndex = -1
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same 1-based numbering to GridView5's row indicator.
    ''' </summary>
    Private Sub GridView5_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView5.CustomDrawRowIndicator
        Dim bAdvanced As Boolean = False
        If e.RowHandle >= 0 Then
            If e.Info.IsRowIndicator Then
                e.Info.DisplayText = (e.RowHandle + 1).ToString
                If Not bAdvanced Then
                    e.Info.ImageIndex = -1
                End If
            End If
        End If
    End Sub

    Private Sub ISearchLookupEdit_Enter1(ByVal sender As Object, ByVal e As EventArgs)
        ' Opens the dropdown as soon as focus enters, unless setNotShowPopUpEnter has been called.
        If Not flagEnter Then ShowPopup()
    End Sub

    Public Function getRows() As DataRow
        Return rows
    End Function

    ''' <summary>
    ''' Registers the editor type once, before any instance is created.
    ''' </summary>
    Shared Sub New()
        ' This does trigger the [static initial] static initializer of the class
        RepositoryItemISearchLookUpEdit.RegisterCustomEdit()
    End Sub
    Public Sub New()
        ' UserPaint plus UpdateStyles lets OnPaint draw the dotted bottom underline, and the
        ' borderless style leaves that line as the only frame.
        SetStyle(ControlStyles.UserPaint, True)
        UpdateStyles()
        Me.EnterMoveNextControl = True
        MyBase.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.True
        Me.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        ' Each instance subscribes itself to its own Enter event, which drives the open-on-focus
        ' behavior.
        AddHandler Me.Enter, AddressOf ISearchLookupEdit_Enter1
    End Sub

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public Shadows ReadOnly Property Properties() As RepositoryItemISearchLookUpEdit
        Get
            ' Returns Nothing when the repository item is of another type.
            Return TryCast(MyBase.Properties, RepositoryItemISearchLookUpEdit)
        End Get
    End Property

    Public Overrides ReadOnly Property EditorTypeName() As String
        Get
            Return "ISearchLookUpEdit"
        End Get
    End Property

    Private Sub ISearchLookupEdit_EditValueChanging1(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles Me.EditValueChanging
        Dim edit As SearchLookUpEdit = CType(sender, SearchLookUpEdit)
        ' The key becomes a data source index, then a view row handle, and the handle gives its
        ' DataRow. A key absent from the source gives index -1 and so no row. The row is taken
        ' while the value is still changing, before it is committed.
        Dim index As Integer = Me.Properties.GetIndexByKeyValue(e.NewValue)
        rows = edit.Properties.View.GetDataRow(edit.Properties.View.GetRowHandle(index))
    End Sub

    Private Sub OnUpdateDisplayFilter(ByVal sender As Object, ByVal e As DisplayFilterEventArgs) Handles Me.UpdateDisplayFilter
        If e.FilterText <> String.Empty Then
            ' Wraps non-empty search text in double quotes, so abc becomes "abc" and is searched
            ' as one phrase. Empty text passes through unchanged.
            e.FilterText = """" & e.FilterText & """"
        End If
    End Sub
    Protected Overrides Function CreatePopupForm() As PopupBaseForm
        ' This resolves to the nested CustomPopupSearchLookUpEditForm, which quotes the text
        ' itself, not to the namespace-level class of the same name.
        Return New CustomPopupSearchLookUpEditForm(Me)
    End Function

    ''' <summary>
    ''' Subscriptions are stored on the repository item. RaiseEvent is empty because raising goes
    ''' through Properties.RaiseUpdateDisplayFilter.
    ''' </summary>
    Public Custom Event UpdateDisplayFilter As UpdateDisplayFilterHandler
        AddHandler(ByVal value As UpdateDisplayFilterHandler)
            AddHandler Properties.UpdateDisplayFilter, value
        End AddHandler
        RemoveHandler(ByVal value As UpdateDisplayFilterHandler)
            RemoveHandler Properties.UpdateDisplayFilter, value
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As DisplayFilterEventArgs)
        End RaiseEvent
    End Event

    Public Class CustomPopupSearchLookUpEditForm
        Inherits PopupSearchLookUpEditForm
        Public Sub New(ByVal edit As DevExpress.XtraEditors.SearchLookUpEdit)
            MyBase.New(edit)
        End Sub

        Protected Overrides Sub UpdateDisplayFilter(ByVal displayFilter As String)
            ' Empty text and text that already starts with a quote pass through unchanged, so
            ' "abc" is not wrapped twice, while abc is passed on as "abc".
            If String.IsNullOrEmpty(displayFilter) OrElse displayFilter.StartsWith("""") Then
                MyBase.UpdateDisplayFilter(displayFilter)
            Else
                MyBase.UpdateDisplayFilter("""" & displayFilter & """")
            End If
        End Sub
    End Class
End Class
End Namespace
