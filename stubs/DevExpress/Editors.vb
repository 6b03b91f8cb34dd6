' Stand-in for DevExpress XtraEditors (a replacement, not the real product): editors built on the
' WinForms TextBox, CheckBox, Label, Button and Panel.

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
    End Enum

    Public Enum ButtonPredefines
        Ellipsis
        Combo
        DropDown
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum StyleIndeterminate
        Unchecked
        Checked
        Grayed
    End Enum

    Public Class EditorButton
        Public Property Kind As ButtonPredefines

        Public Sub New()
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits Collection(Of EditorButton)

        Public Sub AddRange(ByVal buttons As EditorButton())
            For Each button As EditorButton In buttons
                Add(button)
            Next
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Public ReadOnly Property Button As EditorButton

        Public Sub New(ByVal button As EditorButton)
            Me.Button = button
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Numeric
        RegEx
    End Enum

    ''' <summary>
    ''' These settings are only stored in this stub and nothing applies them to the text, unlike
    ''' DevExpress, where the mask restricts what can be typed.
    ''' </summary>
    Public Class MaskProperties
        Public Property BeepOnError As Boolean
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
        Public Property ShowPlaceHolders As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>An editor's settings; the grid uses it to show the cells of a column.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Friend OwnerEdit As Control

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Overridable Function GetDisplayText(ByVal value As Object) As String
            Return Convert.ToString(value)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private _readOnly As Boolean

        Public ReadOnly Property Mask As New MaskProperties
        ''' <summary>
        ''' Stored only: the stub never applies it, unlike DevExpress, where DisableTextEditor stops
        ''' typing in the edit box.
        ''' </summary>
        Public Property TextEditStyle As TextEditStyles
        Public Property NullText As String = ""

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(ByVal value As Boolean)
                _readOnly = value
                If TypeOf OwnerEdit Is TextBoxBase Then DirectCast(OwnerEdit, TextBoxBase).ReadOnly = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Public ReadOnly Property Buttons As New EditorButtonCollection
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit

        Public ReadOnly Property Items As New List(Of Object)
    End Class

    ''' <summary>Shows the DisplayMember of the DataSource row whose ValueMember equals the value.</summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemButtonEdit

        Private _dataSource As Object

        Public Property DisplayMember As String = ""
        Public Property ValueMember As String = ""

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
                If TypeOf OwnerEdit Is TextEdit Then
                    Dim edit As TextEdit = DirectCast(OwnerEdit, TextEdit)
                    edit.EditValue = edit.EditValue
                End If
            End Set
        End Property

        Friend ReadOnly Property Rows As IEnumerable(Of DataRow)
            Get
                ' Only a DataTable yields rows here, so any other DataSource, such as a DataView
                ' or a list, shows no rows and NullText, unlike DevExpress, which binds lookups to
                ' any list source.
                Dim table As DataTable = TryCast(_dataSource, DataTable)
                If table Is Nothing Then Return New DataRow() {}
                Return table.Rows.Cast(Of DataRow)()
            End Get
        End Property

        Public Overrides Function GetDisplayText(ByVal value As Object) As String
            For Each row As DataRow In Rows
                If row(ValueMember).Equals(value) Then Return Convert.ToString(row(DisplayMember))
            Next
            Return NullText
        End Function
    End Class

    ''' <summary>Shows a tick for ValueChecked and nothing for any other value.</summary>
    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Public Property NullStyle As StyleIndeterminate
        Public Property ValueChecked As Object = True
        Public Property ValueGrayed As Object
        Public Property ValueUnchecked As Object = False

        Public Property Caption As String
            Get
                Return OwnerEdit.Text
            End Get
            Set(ByVal value As String)
                OwnerEdit.Text = value
            End Set
        End Property

        Public Overrides Function GetDisplayText(ByVal value As Object) As String
            Return If(Object.Equals(value, ValueChecked), ChrW(&H2714), "")
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    ''' <summary>
    ''' Has no members in this stub, while the DevExpress XtraMessageBox provides Show methods.
    ''' </summary>
    Public NotInheritable Class XtraMessageBox
    End Class

    Public Class LabelControl
        Inherits Label

        Private _autoSizeMode As LabelAutoSizeMode

        Public Sub New()
            AutoSize = True
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public Shadows Property BorderStyle As BorderStyles

        ''' <summary>The label sizes itself to its text unless the mode is None.</summary>
        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _autoSizeMode
            End Get
            Set(ByVal value As LabelAutoSizeMode)
                _autoSizeMode = value
                AutoSize = value <> LabelAutoSizeMode.None
            End Set
        End Property
    End Class

    Public Class SimpleButton
        Inherits Button

        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property ImageAlignment As HorzAlignment
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GroupControl
        Inherits PanelControl
    End Class

    ''' <summary>A text box whose EditValue follows its text; the display of a value comes from Properties.</summary>
    Public Class TextEdit
        Inherits TextBox

        Private ReadOnly _properties As RepositoryItemTextEdit
        Private _editValue As Object
        Private _setting As Boolean

        Public Event EditValueChanged As EventHandler

        Public Property EnterMoveNextControl As Boolean

        Public Sub New()
            _properties = CreateProperties()
            _properties.OwnerEdit = Me
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit
        End Function

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(ByVal value As Object)
                _editValue = value
                _setting = True
                Text = _properties.GetDisplayText(value)
                _setting = False
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not _setting Then
                _editValue = Text
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End If
        End Sub
    End Class

    ''' <summary>A text edit with buttons at its right; a press raises ButtonClick.</summary>
    Public Class ButtonEdit
        Inherits TextEdit

        Public Event ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemButtonEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ' The editor buttons become WinForms buttons only once, when the control is created,
            ' so buttons added to Properties.Buttons afterwards never appear, unlike DevExpress,
            ' which updates them as the collection changes.
            For Each editorButton As EditorButton In Properties.Buttons
                Dim pressed As EditorButton = editorButton
                Dim button As New Button With {.Dock = DockStyle.Right, .Width = 18, .Cursor = Cursors.Default,
                    .Text = If(pressed.Kind = ButtonPredefines.Ellipsis, "...", ChrW(&H25BC))}
                AddHandler button.Click, Sub() OnButtonClick(pressed)
                Controls.Add(button)
            Next
        End Sub

        Protected Overridable Sub OnButtonClick(ByVal button As EditorButton)
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(button))
        End Sub

        ''' <summary>Drops a list of the given texts below the edit; a choice sets EditValue.</summary>
        Protected Sub ShowList(ByVal values As IList(Of Object), ByVal texts As IList(Of String))
            Dim menu As New ContextMenuStrip
            For i As Integer = 0 To values.Count - 1
                Dim value As Object = values(i)
                menu.Items.Add(texts(i), Nothing, Sub() EditValue = value)
            Next
            menu.Show(Me, New Point(0, Height))
        End Sub
    End Class

    Public Class ComboBoxEdit
        Inherits ButtonEdit

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemComboBox
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property

        Protected Overrides Sub OnButtonClick(ByVal button As EditorButton)
            ShowList(Properties.Items, Properties.Items.Select(Function(item) Convert.ToString(item)).ToList)
        End Sub
    End Class

    ''' <summary>Holds a value of its DataSource's ValueMember and shows that row's DisplayMember.</summary>
    Public Class LookUpEdit
        Inherits ButtonEdit

        Public Sub New()
            [ReadOnly] = True
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemLookUpEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemLookUpEdit)
            End Get
        End Property

        Protected Overrides Sub OnButtonClick(ByVal button As EditorButton)
            Dim rows As List(Of DataRow) = Properties.Rows.ToList
            ShowList(rows.Select(Function(row) row(Properties.ValueMember)).ToList,
                     rows.Select(Function(row) Convert.ToString(row(Properties.DisplayMember))).ToList)
        End Sub
    End Class

    ''' <summary>A check box whose EditValue is its Checked state.</summary>
    Public Class CheckEdit
        Inherits CheckBox

        Public ReadOnly Property Properties As New RepositoryItemCheckEdit

        Public Sub New()
            Properties.OwnerEdit = Me
        End Sub

        ''' <summary>
        ''' Returns the Boolean Checked state and converts any value with CBool, ignoring
        ''' Properties.ValueChecked, ValueUnchecked and ValueGrayed, unlike DevExpress, where
        ''' EditValue takes those values; a value CBool cannot convert throws here.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(ByVal value As Object)
                Checked = CBool(value)
            End Set
        End Property
    End Class

End Namespace
