' Stand-in for DevExpress XtraEditors (no registry serves it): the form, button, label and combo box on their Windows Forms counterparts, and the repository items that bar edit items show.

Imports DevExpress.Utils
Imports DevExpress.LookAndFeel

Namespace DevExpress.XtraEditors

    ''' <summary>A Windows Forms form; its Appearance is kept for the skin painter, which is not rebuilt.</summary>
    Public Class XtraForm
        Inherits Form

        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    ''' <summary>A Windows Forms button; its images come from an ImageCollection or an ImageList.</summary>
    Public Class SimpleButton
        Inherits Button

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property ImageAlignment As HorzAlignment

        Private mImages As Object

        Public Shadows Property ImageList As Object
            Get
                Return mImages
            End Get
            Set(ByVal value As Object)
                mImages = value
                MyBase.ImageList = ImageCollection.ToImageList(value)
            End Set
        End Property

        Protected Overrides Sub OnCreateControl()
            Appearance.ApplyTo(Me)
            If Appearance.Options.UseTextOptions Then
                Select Case Appearance.TextOptions.HAlignment
                    Case HorzAlignment.Near : TextAlign = ContentAlignment.MiddleLeft
                    Case HorzAlignment.Far : TextAlign = ContentAlignment.MiddleRight
                End Select
            End If
            MyBase.OnCreateControl()
        End Sub
    End Class

    ''' <summary>A Windows Forms label that sizes itself to its text.</summary>
    Public Class LabelControl
        Inherits Label

        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            AutoSize = True
        End Sub

        Protected Overrides Sub OnCreateControl()
            Appearance.ApplyTo(Me)
            MyBase.OnCreateControl()
        End Sub
    End Class

    ''' <summary>A Windows Forms combo box (text can be typed); Properties.Items are its items.</summary>
    Public Class ComboBoxEdit
        Inherits ComboBox

        Private ReadOnly mProperties As Repository.RepositoryItemComboBox

        Public Sub New()
            mProperties = New Repository.RepositoryItemComboBox(Me)
        End Sub

        Public ReadOnly Property Properties As Repository.RepositoryItemComboBox
            Get
                Return mProperties
            End Get
        End Property

        ' An index outside the items selects nothing, as the editor does, instead of throwing.
        Public Overrides Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                MyBase.SelectedIndex = If(value >= 0 AndAlso value < Items.Count, value, -1)
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
        HotFlat
        Style3D
    End Enum

    Public Enum ButtonPredefines
        Combo
        Glyph
    End Enum

    Public Class EditorButton
        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Property Kind As ButtonPredefines
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>The settings of an editor; a bar edit item shows the editor its Edit names.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Buttons As New List(Of Controls.EditorButton)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItem

        Private ReadOnly mOwner As ComboBox

        Friend Sub New(ByVal owner As ComboBox)
            mOwner = owner
        End Sub

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return mOwner.Items
            End Get
        End Property

        Public Property BorderStyle As Controls.BorderStyles
    End Class

    ''' <summary>Shown as a progress bar (EditValue 0 to 100).</summary>
    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
    End Class

    ''' <summary>Shown as a list of the installed fonts (EditValue is the font name).</summary>
    Public Class RepositoryItemFontEdit
        Inherits RepositoryItem
    End Class

    ''' <summary>Shown as a colour swatch that opens a colour dialog (EditValue is the Color).</summary>
    Public Class RepositoryItemColorEdit
        Inherits RepositoryItem
    End Class

    ''' <summary>Shown as its value in a text box: the project gives the group no choices to list.</summary>
    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
    End Class

    ''' <summary>Shown as its value in a text box.</summary>
    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItem
    End Class

End Namespace
