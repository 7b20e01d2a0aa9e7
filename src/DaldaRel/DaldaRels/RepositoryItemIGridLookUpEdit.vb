Imports DevExpress.XtraEditors.Repository

Namespace DaldaRel.DaldaRels
''' <summary>The grid lookup sibling of RepositoryItemISearchLookUpEdit.</summary>
Public Class RepositoryItemIGridLookUpEdit
    Inherits RepositoryItemGridLookUpEditBase
End Class
End Namespace
