' Stand-in for the PinkieControls library (ButtonXP, an XP-style button), which can't be had here.
' Written from the project's callers: a Button with the colour scheme, hint and text colour they set.
Namespace PinkieControls
    Public Class ButtonXP
        Inherits Button

        Public Enum Schemes
            NotSet
            Blue
            Silver
            Gray
            BlueWhite
            XP
            DialogBox
        End Enum

        Private mHint As String = ""
        Private ReadOnly mTip As New ToolTip()

        Public Property Scheme As Schemes = Schemes.NotSet
        Public Property DefaultScheme As Boolean

        Public Property Hint As String
            Get
                Return mHint
            End Get
            Set(ByVal value As String)
                mHint = value
                mTip.SetToolTip(Me, value)
            End Set
        End Property

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(ByVal value As Color)
                ForeColor = value
            End Set
        End Property
    End Class
End Namespace
