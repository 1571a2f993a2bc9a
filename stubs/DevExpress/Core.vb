' Stand-in for DevExpress core namespaces (Utils: AppearanceObject, DefaultBoolean, alignments, SuperToolTip;
' LookAndFeel; Skins; UserSkins; Data): a working replacement on WinForms / System.Drawing, written from this program's calls.
' Skins and appearances only paint, so they hold their values; an appearance bound to a control passes its colours and font on.

Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum HorzAlignment
        [Default]
        Center
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
    End Enum

    Public Enum FormatType
        None
        Custom
    End Enum

    Public Class FormatInfo
        Public Property FormatType As FormatType
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property WordWrap As WordWrap
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    ''' An appearance holds colours and font; when it belongs to a control it hands them to that control.
    Public Class AppearanceObject
        Private mFont As Font, mBack As Color = Color.Empty, mFore As Color = Color.Empty
        Public Sub New()
        End Sub
        Public Sub New(owner As Control)
            Me.Owner = owner
        End Sub
        Public Property Owner As Control
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        Public Property BorderColor As Color = Color.Empty
        Public Property Font As Font
            Get
                Return If(mFont, Control.DefaultFont)
            End Get
            Set(value As Font)
                mFont = value
                If Owner IsNot Nothing AndAlso value IsNot Nothing Then Owner.Font = value
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Return mBack
            End Get
            Set(value As Color)
                mBack = value
                If Owner IsNot Nothing AndAlso Not value.IsEmpty Then Owner.BackColor = value
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return mFore
            End Get
            Set(value As Color)
                mFore = value
                If Owner IsNot Nothing AndAlso Not value.IsEmpty Then Owner.ForeColor = value
            End Set
        End Property
    End Class

    Public MustInherit Class BaseToolTipItem
        Public Property Text As String = ""
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem
        Public Property LeftIndent As Integer
    End Class

    Public Class ToolTipTitleItem
        Inherits BaseToolTipItem
    End Class

    Public Class SuperToolTip
        Public ReadOnly Property Items As New List(Of BaseToolTipItem)
    End Class
End Namespace

Namespace DevExpress.Utils.Animation
    Public MustInherit Class BaseTransition
    End Class

    Public Class SlideFadeTransition
        Inherits BaseTransition
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    ''' Holds the skin a form or control asked for; WinForms draws its own style.
    Public Class UserLookAndFeel
        Private Shared ReadOnly mDefault As New UserLookAndFeel With {.UseDefaultLookAndFeel = False}
        Private mSkin As String
        Public Sub New(Optional owner As Object = Nothing)
            Me.Owner = owner
        End Sub
        Public ReadOnly Property Owner As Object
        Public Shared ReadOnly Property [Default] As UserLookAndFeel
            Get
                Return mDefault
            End Get
        End Property
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property SkinName As String
            Get
                If UseDefaultLookAndFeel AndAlso mSkin Is Nothing AndAlso Me IsNot mDefault Then Return mDefault.SkinName
                Return If(mSkin, "")
            End Get
            Set(value As String)
                mSkin = value
            End Set
        End Property
        Public Sub SetSkinStyle(skinName As String)
            Me.SkinName = skinName
            UseDefaultLookAndFeel = False
        End Sub
    End Class

    Public Class DefaultLookAndFeel
        Inherits System.ComponentModel.Component
        Public Sub New()
        End Sub
        Public Sub New(container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub
        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return UserLookAndFeel.Default
            End Get
        End Property
    End Class
End Namespace

Namespace DevExpress.Skins
    ''' Records the skin assemblies and switches the program asks for.
    Public Class SkinManager
        Public Shared ReadOnly Property [Default] As New SkinManager
        Public Shared Property FormSkinsEnabled As Boolean
        Public Shared Property MdiFormSkinsEnabled As Boolean
        Public ReadOnly Property Assemblies As New List(Of Reflection.Assembly)
        Public Sub RegisterAssembly(asm As Reflection.Assembly)
            If Not Assemblies.Contains(asm) Then Assemblies.Add(asm)
        End Sub
        Public Shared Sub EnableFormSkins()
            FormSkinsEnabled = True
        End Sub
        Public Shared Sub EnableFormSkinsIfNotVista()
            FormSkinsEnabled = True
        End Sub
        Public Shared Sub EnableMdiFormSkins()
            MdiFormSkinsEnabled = True
        End Sub
    End Class
End Namespace

Namespace DevExpress.UserSkins
    Public Class BonusSkins
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum
End Namespace
