' Stand-in for DevExpress XtraNavBar (no registry serves it): a navigation pane on a Windows Forms panel, each link of its groups a flat button; a click on a link makes it the PressedLink and raises the control's Click.

Imports DevExpress.Utils

Namespace DevExpress.XtraNavBar

    Public Enum NavBarGroupStyle
        [Default]
        SmallIconsText
    End Enum

    Public Class NavBarAppearances
        Public ReadOnly Property ButtonPressed As New AppearanceObject
    End Class

    Public Class NavPaneOptions
        Public Property ExpandedWidth As Integer
    End Class

    Public Class NavBarItem
        Public Property Caption As String = ""
        Public Property Name As String = ""
        Public Property LargeImageIndex As Integer = -1
        Public ReadOnly Property AppearancePressed As New AppearanceObject
    End Class

    Public Class NavBarItemLink
        Public Sub New(ByVal item As NavBarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As NavBarItem

        Public ReadOnly Property Caption As String
            Get
                Return Item.Caption
            End Get
        End Property
    End Class

    Public Class NavBarGroup
        Private mSelectedLinkIndex As Integer = -1
        Friend Owner As NavBarControl

        Public Property Caption As String = ""
        Public Property Name As String = ""
        ''' <summary>
        ''' Expanded and GroupStyle are only stored in this stub: EndInit shows every group's links,
        ''' expanded or not, while in DevExpress a collapsed group hides its links.
        ''' </summary>
        Public Property Expanded As Boolean
        Public Property GroupStyle As NavBarGroupStyle
        Public ReadOnly Property ItemLinks As New List(Of NavBarItemLink)

        Public Property SelectedLinkIndex As Integer
            Get
                Return mSelectedLinkIndex
            End Get
            Set(ByVal value As Integer)
                mSelectedLinkIndex = value
                If Owner IsNot Nothing Then Owner.ShowSelection()
            End Set
        End Property
    End Class

    Public Class NavBarControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly mButtons As New List(Of Button)

        Public ReadOnly Property Groups As New List(Of NavBarGroup)
        Public ReadOnly Property Items As New List(Of NavBarItem)
        Public ReadOnly Property Appearance As New NavBarAppearances
        Public ReadOnly Property OptionsNavPane As New NavPaneOptions
        ''' <summary>
        ''' ActiveGroup and OptionsNavPane.ExpandedWidth are only stored in this stub; in
        ''' DevExpress's navigation pane view, the active group picks which group's links the pane
        ''' shows.
        ''' </summary>
        Public Property ActiveGroup As NavBarGroup
        Public Property AllowSelectedLink As Boolean
        Public Property HideGroupCaptions As Boolean
        Public Property LargeImages As ImageCollection
        Public Property View As ViewInfo.SkinNavigationPaneViewInfoRegistrator

        ''' <summary>The link last clicked.</summary>
        Public ReadOnly Property PressedLink As NavBarItemLink

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>Shows the groups (caption unless HideGroupCaptions) and their links, top to bottom.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' The pane is built only here, so groups or links added later stay hidden until
            ' EndInit runs again, unlike DevExpress, which redraws when its collections change.
            Controls.Clear()
            mButtons.Clear()
            Dim rows As New List(Of Control)
            For Each group As NavBarGroup In Groups
                group.Owner = Me
                If Not HideGroupCaptions Then
                    rows.Add(New Label With {.Text = group.Caption, .Dock = DockStyle.Top, .Height = 24, .TextAlign = ContentAlignment.MiddleLeft, .Font = New Font(Font, FontStyle.Bold)})
                End If
                For Each link As NavBarItemLink In group.ItemLinks
                    Dim button As New Button With {.Text = link.Caption, .Tag = link, .Dock = DockStyle.Top, .FlatStyle = FlatStyle.Flat,
                        .TextAlign = ContentAlignment.MiddleLeft, .ImageAlign = ContentAlignment.MiddleLeft, .TextImageRelation = TextImageRelation.ImageBeforeText}
                    button.FlatAppearance.BorderSize = 0
                    button.Image = ImageCollection.GetImage(LargeImages, link.Item.LargeImageIndex)
                    button.Height = If(button.Image Is Nothing, 28, button.Image.Height + 8)
                    AddHandler button.Click, AddressOf LinkButton_Click
                    mButtons.Add(button)
                    rows.Add(button)
                Next
            Next
            ' Controls docked to the top stack from the last added upwards.
            rows.Reverse()
            Controls.AddRange(rows.ToArray())
            ShowSelection()
        End Sub

        Private Sub LinkButton_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim link As NavBarItemLink = CType(CType(sender, Button).Tag, NavBarItemLink)
            _PressedLink = link
            For Each group As NavBarGroup In Groups
                If group.ItemLinks.Contains(link) Then group.SelectedLinkIndex = group.ItemLinks.IndexOf(link)
            Next
            OnClick(EventArgs.Empty)
        End Sub

        ''' <summary>Marks each group's selected link (AllowSelectedLink), in the item's pressed colour where it has one.</summary>
        Friend Sub ShowSelection()
            For Each button As Button In mButtons
                Dim link As NavBarItemLink = CType(button.Tag, NavBarItemLink)
                Dim selected As Boolean = False
                For Each group As NavBarGroup In Groups
                    Dim i As Integer = group.ItemLinks.IndexOf(link)
                    If i >= 0 AndAlso i = group.SelectedLinkIndex Then selected = AllowSelectedLink
                Next
                If Not selected Then
                    button.BackColor = BackColor
                ElseIf link.Item.AppearancePressed.Options.UseBackColor Then
                    button.BackColor = link.Item.AppearancePressed.BackColor
                Else
                    button.BackColor = SystemColors.GradientActiveCaption
                End If
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraNavBar.ViewInfo

    ''' <summary>Names the navigation-pane view; the pane is drawn the one way above.</summary>
    Public Class SkinNavigationPaneViewInfoRegistrator
    End Class

End Namespace
