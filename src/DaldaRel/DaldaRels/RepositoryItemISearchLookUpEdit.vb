' Defines a search lookup repository item that registers itself under the name ISearchLookUpEdit
' and exposes an UpdateDisplayFilter event kept in the Events handler list. It also caches the
' data row that matches the value being entered. The shared constructor performs registration
' before the type is first used. When the edit value is about to change, a handler finds the new
' key's row in the popup view and stores it, and getRows later returns it.
' RaiseUpdateDisplayFilter invokes subscribers, and Assign carries the source item's subscribers
' over.
Imports DevExpress.Accessibility
Imports DevExpress.Data
Imports DevExpress.Utils
Imports System
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Serializing
Imports DevExpress.XtraEditors.ViewInfo
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Registrator
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.Utils.Popup
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Filtering

Namespace DaldaRel.DaldaRels

    <UserRepositoryItem("RegisterRepositoryItemISearchLookupEdit")> _
    Public Class RepositoryItemISearchLookUpEdit
        Inherits RepositoryItemSearchLookUpEdit

        Shared Sub New()
            RegisterCustomEdit()
        End Sub


        Private rows As DataRow
        Public Const CustomEditName As String = "ISearchLookUpEdit"

        Public Overrides ReadOnly Property EditorTypeName() As String
            Get
                Return CustomEditName
            End Get
        End Property

        Public Shared Sub RegisterCustomEdit()
            Dim editorImage As Image = Nothing
            ' If the image cannot be loaded, the empty Catch swallows the failure and registration
            ' still proceeds with a Nothing image.
            Try
                editorImage = CType(Image.FromStream(Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("DevExpress.CustomEditors.CustomEdit.bmp")), Bitmap)
            Catch
            End Try
            EditorRegistrationInfo.Default.Editors.Add(New EditorClassInfo(CustomEditName, GetType(ISearchLookupEdit), GetType(RepositoryItemISearchLookUpEdit), GetType(SearchLookUpEditBaseViewInfo), New ButtonEditPainter(), True, editorImage))
        End Sub

        ''' <summary>
        ''' Shared key object that identifies this event's handlers inside each instance's Events
        ''' list.
        ''' </summary>
        Private Shared ReadOnly _updateDisplayFilter As Object = New Object()

        Public Custom Event UpdateDisplayFilter As UpdateDisplayFilterHandler
            AddHandler(ByVal value As UpdateDisplayFilterHandler)
                Me.Events.AddHandler(_updateDisplayFilter, value)
            End AddHandler
            RemoveHandler(ByVal value As UpdateDisplayFilterHandler)
                Me.Events.RemoveHandler(_updateDisplayFilter, value)
            End RemoveHandler
            RaiseEvent(ByVal sender As Object, ByVal e As DisplayFilterEventArgs)
            End RaiseEvent
        End Event

        Protected Friend Overridable Sub RaiseUpdateDisplayFilter(ByVal e As DisplayFilterEventArgs)
            ' The combined delegate is stored under the key; it is Nothing when no handler is
            ' attached, and then nothing is invoked.
            Dim handler As UpdateDisplayFilterHandler = CType(Events(RepositoryItemISearchLookUpEdit._updateDisplayFilter), UpdateDisplayFilterHandler)
            If handler IsNot Nothing Then
                handler(GetEventSender(), e)
            End If
        End Sub

        Public Overrides Sub Assign(ByVal item As RepositoryItem)
            MyBase.Assign(item)
            Dim sourceItem As RepositoryItemISearchLookUpEdit = TryCast(item, RepositoryItemISearchLookUpEdit)
            ' Adds the source item's handlers to this item's list, so a copied item notifies the
            ' same subscribers.
            Events.AddHandler(RepositoryItemISearchLookUpEdit._updateDisplayFilter, sourceItem.Events(RepositoryItemISearchLookUpEdit._updateDisplayFilter))
        End Sub

        Public Function getRows() As DataRow
            Return rows
        End Function

        Private Sub RepositoryItemISearchLookUpEdit_EditValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles MyBase.EditValueChanging
            Dim edit As ISearchLookupEdit = CType(sender, ISearchLookupEdit)
            ' The key is first mapped to a data source index, and then to a row handle in the
            ' popup view.
            Dim index = edit.Properties.GetIndexByKeyValue(e.NewValue)
            ' The row is cached while the change is still pending, so getRows reflects the
            ' proposed value.
            rows = edit.Properties.View.GetDataRow(edit.Properties.View.GetRowHandle(index))
        End Sub

    End Class
End Namespace
