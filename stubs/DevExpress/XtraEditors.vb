' Stand-in for DevExpress XtraEditors and LookAndFeel: a group box with the appearance properties
' the designers set, and a look-and-feel component that holds a skin name. Nothing is skinned.

Namespace XtraEditors.Controls
    Public Enum BorderStyles
        Style3D
    End Enum
End Namespace

Namespace XtraEditors
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
    End Class

    Public Class AppearanceObject
        Public Property Font As Font
        Public ReadOnly Property Options As New AppearanceOptions
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>
        ''' Fonts set in these appearance objects are only stored and never reach the drawn box,
        ''' unlike DevExpress, which uses them where UseFont is set.
        ''' </summary>
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public Property BorderStyle As Controls.BorderStyles
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace LookAndFeel
    Public Class UserLookAndFeel
        Public Property SkinName As String
    End Class

    Public Class DefaultLookAndFeel
        Inherits System.ComponentModel.Component

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace
