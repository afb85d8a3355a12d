' Stand-in for the Infragistics explorer bar and status bar (Infragistics.Win.UltraWinExplorerBar and
' Infragistics.Win.UltraWinStatusBar) as the main window of CollectAsst8 uses them, written from its
' code only.
' The explorer bar is a scrolling panel: each group shows a header button that expands and collapses
' it, and below it either its container control or one link button per item. Clicking an item makes
' it the ActiveItem and raises ItemClick; clicking a header raises GroupClick. F2 or a double-click
' (a second left press within the double-click time, which raises no second ItemClick) renames the
' item or header in place (Enter or leaving the box ends, Escape keeps the old text), Delete removes
' it, a right click offers the context menu; each raises the Infragistics events. Up, Down, Tab and
' Shift+Tab move the keyboard focus through the headers and items, top to bottom.
' The status bar is a bar docked at the bottom with one box per panel; clicking it raises Click.

Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinExplorerBar

    Public Enum GroupStyle
        ControlContainer = 1
    End Enum

    Public Enum ItemDragStyle
        None
    End Enum

    Public Enum UltraExplorerBarViewStyle
        Office2007
    End Enum

    Public Class ItemEventArgs
        Inherits EventArgs
        Public Sub New(ByVal item As UltraExplorerBarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As UltraExplorerBarItem
    End Class

    Public Class CancelableItemEventArgs
        Inherits CancelEventArgs
        Public Sub New(ByVal item As UltraExplorerBarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As UltraExplorerBarItem
    End Class

    Public Class GroupEventArgs
        Inherits EventArgs
        Public Sub New(ByVal group As UltraExplorerBarGroup)
            Me.Group = group
        End Sub
        Public ReadOnly Property Group As UltraExplorerBarGroup
    End Class

    Public Class CancelableGroupEventArgs
        Inherits CancelEventArgs
        Public Sub New(ByVal group As UltraExplorerBarGroup)
            Me.Group = group
        End Sub
        Public ReadOnly Property Group As UltraExplorerBarGroup
    End Class

    Public Class CancelableContextMenuInitializingEventArgs
        Inherits CancelEventArgs
        Public Sub New(ByVal menu As ContextMenu)
            ContextMenu = menu
        End Sub
        Public ReadOnly Property ContextMenu As ContextMenu
    End Class

    Public Class AppearancesHolder
        ''' <summary>
        ''' Neither appearance is applied to any button in this stub; headers take only the bar
        ''' Appearance's BackColor2. Infragistics draws items and headers with these appearances.
        ''' </summary>
        Public Property Appearance As New Appearance
        Public Property ActiveAppearance As New Appearance
    End Class

    Public Class GroupSettings
        Public Property AllowEdit As DefaultableBoolean
        Public Property AllowItemDrop As DefaultableBoolean
        Public Property AllowItemUncheck As DefaultableBoolean
        Public ReadOnly Property AppearancesLarge As New AppearancesHolder
        Public Property BorderStyleItemArea As UIElementBorderStyle
        Public Property ContainerHeight As Integer
        Public Property HeaderVisible As DefaultableBoolean
        Public Property Style As GroupStyle
    End Class

    Public Class ItemSettings
        ''' <summary>
        ''' AllowDragCopy, AllowDragMove, EditorComponent, Indent and ReserveImageSpace are only
        ''' stored in this stub: no item can be dragged, and every link is indented by the fixed
        ''' ItemIndent, whereas Infragistics acts on these settings.
        ''' </summary>
        Public Property AllowDragCopy As ItemDragStyle
        Public Property AllowDragMove As ItemDragStyle
        Public Property AllowEdit As DefaultableBoolean
        Public ReadOnly Property AppearancesSmall As New AppearancesHolder
        Public Property EditorComponent As Object
        Public Property Indent As Integer
        Public Property ReserveImageSpace As DefaultableBoolean
    End Class

    ''' <summary>The panel a ControlContainer group shows while it is expanded.</summary>
    Public Class UltraExplorerBarContainerControl
        Inherits Panel
    End Class

    Public Class UltraExplorerBarItem
        Private MyText As String = ""
        Friend Group_ As UltraExplorerBarGroup

        Public Property Text As String
            Get
                Return MyText
            End Get
            Set(ByVal value As String)
                MyText = value
                If Group_ IsNot Nothing Then Group_.Changed()
            End Set
        End Property

        Public ReadOnly Property Group As UltraExplorerBarGroup
            Get
                Return Group_
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                If Group_ Is Nothing Then Return -1
                Return Group_.Items.IndexOf(Me)
            End Get
        End Property

        ''' <summary>Moves the item to the end of another group.</summary>
        Public Sub Reposition(ByVal group As UltraExplorerBarGroup)
            If Group_ IsNot Nothing Then Group_.Items.Remove(Me)
            group.Items.AddRange(New UltraExplorerBarItem() {Me})
        End Sub
    End Class

    Public Class UltraExplorerBarItemsCollection
        Private ReadOnly MyGroup As UltraExplorerBarGroup
        Private ReadOnly MyItems As New List(Of UltraExplorerBarItem)

        Friend Sub New(ByVal group As UltraExplorerBarGroup)
            MyGroup = group
        End Sub

        Public Function Add() As UltraExplorerBarItem
            Dim item As New UltraExplorerBarItem
            AddRange(New UltraExplorerBarItem() {item})
            Return item
        End Function

        Public Sub AddRange(ByVal items As UltraExplorerBarItem())
            For Each item As UltraExplorerBarItem In items
                item.Group_ = MyGroup
                MyItems.Add(item)
            Next
            MyGroup.Changed()
        End Sub

        Public Sub Clear()
            For Each item As UltraExplorerBarItem In MyItems
                item.Group_ = Nothing
            Next
            MyItems.Clear()
            MyGroup.Changed()
        End Sub

        Friend Sub Remove(ByVal item As UltraExplorerBarItem)
            MyItems.Remove(item)
            item.Group_ = Nothing
            MyGroup.Changed()
        End Sub

        Friend Function IndexOf(ByVal item As UltraExplorerBarItem) As Integer
            Return MyItems.IndexOf(item)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return MyItems.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraExplorerBarItem
            Get
                Return MyItems(index)
            End Get
        End Property
    End Class

    Public Class UltraExplorerBarGroup
        Private MyText As String = ""
        Private MyVisible As Boolean = True
        Private MyExpanded As Boolean = True
        Private MyContainer As UltraExplorerBarContainerControl
        Friend Bar As UltraExplorerBar

        Public Sub New()
            Items = New UltraExplorerBarItemsCollection(Me)
        End Sub

        Public Property Text As String
            Get
                Return MyText
            End Get
            Set(ByVal value As String)
                MyText = value
                Changed()
            End Set
        End Property

        Public Property Key As String

        Public ReadOnly Property Index As Integer
            Get
                If Bar Is Nothing Then Return -1
                Return Bar.Groups.IndexOf(Me)
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return MyVisible
            End Get
            Set(ByVal value As Boolean)
                MyVisible = value
                Changed()
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return MyExpanded
            End Get
            Set(ByVal value As Boolean)
                MyExpanded = value
                Changed()
            End Set
        End Property

        Public Property Container As UltraExplorerBarContainerControl
            Get
                Return MyContainer
            End Get
            Set(ByVal value As UltraExplorerBarContainerControl)
                If MyContainer IsNot Nothing Then RemoveHandler MyContainer.Resize, AddressOf Container_Resize
                MyContainer = value
                If MyContainer IsNot Nothing Then AddHandler MyContainer.Resize, AddressOf Container_Resize
                Changed()
            End Set
        End Property

        'The program sizes the container itself (More Actions): the group's area follows its height.
        Private Sub Container_Resize(ByVal sender As Object, ByVal e As EventArgs)
            If Bar Is Nothing OrElse Bar.LayingOut Then Return
            Settings.ContainerHeight = MyContainer.Height
            Changed()
        End Sub

        Public ReadOnly Property Items As UltraExplorerBarItemsCollection
        Public ReadOnly Property Settings As New GroupSettings
        Public ReadOnly Property ItemSettings As New ItemSettings

        Friend Sub Changed()
            If Bar IsNot Nothing Then Bar.LayoutBar()
        End Sub
    End Class

    Public Class UltraExplorerBarGroupsCollection
        Private ReadOnly MyBar As UltraExplorerBar
        Private ReadOnly MyGroups As New List(Of UltraExplorerBarGroup)

        Friend Sub New(ByVal bar As UltraExplorerBar)
            MyBar = bar
        End Sub

        Public Sub AddRange(ByVal groups As UltraExplorerBarGroup())
            For Each group As UltraExplorerBarGroup In groups
                group.Bar = MyBar
                MyGroups.Add(group)
            Next
            MyBar.LayoutBar()
        End Sub

        ''' <summary>Inserts a new group at index and returns it.</summary>
        Public Function Insert(ByVal index As Integer) As UltraExplorerBarGroup
            Dim group As New UltraExplorerBarGroup
            group.Bar = MyBar
            MyGroups.Insert(index, group)
            MyBar.LayoutBar()
            Return group
        End Function

        Public Sub RemoveAt(ByVal index As Integer)
            Remove(MyGroups(index))
        End Sub

        Friend Sub Remove(ByVal group As UltraExplorerBarGroup)
            MyGroups.Remove(group)
            group.Bar = Nothing
            MyBar.LayoutBar()
        End Sub

        Friend Function IndexOf(ByVal group As UltraExplorerBarGroup) As Integer
            Return MyGroups.IndexOf(group)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return MyGroups.Count
            End Get
        End Property

        ''' <summary>A group by its position, or by its key (else its text) when given a string.</summary>
        Default Public ReadOnly Property Item(ByVal index As Object) As UltraExplorerBarGroup
            Get
                If TypeOf index Is String Then
                    Dim name As String = CStr(index)
                    For Each group As UltraExplorerBarGroup In MyGroups
                        If group.Key = name Then Return group
                    Next
                    ' When no key matches a string, this stub tries the group texts; Infragistics
                    ' looks a string up by key only.
                    For Each group As UltraExplorerBarGroup In MyGroups
                        If group.Text = name Then Return group
                    Next
                    Throw New ArgumentException("No group " & name, "index")
                End If
                Return MyGroups(CInt(index))
            End Get
        End Property
    End Class

    Public Class UltraExplorerBar
        Inherits Panel
        Implements ISupportInitialize

        Private Const HeaderHeight As Integer = 26
        Private Const ItemHeight As Integer = 22
        Private Const Gap As Integer = 4
        Private Const ItemIndent As Integer = 16

        Private ReadOnly MyLook As New AppearanceLink(Me)
        Private MyInitializing As Boolean
        Private MyEditBox As EditBox
        Private MyEditView As BarButton
        Friend LayingOut As Boolean

        Public Event ItemClick(ByVal sender As Object, ByVal e As ItemEventArgs)
        Public Event GroupClick(ByVal sender As Object, ByVal e As GroupEventArgs)
        Public Event ItemEnteringEditMode(ByVal sender As Object, ByVal e As CancelableItemEventArgs)
        Public Event ItemExitedEditMode(ByVal sender As Object, ByVal e As ItemEventArgs)
        Public Event GroupEnteringEditMode(ByVal sender As Object, ByVal e As CancelableGroupEventArgs)
        Public Event GroupExitedEditMode(ByVal sender As Object, ByVal e As GroupEventArgs)
        Public Event ItemRemoving(ByVal sender As Object, ByVal e As CancelableItemEventArgs)
        Public Event GroupRemoving(ByVal sender As Object, ByVal e As CancelableGroupEventArgs)
        Public Event GroupRemoved(ByVal sender As Object, ByVal e As GroupEventArgs)
        Public Event ContextMenuInitializing(ByVal sender As Object, ByVal e As CancelableContextMenuInitializingEventArgs)

        Public Sub New()
            Groups = New UltraExplorerBarGroupsCollection(Me)
            AutoScroll = True
        End Sub

        Public ReadOnly Property Groups As UltraExplorerBarGroupsCollection
        ''' <summary>
        ''' Setting ActiveItem or ActiveGroup here only stores the value, and no button is shown as
        ''' active, unlike Infragistics, which draws the active item with its active appearance.
        ''' </summary>
        Public Property ActiveItem As UltraExplorerBarItem
        Public Property ActiveGroup As UltraExplorerBarGroup

        Public Property Appearance As Appearance
            Get
                Return MyLook.Appearance
            End Get
            Set(ByVal value As Appearance)
                MyLook.Appearance = value
            End Set
        End Property

        ''' <summary>
        ''' BorderStyle, ColumnSpacing, ImageSizeSmall, ImageTransparentColor and ViewStyle are only
        ''' stored in this stub, and LayoutBar reads none of them; Infragistics draws the bar with
        ''' them.
        ''' </summary>
        Public Shadows Property BorderStyle As UIElementBorderStyle
        Public Property ColumnSpacing As Integer
        Public ReadOnly Property GroupSettings As New GroupSettings
        Public Property GroupSpacing As Integer
        Public Property ImageSizeSmall As Size
        Public Property ImageTransparentColor As Color
        Public ReadOnly Property ItemSettings As New ItemSettings
        Public Property ViewStyle As UltraExplorerBarViewStyle

        ''' <summary>Places the header, container and item buttons of every group.</summary>
        Friend Sub LayoutBar()
            If MyInitializing OrElse Groups Is Nothing Then Return
            Dim WasLayingOut As Boolean = LayingOut
            LayingOut = True
            SuspendLayout()
            Dim used As New List(Of Control)
            Dim width As Integer = Math.Max(0, ClientSize.Width - 2 * Gap - SystemInformation.VerticalScrollBarWidth)
            Dim top As Integer = AutoScrollPosition.Y + Gap
            For Each group As UltraExplorerBarGroup In GroupList()
                Dim header As BarButton = ViewOf(group, Nothing)
                used.Add(header)
                header.Visible = group.Visible AndAlso group.Settings.HeaderVisible <> DefaultableBoolean.False
                If header.Visible Then
                    header.Text = group.Text
                    header.BackColor = If(Appearance.BackColor2.IsEmpty, SystemColors.ActiveCaption, Appearance.BackColor2)
                    header.ForeColor = SystemColors.ActiveCaptionText
                    header.Bounds = New Rectangle(Gap, top, width, HeaderHeight)
                    top += HeaderHeight
                End If
                Dim open As Boolean = group.Visible AndAlso group.Expanded
                If group.Container IsNot Nothing Then
                    If group.Container.Parent IsNot Me Then Controls.Add(group.Container)
                    used.Add(group.Container)
                    group.Container.Visible = open
                    If open Then
                        Dim height As Integer = If(group.Settings.ContainerHeight > 0, group.Settings.ContainerHeight, group.Container.Height)
                        group.Container.Bounds = New Rectangle(Gap, top, width, height)
                        top += height
                    End If
                End If
                For index As Integer = 0 To group.Items.Count - 1
                    Dim item As UltraExplorerBarItem = group.Items(index)
                    Dim link As BarButton = ViewOf(group, item)
                    used.Add(link)
                    link.Visible = open AndAlso group.Container Is Nothing
                    If link.Visible Then
                        link.Text = item.Text
                        link.Bounds = New Rectangle(Gap + ItemIndent, top, width - ItemIndent, ItemHeight)
                        top += ItemHeight
                    End If
                Next
                top += Math.Max(GroupSpacing, Gap)
            Next
            ' Buttons of groups and items no longer in the bar go.
            For Each child As Control In Controls.OfType(Of BarButton).ToList()
                If Not used.Contains(child) Then
                    Controls.Remove(child)
                    child.Dispose()
                End If
            Next
            ResumeLayout()
            LayingOut = WasLayingOut
        End Sub

        Private Function GroupList() As List(Of UltraExplorerBarGroup)
            Dim list As New List(Of UltraExplorerBarGroup)
            For index As Integer = 0 To Groups.Count - 1
                list.Add(Groups(index))
            Next
            Return list
        End Function

        Private Function ViewOf(ByVal group As UltraExplorerBarGroup, ByVal item As UltraExplorerBarItem) As BarButton
            For Each child As BarButton In Controls.OfType(Of BarButton)()
                If child.Group Is group AndAlso child.Item Is item Then Return child
            Next
            Dim view As New BarButton(Me, group, item)
            Controls.Add(view)
            Return view
        End Function

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            LayoutBar()
        End Sub

        Private Sub ViewClicked(ByVal view As BarButton)
            If view.Item IsNot Nothing Then
                ActiveItem = view.Item
                ActiveGroup = view.Group
                RaiseEvent ItemClick(Me, New ItemEventArgs(view.Item))
            Else
                ActiveGroup = view.Group
                view.Group.Expanded = Not view.Group.Expanded
                RaiseEvent GroupClick(Me, New GroupEventArgs(view.Group))
            End If
        End Sub

        Private Function FocusNext(ByVal view As BarButton, ByVal stepBy As Integer) As Boolean
            Dim views As List(Of BarButton) = Controls.OfType(Of BarButton).Where(Function(b) b.Visible).OrderBy(Function(b) b.Top).ToList()
            Dim index As Integer = views.IndexOf(view) + stepBy
            Return index >= 0 AndAlso index < views.Count AndAlso views(index).Focus()
        End Function

        Private Shared Function Allowed(ByVal own As DefaultableBoolean, ByVal bar As DefaultableBoolean) As Boolean
            If own <> DefaultableBoolean.Default Then Return own = DefaultableBoolean.True
            Return bar = DefaultableBoolean.True
        End Function

        Private Sub BeginEdit(ByVal view As BarButton)
            EndEdit(True)
            If view.Item IsNot Nothing Then
                If Not Allowed(view.Group.ItemSettings.AllowEdit, ItemSettings.AllowEdit) Then Return
                Dim args As New CancelableItemEventArgs(view.Item)
                RaiseEvent ItemEnteringEditMode(Me, args)
                If args.Cancel Then Return
            Else
                If Not Allowed(view.Group.Settings.AllowEdit, GroupSettings.AllowEdit) Then Return
                Dim args As New CancelableGroupEventArgs(view.Group)
                RaiseEvent GroupEnteringEditMode(Me, args)
                If args.Cancel Then Return
            End If
            If view.IsDisposed OrElse Not view.Visible Then Return
            MyEditView = view
            MyEditBox = New EditBox(Me)
            MyEditBox.Text = view.Text
            MyEditBox.Bounds = view.Bounds
            Controls.Add(MyEditBox)
            MyEditBox.BringToFront()
            MyEditBox.Focus()
            MyEditBox.SelectAll()
        End Sub

        Private Sub EndEdit(ByVal keep As Boolean)
            If MyEditBox Is Nothing Then Return
            Dim box As EditBox = MyEditBox
            Dim view As BarButton = MyEditView
            MyEditBox = Nothing
            MyEditView = Nothing
            Controls.Remove(box)
            box.Dispose()
            If view.Item IsNot Nothing Then
                If keep Then view.Item.Text = box.Text
                RaiseEvent ItemExitedEditMode(Me, New ItemEventArgs(view.Item))
            Else
                If keep Then view.Group.Text = box.Text
                RaiseEvent GroupExitedEditMode(Me, New GroupEventArgs(view.Group))
            End If
        End Sub

        Private Sub Remove(ByVal view As BarButton)
            If view.Item IsNot Nothing Then
                Dim args As New CancelableItemEventArgs(view.Item)
                RaiseEvent ItemRemoving(Me, args)
                If args.Cancel OrElse view.Item.Group Is Nothing Then Return
                If ActiveItem Is view.Item Then ActiveItem = Nothing
                view.Item.Group.Items.Remove(view.Item)
            Else
                Dim args As New CancelableGroupEventArgs(view.Group)
                RaiseEvent GroupRemoving(Me, args)
                If args.Cancel OrElse view.Group.Bar IsNot Me Then Return
                If ActiveGroup Is view.Group Then ActiveGroup = Nothing
                If ActiveItem IsNot Nothing AndAlso ActiveItem.Group Is view.Group Then ActiveItem = Nothing
                Groups.Remove(view.Group)
                RaiseEvent GroupRemoved(Me, New GroupEventArgs(view.Group))
            End If
        End Sub

        Private Sub ShowMenu(ByVal view As BarButton, ByVal location As Point)
            Dim menu As New ContextMenu
            Dim what As String = If(view.Item IsNot Nothing, "item", "group")
            menu.MenuItems.Add("Rename " & what & "...", Sub(s, e) BeginEdit(view))
            menu.MenuItems.Add("Remove " & what & "...", Sub(s, e) Remove(view))
            Dim args As New CancelableContextMenuInitializingEventArgs(menu)
            RaiseEvent ContextMenuInitializing(Me, args)
            If args.Cancel Then Return
            For Each entry As MenuItem In menu.MenuItems
                If entry.Visible Then
                    menu.Show(view, location)
                    Return
                End If
            Next
        End Sub

        Private Sub BeginInitBar() Implements ISupportInitialize.BeginInit
            MyInitializing = True
        End Sub
        Private Sub EndInitBar() Implements ISupportInitialize.EndInit
            MyInitializing = False
            LayoutBar()
        End Sub

        ''' <summary>The header of a group (Item Nothing) or the link of an item.</summary>
        Private Class BarButton
            Inherits Button
            Private ReadOnly MyBar As UltraExplorerBar
            Friend ReadOnly Group As UltraExplorerBarGroup
            Friend ReadOnly Item As UltraExplorerBarItem
            Private MyLastClick As Date
            Private MySecondPress As Boolean

            Friend Sub New(ByVal bar As UltraExplorerBar, ByVal group As UltraExplorerBarGroup, ByVal item As UltraExplorerBarItem)
                MyBar = bar
                Me.Group = group
                Me.Item = item
                FlatStyle = FlatStyle.Flat
                FlatAppearance.BorderSize = 0
                TextAlign = ContentAlignment.MiddleLeft
                If item Is Nothing Then
                    Font = New Font(Font, FontStyle.Bold)
                Else
                    Font = New Font(Font, FontStyle.Underline)
                    Cursor = Cursors.Hand
                End If
            End Sub

            Protected Overrides Sub OnClick(ByVal e As EventArgs)
                MyBase.OnClick(e)
                If Item Is Nothing OrElse Not MySecondPress Then MyBar.ViewClicked(Me)
            End Sub

            ' Mono counts no double-click once the window opened by the first click has the focus,
            ' so the button times a second left press itself, from the end of the first click. Nor
            ' does it focus a pressed button while no control of its window has the focus (after an
            ' edit box or a child window closed): the button takes it, for the keys that follow.
            Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
                MyBase.OnMouseDown(e)
                Focus()
                If e.Button <> MouseButtons.Left Then Return
                MySecondPress = e.Clicks > 1 OrElse (Date.Now - MyLastClick).TotalMilliseconds <= SystemInformation.DoubleClickTime
                If MySecondPress Then MyBar.BeginEdit(Me)
            End Sub

            Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
                MyBase.OnMouseUp(e)
                If e.Button = MouseButtons.Right Then MyBar.ShowMenu(Me, e.Location)
                If e.Button = MouseButtons.Left Then MyLastClick = If(MySecondPress, Date.MinValue, Date.Now)
                MySecondPress = False
            End Sub

            ' Up and Down, Tab and Shift+Tab move through the headers and items as in a list.
            Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
                Dim stepBy As Integer = 0
                If keyData = Keys.Down OrElse keyData = Keys.Tab Then stepBy = 1
                If keyData = Keys.Up OrElse keyData = (Keys.Shift Or Keys.Tab) Then stepBy = -1
                If stepBy <> 0 AndAlso MyBar.FocusNext(Me, stepBy) Then Return True
                Return MyBase.ProcessDialogKey(keyData)
            End Function

            Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
                MyBase.OnKeyDown(e)
                Select Case e.KeyCode
                    Case Keys.F2
                        MyBar.BeginEdit(Me)
                    Case Keys.Delete
                        MyBar.Remove(Me)
                End Select
            End Sub
        End Class

        ''' <summary>The box a name is edited in; Enter keeps the new text, Escape the old.</summary>
        Private Class EditBox
            Inherits TextBox
            Private ReadOnly MyBar As UltraExplorerBar

            Friend Sub New(ByVal bar As UltraExplorerBar)
                MyBar = bar
            End Sub

            Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
                If keyData = Keys.Enter OrElse keyData = Keys.Escape Then Return True
                Return MyBase.IsInputKey(keyData)
            End Function

            Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
                MyBase.OnKeyDown(e)
                If e.KeyCode = Keys.Enter Then
                    e.Handled = True
                    MyBar.EndEdit(True)
                ElseIf e.KeyCode = Keys.Escape Then
                    e.Handled = True
                    MyBar.EndEdit(False)
                End If
            End Sub

            Protected Overrides Sub OnLeave(ByVal e As EventArgs)
                MyBase.OnLeave(e)
                MyBar.EndEdit(True)
            End Sub
        End Class
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinStatusBar

    Public Enum PanelStyle
        Button = 1
    End Enum

    ''' <summary>A box of the status bar: a button for Button panels, else a sunken label.</summary>
    Public Class UltraStatusPanel
        Private ReadOnly MyLook As New AppearanceLink(Nothing)
        Private MyText As String = ""
        Private MyWidth As Integer = 100
        Friend View As Control

        Public Property Text As String
            Get
                Return MyText
            End Get
            Set(ByVal value As String)
                MyText = value
                If View IsNot Nothing Then View.Text = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return MyWidth
            End Get
            Set(ByVal value As Integer)
                MyWidth = value
                If View IsNot Nothing AndAlso View.Parent IsNot Nothing Then View.Parent.PerformLayout()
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

        Public Property Style As PanelStyle
        Public Property BorderStyle As UIElementBorderStyle

        ''' <summary>
        ''' The view is made once, when AddRange adds the panel, so Style must be set before that; a
        ''' later change of Style leaves the button or label as it was, unlike Infragistics, where
        ''' the new style is shown.
        ''' </summary>
        Friend Function MakeView() As Control
            If Style = PanelStyle.Button Then
                View = New Button
            Else
                View = New Label With {.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D, .TextAlign = ContentAlignment.MiddleLeft}
            End If
            View.Text = MyText
            MyLook.Control = View
            Return View
        End Function
    End Class

    Public Class UltraStatusPanelsCollection
        Private ReadOnly MyBar As UltraStatusBar
        Private ReadOnly MyPanels As New List(Of UltraStatusPanel)

        Friend Sub New(ByVal bar As UltraStatusBar)
            MyBar = bar
        End Sub

        Public Sub AddRange(ByVal panels As UltraStatusPanel())
            For Each panel As UltraStatusPanel In panels
                MyPanels.Add(panel)
                MyBar.AddView(panel.MakeView())
            Next
            MyBar.PerformLayout()
        End Sub

        ''' <summary>
        ''' Count is Friend in this stub, so callers outside it cannot read it, while the
        ''' Infragistics collection makes it public.
        ''' </summary>
        Friend ReadOnly Property Count As Integer
            Get
                Return MyPanels.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraStatusPanel
            Get
                Return MyPanels(index)
            End Get
        End Property
    End Class

    ''' <summary>A bar docked at the bottom showing its panels left to right.</summary>
    Public Class UltraStatusBar
        Inherits Panel
        Implements ISupportInitialize
        Private ReadOnly MyLook As New AppearanceLink(Me)

        Public Sub New()
            Panels = New UltraStatusPanelsCollection(Me)
            Dock = DockStyle.Bottom
            Height = 23
        End Sub

        Public ReadOnly Property Panels As UltraStatusPanelsCollection

        Public Property Appearance As Appearance
            Get
                Return MyLook.Appearance
            End Get
            Set(ByVal value As Appearance)
                MyLook.Appearance = value
            End Set
        End Property

        ''' <summary>Kept for the designer; no hover text is shown.</summary>
        Public Sub SetStatusBarText(ByVal control As Control, ByVal text As String)
        End Sub

        Friend Sub AddView(ByVal view As Control)
            AddHandler view.Click, Sub(s, e) OnClick(e)
            Controls.Add(view)
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If Panels Is Nothing Then Return
            Dim left As Integer = 0
            For index As Integer = 0 To Panels.Count - 1
                Dim panel As UltraStatusPanel = Panels(index)
                panel.View.Bounds = New Rectangle(left, 1, panel.Width, ClientSize.Height - 2)
                left += panel.Width + 2
            Next
        End Sub

        Private Sub BeginInitStatus() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInitStatus() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
