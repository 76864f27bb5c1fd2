' Stand-in for DevExpress XtraTab (no registry serves it): the tab control and its pages on the Windows Forms TabControl and TabPage.

Imports DevExpress.Utils
Imports DevExpress.LookAndFeel

Namespace DevExpress.XtraTab

    ''' <summary>
    ''' Only Top and Bottom here; DevExpress's TabHeaderLocation also has Left and Right.
    ''' </summary>
    Public Enum TabHeaderLocation
        Top
        Bottom
    End Enum

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private mImages As Object

        ''' <summary>
        ''' LookAndFeel, PaintStyleName and ShowHeaderFocus are only kept: nothing here reads them,
        ''' while DevExpress paints the tabs by them.
        ''' </summary>
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property PaintStyleName As String = ""
        Public Property ShowHeaderFocus As DefaultBoolean = DefaultBoolean.Default

        Public Property HeaderLocation As TabHeaderLocation
            Get
                Return If(Alignment = TabAlignment.Bottom, TabHeaderLocation.Bottom, TabHeaderLocation.Top)
            End Get
            Set(ByVal value As TabHeaderLocation)
                Alignment = If(value = TabHeaderLocation.Bottom, TabAlignment.Bottom, TabAlignment.Top)
            End Set
        End Property

        ''' <summary>The pages' images (XtraTabPage.ImageIndex).</summary>
        Public Property Images As Object
            Get
                Return mImages
            End Get
            Set(ByVal value As Object)
                mImages = value
                ImageList = ImageCollection.ToImageList(value)
            End Set
        End Property

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(ByVal value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(ByVal value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraTabPageAppearance
        Public ReadOnly Property PageClient As New AppearanceObject
    End Class

    Public Class XtraTabPage
        Inherits TabPage

        Public ReadOnly Property Appearance As New XtraTabPageAppearance

        Protected Overrides Sub OnCreateControl()
            Appearance.PageClient.ApplyTo(Me)
            MyBase.OnCreateControl()
        End Sub
    End Class

End Namespace
