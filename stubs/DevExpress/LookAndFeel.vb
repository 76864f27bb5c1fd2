' Stand-in for DevExpress LookAndFeel, Skins and UserSkins (no registry serves them): skins are drawn by DevExpress's renderer, which is not rebuilt, so a skin here is only its name; the controls keep the Windows Forms look.

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Skin
        UltraFlat
    End Enum

    ''' <summary>The look of a control or of the application: the skin name it was given.</summary>
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property Style As LookAndFeelStyle
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property UseWindowsXPTheme As Boolean

        Public Sub SetSkinStyle(ByVal skinName As String)
            Me.SkinName = skinName
        End Sub

        Public ReadOnly Property ActiveSkinName As String
            Get
                Return SkinName
            End Get
        End Property
    End Class

    ''' <summary>The application's look, kept by a component on the main form.</summary>
    Public Class DefaultLookAndFeel
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class

    Public NotInheritable Class LookAndFeelHelper
        Private Sub New()
        End Sub

        ''' <summary>Would repaint the skinned controls; there is no skin drawing here.</summary>
        Public Shared Sub ForceDefaultLookAndFeelChanged()
        End Sub
    End Class

End Namespace

Namespace DevExpress.Skins

    Public NotInheritable Class SkinManager
        Private Sub New()
        End Sub

        ''' <summary>Would let skins draw form borders; forms keep the system's borders here.</summary>
        Public Shared Sub EnableFormSkins()
        End Sub
    End Class

End Namespace

Namespace DevExpress.UserSkins

    Public NotInheritable Class OfficeSkins
        Private Sub New()
        End Sub

        ''' <summary>Would load the Office skins' pictures; skin names need nothing loaded here.</summary>
        Public Shared Sub Register()
        End Sub
    End Class

End Namespace
