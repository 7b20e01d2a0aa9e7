Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Repository
Imports System.Drawing.Design
Imports DevExpress.XtraEditors.ViewInfo

Namespace DaldaRel.DaldaRels
Public Delegate Sub UpdateDisplayFilterHandler(ByVal sender As Object, ByVal e As DisplayFilterEventArgs)
End Namespace
