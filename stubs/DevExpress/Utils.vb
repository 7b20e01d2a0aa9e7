' Stands in for DevExpress: the small shared types of DevExpress.Utils, DevExpress.LookAndFeel and
' DevExpress.Data that every other part of this stand-in uses.
Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum FormatType
        DateTime = 2
    End Enum

    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
        ''' <summary>
        ''' Format here always gives the current culture and cannot be set, unlike DevExpress, where
        ''' FormatInfo.Format is a settable format provider.
        ''' </summary>
        Public ReadOnly Property Format As IFormatProvider
            Get
                Return Globalization.CultureInfo.CurrentCulture
            End Get
        End Property
        Public Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If FormatString <> "" AndAlso TypeOf value Is IFormattable Then
                Return DirectCast(value, IFormattable).ToString(FormatString, Format)
            End If
            Return value.ToString()
        End Function
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseImage As Boolean
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property Font As Font
        Public Property Image As Image
        Public ReadOnly Property Options As New AppearanceOptions
    End Class

    Public Class DXMouseEventArgs
        Inherits MouseEventArgs
        Public Sub New(e As MouseEventArgs)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
        End Sub
        Public Property Handled As Boolean
    End Class

    Public Class ImageCollectionStreamer
    End Class

    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize
        Public Property ImageStream As ImageCollectionStreamer
        Public ReadOnly Property Images As New ImageCollectionImages()
        ''' <summary>
        ''' The body is empty, so the collection stays empty, unlike DevExpress, which adds the
        ''' image under the given name at the given index.
        ''' </summary>
        Public Sub InsertImage(image As Image, name As String, resourceType As Type, index As Integer)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public NotInheritable Class CategoryName
        Public Const Properties As String = "Properties"
        Public Const Behavior As String = "Behavior"
    End Class

    <AttributeUsage(AttributeTargets.All)>
    Public Class DXCategoryAttribute
        Inherits CategoryAttribute
        Public Sub New(category As String)
            MyBase.New(category)
        End Sub
    End Class

    ''' <summary>The images of an ImageCollection (nothing reads them back).</summary>
    Public Class ImageCollectionImages
        Public Sub SetKeyName(index As Integer, name As String)
        End Sub
    End Class
End Namespace

Namespace DevExpress.Utils.Menu
    Public Class DXMenuItem
        Public Sub New(caption As String, click As EventHandler)
            Me.Caption = caption
            If click IsNot Nothing Then AddHandler Me.Click, click
        End Sub
        Public Property Caption As String
        Public Property Tag As Object
        Public Property Enabled As Boolean = True
        Public Event Click As EventHandler
        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class DXMenuItemCollection
        Inherits Collections.ObjectModel.Collection(Of DXMenuItem)
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    Public Class UserLookAndFeel
        Public Shared ReadOnly [Default] As New UserLookAndFeel
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum UnboundColumnType
        Bound = 0
        [Decimal] = 2
        [Boolean] = 5
    End Enum

    Public Class SelectionChangedEventArgs
        Inherits EventArgs
        Public Sub New(action As CollectionChangeAction, controllerRow As Integer)
            Me.Action = action
            Me.ControllerRow = controllerRow
        End Sub
        Public ReadOnly Property Action As CollectionChangeAction
        Public ReadOnly Property ControllerRow As Integer
    End Class

End Namespace

Namespace DevExpress.Data.Filtering
    Public MustInherit Class CriteriaOperator
        ''' <summary>True when the row's values pass this criterion.</summary>
        Public MustOverride Function Fit(getValue As Func(Of String, Object)) As Boolean
    End Class

    Public Enum BinaryOperatorType
        Equal = 0
        Greater = 2
        Less = 3
        LessOrEqual = 4
        GreaterOrEqual = 5
        [Like] = 6
    End Enum

    Public Class BinaryOperator
        Inherits CriteriaOperator
        Public Sub New(propertyName As String, value As Object, type As BinaryOperatorType)
            Me.PropertyName = propertyName
            Me.Value = value
            Me.OperatorType = type
        End Sub
        Public ReadOnly Property PropertyName As String
        Public ReadOnly Property Value As Object
        Public ReadOnly Property OperatorType As BinaryOperatorType
        Public Overrides Function Fit(getValue As Func(Of String, Object)) As Boolean
            Dim v = getValue(PropertyName)
            If v Is Nothing OrElse IsDBNull(v) Then Return False
            If OperatorType = BinaryOperatorType.Like Then
                ' Like only trims % from both ends and tests for a case-insensitive substring, so
                ' a Value of "ab%" also matches "xabc", unlike DevExpress, where % marks a
                ' wildcard at that position and "ab%" only matches text starting with ab.
                Return CStr(v).IndexOf(CStr(Value).Trim("%"c), StringComparison.CurrentCultureIgnoreCase) >= 0
            End If
            Dim c As Integer
            Try
                c = Comparer.Default.Compare(v, Convert.ChangeType(Value, v.GetType()))
            Catch ex As Exception
                Return False
            End Try
            Select Case OperatorType
                Case BinaryOperatorType.Equal : Return c = 0
                Case BinaryOperatorType.Greater : Return c > 0
                Case BinaryOperatorType.Less : Return c < 0
                Case BinaryOperatorType.LessOrEqual : Return c <= 0
                Case Else : Return c >= 0
            End Select
        End Function
    End Class
End Namespace
