' Stand-in for DevExpress XtraTab (XtraTabControl, XtraTabPage, TabPageChangedEventArgs): a working replacement on WinForms TabControl / TabPage, written from this program's calls.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    Public Class TabPageChangedEventArgs
        Inherits EventArgs
        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub
        Public ReadOnly Property Page As XtraTabPage
        Public ReadOnly Property PrevPage As XtraTabPage
    End Class

    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property HeaderActive As New AppearanceObject
    End Class

    Public Class TabTransition
        Public Property AllowTransition As DefaultBoolean
        Public Property TransitionType As Object
    End Class

    Public Class TabPageImageOptions
        Public Property Image As Image
    End Class

    Public Class XtraTabPage
        Inherits TabPage
        Public ReadOnly Property Appearance As New PageAppearance
        Public ReadOnly Property ImageOptions As New TabPageImageOptions
    End Class

    Public Class XtraTabPageCollection
        Private ReadOnly owner As XtraTabControl
        Friend Sub New(owner As XtraTabControl)
            Me.owner = owner
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As XtraTabPage
            Get
                Return CType(owner.BasePages(index), XtraTabPage)
            End Get
        End Property
        Public Sub AddRange(pages As XtraTabPage())
            owner.BasePages.AddRange(pages)
            owner.ApplyPending()
        End Sub
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private pending As XtraTabPage
        Private prev As XtraTabPage
        Private initCount As Integer

        Public Event SelectedPageChanged As TabPageChangedEventHandler

        Public Sub New()
            TabPages = New XtraTabPageCollection(Me)
        End Sub

        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
        Public Shadows ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearancePage As New PageAppearance
        Public ReadOnly Property Transition As New TabTransition

        Friend ReadOnly Property BasePages As TabPageCollection
            Get
                Return MyBase.TabPages
            End Get
        End Property

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                pending = value
                ApplyPending()
            End Set
        End Property

        Friend Sub ApplyPending()
            If pending IsNot Nothing AndAlso MyBase.TabPages.Contains(pending) Then
                SelectedTab = pending
                pending = Nothing
            End If
            If initCount > 0 Then prev = SelectedTabPage
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            Dim page = SelectedTabPage
            If page Is prev Then Return
            Dim old = prev
            prev = page
            If initCount = 0 Then RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(old, page))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initCount = Math.Max(0, initCount - 1)
            If initCount > 0 Then Return
            ApplyPending()
            prev = SelectedTabPage
            ' Page glyphs shown in the headers.
            For Each p As TabPage In MyBase.TabPages
                Dim img = TryCast(p, XtraTabPage)?.ImageOptions.Image
                If img Is Nothing Then Continue For
                If ImageList Is Nothing Then ImageList = New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16)}
                ImageList.Images.Add(img)
                p.ImageIndex = ImageList.Images.Count - 1
            Next
        End Sub
    End Class

End Namespace
