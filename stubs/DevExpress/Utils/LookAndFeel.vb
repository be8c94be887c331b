' Stand-in for DevExpress LookAndFeel, Skins and UserSkins: the skin name kept per form and for the
' whole program, and the list of skin names that the skin packs register. Own code, written from
' the callers in src/.
Imports System.ComponentModel

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat = 0
        UltraFlat = 1
        Style3D = 2
        Office2003 = 3
        Skin = 4
    End Enum

    ''' <summary>A skin name; a form's own one follows the program's default unless set.</summary>
    Partial Public Class UserLookAndFeel
        Public Shared ReadOnly Property [Default] As New UserLookAndFeel
        Public Event StyleChanged As EventHandler
        Private mSkin As String
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property UseDefaultLookAndFeel As Boolean = True

        Public Property SkinName As String
            Get
                If mSkin Is Nothing AndAlso Me IsNot [Default] Then Return [Default].SkinName
                Return If(mSkin, "DevExpress Style")
            End Get
            Set(value As String)
                mSkin = value
                If Me IsNot [Default] Then UseDefaultLookAndFeel = False
                RaiseEvent StyleChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Sub SetSkinStyle(skinName As String)
            Me.SkinName = skinName
        End Sub
    End Class

    ''' <summary>The component that sets the program's default skin.</summary>
    Partial Public Class DefaultLookAndFeel
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return UserLookAndFeel.Default
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.Skins

    ''' <summary>The skin names that are registered (built in, and from the skin packs).</summary>
    Partial Public Class SkinManager
        Public Shared ReadOnly Property [Default] As New SkinManager
        Public ReadOnly Property Skins As New List(Of String) From {
            "DevExpress Style", "DevExpress Dark Style", "Seven", "Seven Classic", "VS2010",
            "Office 2010 Blue", "Office 2010 Black", "Office 2010 Silver", "Black", "Blue", "Caramel", "Money Twins",
            "Lilian", "iMaginary", "Coffee", "Liquid Sky", "London Liquid Sky", "Glass Oceans", "Stardust"}
        Public Shared Property FormSkinsEnabled As Boolean

        Public Shared Sub EnableFormSkins()
            FormSkinsEnabled = True
        End Sub

        Friend Sub Register(ParamArray names As String())
            For Each n In names
                If Not Skins.Contains(n) Then Skins.Add(n)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.UserSkins

    Partial Public Class BonusSkins
        Public Shared Sub Register()
            DevExpress.Skins.SkinManager.Default.Register("Xmas 2008 Blue", "Valentine", "McSkin", "Summer 2008", "Pumpkin",
                "Dark Side", "Springtime", "Darkroom", "Foggy", "High Contrast", "Sharp", "Sharp Plus",
                "The Asphalt World", "Blueprint", "Whiteprint")
        End Sub
    End Class

    Partial Public Class OfficeSkins
        Public Shared Sub Register()
            DevExpress.Skins.SkinManager.Default.Register("Office 2007 Blue", "Office 2007 Black", "Office 2007 Silver",
                "Office 2007 Green", "Office 2007 Pink")
        End Sub
    End Class

End Namespace
