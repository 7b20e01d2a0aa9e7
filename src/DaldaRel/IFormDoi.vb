' Declares the controls and private working fields of a DevExpress ribbon form, as the
' designer-marked half of a partial class. The controls are numbered grid control and grid view
' fields of the project's own IGridControl and IGridView types. Layout groups, a tabbed group, a
' split container, ribbon bar buttons and a validation provider sit alongside them. The private
' fields hold data tables, binding sources, hash tables and array lists in numbered sets, plus
' flags, grid columns and an integer state. None has an initializer here, so reference fields
' start as Nothing, the integers as 0 and the flags as False.
Imports DaldaRel.DaldaRels


Namespace DaldaRel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class IFormDoi
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Required by the Designer

    Friend WithEvents DxValidationProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
    ''' <summary>
    ''' WithEvents lets methods elsewhere in the class attach to these controls' events with Handles
    ''' clauses, and Friend makes each field reachable from the whole assembly rather than only from
    ''' this form.
    ''' </summary>
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' These views are typed as the project's IGridView rather than a DevExpress grid view, so the
    ''' members available on them come from that type.
    ''' </summary>
    Friend WithEvents IGridViewDs6 As DaldaRel.IGridView
    Friend WithEvents IGridViewDs5 As DaldaRel.IGridView
    Friend WithEvents IGridViewDs4 As DaldaRel.IGridView
    Friend WithEvents IGridViewDs3 As DaldaRel.IGridView
    Friend WithEvents IGridViewDs2 As DaldaRel.IGridView
    Friend WithEvents IGridViewDs1 As DaldaRel.IGridView
    Friend WithEvents IGridControlDs6 As DaldaRel.IGridControl
    Friend WithEvents IGridControlDs5 As DaldaRel.IGridControl
    Friend WithEvents IGridControlDs4 As DaldaRel.IGridControl
    Friend WithEvents IGridControlDs3 As DaldaRel.IGridControl
    Friend WithEvents IGridControlDs2 As DaldaRel.IGridControl
    Friend WithEvents IGridControlDs1 As DaldaRel.IGridControl
    Friend WithEvents IGridControl1 As DaldaRel.IGridControl
    Friend WithEvents LayoutControlGroupThongTin As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroupChiTiet As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents IGridControl6 As DaldaRel.IGridControl
    Friend WithEvents IGridControl5 As DaldaRel.IGridControl
    Friend WithEvents IGridControl4 As DaldaRel.IGridControl
    Friend WithEvents IGridControl3 As DaldaRel.IGridControl
    Friend WithEvents IGridControl2 As DaldaRel.IGridControl
    Friend WithEvents LayoutControlGroupDanhSach As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TabbedControlGroupDanhSach As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents IGridView1 As DaldaRel.IGridView
    Friend WithEvents IGridView2 As DaldaRel.IGridView
    Friend WithEvents IGridView4 As DaldaRel.IGridView
    Friend WithEvents IGridView5 As DaldaRel.IGridView
    Friend WithEvents IGridView6 As DaldaRel.IGridView
    Friend WithEvents IGridControlDs7 As DaldaRel.IGridControl
    Friend WithEvents IGridViewDs7 As DaldaRel.IGridView
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    ''' <summary>
    ''' The ribbon buttons run code only through event handlers, such as ItemClick, attached to
    ''' them; declaring them WithEvents is what allows those handlers to use Handles clauses.
    ''' </summary>
    Friend WithEvents BarButtonItemTaoMoiChiTiet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemFirstChiTiet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemPreviousChiTiet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemNextChiTiet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemLastChiTiet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemXoaChiTiet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemHuyThayDoiChiTiet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroupDs1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroupDs2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents IGridControlDs07 As DaldaRel.IGridControl
    Friend WithEvents IGridControlDs06 As DaldaRel.IGridControl
    Friend WithEvents IGridControlDs05 As DaldaRel.IGridControl
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl

#Region "Khai bao cac bien dung cho Form"
    ''' <summary>
    ''' GridCheckMarksSelection is resolved through the DaldaRel.DaldaRels import at the top of the
    ''' file.
    ''' </summary>
    Private selection_Renamed As GridCheckMarksSelection
    ''' <summary>
    ''' The data set and every data table start as Nothing, so accessing a member before assignment
    ''' throws NullReferenceException.
    ''' </summary>
    Private ds As DataSet
    Private dt As DataTable
    Private dt1 As DataTable
    Private dt2 As DataTable
    Private dt3 As DataTable
    Private dt4 As DataTable
    Private dt5 As DataTable
    Private dt6 As DataTable
    Private dt7 As DataTable
    Private dt8 As DataTable
    Private dt9 As DataTable
    Private dt10 As DataTable
    Private dtPopUp1 As DataTable
    Private dtPopUp2 As DataTable

    ''' <summary>
    ''' No DataSource is given to any BindingSource here, so each shows no rows until one is
    ''' assigned.
    ''' </summary>
    Private bd As BindingSource
    Private bd1 As BindingSource
    Private bd2 As BindingSource
    Private bd3 As BindingSource
    Private bd4 As BindingSource
    Private bd5 As BindingSource
    Private bd6 As BindingSource
    Private bd7 As BindingSource
    Private bd8 As BindingSource
    Private bd9 As BindingSource
    Private bd10 As BindingSource
    Private bdPopUp1 As BindingSource
    Private bdPopUp2 As BindingSource

    ''' <summary>
    ''' Because these are typed as Object, any member call on them is late-bound and resolved at run
    ''' time, so a misspelt or missing member fails only when the call runs.
    ''' </summary>
    Private am As Object
    Private ad As Object

    Private state As Integer
    ''' <summary>
    ''' Typed as the BaseEdit base class, so any DevExpress editor can be stored in either field.
    ''' </summary>
    Private controlFirst As DevExpress.XtraEditors.BaseEdit
    Private controlLast As DevExpress.XtraEditors.BaseEdit
    Private SoTab As Integer
    Private flag1 As Boolean
    Private flag2 As Boolean
    Private flag3 As Boolean
    Private flag4 As Boolean
    Private flag5 As Boolean
    Private flag6 As Boolean
    ''' <summary>
    ''' Both columns stay Nothing until a GridColumn is assigned.
    ''' </summary>
    Private colex As DevExpress.XtraGrid.Columns.GridColumn
    Private colthiet As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Non-generic Hashtables hold keys and values as Object, so reads need a cast. Looking up a
    ''' missing key returns Nothing rather than throwing, while Add with a key already present
    ''' throws ArgumentException.
    ''' </summary>
    Private ht1 As System.Collections.Hashtable
    Private ht2 As System.Collections.Hashtable
    Private ht3 As System.Collections.Hashtable
    Private ht4 As System.Collections.Hashtable
    Private ht5 As System.Collections.Hashtable
    Private ht6 As System.Collections.Hashtable
    Private htControlValue As System.Collections.Hashtable
    ''' <summary>
    ''' ArrayLists hold Object items and accept duplicates and Nothing, so callers must check before
    ''' adding if uniqueness matters.
    ''' </summary>
    Private lst1 As System.Collections.ArrayList
    Private lst2 As System.Collections.ArrayList
    Private lst3 As System.Collections.ArrayList
    Private lst4 As System.Collections.ArrayList
    Private lst5 As System.Collections.ArrayList
    Private lst6 As System.Collections.ArrayList
    ''' <summary>
    ''' The deleted-ID lists must be created with New before use; calling Add on one still set to
    ''' Nothing throws NullReferenceException.
    ''' </summary>
    Private lstGuidDeleted As ArrayList
    Private lstGuIdDeleted_tab1 As ArrayList
    Private lstGuIdDeleted_tab2 As ArrayList
    Private lstGuIdDeleted_tab3 As ArrayList
    Private lstGuIdDeleted_tab4 As ArrayList
    Private lstGuIdDeleted_tab5 As ArrayList
    Private lstGuIdDeleted_tab6 As ArrayList
    ''' <summary>
    ''' The same Hashtable rules apply here: each table is Nothing until created, and a duplicate
    ''' key passed to Add throws.
    ''' </summary>
    Private htNew As Hashtable
    Private htEdit As Hashtable
    Private htEditTab1 As Hashtable
    Private htEditTab2 As Hashtable
    Private htEditTab3 As Hashtable
    Private htEditTab4 As Hashtable
    Private htEditTab5 As Hashtable
    Private htEditTab6 As Hashtable
#End Region

End Class
End Namespace
