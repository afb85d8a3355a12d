' Stand-in for the Infragistics WinForms controls (Infragistics.Win, .Misc, .UltraWinEditors,
' .UltraWinToolTip, .Printing) that the forms of CollectAsst8, Updates and UserPreferences are built
' from. Written from those callers only: each control is the closest standard WinForms control with
' the members the forms use. Appearance settings are plain properties; only the back and fore
' colours of an Appearance reach the control that shows it.

Imports System.ComponentModel

Namespace Infragistics.Win

    ''' <summary>
    ''' Several of these enums carry fewer members than the library's enums of the same name; Alpha
    ''' and GradientStyle, for example, have more values in the library.
    ''' </summary>
    Public Enum Alpha
        UseAlphaLevel
    End Enum

    Public Enum GradientStyle
        Vertical
        Horizontal
    End Enum

    Public Enum GradientAlignment
        Element
    End Enum

    ''' <summary>Default means "not set here, ask the next level up".</summary>
    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum UIElementBorderStyle
        None
        InsetSoft
        Solid
        Dotted
        RaisedSoft
        WindowsVista
    End Enum

    Public Enum AutoCompleteMode
        Append
    End Enum

    Public Enum TextTrimming
        EllipsisCharacter
    End Enum

    Public Enum TextRenderingMode
        GDI
    End Enum

    Public Enum HeaderStyle
        WindowsXPCommand
    End Enum

    Public Enum DropDownStyle
        DropDown
    End Enum

    Public Enum ValueListSortStyle
        Ascending
    End Enum

    Public Enum HAlign
        Left
    End Enum

    Public Enum VAlign
        Top
    End Enum

    Public Enum EmbeddableElementDisplayStyle
        WindowsVista
    End Enum

    Public Enum ButtonDisplayStyle
        Always
    End Enum

    Public Class ImageBackgroundStretchMargins
        Public Sub New(ByVal left As Integer, ByVal top As Integer, ByVal right As Integer, ByVal bottom As Integer)
            Me.Left = left
            Me.Top = top
            Me.Right = right
            Me.Bottom = bottom
        End Sub
        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer
    End Class

    Public Class FontData
        Public Property BoldAsString As String
        Public Property SizeInPoints As Single
    End Class

    ''' <summary>
    ''' The look of an element. BackColor and ForeColor are passed on to the control the appearance
    ''' is assigned to, also when they change later; everything else is only kept.
    ''' </summary>
    Public Class Appearance
        Private MyBackColor As Color = Color.Empty
        Private MyForeColor As Color = Color.Empty

        Friend Event Changed As EventHandler

        Public Property BackColor As Color
            Get
                Return MyBackColor
            End Get
            Set(ByVal value As Color)
                MyBackColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return MyForeColor
            End Get
            Set(ByVal value As Color)
                MyForeColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property AlphaLevel As Short
        Public Property BackColor2 As Color
        Public Property BackColorAlpha As Alpha
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BackGradientStyle As GradientStyle
        Public Property BorderColor As Color
        Public Property BorderColor2 As Color
        Public Property BorderColor3DBase As Color
        Public Property Cursor As Cursor
        Public ReadOnly Property FontData As New FontData
        Public Property ForeColorDisabled As Color
        Public Property Image As Object
        Public Property ImageBackgroundStretchMargins As ImageBackgroundStretchMargins
        Public Property ImageHAlign As HAlign
        Public Property ImageVAlign As VAlign
        Public Property TextHAlignAsString As String
        Public Property TextVAlignAsString As String
        Public Property TextTrimming As TextTrimming
    End Class

    ''' <summary>Keeps a control's colours in step with the Appearance assigned to it.</summary>
    Friend Class AppearanceLink
        Private MyControl As Control
        Private WithEvents MyAppearance As Appearance

        Friend Sub New(ByVal owner As Control)
            MyControl = owner
            MyAppearance = New Appearance
        End Sub

        Friend Property Control As Control
            Get
                Return MyControl
            End Get
            Set(ByVal value As Control)
                MyControl = value
                Apply(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Property Appearance As Appearance
            Get
                Return MyAppearance
            End Get
            Set(ByVal value As Appearance)
                MyAppearance = value
                Apply(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub Apply(ByVal sender As Object, ByVal e As EventArgs) Handles MyAppearance.Changed
            If MyAppearance Is Nothing OrElse MyControl Is Nothing Then Return
            Try
                If Not MyAppearance.BackColor.IsEmpty Then MyControl.BackColor = MyAppearance.BackColor
                If Not MyAppearance.ForeColor.IsEmpty Then MyControl.ForeColor = MyAppearance.ForeColor
            Catch ex As ArgumentException
                ' The control cannot show a transparent back colour; it keeps its own.
            End Try
        End Sub
    End Class

    Public Class ValueListItem
        Public Property DataValue As Object
        Public Property DisplayText As String
        Public Property CheckState As CheckState
        Public Property Appearance As Appearance
        Public Property Tag As Object
    End Class

End Namespace

Namespace Infragistics.Win.Misc

    Public Enum GroupBoxBorderStyle
        Rounded
        RectangularSolid
    End Enum

    Public Class UltraButton
        Inherits Button
        Private ReadOnly MyLook As New AppearanceLink(Me)

        ' Mono insets a caption 4 px and draws none when its line does not fit: the designer's
        ' 21 px buttons give it 2 px more above and below.
        Public Sub New()
            Padding = New Padding(0, -2, 0, -2)
        End Sub

        Public Property Appearance As Appearance
            Get
                Return MyLook.Appearance
            End Get
            Set(ByVal value As Appearance)
                MyLook.Appearance = value
            End Set
        End Property
    End Class

    Public Class UltraLabel
        Inherits Label
        Private ReadOnly MyLook As New AppearanceLink(Me)

        Public Property Appearance As Appearance
            Get
                Return MyLook.Appearance
            End Get
            Set(ByVal value As Appearance)
                MyLook.Appearance = value
            End Set
        End Property

        Public Property BorderStyleInner As UIElementBorderStyle
        Public Property BorderStyleOuter As UIElementBorderStyle
        ''' <summary>
        ''' WrapText is only kept. Setting it to False does not stop the Label from wrapping,
        ''' whereas the library's label then keeps its text on one line.
        ''' </summary>
        Public Property WrapText As Boolean = True
    End Class

    Public Class UltraGroupBox
        Inherits GroupBox
        Implements ISupportInitialize
        Private ReadOnly MyLook As New AppearanceLink(Me)

        Public Property Appearance As Appearance
            Get
                Return MyLook.Appearance
            End Get
            Set(ByVal value As Appearance)
                MyLook.Appearance = value
            End Set
        End Property

        Public Shadows Property BorderStyle As GroupBoxBorderStyle
        Public Property ContentAreaAppearance As Appearance
        Public Property HeaderAppearance As Appearance

        Private Sub BeginInitGroup() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInitGroup() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraExpandableGroupBox
        Inherits UltraGroupBox

        ''' <summary>
        ''' ExpandedSize is only kept. This stub has no expanded state and never folds to its
        ''' header, unlike the library's expandable group box.
        ''' </summary>
        Public Property ExpandedSize As Size
        Public Property HeaderCollapsedAppearance As Appearance
        Public Property HeaderExpandedAppearance As Appearance
    End Class

    Public Class UltraExpandableGroupBoxPanel
        Inherits Panel
    End Class

    ''' <summary>A panel whose children sit in ClientArea.</summary>
    Public Class UltraPanel
        Inherits Panel

        Public Sub New()
            ClientArea.Dock = DockStyle.Fill
            Controls.Add(ClientArea)
        End Sub

        Public ReadOnly Property ClientArea As New Panel
    End Class

    Public Class UltraPopupControlContainer
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' The size is only kept. This stub has no control to pop up and no way to show one, unlike
        ''' the library's container, which drops down its PopupControl.
        ''' </summary>
        Public Property PreferredDropDownSize As Size
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinEditors

    Public Class UltraTextEditor
        Inherits TextBox
        Implements ISupportInitialize
        Private ReadOnly MyLook As New AppearanceLink(Me)
        Private MyInitializing As Boolean

        ''' <summary>Raised whenever the text changes, except while the form is being built.</summary>
        Public Event ValueChanged As EventHandler

        Public Property Appearance As Appearance
            Get
                Return MyLook.Appearance
            End Get
            Set(ByVal value As Appearance)
                MyLook.Appearance = value
            End Set
        End Property

        Public Property AlwaysInEditMode As Boolean
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        ''' <summary>
        ''' NullText is only kept. An empty editor here shows nothing, whereas the library shows
        ''' this text when the editor has no value.
        ''' </summary>
        Public Property NullText As String
        Public Property NullTextAppearance As Appearance
        Public Property TextRenderingMode As TextRenderingMode

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not MyInitializing Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub BeginInitEditor() Implements ISupportInitialize.BeginInit
            MyInitializing = True
        End Sub
        Private Sub EndInitEditor() Implements ISupportInitialize.EndInit
            MyInitializing = False
        End Sub
    End Class

    ''' <summary>A spin box; Value is a whole number kept between MinValue and MaxValue.</summary>
    Public Class UltraNumericEditor
        Inherits NumericUpDown

        Public Sub New()
            Minimum = Integer.MinValue
            Maximum = Integer.MaxValue
        End Sub

        Public Shadows Property Value As Object
            Get
                Return CInt(MyBase.Value)
            End Get
            Set(ByVal value As Object)
                Dim number As Decimal = CDec(value)
                If number < Minimum Then number = Minimum
                If number > Maximum Then number = Maximum
                MyBase.Value = number
            End Set
        End Property

        Public Property MaxValue As Object
            Get
                Return CInt(Maximum)
            End Get
            Set(ByVal value As Object)
                Maximum = CDec(value)
            End Set
        End Property

        Public Property MinValue As Object
            Get
                Return CInt(Minimum)
            End Get
            Set(ByVal value As Object)
                Minimum = CDec(value)
            End Set
        End Property

        ''' <summary>
        ''' MaskInput is ignored here. Input is limited only by Minimum and Maximum, while the
        ''' library's editor also checks typed input against this mask.
        ''' </summary>
        Public Property MaskInput As String
        Public Property SpinButtonDisplayStyle As ButtonDisplayStyle
    End Class

    Public Class UltraCheckEditor
        Inherits CheckBox
        Implements ISupportInitialize
        Private ReadOnly MyLook As New AppearanceLink(Me)

        Public Shadows Property Appearance As Appearance
            Get
                Return MyLook.Appearance
            End Get
            Set(ByVal value As Appearance)
                MyLook.Appearance = value
            End Set
        End Property

        Public Property BackColorInternal As Color

        Private Sub BeginInitCheck() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInitCheck() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ValueListItemsCollection
        Private ReadOnly MyOwner As UltraOptionSet
        Private ReadOnly MyItems As New List(Of ValueListItem)

        Friend Sub New(ByVal owner As UltraOptionSet)
            MyOwner = owner
        End Sub

        Public Sub AddRange(ByVal items As ValueListItem())
            MyItems.AddRange(items)
            MyOwner.BuildButtons()
        End Sub

        Friend ReadOnly Property Count As Integer
            Get
                Return MyItems.Count
            End Get
        End Property

        Friend ReadOnly Property Item(ByVal index As Integer) As ValueListItem
            Get
                Return MyItems(index)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A set of option buttons, one per item, stacked from ItemOrigin. CheckedIndex is the checked
    ''' one (-1 none); ValueChanged is raised when it changes, except while the form is being built.
    ''' </summary>
    Public Class UltraOptionSet
        Inherits Panel
        Implements ISupportInitialize
        Private ReadOnly MyLook As New AppearanceLink(Me)
        Private ReadOnly MyButtons As New List(Of RadioButton)
        Private MyCheckedIndex As Integer = -1
        Private MyInitializing As Boolean
        Private MyUpdating As Boolean

        Public Event ValueChanged As EventHandler

        Public Sub New()
            Items = New ValueListItemsCollection(Me)
        End Sub

        Public ReadOnly Property Items As ValueListItemsCollection

        Public Property CheckedIndex As Integer
            Get
                Return MyCheckedIndex
            End Get
            Set(ByVal value As Integer)
                If value = MyCheckedIndex Then Return
                MyCheckedIndex = value
                ShowChecked()
                If Not MyInitializing Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Appearance As Appearance
            Get
                Return MyLook.Appearance
            End Get
            Set(ByVal value As Appearance)
                MyLook.Appearance = value
            End Set
        End Property

        Public Property BackColorInternal As Color
        Public Shadows Property BorderStyle As UIElementBorderStyle
        Public Property ItemAppearance As Appearance
        Public Property ItemOrigin As Point
        ''' <summary>
        ''' ItemSpacingHorizontal is only kept, and BuildButtons puts every button in one column at
        ''' ItemOrigin.X. ItemOrigin and ItemSpacingVertical are read only when AddRange rebuilds
        ''' the buttons, so changing them later moves nothing.
        ''' </summary>
        Public Property ItemSpacingHorizontal As Integer
        Public Property ItemSpacingVertical As Integer

        Friend Sub BuildButtons()
            For Each button As RadioButton In MyButtons
                Controls.Remove(button)
                button.Dispose()
            Next
            MyButtons.Clear()
            Dim top As Integer = ItemOrigin.Y
            For index As Integer = 0 To Items.Count - 1
                Dim button As New RadioButton
                button.Text = If(String.IsNullOrEmpty(Items.Item(index).DisplayText), Convert.ToString(Items.Item(index).DataValue), Items.Item(index).DisplayText)
                button.Tag = index
                button.AutoSize = True
                button.Location = New Point(ItemOrigin.X, top)
                AddHandler button.CheckedChanged, AddressOf Button_CheckedChanged
                Controls.Add(button)
                MyButtons.Add(button)
                top += button.Height + ItemSpacingVertical
            Next
            ShowChecked()
        End Sub

        Private Sub ShowChecked()
            MyUpdating = True
            For index As Integer = 0 To MyButtons.Count - 1
                MyButtons(index).Checked = (index = MyCheckedIndex)
            Next
            MyUpdating = False
        End Sub

        Private Sub Button_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim button As RadioButton = CType(sender, RadioButton)
            If button.Checked AndAlso Not MyUpdating Then CheckedIndex = CInt(button.Tag)
        End Sub

        Private Sub BeginInitOptions() Implements ISupportInitialize.BeginInit
            MyInitializing = True
        End Sub
        Private Sub EndInitOptions() Implements ISupportInitialize.EndInit
            MyInitializing = False
        End Sub
    End Class

    ''' <summary>
    ''' A drop-down list showing one column (DisplayMember, else the first) of the rows of the
    ''' UltraDataSource it is bound to, refilled whenever the data changes. ValueChanged is raised
    ''' when the text changes by typing, by code or by choosing a row; SelectionChanged when the
    ''' chosen row changes.
    ''' </summary>
    Public Class UltraComboEditor
        Inherits ComboBox
        Implements ISupportInitialize
        Private MySource As UltraWinDataSource.UltraDataSource
        Private MyDisplayMember As String = ""
        Private MyInitializing As Boolean
        Private MyFilling As Boolean
        Private MyLastText As String = ""

        Public Event ValueChanged As EventHandler
        Public Event SelectionChanged As EventHandler

        Public Shadows Property DataSource As Object
            Get
                Return MySource
            End Get
            Set(ByVal value As Object)
                If MySource IsNot Nothing Then RemoveHandler MySource.DataChanged, AddressOf Source_DataChanged
                MySource = TryCast(value, UltraWinDataSource.UltraDataSource)
                If MySource IsNot Nothing Then AddHandler MySource.DataChanged, AddressOf Source_DataChanged
                Source_DataChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' DataMember is only kept. The DataSource setter keeps only an UltraDataSource and drops
        ''' any other object, whereas the library also binds other lists and tables and uses
        ''' DataMember to pick a table from them.
        ''' </summary>
        Public Property DataMember As String

        Public Shadows Property DisplayMember As String
            Get
                Return MyDisplayMember
            End Get
            Set(ByVal value As String)
                MyDisplayMember = value
                Source_DataChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Shadows Property DropDownStyle As Infragistics.Win.DropDownStyle
        ''' <summary>
        ''' SortStyle is only kept. Rows appear in the order FillList puts them, whereas the
        ''' library's Ascending style sorts the items.
        ''' </summary>
        Public Property SortStyle As ValueListSortStyle

        Private Sub Source_DataChanged(ByVal sender As Object, ByVal e As EventArgs)
            MyFilling = True
            UltraWinDataSource.UltraDataSource.FillList(Me, MySource, MyDisplayMember)
            MyFilling = False
            MyLastText = Text
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            ValueMayHaveChanged()
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not MyFilling AndAlso Not MyInitializing Then RaiseEvent SelectionChanged(Me, EventArgs.Empty)
            ValueMayHaveChanged()
        End Sub

        Private Sub ValueMayHaveChanged()
            If MyFilling OrElse Text = MyLastText Then Return
            MyLastText = Text
            If Not MyInitializing Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub BeginInitCombo() Implements ISupportInitialize.BeginInit
            MyInitializing = True
        End Sub
        Private Sub EndInitCombo() Implements ISupportInitialize.EndInit
            MyInitializing = False
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinToolTip

    Public Class UltraToolTipManager
        Inherits ToolTip

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property ContainingControl As ContainerControl
    End Class

End Namespace

Namespace Infragistics.Win.Printing

    Public Class UltraPrintDocument
        Inherits System.Drawing.Printing.PrintDocument

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    ''' <summary>Only holds its settings; the program never shows it.</summary>
    Public Class UltraPrintPreviewDialog
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Document As System.Drawing.Printing.PrintDocument
        Public Property Name As String
    End Class

End Namespace
