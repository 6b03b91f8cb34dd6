' Stand-in for DevExpress XtraGrid (a replacement, not the real product): GridControl is a
' DataGridView; its views lay out the bound columns, show cells through each column's editor and
' report the focused row.

Namespace DevExpress.XtraGrid

    Public Enum FormatConditionEnum
        None
        Equal
    End Enum

    Public Class StyleFormatCondition
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property Column As GridColumn
        Public Property Condition As FormatConditionEnum
        Public Property Value1 As Object
    End Class

    Public Class NavigatorButton
        Public Property Visible As Boolean = True
    End Class

    Public Class NavigatorButtons
        Public ReadOnly Property Append As New NavigatorButton
        Public ReadOnly Property Remove As New NavigatorButton
    End Class

    Public Class ControlNavigator
        Public Property Name As String = ""
        Public ReadOnly Property Buttons As New NavigatorButtons
    End Class

    Public Class GridControl
        Inherits DataGridView

        Private _mainView As BaseView

        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property EmbeddedNavigator As New ControlNavigator

        Public Sub New()
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End Sub

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(ByVal value As BaseView)
                _mainView = value
                value.GridControl = Me
            End Set
        End Property

        Public ReadOnly Property IsFocused As Boolean
            Get
                Return ContainsFocus
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Enum FixedStyle
        None
        Left
        Right
    End Enum

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property AllowMove As Boolean = True
    End Class

    Public Class GridColumn
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Name As String = ""
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer = 75
        Public Property ColumnEdit As RepositoryItem
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property OptionsColumn As New OptionsColumn

        ''' <summary>The text that the grid shows for a value of this column.</summary>
        Public Function GetDisplayText(ByVal value As Object) As String
            If ColumnEdit IsNot Nothing Then Return ColumnEdit.GetDisplayText(value)
            If DisplayFormat.FormatString <> "" AndAlso TypeOf value Is IFormattable Then
                Return DirectCast(value, IFormattable).ToString(DisplayFormat.FormatString, Nothing)
            End If
            Return Convert.ToString(value)
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)

        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                Return Me.FirstOrDefault(Function(column) column.FieldName = fieldName)
            End Get
        End Property

        Public Sub AddRange(ByVal columns As GridColumn())
            For Each column As GridColumn In columns
                Add(column)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer

        Public Sub New(ByVal prevFocusedRowHandle As Integer, ByVal focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub
    End Class

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Overridable Property GridControl As GridControl

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class OptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class OptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
    End Class

    Public Class OptionsPrint
        Public Property AutoWidth As Boolean = True
    End Class

    ''' <summary>
    ''' These view options are only stored, and the DataGridView never shows a group panel or
    ''' honours ColumnAutoWidth through them, unlike DevExpress.
    ''' </summary>
    Public Class OptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property HeaderPanel As New AppearanceObject
    End Class

    ''' <summary>Shows the bound rows in its visible columns and reports the focused row.</summary>
    Public Class GridView
        Inherits BaseView

        Private WithEvents Grid As GridControl
        Private _focusedRowHandle As Integer = -999999

        Public Event Click As EventHandler
        Public Event FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs)

        Public ReadOnly Property Columns As New GridColumnCollection
        ''' <summary>
        ''' Format conditions are stored but never applied to cells in this stub, unlike DevExpress,
        ''' where a matching condition changes the cell's appearance.
        ''' </summary>
        Public ReadOnly Property FormatConditions As New List(Of StyleFormatCondition)
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property OptionsBehavior As New OptionsBehavior
        Public ReadOnly Property OptionsCustomization As New OptionsCustomization
        Public ReadOnly Property OptionsPrint As New OptionsPrint
        Public ReadOnly Property OptionsView As New OptionsView

        Public Overrides Property GridControl As GridControl
            Get
                Return Grid
            End Get
            Set(ByVal value As GridControl)
                Grid = value
            End Set
        End Property

        ''' <summary>The columns that the grid shows, in the order it shows them.</summary>
        Public Overridable Function VisibleColumns() As List(Of GridColumn)
            Return Columns.Where(Function(column) column.Visible).OrderBy(Function(column) column.VisibleIndex).ToList
        End Function

        Public Overrides Sub EndInit()
            ' The DataGridView columns are built only here, from the columns visible at that
            ' moment, so later changes to Columns, captions, widths or visibility do not show,
            ' unlike DevExpress, which updates the layout as columns change.
            Grid.Columns.Clear()
            For Each column As GridColumn In VisibleColumns()
                Grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = column.FieldName, .DataPropertyName = column.FieldName,
                    .HeaderText = column.Caption, .Width = column.Width, .Tag = column})
            Next
            Grid.ReadOnly = Not OptionsBehavior.Editable
        End Sub

        Private Sub Grid_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles Grid.CellFormatting
            Dim column As GridColumn = TryCast(Grid.Columns(e.ColumnIndex).Tag, GridColumn)
            If column IsNot Nothing Then
                e.Value = column.GetDisplayText(e.Value)
                e.FormattingApplied = True
            End If
        End Sub

        Private Sub Grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.Click
            RaiseEvent Click(Me, e)
        End Sub

        Private Sub Grid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.CurrentCellChanged
            Dim previous As Integer = _focusedRowHandle
            _focusedRowHandle = FocusedRowHandle
            If previous <> _focusedRowHandle Then
                RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(previous, _focusedRowHandle))
            End If
        End Sub

        ''' <summary>The grid row that has the focus, or -999999 when none has.</summary>
        Public ReadOnly Property FocusedRowHandle As Integer
            Get
                If Grid Is Nothing OrElse Grid.CurrentRow Is Nothing Then Return -999999
                Return Grid.CurrentRow.Index
            End Get
        End Property

        ''' <summary>The index in its DataTable of the row that a grid row shows.</summary>
        Public Function GetDataSourceRowIndex(ByVal rowHandle As Integer) As Integer
            Dim row As DataRow = DirectCast(Grid.Rows(rowHandle).DataBoundItem, DataRowView).Row
            Return row.Table.Rows.IndexOf(row)
        End Function

        Public Function GetFocusedRowCellValue(ByVal fieldName As String) As Object
            If Grid.CurrentRow Is Nothing Then Return Nothing
            Return DirectCast(Grid.CurrentRow.DataBoundItem, DataRowView)(fieldName)
        End Function

        ''' <summary>
        ''' Writes an Excel 97-2003 file: the captions of the visible columns, then each grid row's
        ''' cells as the grid shows them.
        ''' </summary>
        Public Sub ExportToXls(ByVal filePath As String)
            Dim book As New HSSFWorkbook
            Dim sheet As ISheet = book.CreateSheet("Sheet1")
            Dim shown As List(Of GridColumn) = VisibleColumns()
            Dim header As IRow = sheet.CreateRow(0)
            For c As Integer = 0 To shown.Count - 1
                header.CreateCell(c).SetCellValue(shown(c).Caption)
            Next
            For r As Integer = 0 To Grid.Rows.Count - 1
                Dim item As DataRowView = DirectCast(Grid.Rows(r).DataBoundItem, DataRowView)
                Dim row As IRow = sheet.CreateRow(r + 1)
                For c As Integer = 0 To shown.Count - 1
                    row.CreateCell(c).SetCellValue(shown(c).GetDisplayText(item(shown(c).FieldName)))
                Next
            Next
            Using stream As New FileStream(filePath, FileMode.Create)
                book.Write(stream)
            End Using
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.BandedGrid

    Public Class BandedGridColumn
        Inherits GridColumn
    End Class

    Public Class GridBand
        Public Property Caption As String = ""
        Public Property Fixed As FixedStyle
        Public Property MinWidth As Integer
        Public Property Name As String = ""
        Public Property Width As Integer
        Public ReadOnly Property Columns As New List(Of BandedGridColumn)
    End Class

    Public Class BandedGridView
        Inherits Grid.GridView

        Public ReadOnly Property Bands As New List(Of GridBand)

        ''' <summary>Band by band, and in each band in its own order.</summary>
        Public Overrides Function VisibleColumns() As List(Of GridColumn)
            ' Bands only set the column order here and VisibleIndex is ignored; no band headers
            ' are drawn and Fixed, Width and MinWidth have no effect, unlike DevExpress, which
            ' draws each band above its columns.
            Return Bands.SelectMany(Function(band) band.Columns).Where(Function(column) column.Visible).Cast(Of GridColumn).ToList
        End Function
    End Class

    Public Class AdvBandedGridView
        Inherits BandedGridView
    End Class

End Namespace
