' Declares the controls of a ribbon form: DaldaRel grid controls and grid views for the Ds and
' ChiTiet data sets, the layout items that place them, single grid columns for the ChiTiet01 and
' ChiTiet02 grids, and the ribbon's application menu. Every field is Protected WithEvents, so this
' form and classes derived from it can reach them and attach handlers with Handles clauses.
' Nothing here creates the objects, so each field stays Nothing until it is assigned, and a
' Handles-based handler receives events only after that assignment.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraLayout
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Namespace DaldaRel
Partial Public Class IFormDoi
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a new view or control object moves any
    ''' Handles-clause handlers from the old object to the new one.
    ''' </summary>
    Protected WithEvents IGridViewDs05 As DaldaRel.IGridView
    Protected WithEvents IGridControlDs04 As DaldaRel.IGridControl
    Protected WithEvents IGridViewDs04 As DaldaRel.IGridView
    Protected WithEvents IGridControlDs03 As DaldaRel.IGridControl
    Protected WithEvents IGridViewDs03 As DaldaRel.IGridView
    Protected WithEvents IGridControlDs02 As DaldaRel.IGridControl
    Protected WithEvents IGridViewDs02 As DaldaRel.IGridView
    Protected WithEvents IGridControlDs01 As DaldaRel.IGridControl
    Protected WithEvents IGridViewDs01 As DaldaRel.IGridView
    ''' <summary>
    ''' The numbering of these layout items does not follow the grid numbering, so the names alone
    ''' do not show which item places which control.
    ''' </summary>
    Protected WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Protected WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Protected WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Protected WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Protected WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Protected WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Protected WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' The ChiTiet grids run from 06 down to 01, each control followed by its view.
    ''' </summary>
    Protected WithEvents IGridControlChiTiet06 As DaldaRel.IGridControl
    Protected WithEvents IGridViewChiTiet06 As DaldaRel.IGridView
    Protected WithEvents IGridControlChiTiet05 As DaldaRel.IGridControl
    Protected WithEvents IGridViewChiTiet05 As DaldaRel.IGridView
    Protected WithEvents IGridControlChiTiet04 As DaldaRel.IGridControl
    Protected WithEvents IGridViewChiTiet04 As DaldaRel.IGridView
    Protected WithEvents IGridControlChiTiet03 As DaldaRel.IGridControl
    Protected WithEvents IGridViewChiTiet03 As DaldaRel.IGridView
    Protected WithEvents IGridControlChiTiet02 As DaldaRel.IGridControl
    Protected WithEvents IGridViewChiTiet02 As DaldaRel.IGridView
    Protected WithEvents IGridControlChiTiet01 As DaldaRel.IGridControl
    Protected WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Protected WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Protected WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Protected WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Protected WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Protected WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' By name these four value columns and eight Ex columns belong to the ChiTiet01 grid, but the
    ''' declaration links them to no view; a column appears in a grid only after it is added to that
    ''' view's Columns collection.
    ''' </summary>
    Protected WithEvents controlValue1Chitiet01 As GridColumn
    Protected WithEvents controlValue2Chitiet01 As GridColumn
    Protected WithEvents controlValue3Chitiet01 As GridColumn
    Protected WithEvents controlValue4Chitiet01 As GridColumn
    Protected WithEvents colEx1ChiTiet01 As GridColumn
    Protected WithEvents colEx2ChiTiet01 As GridColumn
    Protected WithEvents colEx3ChiTiet01 As GridColumn
    Protected WithEvents colEx4ChiTiet01 As GridColumn
    Protected WithEvents colEx5ChiTiet01 As GridColumn
    Protected WithEvents colEx6ChiTiet01 As GridColumn
    Protected WithEvents colEx7ChiTiet01 As GridColumn
    Protected WithEvents colEx8ChiTiet01 As GridColumn
    ''' <summary>
    ''' ApplicationMenu comes from the DevExpress.XtraBars.Ribbon import and goes with the
    ''' RibbonForm base class.
    ''' </summary>
    Protected WithEvents ApplicationMenu1 As ApplicationMenu
    ''' <summary>
    ''' Unqualified IGridView resolves to DaldaRel.IGridView because this class sits in the DaldaRel
    ''' namespace, so this view has the same type as the others.
    ''' </summary>
    Protected WithEvents IGridViewChiTiet01 As IGridView
    ''' <summary>
    ''' These are the same four value columns as ChiTiet01, named here for the ChiTiet02 grid.
    ''' </summary>
    Protected WithEvents controlValue1Chitiet02 As GridColumn
    Protected WithEvents controlValue2Chitiet02 As GridColumn
    Protected WithEvents controlValue3Chitiet02 As GridColumn
    Protected WithEvents controlValue4Chitiet02 As GridColumn
    Protected WithEvents colEx1ChiTiet02 As GridColumn
End Class
End Namespace
