' Defines a memo editor repository item that carries one extra integer setting, Startposition, and
' registers itself with the DevExpress editor registry. The shared constructor runs the
' registration once, before the type is first used. The registration maps the IMeMoEdit name to
' the IMeMoEdit editor, this item class, the memo view-info and the memo painter. Changing
' Startposition raises a properties-changed notification, and Assign copies the setting along with
' the base settings.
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
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Filtering

Namespace DaldaRel.DaldaRels

    <UserRepositoryItem("RegisterRepositoryItemIMeMoEdit")> _
    Public Class RepositoryItemIMeMoEdit
        Inherits RepositoryItemMemoEdit

        Shared Sub New()
            RegisterIMeMoEdit()
        End Sub

        Public Const PartialIMeMoEdit As String = "IMeMoEdit"

        Public Overrides ReadOnly Property EditorTypeName() As String
            Get
                Return PartialIMeMoEdit
            End Get
        End Property

        Public Shared Sub RegisterIMeMoEdit()

            ' The editor is registered under the same name that EditorTypeName returns, so that
            ' name can be resolved back to this item type and its editor.
            EditorRegistrationInfo.Default.Editors.Add(New EditorClassInfo(PartialIMeMoEdit, GetType(IMeMoEdit), GetType(RepositoryItemIMeMoEdit), GetType(MemoEditViewInfo), New MemoEditPainter(), True, EditImageIndexes.MemoEdit))

        End Sub

        Protected startpositon As Integer
        Public property Startposition As Integer
            get
                Return startpositon
            end get
            set(value As Integer)
                ' Setting an equal value returns early, so no properties-changed notification is
                ' raised.
                If startpositon = value Then
                    Return
                End If
                startpositon = value
                OnPropertiesChanged()
            end set
        End Property


        Public Overrides Sub Assign(ByVal item As RepositoryItem)
            ' BeginUpdate and EndUpdate inside Try/Finally batch change notifications during the
            ' copy, and the update is released even if the base copy or the cast throws.
            BeginUpdate()
            Try
                MyBase.Assign(item)
                Dim source As RepositoryItemIMeMoEdit = CType(item, RepositoryItemIMeMoEdit)
                If source Is Nothing Then
                    Return
                End If
                ' The field is written directly rather than through the property, which avoids a
                ' separate change notification inside the batched update.
                startpositon = source.Startposition
            Finally
                EndUpdate()
            End Try
        End Sub

    End Class
End Namespace
