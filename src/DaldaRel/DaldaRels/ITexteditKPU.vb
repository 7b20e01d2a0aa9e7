Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Registrator
Imports DevExpress.XtraEditors.Repository
Imports System.ComponentModel
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.Data
Imports System.Drawing
Imports System.Windows.Forms
Namespace DaldaRel.DaldaRels
''' <summary>
''' Defines the handler signature for custom painting with CustomControlPaintEventArgs; nothing in
''' this file declares an event of this type.
''' </summary>
Public Delegate Sub RepositoryItemTextEditRenderHandler(ByVal sender As Object, _
ByVal ev As CustomControlPaintEventArgs)

Public Class RepositoryItemITextEdit
    Inherits RepositoryItemM
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Runs once, before the first instance or shared member is used, so the ITextEdit entry is
    ''' registered before any editor of this kind is created.
    ''' </summary>
    Shared Sub New()
        ' make sure that this method triggers the static initializer
        RegisterITextEdit()
    End Sub

    'This method is called to ensure that the static initializer is called on
    '   any use of this repository item
    Public Sub EnsureRegistered()
    End Sub

    'component registration method; add this call to your component container
    '   static constructor
    Public Shared Sub RegisterITextEdit()
        ' Binds the name ITextEdit to the editor, repository item, view info and painter types.
        ' True makes the editor visible at design time, and Nothing supplies no toolbox image.
        EditorRegistrationInfo.Default.Editors.Add(New EditorClassInfo("ITextEdit", GetType(ITextEdit), GetType(RepositoryItemITextEdit), GetType(ITextEditViewInfo), New ITextEditPainter(), True, Nothing))
    End Sub

    Public Overrides ReadOnly Property EditorTypeName() As String
        Get
            ' Must equal the name registered above, because the registry is searched by this
            ' string.
            Return "ITextEdit"
        End Get
    End Property

    ''' <summary>
    ''' Shadows the base property only to attach designer attributes; reads and writes go straight
    ''' to the base. DefaultValue(False) keeps the designer from writing the value when it is False.
    ''' </summary>
    <DXCategory(CategoryName.Properties), DefaultValue(False)> _
Public Shadows Property ShowNull() As Boolean
        Get
            Return MyBase.ShowNull
        End Get
        Set(ByVal value As Boolean)
            MyBase.ShowNull = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to the base EditMask unchanged and only places it in the Properties category.
    ''' </summary>
    <DXCategory(CategoryName.Properties)> _
   Public Shadows Property EditMask() As String
        Get
            Return MyBase.EditMask
        End Get
        Set(ByVal value As String)
            MyBase.EditMask = value
        End Set
    End Property

    ''' <summary>
    ''' With DefaultValue False, the designer writes AllowNullInput only when it is True or Default.
    ''' </summary>
    <DXCategory(CategoryName.Behavior), DefaultValue(DevExpress.Utils.DefaultBoolean.[False])> _
Public Shadows Property AllowNullInput() As DevExpress.Utils.DefaultBoolean
        Get
            Return MyBase.AllowNullInput
        End Get
        Set(ByVal value As DevExpress.Utils.DefaultBoolean)
            MyBase.AllowNullInput = value
        End Set
    End Property
End Class

#Region "Delegates"


#End Region


#Region "ViewInfo"

#End Region

Public Class ITextEditPainter
    Inherits BaseEditPainter_Flat

    Protected Overrides Sub DrawContent(ByVal info As BaseEditInfo)
        ' painItemBorder paints first, so anything it draws can be covered by the content the base
        ' draws afterwards.
        KeySearchHelper.painItemBorder(info)
        MyBase.DrawContent(info)
    End Sub
End Class

#Region "Manager"

#End Region

End Namespace
