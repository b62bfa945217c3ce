' Stand-in for the DevExpress WinForms controls, which cannot be had here: the few types and
' members that clsFind's forms use, built on Windows Forms. The grid shows its data source in a
' DataGridView and the bars put their items on the form as tool strip buttons; the look and feel,
' the repository items and the appearance settings only hold what the designer sets.

Namespace XtraEditors
    Public Class XtraForm
        Inherits Form
    End Class

    Public Class SimpleButton
        Inherits Button
    End Class
End Namespace

Namespace XtraEditors.Controls
    Public Class EditorButton
    End Class
End Namespace

Namespace XtraEditors.Repository
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property AutoHeight As Boolean = True
        Public Property Name As String

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItem

        Public ReadOnly Property Buttons As New List(Of Controls.EditorButton)
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
    End Class
End Namespace

Namespace LookAndFeel
    Public Class LookAndFeelSettings
        Public Property SkinName As String
    End Class

    Public Class DefaultLookAndFeel
        Inherits Component

        Public ReadOnly Property LookAndFeel As New LookAndFeelSettings

        ''' <summary>
        ''' The skin name is only stored here, while the real DefaultLookAndFeel applies its skin to
        ''' the program's DevExpress forms and controls.
        ''' </summary>
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace

Namespace Utils
    Public Enum HorzAlignment
        [Default]
        Center
    End Enum
End Namespace

Namespace Data
    Public Enum UnboundColumnType
        Bound
        [Integer]
    End Enum
End Namespace

Namespace XtraBars
    Public Enum BarDockStyle
        None
        Top
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    Public Class BarItem
        Inherits Component

        Public Property Caption As String
        Public Property Id As Integer
        Public Property Name As String
        Public Event ItemClick As ItemClickEventHandler

        Friend Sub RaiseItemClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs())
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem

        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub
    End Class

    Public Class BarOptions
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    Public Class Bar
        Public Property BarName As String
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public Property Text As String
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
    End Class

    Public Class BarDockControl
        Inherits Control
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Public Property Form As Control
        Public Property MainMenu As Bar
        Public Property MaxItemId As Integer
        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property RepositoryItems As New List(Of XtraEditors.Repository.RepositoryItem)

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ' Once the designer has set everything, each bar becomes a tool strip on the form.
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' Form must be set before EndInit, or Form.Controls throws. Each bar becomes a tool
            ' strip docked at the top whatever its DockStyle, DockRow or DockCol, and each link
            ' becomes a text-only button whose click raises that item's ItemClick. MainMenu, the
            ' dock controls and the bar options are never read, while the real BarManager lays its
            ' bars out in its dock controls.
            For Each b As Bar In Bars
                Dim strip As New ToolStrip With {.Dock = DockStyle.Top}
                For Each link As LinkPersistInfo In b.LinksPersistInfo
                    Dim item As BarItem = link.Item
                    strip.Items.Add(item.Caption, Nothing, Sub() item.RaiseItemClick())
                Next
                Form.Controls.Add(strip)
            Next
        End Sub
    End Class
End Namespace

Namespace XtraGrid.Columns
    Public Class OptionsColumn
        Public Property [ReadOnly] As Boolean
    End Class

    Public Class AppearanceOptions
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As Utils.HorzAlignment
    End Class

    Public Class AppearanceObject
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class

    Public Class GridColumn
        Inherits Component

        Public Property Caption As String
        Public Property FieldName As String
        Public Property Name As String
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer = 75
        Public Property UnboundType As Data.UnboundColumnType
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
    End Class

    Public Class GridColumnCollection
        Inherits ObjectModel.Collection(Of GridColumn)

        Public Sub AddRange(ByVal columns As GridColumn())
            For Each c As GridColumn In columns
                Add(c)
            Next
        End Sub
    End Class
End Namespace

Namespace XtraGrid.Views.Base
    Public Class BaseView
        Inherits Component
    End Class
End Namespace

Namespace XtraGrid.Views.Grid
    Public Class OptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class OptionsView
        ''' <summary>
        ''' Only stored: no filter row appears above the grid, unlike XtraGrid, where True adds one.
        ''' </summary>
        Public Property ShowAutoFilterRow As Boolean
        Public Property ShowGroupPanel As Boolean = True
    End Class

    Public Class GridView
        Inherits Base.BaseView
        Implements ISupportInitialize

        Public Property GridControl As GridControl
        Public Property Name As String
        Public ReadOnly Property Columns As New Columns.GridColumnCollection
        Public ReadOnly Property OptionsBehavior As New OptionsBehavior
        Public ReadOnly Property OptionsView As New OptionsView

        ' The row that has the focus: the index of the grid row of the current cell, or -1.
        Public Property FocusedRowHandle As Integer
            Get
                ' With no current cell this gives -1, while XtraGrid gives
                ' GridControl.InvalidRowHandle, and in XtraGrid -1 can be a group row. The setter
                ' throws where that grid row does not exist or no column is visible.
                Dim cell As DataGridViewCell = GridControl.Grid.CurrentCell
                Return If(cell Is Nothing, -1, cell.RowIndex)
            End Get
            Set(ByVal value As Integer)
                Dim grid As DataGridView = GridControl.Grid
                Dim first As DataGridViewColumn = grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible)
                grid.CurrentCell = grid.Rows(value).Cells(first.Index)
            End Set
        End Property

        ' The data row shown on the grid row rowHandle, as the grid is sorted now; Nothing where no row is there.
        Public Function GetDataRow(ByVal rowHandle As Integer) As DataRow
            Dim grid As DataGridView = GridControl.Grid
            If rowHandle < 0 OrElse rowHandle >= grid.Rows.Count Then Return Nothing
            Return DirectCast(grid.Rows(rowHandle).DataBoundItem, DataRowView).Row
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace XtraGrid
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False,
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
        Private m_DataSource As DataTable

        Public Property MainView As Views.Base.BaseView
        Public ReadOnly Property ViewCollection As New List(Of Views.Base.BaseView)
        Public ReadOnly Property RepositoryItems As New List(Of XtraEditors.Repository.RepositoryItem)

        Public Sub New()
            Controls.Add(Grid)
            AddHandler Grid.DoubleClick, Sub(sender, e) OnDoubleClick(e)
        End Sub

        ' Shows the table in the main view's columns, by VisibleIndex; a view with no columns
        ' first gets one column for each field of the table.
        Public Property DataSource As Object
            Get
                Return m_DataSource
            End Get
            Set(ByVal value As Object)
                ' Only a DataTable is taken here, and any other source throws
                ' InvalidCastException, while GridControl also binds lists and other list sources.
                ' MainView must be a GridView for the next cast.
                m_DataSource = DirectCast(value, DataTable)
                Dim view As Views.Grid.GridView = DirectCast(MainView, Views.Grid.GridView)
                If view.Columns.Count = 0 Then
                    For Each field As DataColumn In m_DataSource.Columns
                        view.Columns.Add(New Columns.GridColumn With {.FieldName = field.ColumnName,
                            .Caption = field.ColumnName, .Visible = True, .VisibleIndex = view.Columns.Count})
                    Next
                End If
                For Each column As Columns.GridColumn In view.Columns.OrderBy(Function(c) If(c.Visible, c.VisibleIndex, Integer.MaxValue))
                    Dim shown As DataGridViewColumn
                    If m_DataSource.Columns(column.FieldName).DataType Is GetType(Boolean) Then
                        shown = New DataGridViewCheckBoxColumn()
                    Else
                        shown = New DataGridViewTextBoxColumn()
                    End If
                    shown.DataPropertyName = column.FieldName
                    shown.HeaderText = column.Caption
                    shown.Width = column.Width
                    shown.Visible = column.Visible
                    shown.ReadOnly = column.OptionsColumn.ReadOnly OrElse Not view.OptionsBehavior.Editable
                    Grid.Columns.Add(shown)
                Next
                Grid.DataSource = m_DataSource
                ' As in XtraGrid, the first row has the focus once there are rows.
                AddHandler m_DataSource.DefaultView.ListChanged,
                    Sub() If Grid.CurrentCell Is Nothing AndAlso Grid.Rows.Count > 0 Then view.FocusedRowHandle = 0
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
