' Provides shared helpers for DevExpress data-entry forms: month boundaries and filling a from/to
' date pair from a period code, committing the focused editor's pending value, styling and locking
' the editors hosted in a LayoutControl, and spelling a digit string as Vietnamese words. The
' layout helpers walk lc.Items and keep only LayoutControlItem entries whose control is a
' BaseEdit. They then act according to which DaldaRels interface the editor implements.
' setReadonlyTag and setReadonly share state through Properties.Tag: editors marked "True" by the
' first keep their read-only setting when the second toggles the rest. So the tag pass must run
' first, while the editors' initial read-only flags are still in place.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Base
Imports System.Drawing

Namespace DaldaRel
Module Editor
    ''' <summary>
    ''' Builds the last day from DaysInMonth, so leap years are handled; any February day of a leap
    ''' year yields the 29th. The result has no time of day, and neither does the first-day result
    ''' below.
    ''' </summary>
    Public Function getNgayCuoiThang(ByVal ngay As DateTime) As DateTime
        Return New Date(ngay.Year, ngay.Month, DateTime.DaysInMonth(ngay.Year, ngay.Month))
    End Function
    Public Function getNgayDauThang(ByVal ngay As DateTime) As DateTime
        Return New Date(ngay.Year, ngay.Month, 1)
    End Function
    ''' <summary>
    ''' Fills tungay/denngay from the period code in sle. TN is the current month, TT the previous
    ''' month, T1 to T12 that month of the current year, and All runs from a fixed start to the end
    ''' of the current month. Each check is independent, and an unrecognised code leaves both dates
    ''' as they were.
    ''' </summary>
    Sub setDMThoiGian(ByVal sle As DaldaRels.ISearchLookupEdit, ByVal tungay As DaldaRels.IDateEdit, ByVal denngay As DaldaRels.IDateEdit)
        ' A null or DBNull selection means no period was chosen, so both date editors are left
        ' untouched.
        If IsDBNull(sle.EditValue) Or IsNothing(sle.EditValue) Then
            Exit Sub
        End If
        If sle.EditValue = "TN" Then
            tungay.EditValue = getNgayDauThang(Today)
            denngay.EditValue = getNgayCuoiThang(Today)
        End If
        If sle.EditValue = "TT" Then
            ' AddMonths(-1) rolls across the year boundary, so in January this gives the whole of
            ' December of the previous year. Both ends come from the same shifted date, so they
            ' stay in one month.
            tungay.EditValue = getNgayDauThang(Date.Today.AddMonths(-1))
            denngay.EditValue = getNgayCuoiThang(Date.Today.AddMonths(-1))
        End If
        If sle.EditValue = "T1" Then
            ' Each T-code builds the first day of that month in the current year, then takes its
            ' bounds; T2 spans 28 or 29 days depending on the year.
            tungay.EditValue = getNgayDauThang(New Date(Date.Today.Year, 1, 1))
            denngay.EditValue = getNgayCuoiThang(New Date(Date.Today.Year, 1, 1))
        End If
        If sle.EditValue = "T2" Then
            tungay.EditValue = getNgayDauThang(New Date(Date.Today.Year, 2, 1))
            denngay.EditValue = getNgayCuoiThang(New Date(Date.Today.Year, 2, 1))
        End If
        If sle.EditValue = "T3" Then
            tungay.EditValue = getNgayDauThang(New Date(Date.Today.Year, 3, 1))
            denngay.EditValue = getNgayCuoiThang(New Date(Date.Today.Year, 3, 1))
        End If
        If sle.EditValue = "T4" Then
            tungay.EditValue = getNgayDauThang(New Date(Date.Today.Year, 4, 1))
            denngay.EditValue = getNgayCuoiThang(New Date(Date.Today.Year, 4, 1))
        End If
        If sle.EditValue = "T5" Then
            tungay.EditValue = getNgayDauThang(New Date(Date.Today.Year, 5, 1))
            denngay.EditValue = getNgayCuoiThang(New Date(Date.Today.Year, 5, 1))
        End If
        If sle.EditValue = "T6" Then
            tungay.EditValue = getNgayDauThang(New Date(Date.Today.Year, 6, 1))
            denngay.EditValue = getNgayCuoiThang(New Date(Date.Today.Year, 6, 1))
        End If
        If sle.EditValue = "T7" Then
            tungay.EditValue = getNgayDauThang(New Date(Date.Today.Year, 7, 1))
            denngay.EditValue = getNgayCuoiThang(New Date(Date.Today.Year, 7, 1))
        End If
        If sle.EditValue = "T8" Then
            tungay.EditValue = getNgayDauThang(New Date(Date.Today.Year, 8, 1))
            denngay.EditValue = getNgayCuoiThang(New Date(Date.Today.Year, 8, 1))
        End If
        If sle.EditValue = "T9" Then
            tungay.EditValue = getNgayDauThang(New Date(Date.Today.Year, 9, 1))
            denngay.EditValue = getNgayCuoiThang(New Date(Date.Today.Year, 9, 1))
        End If
        If sle.EditValue = "T10" Then
            tungay.EditValue = getNgayDauThang(New Date(Date.Today.Year, 10, 1))
            denngay.EditValue = getNgayCuoiThang(New Date(Date.Today.Year, 10, 1))
        End If
        If sle.EditValue = "T11" Then
            tungay.EditValue = getNgayDauThang(New Date(Date.Today.Year, 11, 1))
            denngay.EditValue = getNgayCuoiThang(New Date(Date.Today.Year, 11, 1))
        End If
        If sle.EditValue = "T12" Then
            tungay.EditValue = getNgayDauThang(New Date(Date.Today.Year, 12, 1))
            denngay.EditValue = getNgayCuoiThang(New Date(Date.Today.Year, 12, 1))
        End If
        If sle.EditValue = "All" Then
            ' The start of All is a constant while the end follows the current month, so the range
            ' grows over time.
            tungay.EditValue = New Date(2012, 1, 1)
            denngay.EditValue = getNgayCuoiThang(Today)
        End If
    End Sub
    ''' <summary>
    ''' Makes the focused editor in lc validate and post its pending value. It returns False when
    ''' validation fails and True when focus is not on a BaseEdit, so callers can test it before
    ''' saving.
    ''' </summary>
    Public Function setPostEditor(ByVal lc As LayoutControl) As Boolean
        Dim ctrl As Control = lc.ActiveControl
        ' While the user types, ActiveControl is the inner TextBoxMaskBox of a DevExpress editor;
        ' its Parent is the owning BaseEdit.
        If TypeOf ctrl Is TextBoxMaskBox Then ctrl = ctrl.Parent
        If TypeOf ctrl Is BaseEdit Then
            Return DirectCast(ctrl, BaseEdit).DoValidate()
        End If
        Return True
    End Function
    ''' <summary>
    ''' Gives every search lookup editor hosted in lc alternating light cyan rows in its popup grid
    ''' view; other editors and non-item layout entries are skipped.
    ''' </summary>
    Public Sub setAppearanceSearchLookupEdit(ByVal lc As LayoutControl, ByVal view As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim obj As Object
        For Each obj In lc.Items
            If TypeOf obj Is LayoutControlItem Then
                Dim item As LayoutControlItem = DirectCast(obj, LayoutControlItem)
                If TypeOf item.Control Is DevExpress.XtraEditors.BaseEdit Then
                    Dim u As DevExpress.XtraEditors.BaseEdit = DirectCast(item.Control, DevExpress.XtraEditors.BaseEdit)
                    If TypeOf u Is DaldaRel.DaldaRels.ISearchLookupEdit Then
                        DirectCast(u, DaldaRel.DaldaRels.ISearchLookupEdit).Properties.View.OptionsView.EnableAppearanceEvenRow = True
                        DirectCast(u, DaldaRel.DaldaRels.ISearchLookupEdit).Properties.View.Appearance.EvenRow.BackColor = Color.LightCyan
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Marks each supported editor that is already read-only with Tag "True" and removes it from
    ''' the tab order, so setReadonly will not make it editable. Editors that are not read-only stay
    ''' unmarked.
    ''' </summary>
    Public Sub setReadonlyTag(ByVal lc As LayoutControl)
        Dim obj As Object
        For Each obj In lc.Items
            If TypeOf obj Is LayoutControlItem Then
                Dim item As LayoutControlItem = DirectCast(obj, LayoutControlItem)
                If TypeOf item.Control Is DevExpress.XtraEditors.BaseEdit Then
                    Dim u As DevExpress.XtraEditors.BaseEdit = DirectCast(item.Control, DevExpress.XtraEditors.BaseEdit)
                    If TypeOf u Is DaldaRel.DaldaRels.ISearchLookupEdit Then
                        If DirectCast(u, DaldaRel.DaldaRels.ISearchLookupEdit).Properties.ReadOnly = True Then
                            DirectCast(u, DaldaRel.DaldaRels.ISearchLookupEdit).Properties.Tag = "True"
                            DirectCast(u, DaldaRel.DaldaRels.ISearchLookupEdit).TabStop = False
                        End If
                    End If
                    If TypeOf u Is DaldaRel.DaldaRels.ITextEdit Then
                        If DirectCast(u, DaldaRel.DaldaRels.ITextEdit).Properties.ReadOnly = True Then
                            DirectCast(u, DaldaRel.DaldaRels.ITextEdit).Properties.Tag = "True"
                            DirectCast(u, DaldaRel.DaldaRels.ITextEdit).TabStop = False
                        End If
                    End If
                    If TypeOf u Is DaldaRel.DaldaRels.IDateEdit Then
                        If DirectCast(u, DaldaRel.DaldaRels.IDateEdit).Properties.ReadOnly = True Then
                            DirectCast(u, DaldaRel.DaldaRels.IDateEdit).Properties.Tag = "True"
                            DirectCast(u, DaldaRel.DaldaRels.IDateEdit).TabStop = False
                        End If
                    End If
                    If TypeOf u Is DaldaRel.DaldaRels.IMeMoEdit Then
                        If DirectCast(u, DaldaRel.DaldaRels.IMeMoEdit).Properties.ReadOnly = True Then
                            DirectCast(u, DaldaRel.DaldaRels.IMeMoEdit).Properties.Tag = "True"
                            DirectCast(u, DaldaRel.DaldaRels.IMeMoEdit).TabStop = False
                        End If
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets every unmarked supported editor in lc to read-only (b True) or editable (b False),
    ''' while editors tagged "True" by setReadonlyTag keep their state. Tag is compared as an
    ''' Object, so an untagged editor counts as unmarked.
    ''' </summary>
    Public Sub setReadonly(ByVal lc As LayoutControl, ByVal b As Boolean)
        Dim obj As Object
        For Each obj In lc.Items
            If TypeOf obj Is LayoutControlItem Then
                Dim item As LayoutControlItem = DirectCast(obj, LayoutControlItem)
                If TypeOf item.Control Is DevExpress.XtraEditors.BaseEdit Then
                    Dim u As DevExpress.XtraEditors.BaseEdit = DirectCast(item.Control, DevExpress.XtraEditors.BaseEdit)
                    If TypeOf u Is DaldaRel.DaldaRels.ISearchLookupEdit Then
                        If DirectCast(u, DaldaRel.DaldaRels.ISearchLookupEdit).Properties.Tag <> "True" Then
                            DirectCast(u, DaldaRel.DaldaRels.ISearchLookupEdit).Properties.ReadOnly = b
                        End If
                        ' The drop-down button follows b even on tagged editors, so a permanently
                        ' read-only lookup or date editor shows its button again when b is False.
                        If b = True Then
                            DirectCast(u, DaldaRel.DaldaRels.ISearchLookupEdit).Properties.Buttons(0).Visible = False
                        Else
                            DirectCast(u, DaldaRel.DaldaRels.ISearchLookupEdit).Properties.Buttons(0).Visible = True
                        End If
                    End If
                    If TypeOf u Is DaldaRel.DaldaRels.ITextEdit Then
                        If DirectCast(u, DaldaRel.DaldaRels.ITextEdit).Properties.Tag <> "True" Then
                            DirectCast(u, DaldaRel.DaldaRels.ITextEdit).Properties.ReadOnly = b
                        End If
                    End If
                    If TypeOf u Is DaldaRel.DaldaRels.IDateEdit Then
                        If DirectCast(u, DaldaRel.DaldaRels.IDateEdit).Properties.Tag <> "True" Then
                            DirectCast(u, DaldaRel.DaldaRels.IDateEdit).Properties.ReadOnly = b
                        End If
                        If b = True Then
                            DirectCast(u, DaldaRel.DaldaRels.IDateEdit).Properties.Buttons(0).Visible = False
                        Else
                            DirectCast(u, DaldaRel.DaldaRels.IDateEdit).Properties.Buttons(0).Visible = True
                        End If
                    End If
                    If TypeOf u Is DaldaRel.DaldaRels.IMeMoEdit Then
                        If DirectCast(u, DaldaRel.DaldaRels.IMeMoEdit).Properties.Tag <> "True" Then
                            DirectCast(u, DaldaRel.DaldaRels.IMeMoEdit).Properties.ReadOnly = b
                        End If
                    End If
                End If
            End If
        Next
    End Sub
    Public Sub setVisible(ByVal lc As LayoutControl, ByVal b As Boolean)
        Dim obj As Object
        For Each obj In lc.Items
            If TypeOf obj Is LayoutControlItem Then
                Dim item As LayoutControlItem = DirectCast(obj, LayoutControlItem)
                Dim u As Control = item.Control
            End If
        Next
    End Sub

    ''' <summary>
    ''' Spells a string of decimal digits as Vietnamese words with the first letter capitalised. It
    ''' reads digits from the right in groups of three (units So1, tens So2, hundreds za) and
    ''' prepends each word, so num_text grows from the least significant end. A non-digit character
    ''' makes the numeric conversion throw. Example: "1234" gives "Một ngàn hai trăm ba mươi tư".
    ''' </summary>
    Function NumToText(ByVal s As String) As String
        Dim So1, So2, i, za As Integer
        Dim chu() As String, bo() As String
        ' Digit words, indexed by digit value.
        chu = New String() {"không", "một", "hai", "ba", "bốn", "năm", "sáu", "bảy", "tám", "chín"}
        ' Special forms: lẻ for a zero tens digit before a unit, mốt/tư/lăm as units after a tens
        ' digit, mười for a tens digit of one, mươi after tens above one.
        bo = New String() {"lẻ", "mốt", "tư", "lăm", "mười", "mươi"}
        Dim cc() As String
        ' Scale word for each three-digit group; index 0 is the units group and has no word.
        cc = New String() {"", "ngàn", "triệu", "tỷ"}
        Dim num As Integer, num_text As String
        num_text = ""
        Dim zz As Integer
        zz = Len(s)
        Dim j As Integer
        ' Strips leading zeros. The j = 0 pass leaves s unchanged and each later pass drops one
        ' leading zero, so "007" becomes "007", then "07", then "7". An all-zero input keeps one
        ' zero, which the next check catches.
        For j = 0 To zz - 1
            If Left(s, 1) = "0" Then
                s = Right(s, zz - j)
            End If
        Next
        If s = "0" Then
            Return chu(0)
        End If
        num = Len(s)
        If num = 0 Then
            num_text = ""
        Else
            i = 0
            While num > 0
                ' Mid is 1-based, so position num is the rightmost unread digit; Int turns the
                ' one-character string into a number.
                So1 = CInt(Int(Mid(s, num, 1)))
                num = num - 1
                If num > 0 Then
                    So2 = CInt(Int(Mid(s, num, 1)))
                Else
                    ' -1 marks a missing digit; it ends the loop once this group's remaining words
                    ' are written.
                    So2 = -1
                End If
                num = num - 1
                If num > 0 Then
                    za = CInt(Int(Mid(s, num, 1)))
                Else
                    za = -1
                End If
                num = num - 1
                ' A scale word is added only for a non-zero group, except tỷ, which is always
                ' kept. So "1000000000000" reads "Một ngàn tỷ" instead of losing the billions
                ' word.
                If So1 > 0 Or So2 > 0 Or za > 0 Or i = 3 Then
                    num_text = cc(i) + " " + num_text
                End If
                i = i + 1
                ' After tỷ the scale cycles back to ngàn, giving ngàn tỷ, triệu tỷ and so on for
                ' longer inputs.
                If i > 3 Then
                    i = 1
                End If
                ' Unit words depend on the tens digit: 21 gives mốt, 24 gives tư, and 15 and 25
                ' give lăm, while 11 and 14 keep một and bốn.
                If So1 = 1 And So2 > 1 Then
                    num_text = bo(1) + " " + num_text
                Else
                    If So1 = 4 And So2 > 1 Then
                        num_text = bo(2) + " " + num_text
                    Else
                        If So1 = 5 And So2 > 0 Then
                            num_text = bo(3) + " " + num_text
                        Else
                            If So1 > 0 Then
                                num_text = chu(So1) + " " + num_text
                            End If
                        End If
                    End If
                End If
                If So2 < 0 Then
                    Exit While
                End If
                ' A zero tens digit before a non-zero unit inserts lẻ, as in 105 giving một trăm
                ' lẻ năm; a group ending in 00 adds nothing here.
                If So2 = 0 And So1 > 0 Then
                    num_text = bo(0) + " " + num_text
                Else
                    If So2 = 1 Then
                        num_text = bo(4) + " " + num_text
                    Else
                        If So2 > 1 Then
                            num_text = chu(So2) + " " + bo(5) + " " + num_text
                        End If
                    End If
                End If
                If za < 0 Then
                    Exit While
                End If
                ' Hundreds are spoken whenever the group is non-zero, even as không trăm, so 1005
                ' reads một ngàn không trăm lẻ năm.
                If za > 0 Or So2 > 0 Or So1 > 0 Then num_text = chu(za) + " trăm " + num_text
            End While
        End If

        For i = 1 To 3
            num_text = num_text.Replace(cc(i), cc(i) + "")
        Next

        num_text = num_text.Replace(", " + cc(3), " " + cc(3))
        ' Removes the spaces left at the ends by the units group's empty scale word.
        num_text = Trim(num_text)
        num_text = num_text.TrimEnd(","c)
        If Len(num_text) > 0 Then
            ' Capitalises only the first character; the rest keeps its case.
            num_text = UCase(Left(num_text, 1)) & Microsoft.VisualBasic.Right(num_text, Len(num_text) - 1)
        End If
        Return num_text
    End Function

End Module
End Namespace
