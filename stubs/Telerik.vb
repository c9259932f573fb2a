' Stand-in for Telerik UI for WinForms (Telerik.WinControls, Telerik.WinControls.UI), which no
' registry serves: only the members that Smartstock's forms use, built on the WinForms controls.
' What the designers only set (themes, elements, screen tips, layout hints) is kept and not used.
Imports System.ComponentModel
Imports System.Globalization

Namespace Global.Telerik.WinControls

    Public Enum ElementVisibility
        Visible
        Hidden
        Collapsed
    End Enum

    Public Enum RadAutoSizeMode
        FitToAvailableSize
        WrapAroundChildren
    End Enum

    ''' <summary>The element tree's root: its settings are accepted and not drawn.</summary>
    Public Class RadElement
        Public Property ApplyShapeToControl As Boolean
        Public Property StretchHorizontally As Boolean
        Public Property StretchVertically As Boolean
        Public Property StringAlignment As Drawing.StringAlignment
        Public Property Visibility As ElementVisibility
        Public Property AutoSizeMode As RadAutoSizeMode
        Public Property ToolTipText As String
        Public ReadOnly Property DataBindings As New List(Of Binding)
    End Class

    Public Class RadItem
        Public Property Name As String
        Public Property Margin As Padding
        Public Property Alignment As ContentAlignment
        Public Property TextAlignment As ContentAlignment
        Public Property TextImageRelation As TextImageRelation
        Public Property CanFocus As Boolean
        Public Property [Class] As String
        Public Property StretchHorizontally As Boolean
    End Class

    Public Class RadForm
        Inherits Form
        Implements ISupportInitialize
        Public Property ThemeName As String
        Public ReadOnly Property RootElement As New RadElement
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Global.Telerik.WinControls.UI

    Public Enum MaskType
        None
        Numeric
    End Enum

    Public Enum TabScrollButtonsPosition
        LeftTop
        RightBottom
    End Enum

    Public Class RadOffice2007ScreenTipElement
        Public Property Name As String
        Public Property Description As String
        Public Property TemplateType As Type
    End Class

    Public Class RadLabel
        Inherits Label
        Implements ISupportInitialize
        Public ReadOnly Property RootElement As New RadElement
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadTextBox
        Inherits TextBox
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadMaskedEditBox
        Inherits RadTextBox
        Public Property Culture As CultureInfo
        Public Property Mask As String
        Public Property MaskType As MaskType
        Public Property Value As Object
    End Class

    Public Class RadDateTimePicker
        Inherits DateTimePicker
        Implements ISupportInitialize
        Public Property Culture As CultureInfo

        ''' <summary>Text that is no date (the designer's placeholder) leaves the value as it is.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                If IsDate(value) Then MyBase.Text = value
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadComboBox
        Inherits ComboBox
        Implements ISupportInitialize
        Public ReadOnly Property RootElement As New RadElement

        ''' <summary>Keeps the bound list's current row selected when its items are loaded again.</summary>
        Protected Overrides Sub SetItemsCore(ByVal items As IList)
            MyBase.SetItemsCore(items)
            If SelectedIndex < 0 AndAlso DataManager IsNot Nothing AndAlso DataManager.Position >= 0 Then SelectedIndex = DataManager.Position
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The main window's entry bar: a panel whose Enabled greys every entry in it.</summary>
    Public Class RadPanelBar
        Inherits FlowLayoutPanel
    End Class

    ''' <summary>A tab: its page holds ContentPanel, and choosing the tab raises its Click.</summary>
    Public Class TabItem
        Inherits RadItem
        Friend ReadOnly Page As New TabPage
        Public ReadOnly ContentPanel As New Panel With {.Dock = DockStyle.Fill}
        Public Event Click As EventHandler

        Public Sub New()
            Page.Controls.Add(ContentPanel)
        End Sub

        Public Property Text As String
            Get
                Return Page.Text
            End Get
            Set(ByVal value As String)
                Page.Text = value
            End Set
        End Property

        Public Property IsSelected As Boolean
            Get
                Return Page.Parent IsNot Nothing AndAlso CType(Page.Parent, TabControl).SelectedTab Is Page
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Page.Parent IsNot Nothing Then CType(Page.Parent, TabControl).SelectedTab = Page
            End Set
        End Property

        Friend Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class RadItemCollection
        Inherits List(Of RadItem)
        Private ReadOnly strip As TabControl

        Friend Sub New(ByVal owner As TabControl)
            strip = owner
        End Sub

        Public Shadows Sub AddRange(ByVal items() As RadItem)
            MyBase.AddRange(items)
            For Each item As TabItem In items
                strip.TabPages.Add(item.Page)
            Next
        End Sub
    End Class

    Public Class RadTabStrip
        Inherits TabControl
        Implements ISupportInitialize
        Public ReadOnly Items As New RadItemCollection(Me)
        Public Property ScrollOffsetStep As Integer
        Public Property TabScrollButtonsPosition As TabScrollButtonsPosition

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            For Each item As TabItem In Items
                If item.Page Is SelectedTab Then item.PerformClick()
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
    Public Class CurrentRowChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class GridViewCollectionChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class GridViewDataColumn
        Public Property FieldName As String
        Public Property FieldAlias As String
        Public Property HeaderText As String
        Public Property UniqueName As String
        Public Property IsAutoGenerated As Boolean
        Public Property IsVisible As Boolean = True
        Public Property Width As Integer = 100
        Public Property TextAlignment As ContentAlignment
        Public Property DataType As Type
        Public Property FormatString As String
        Friend Column As DataGridViewColumn

        Public Sub BestFit()
            If Column IsNot Nothing AndAlso Column.DataGridView IsNot Nothing Then Column.DataGridView.AutoResizeColumn(Column.Index)
        End Sub
    End Class

    Public Class GridViewTextBoxColumn
        Inherits GridViewDataColumn
    End Class

    Public Class GridViewDecimalColumn
        Inherits GridViewDataColumn
    End Class

    Public Class GridViewDateTimeColumn
        Inherits GridViewDataColumn
    End Class

    Public Class GridViewTemplate
        Implements ISupportInitialize
        Public ReadOnly Columns As New List(Of GridViewDataColumn)
        Public Property AllowAddNewRow As Boolean
        Public Property AllowDeleteRow As Boolean
        Public Property AllowEditRow As Boolean
        Public Property EnableFiltering As Boolean
        Public Property EnableSorting As Boolean
        Public Property Caption As String
        Public Property DataMember As String
        Public Property DataSource As Object
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GridViewCellInfo
        Public ReadOnly Value As Object

        Friend Sub New(ByVal value As Object)
            Me.Value = value
        End Sub
    End Class

    Public Class GridViewInfo
        Public ReadOnly CurrentIndex As Integer

        Friend Sub New(ByVal index As Integer)
            CurrentIndex = index
        End Sub
    End Class

    ''' <summary>One shown row: Cells(name or column index) reads the bound item's field.</summary>
    Public Class GridViewRowInfo
        Public ReadOnly Index As Integer
        Public ReadOnly DataBoundItem As Object
        Private ReadOnly columns As List(Of GridViewDataColumn)

        Friend Sub New(ByVal grid As RadGridView, ByVal index As Integer, ByVal item As Object)
            Me.Index = index
            DataBoundItem = item
            If grid IsNot Nothing Then columns = grid.Columns
        End Sub

        Public ReadOnly Property ViewInfo As GridViewInfo
            Get
                Return New GridViewInfo(Index)
            End Get
        End Property

        Public ReadOnly Property Cells As GridViewRowInfo
            Get
                Return Me
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As Object) As GridViewCellInfo
            Get
                Dim column As GridViewDataColumn = If(TypeOf key Is String, columns.Find(Function(c) String.Equals(c.UniqueName, key, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(c.FieldName, key, StringComparison.OrdinalIgnoreCase)), columns(CInt(key)))
                Return New GridViewCellInfo(TypeDescriptor.GetProperties(DataBoundItem).Find(column.FieldName, True).GetValue(DataBoundItem))
            End Get
        End Property
    End Class

    Public Class GridViewNewRowInfo
        Inherits GridViewRowInfo

        Private Sub New()
            MyBase.New(Nothing, -1, Nothing)
        End Sub
    End Class

    ''' <summary>
    ''' Shows its DataSource (a DataTable, or an array whose Nothing slots are left out) in a read-only
    ''' DataGridView, through the designer's columns, or else through columns taken from the source.
    ''' </summary>
    Public Class RadGridView
        Inherits Panel
        Implements ISupportInitialize
        ''' <summary>
        ''' The grid is always read-only, with no new-row line and no deleting, whatever the
        ''' template's AllowAddNewRow, AllowEditRow and AllowDeleteRow say. Telerik's RadGridView
        ''' applies those settings and allows adding, editing and deleting by default.
        ''' </summary>
        Private ReadOnly view As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .AutoGenerateColumns = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
        Private source As Object
        Private generated As Boolean
        Private lastRow As Integer = -1
        Public ReadOnly Property MasterGridViewTemplate As New GridViewTemplate
        Public ReadOnly Property RootElement As New RadElement
        Public Property ThemeName As String
        Public Property DataMember As String
        Public Event CurrentRowChanged(ByVal sender As Object, ByVal e As CurrentRowChangedEventArgs)
        Public Event RowsChanged(ByVal sender As Object, ByVal e As GridViewCollectionChangedEventArgs)

        Public Sub New()
            Controls.Add(view)
            AddHandler view.CurrentCellChanged, AddressOf ViewCurrentCellChanged
            AddHandler view.CellClick, Sub(s, e) OnClick(EventArgs.Empty)
            AddHandler view.MouseEnter, Sub(s, e) OnMouseEnter(EventArgs.Empty)
        End Sub

        Public ReadOnly Property Columns As List(Of GridViewDataColumn)
            Get
                Return MasterGridViewTemplate.Columns
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Dim shown As Object = value
                If TypeOf value Is Array Then
                    Dim items() As Object = CType(value, Array).Cast(Of Object).Where(Function(o) o IsNot Nothing).ToArray
                    shown = Array.CreateInstance(value.GetType.GetElementType, items.Length)
                    Array.Copy(items, CType(shown, Array), items.Length)
                End If
                Dim fields As PropertyDescriptorCollection = ListBindingHelper.GetListItemProperties(shown)
                If Columns.Count = 0 OrElse generated Then
                    Columns.Clear()
                    For Each field As PropertyDescriptor In fields
                        Columns.Add(New GridViewTextBoxColumn With {.FieldName = field.Name, .UniqueName = field.Name, .HeaderText = field.Name})
                    Next
                    generated = True
                End If
                view.DataSource = Nothing
                view.Columns.Clear()
                For Each c As GridViewDataColumn In Columns
                    Dim field As PropertyDescriptor = fields.Find(c.FieldName, True)
                    c.Column = New DataGridViewTextBoxColumn With {.DataPropertyName = If(field Is Nothing, c.FieldName, field.Name), .Name = c.UniqueName, .HeaderText = c.HeaderText, .Visible = c.IsVisible, .Width = c.Width}
                    If c.FormatString IsNot Nothing Then c.Column.DefaultCellStyle.Format = c.FormatString.Replace("{0:", "").TrimEnd("}"c)
                    view.Columns.Add(c.Column)
                Next
                view.DataSource = shown
                lastRow = -1
                RaiseEvent RowsChanged(Me, New GridViewCollectionChangedEventArgs)
                ViewCurrentCellChanged(view, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                Return view.RowCount
            End Get
        End Property

        Public ReadOnly Property Rows As List(Of GridViewRowInfo)
            Get
                Return Enumerable.Range(0, view.RowCount).Select(Function(i) New GridViewRowInfo(Me, i, view.Rows(i).DataBoundItem)).ToList
            End Get
        End Property

        Public Property CurrentRow As GridViewRowInfo
            Get
                If view.CurrentRow Is Nothing Then Return Nothing
                Return New GridViewRowInfo(Me, view.CurrentRow.Index, view.CurrentRow.DataBoundItem)
            End Get
            Set(ByVal value As GridViewRowInfo)
                view.CurrentCell = view.Rows(value.Index).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
            End Set
        End Property

        Private Sub ViewCurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim index As Integer = If(view.CurrentRow Is Nothing, -1, view.CurrentRow.Index)
            If index <> lastRow Then
                lastRow = index
                RaiseEvent CurrentRowChanged(Me, New CurrentRowChangedEventArgs)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
