Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Registrator
Imports DevExpress.XtraEditors.Repository

Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Drawing
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Popup
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid


Namespace DaldaRel.DaldaRels
''' <summary>
''' Lets subscribers rewrite the search text before it is applied as the popup grid's display
''' filter.
''' </summary>
Public Class CustomPopupSearchLookUpEditForm
    Inherits PopupSearchLookUpEditForm
    Public Sub New(ByVal edit As DevExpress.XtraEditors.SearchLookUpEdit)
        MyBase.New(edit)
    End Sub

    Protected Overrides Sub UpdateDisplayFilter(ByVal displayFilter As String)
        ' The text travels in event args so that handlers of the repository item's
        ' UpdateDisplayFilter can replace FilterText. The possibly changed text then goes to the
        ' base, so with a quoting handler attached, abc arrives as "abc".
        Dim args As DisplayFilterEventArgs = New DisplayFilterEventArgs(displayFilter)
        Me.Properties.RaiseUpdateDisplayFilter(args)
        MyBase.UpdateDisplayFilter(args.FilterText)
    End Sub


    ''' <summary>
    ''' Returns Nothing when the edit's repository item is not a RepositoryItemISearchLookUpEdit.
    ''' </summary>
    Public Shadows ReadOnly Property Properties() As RepositoryItemISearchLookUpEdit
        Get
            Return TryCast(MyBase.Properties, RepositoryItemISearchLookUpEdit)
        End Get
    End Property
End Class

Public NotInheritable Class CustomBaseEditPainter_Flat
    Inherits BaseEditPainter_Flat

    Protected Overrides Sub DrawContent(ByVal info As BaseEditInfo)
        MyBase.DrawContent(info)
        ' On a white background, a 1-pixel dotted left side is drawn in that same white over the
        ' content. For any other color every side has width 0, so nothing extra is drawn.
        If info.BackgroundPaintAppearance.BackColor = Color.White Then
            ControlPaint.DrawBorder(info.Cache.GetGraphics(), info.Bounds, info.BackgroundPaintAppearance.BackColor, 1, ButtonBorderStyle.Dotted, info.BackgroundPaintAppearance.BackColor, 0, ButtonBorderStyle.Solid, info.BackgroundPaintAppearance.BackColor, 0, ButtonBorderStyle.Solid, info.BackgroundPaintAppearance.BackColor, 0, ButtonBorderStyle.Solid)
        Else
            ControlPaint.DrawBorder(info.Cache.GetGraphics(), info.Bounds, info.BackgroundPaintAppearance.BackColor, 0, ButtonBorderStyle.Solid, info.BackgroundPaintAppearance.BackColor, 0, ButtonBorderStyle.Solid, info.BackgroundPaintAppearance.BackColor, 0, ButtonBorderStyle.Solid, info.BackgroundPaintAppearance.BackColor, 0, ButtonBorderStyle.Solid)
        End If
    End Sub

End Class
End Namespace
