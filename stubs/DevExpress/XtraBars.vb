' Stand-in for DevExpress XtraBars (no registry serves it): the bar manager, its bars, items and popup menus on Windows Forms tool strips (main menu a MenuStrip, status bar a StatusStrip, other bars ToolStrips, popup menus ContextMenuStrips).

Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        None
        Top
        Right
        Bottom
    End Enum

    Public Enum BarCanDockStyle
        Bottom
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        CaptionInMenu
        CaptionGlyph
    End Enum

    ''' <summary>Which of a link's own values (caption, paint style, width) replace the item's.</summary>
    <Flags>
    Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        PaintStyle = 2
        Width = 4
    End Enum

    Public Enum BarButtonStyle
        [Default]
        Check
        DropDown
    End Enum

    Public Enum BarItemVisibility
        Always
        Never
    End Enum

    Public Enum BarStaticItemSize
        Content
        Spring
    End Enum

    Public Enum BarItemLinkAlignment
        [Default]
        Left
    End Enum

    Public Class BarShortcut
        Public Sub New(ByVal key As Keys)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As Keys
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub

        ''' <summary>The item clicked.</summary>
        Public ReadOnly Property Item As BarItem
    End Class

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    ''' <summary>A link of an item on a bar, submenu or popup menu; a link that is not Visible is not shown.</summary>
    Public Class LinkPersistInfo
        Public Sub New(ByVal item As BarItem)
            Me.New(item, False)
        End Sub

        Public Sub New(ByVal item As BarItem, ByVal beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public Sub New(ByVal userDefines As BarLinkUserDefines, ByVal visible As Boolean, ByVal item As BarItem, ByVal beginGroup As Boolean)
            Me.New(item, beginGroup)
            Me.UserDefines = userDefines
            Me.Visible = visible
        End Sub

        Public Sub New(ByVal userDefines As BarLinkUserDefines, ByVal item As BarItem, ByVal caption As String, ByVal beginGroup As Boolean)
            Me.New(item, beginGroup)
            Me.UserDefines = userDefines
            Me.Caption = caption
        End Sub

        Public Sub New(ByVal userDefines As BarLinkUserDefines, ByVal item As BarItem, ByVal paintStyle As BarItemPaintStyle)
            Me.New(item, False)
            Me.UserDefines = userDefines
            Me.PaintStyle = paintStyle
        End Sub

        Public Sub New(ByVal userDefines As BarLinkUserDefines, ByVal item As BarItem, ByVal caption As String, ByVal beginGroup As Boolean, ByVal visible As Boolean, ByVal mostRecentlyUsed As Boolean, ByVal width As Integer)
            Me.New(userDefines, item, caption, beginGroup)
            Me.Visible = visible
            Me.Width = width
        End Sub

        Public Sub New(ByVal userDefines As BarLinkUserDefines, ByVal item As BarItem, ByVal caption As String, ByVal beginGroup As Boolean, ByVal visible As Boolean, ByVal mostRecentlyUsed As Boolean, ByVal width As Integer, ByVal glyph As Image, ByVal paintStyle As BarItemPaintStyle)
            Me.New(userDefines, item, caption, beginGroup, visible, mostRecentlyUsed, width)
            Me.Glyph = glyph
            Me.PaintStyle = paintStyle
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
        Public ReadOnly Property Visible As Boolean = True
        Public ReadOnly Property UserDefines As BarLinkUserDefines
        Public ReadOnly Property Caption As String = ""
        Public ReadOnly Property PaintStyle As BarItemPaintStyle
        Public ReadOnly Property Width As Integer
        Public ReadOnly Property Glyph As Image
    End Class

    ''' <summary>What a shown link's Windows Forms item stands for (kept in its Tag).</summary>
    Friend Class LinkView
        Friend Link As LinkPersistInfo
        Friend Manager As BarManager
        Friend InMenu As Boolean
    End Class

    ''' <summary>
    ''' An item of a bar manager. Each link of it that is shown is a Windows Forms ToolStripItem; a
    ''' change of the item's caption, glyph, state or visibility goes to all of them.
    ''' </summary>
    Public MustInherit Class BarItem
        Private mCaption As String = ""
        Private mEnabled As Boolean = True
        Private mGlyph As Image
        Private mHint As String = ""
        Private mImageIndex As Integer = -1
        Private mVisibility As BarItemVisibility = BarItemVisibility.Always
        Private ReadOnly mViews As New List(Of ToolStripItem)

        Public Property Id As Integer
        Public Property Name As String = ""
        Public Property Description As String = ""
        Public Property PaintStyle As BarItemPaintStyle
        Public Property Border As BorderStyles
        Public Property Width As Integer
        Public Property SuperTip As SuperToolTip

        Public Event ItemClick As ItemClickEventHandler

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = value
                Refresh()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                Refresh()
            End Set
        End Property

        ''' <summary>The item's own picture; without it the manager's Images(ImageIndex) is shown, if there is one.</summary>
        Public Property Glyph As Image
            Get
                Return mGlyph
            End Get
            Set(ByVal value As Image)
                mGlyph = value
                Refresh()
            End Set
        End Property

        Public Property ImageIndex As Integer
            Get
                Return mImageIndex
            End Get
            Set(ByVal value As Integer)
                mImageIndex = value
                Refresh()
            End Set
        End Property

        ''' <summary>The tool tip (else the SuperTip's text).</summary>
        Public Property Hint As String
            Get
                Return mHint
            End Get
            Set(ByVal value As String)
                mHint = value
                Refresh()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return mVisibility
            End Get
            Set(ByVal value As BarItemVisibility)
                mVisibility = value
                Refresh()
            End Set
        End Property

        ''' <summary>Shown pressed (checked) on its bars and menus.</summary>
        Friend Overridable ReadOnly Property IsPressed As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>A click on the item, as on its first shown link.</summary>
        Public Sub PerformClick()
            PerformClick(If(mViews.Count > 0, CType(mViews(0).Tag, LinkView).Manager, Nothing))
        End Sub

        ''' <summary>A click on a shown link; a disabled item takes none.</summary>
        Friend Sub PerformClick(ByVal manager As BarManager)
            If mEnabled Then OnClick(manager)
        End Sub

        ''' <summary>Raises ItemClick, the bar manager as sender.</summary>
        Friend Overridable Sub OnClick(ByVal manager As BarManager)
            RaiseEvent ItemClick(manager, New ItemClickEventArgs(Me))
        End Sub

        ''' <summary>Makes the Windows Forms item that shows a link of this item on a bar (inMenu: in a menu).</summary>
        Friend Function CreateView(ByVal link As LinkPersistInfo, ByVal manager As BarManager, ByVal inMenu As Boolean) As ToolStripItem
            Dim view As ToolStripItem = NewView(manager, inMenu)
            view.Tag = New LinkView With {.Link = link, .Manager = manager, .InMenu = inMenu}
            mViews.Add(view)
            UpdateView(view)
            Return view
        End Function

        Friend Overridable Function NewView(ByVal manager As BarManager, ByVal inMenu As Boolean) As ToolStripItem
            Dim view As ToolStripItem = If(inMenu, CType(New ToolStripMenuItem, ToolStripItem), New ToolStripButton)
            AddHandler view.Click, Sub() PerformClick(manager)
            Return view
        End Function

        Protected Sub Refresh()
            For Each view As ToolStripItem In mViews
                UpdateView(view)
            Next
        End Sub

        ''' <summary>Enabled, visibility and tool tip of a shown link.</summary>
        Friend Sub UpdateState(ByVal view As ToolStripItem)
            view.Enabled = mEnabled
            view.Visible = mVisibility <> BarItemVisibility.Never
            view.ToolTipText = If(mHint <> "" OrElse SuperTip Is Nothing, mHint, SuperTip.GetText())
        End Sub

        ''' <summary>
        ''' Caption and glyph of a shown link. In a menu both show; on a bar the glyph shows, and the
        ''' caption shows with CaptionGlyph, on a large button (under its glyph), or when there is no glyph.
        ''' </summary>
        Friend Overridable Sub UpdateView(ByVal view As ToolStripItem)
            Dim info As LinkView = CType(view.Tag, LinkView)
            Dim link As LinkPersistInfo = info.Link
            UpdateState(view)
            view.Text = If((link.UserDefines And BarLinkUserDefines.Caption) <> 0, link.Caption, mCaption)
            Dim image As Image = If(link.Glyph, mGlyph)
            If image Is Nothing AndAlso info.Manager IsNot Nothing Then image = ImageCollection.GetImage(info.Manager.Images, mImageIndex)
            view.Image = image
            If info.InMenu Then
                view.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            Else
                Dim style As BarItemPaintStyle = If((link.UserDefines And BarLinkUserDefines.PaintStyle) <> 0, link.PaintStyle, PaintStyle)
                Dim large As Boolean = TypeOf Me Is BarLargeButtonItem
                If image Is Nothing Then
                    view.DisplayStyle = ToolStripItemDisplayStyle.Text
                ElseIf large OrElse style = BarItemPaintStyle.CaptionGlyph Then
                    view.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Else
                    view.DisplayStyle = ToolStripItemDisplayStyle.Image
                End If
                view.TextImageRelation = If(large, TextImageRelation.ImageAboveText, TextImageRelation.ImageBeforeText)
            End If
            If TypeOf view Is ToolStripButton Then CType(view, ToolStripButton).Checked = IsPressed
            If TypeOf view Is ToolStripMenuItem Then CType(view, ToolStripMenuItem).Checked = IsPressed
        End Sub
    End Class

    ''' <summary>A button; ButtonStyle Check makes it toggle Down, DropDown with a DropDownControl adds an arrow that opens that popup menu.</summary>
    Public Class BarButtonItem
        Inherits BarItem

        Private mDown As Boolean

        Public Property ButtonStyle As BarButtonStyle
        Public Property DropDownControl As PopupMenu
        ''' <summary>With a drop-down: the whole button opens it.</summary>
        Public Property ActAsDropDown As Boolean
        Public Property AllowAllUp As Boolean
        Public Property CloseSubMenuOnClick As Boolean = True

        Public Property Down As Boolean
            Get
                Return mDown
            End Get
            Set(ByVal value As Boolean)
                mDown = value
                Refresh()
            End Set
        End Property

        Friend Overrides ReadOnly Property IsPressed As Boolean
            Get
                Return mDown
            End Get
        End Property

        Friend Overrides Sub OnClick(ByVal manager As BarManager)
            If ButtonStyle = BarButtonStyle.Check Then Down = Not Down
            MyBase.OnClick(manager)
        End Sub

        Friend Overrides Function NewView(ByVal manager As BarManager, ByVal inMenu As Boolean) As ToolStripItem
            If inMenu OrElse ButtonStyle <> BarButtonStyle.DropDown OrElse DropDownControl Is Nothing Then Return MyBase.NewView(manager, inMenu)
            If ActAsDropDown Then Return New ToolStripDropDownButton With {.DropDown = DropDownControl.Menu}
            Dim split As New ToolStripSplitButton With {.DropDown = DropDownControl.Menu}
            AddHandler split.ButtonClick, Sub() PerformClick(manager)
            Return split
        End Function
    End Class

    ''' <summary>A button with its caption under its glyph.</summary>
    Public Class BarLargeButtonItem
        Inherits BarButtonItem
    End Class

    ''' <summary>A click toggles Checked (shown as a tick or a pressed button).</summary>
    Public Class BarCheckItem
        Inherits BarItem

        Private mChecked As Boolean

        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(ByVal value As Boolean)
                mChecked = value
                Refresh()
            End Set
        End Property

        Friend Overrides ReadOnly Property IsPressed As Boolean
            Get
                Return mChecked
            End Get
        End Property

        Friend Overrides Sub OnClick(ByVal manager As BarManager)
            Checked = Not Checked
            MyBase.OnClick(manager)
        End Sub
    End Class

    ''' <summary>A submenu of its links (a drop-down button on a toolbar).</summary>
    Public Class BarSubItem
        Inherits BarItem

        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
        Public Property Alignment As BarItemLinkAlignment
        Public Property ItemShortcut As BarShortcut

        Friend Overrides Function NewView(ByVal manager As BarManager, ByVal inMenu As Boolean) As ToolStripItem
            Dim view As ToolStripDropDownItem = If(inMenu, CType(New ToolStripMenuItem, ToolStripDropDownItem), New ToolStripDropDownButton)
            BarManager.AddLinks(view.DropDownItems, LinksPersistInfo, manager, True)
            AddHandler view.Click, Sub() PerformClick(manager)
            Return view
        End Function
    End Class

    ''' <summary>Text on a bar (a status line's panes); Spring takes the room left on a status bar.</summary>
    Public Class BarStaticItem
        Inherits BarItem

        Public Property AutoSize As BarStaticItemSize = BarStaticItemSize.Content
        Public Property TextAlignment As StringAlignment

        Friend Overrides Function NewView(ByVal manager As BarManager, ByVal inMenu As Boolean) As ToolStripItem
            Dim view As New ToolStripStatusLabel
            AddHandler view.Click, Sub() PerformClick(manager)
            Return view
        End Function

        Friend Overrides Sub UpdateView(ByVal view As ToolStripItem)
            MyBase.UpdateView(view)
            Dim label As ToolStripStatusLabel = CType(view, ToolStripStatusLabel)
            label.Spring = AutoSize = BarStaticItemSize.Spring
            label.TextAlign = If(TextAlignment = StringAlignment.Far, ContentAlignment.MiddleRight, If(TextAlignment = StringAlignment.Center, ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft))
            label.BorderSides = If(Border = BorderStyles.NoBorder, ToolStripStatusLabelBorderSides.None, ToolStripStatusLabelBorderSides.All)
        End Sub
    End Class

    ''' <summary>
    ''' An editor on a bar showing EditValue: a progress bar (0-100) for RepositoryItemProgressBar,
    ''' the installed fonts for RepositoryItemFontEdit, a colour swatch that opens a colour dialog for
    ''' RepositoryItemColorEdit, else a text box. A value chosen in it becomes EditValue; every change
    ''' of EditValue raises EditValueChanged.
    ''' </summary>
    Public Class BarEditItem
        Inherits BarItem

        Private mEditValue As Object

        Public Property Edit As RepositoryItem
        Public Property AutoFillWidth As Boolean

        Public Event EditValueChanged As EventHandler

        Public Property EditValue As Object
            Get
                Return mEditValue
            End Get
            Set(ByVal value As Object)
                If Object.Equals(mEditValue, value) Then Return
                mEditValue = value
                Refresh()
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Overrides Function NewView(ByVal manager As BarManager, ByVal inMenu As Boolean) As ToolStripItem
            If TypeOf Edit Is RepositoryItemProgressBar Then Return New ToolStripProgressBar With {.Minimum = 0, .Maximum = 100}
            If TypeOf Edit Is RepositoryItemFontEdit Then
                Dim fonts As New ToolStripComboBox
                For Each family As FontFamily In FontFamily.Families
                    fonts.Items.Add(family.Name)
                Next
                AddHandler fonts.SelectedIndexChanged, Sub() EditValue = fonts.SelectedItem
                AddHandler fonts.Leave, Sub() EditValue = fonts.Text
                Return fonts
            End If
            If TypeOf Edit Is RepositoryItemColorEdit Then
                Dim swatch As New ToolStripButton
                AddHandler swatch.Click, Sub()
                                             Using dialog As New ColorDialog
                                                 If TypeOf mEditValue Is Color Then dialog.Color = CType(mEditValue, Color)
                                                 If dialog.ShowDialog() = DialogResult.OK Then EditValue = dialog.Color
                                             End Using
                                         End Sub
                Return swatch
            End If
            Dim box As New ToolStripTextBox
            AddHandler box.TextChanged, Sub() EditValue = box.Text
            Return box
        End Function

        Friend Overrides Sub UpdateView(ByVal view As ToolStripItem)
            Dim link As LinkPersistInfo = CType(view.Tag, LinkView).Link
            UpdateState(view)
            Dim w As Integer = If((link.UserDefines And BarLinkUserDefines.Width) <> 0, link.Width, Width)
            If w > 0 Then view.Width = w
            If TypeOf view Is ToolStripProgressBar Then
                CType(view, ToolStripProgressBar).Value = Math.Max(0, Math.Min(100, If(mEditValue Is Nothing, 0, Convert.ToInt32(mEditValue))))
            ElseIf TypeOf view Is ToolStripButton Then
                Dim picture As New Bitmap(16, 16)
                Using g As Graphics = Graphics.FromImage(picture)
                    g.Clear(If(TypeOf mEditValue Is Color, CType(mEditValue, Color), Color.Transparent))
                    g.DrawRectangle(Pens.Gray, 0, 0, 15, 15)
                End Using
                view.Image = picture
            Else
                view.Text = Convert.ToString(mEditValue)
            End If
        End Sub
    End Class

    ''' <summary>A context menu of its links, shown by ShowPopup or from a drop-down button's arrow.</summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Private mMenu As ContextMenuStrip

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
        Public Property Manager As BarManager
        Public Property Name As String = ""

        ''' <summary>The menu, made from the links at its first use.</summary>
        Friend ReadOnly Property Menu As ContextMenuStrip
            Get
                If mMenu Is Nothing Then
                    mMenu = New ContextMenuStrip
                    BarManager.AddLinks(mMenu.Items, LinksPersistInfo, Manager, True)
                End If
                Return mMenu
            End Get
        End Property

        ''' <summary>Shows the menu at a point on the screen.</summary>
        Public Sub ShowPopup(ByVal manager As BarManager, ByVal p As Point)
            Menu.Show(p)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property MultiLine As Boolean
        Public Property RotateWhenVertical As Boolean = True
        Public Property UseWholeRow As Boolean
    End Class

    ''' <summary>A bar: its links in a row, in the dock control of its DockStyle, ordered by DockRow.</summary>
    Public Class Bar
        Private mVisible As Boolean = True
        Friend Strip As ToolStrip

        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property CanDockStyle As BarCanDockStyle
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public Property FloatLocation As Point
        Public Property FloatSize As Size
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
        Public ReadOnly Property OptionsBar As New BarOptions

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If Strip Is Nothing Then Return
                Strip.Visible = value
                If Strip.Parent IsNot Nothing Then Strip.Parent.PerformLayout()
            End Set
        End Property
    End Class

    ''' <summary>The strip along one side of the form that holds the bars docked there; it is as high (or wide) as its shown bars.</summary>
    Public Class BarDockControl
        Inherits Panel

        Private ReadOnly mBars As New List(Of Bar)

        Friend Sub AddBar(ByVal bar As Bar)
            Dim i As Integer = mBars.FindIndex(Function(b) b.DockRow > bar.DockRow OrElse (b.DockRow = bar.DockRow AndAlso b.DockCol > bar.DockCol))
            mBars.Insert(If(i < 0, mBars.Count, i), bar)
            bar.Strip.Dock = If(Dock = DockStyle.Left OrElse Dock = DockStyle.Right, DockStyle.Left, DockStyle.Top)
            ' Docked controls stack from the last added: the first row goes in last.
            Controls.Clear()
            For j As Integer = mBars.Count - 1 To 0 Step -1
                Controls.Add(mBars(j).Strip)
            Next
        End Sub

        ''' <summary>Gives each bar the room its largest item asks for (a large button's glyph over its caption), then takes the height (width) of the shown bars.</summary>
        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            Dim vertical As Boolean = Dock = DockStyle.Left OrElse Dock = DockStyle.Right
            Dim total As Integer = 0
            For Each bar As Bar In mBars
                If Not bar.Visible Then Continue For
                Dim thickness As Integer = 24
                For Each item As ToolStripItem In bar.Strip.Items
                    Dim itemSize As Size = item.GetPreferredSize(Size.Empty)
                    thickness = Math.Max(thickness, If(vertical, itemSize.Width + bar.Strip.Padding.Horizontal, itemSize.Height + bar.Strip.Padding.Vertical) + 4)
                Next
                If vertical Then bar.Strip.Width = thickness Else bar.Strip.Height = thickness
                total += thickness
            Next
            MyBase.OnLayout(levent)
            If vertical Then Width = total Else Height = total
        End Sub
    End Class

    ''' <summary>The manager's four dock controls, added top, bottom, left, right.</summary>
    Public Class BarDockControls
        Inherits ObjectModel.Collection(Of BarDockControl)

        Private Shared ReadOnly Sides() As DockStyle = {DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right}

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BarDockControl)
            MyBase.InsertItem(index, item)
            If index < Sides.Length Then item.Dock = Sides(index)
        End Sub
    End Class

    ''' <summary>Holds the bars and items of a form; at EndInit each bar is put in the dock control of its side.</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property DockControls As New BarDockControls
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public Property Form As Control
        ''' <summary>The glyphs of the items (BarItem.ImageIndex): an ImageCollection or an ImageList.</summary>
        Public Property Images As Object
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each bar As Bar In Bars
                If bar.Strip IsNot Nothing Then Continue For
                Dim side As DockStyle
                Select Case bar.DockStyle
                    Case BarDockStyle.Top : side = DockStyle.Top
                    Case BarDockStyle.Bottom : side = DockStyle.Bottom
                    Case BarDockStyle.Right : side = DockStyle.Right
                    Case Else : Continue For
                End Select
                Dim dockControl As BarDockControl = Nothing
                For Each dc As BarDockControl In DockControls
                    If dc.Dock = side Then dockControl = dc
                Next
                If dockControl Is Nothing Then Continue For
                Dim strip As ToolStrip
                If bar Is MainMenu Then
                    strip = New MenuStrip
                ElseIf bar Is StatusBar Then
                    strip = New StatusStrip
                Else
                    strip = New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
                    Dim list As ImageList = ImageCollection.ToImageList(Images)
                    If list IsNot Nothing Then strip.ImageScalingSize = list.ImageSize
                End If
                strip.AutoSize = False
                strip.Text = bar.Text
                strip.Visible = bar.Visible
                If side = DockStyle.Left OrElse side = DockStyle.Right Then strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
                AddLinks(strip.Items, bar.LinksPersistInfo, Me, bar Is MainMenu)
                bar.Strip = strip
                dockControl.AddBar(bar)
            Next
        End Sub

        ''' <summary>Shows the visible links in order, a separator before each that begins a group.</summary>
        Friend Shared Sub AddLinks(ByVal target As ToolStripItemCollection, ByVal links As List(Of LinkPersistInfo), ByVal manager As BarManager, ByVal inMenu As Boolean)
            For Each link As LinkPersistInfo In links
                If Not link.Visible OrElse link.Item Is Nothing Then Continue For
                If link.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator)
                target.Add(link.Item.CreateView(link, manager, inMenu))
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Ribbon

    Public Class RibbonPageGroup
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property KeyTip As String = ""
    End Class

End Namespace
