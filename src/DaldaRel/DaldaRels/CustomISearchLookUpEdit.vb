' Defines a handler signature and an event-args class that carry find text to subscribers, who can
' replace it through a settable property.
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Repository
Imports System.Drawing.Design
Imports DevExpress.XtraEditors.ViewInfo

Namespace DaldaRel.DaldaRels
''' <summary>
''' Because the args object is a class, text a handler assigns to FilterText is visible to the
''' raiser afterwards.
''' </summary>
Public Delegate Sub UpdateDisplayFilterHandler(ByVal sender As Object, ByVal e As DisplayFilterEventArgs)

''' <summary>The find text of a search lookup's popup; handlers may rewrite it.</summary>
Public Class DisplayFilterEventArgs
    Inherits EventArgs
    Public Sub New(ByVal filterText As String)
        Me.FilterText = filterText
    End Sub
    ''' <summary>
    ''' Starts as the constructor's value, null included, since nothing checks it.
    ''' </summary>
    Public Property FilterText As String
End Class
End Namespace
