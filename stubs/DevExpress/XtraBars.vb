' Stand-in for DevExpress XtraBars (BarManager, Bar, BarButtonItem, BarSubItem, BarEditItem, BarCheckItem, BarStaticItem, BarDockControl...): a working replacement on WinForms ToolStrip, written from this program's calls.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars.Docking2010.Views
    Public Enum DockingViewStyle
        Classic
        Light
    End Enum
End Namespace

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Enum BarLinkUserDefines
        None = 0
        PaintStyle = 1
        Width = 2
    End Enum

    Public Enum CheckBoxVisibility
        None
        BeforeText
        AfterText
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As BarItem
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    ''' <summary>A list the designer fills with AddRange.</summary>
    Public Class BarList(Of T)
        Inherits Collection(Of T)
        Public Sub AddRange(items As T())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class StateAppearances
        Public ReadOnly Property Normal As New AppearanceObject
        Public ReadOnly Property Hovered As New AppearanceObject
        Public ReadOnly Property Pressed As New AppearanceObject
        Public ReadOnly Property Disabled As New AppearanceObject
    End Class

    Public Class BarItemImageOptions
        Private ReadOnly owner As BarItem
        Private img As Image
        Friend Sub New(owner As BarItem)
            Me.owner = owner
        End Sub
        Public Property Image As Image
            Get
                Return img
            End Get
            Set(value As Image)
                img = value
                owner.UpdateLinks()
            End Set
        End Property
        Public Property LargeImage As Image
    End Class

    Public Class BarManagerCategory
        Public Sub New(name As String, guid As Guid)
            Me.Name = name
            Me.Guid = guid
        End Sub
        Public ReadOnly Property Name As String
        Public ReadOnly Property Guid As Guid
    End Class

    Public Class LinkPersistInfo
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.PaintStyle = paintStyle
        End Sub
        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, keyTip As String, beginGroup As Boolean, visible As Boolean, mostRecentlyUsed As Boolean, width As Integer)
            Me.New(userDefines, item, keyTip, beginGroup, visible, mostRecentlyUsed, width, Nothing, BarItemPaintStyle.Standard)
        End Sub
        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, keyTip As String, beginGroup As Boolean, visible As Boolean, mostRecentlyUsed As Boolean, width As Integer, glyph As Image, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.BeginGroup = beginGroup
            Me.Visible = visible
            Me.Width = width
            Me.PaintStyle = paintStyle
        End Sub
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
        Public ReadOnly Property Visible As Boolean = True
        Public ReadOnly Property Width As Integer
        Public ReadOnly Property PaintStyle As BarItemPaintStyle
    End Class

    ''' <summary>Builds the ToolStrip items of a list of links (a bar or a sub-menu).</summary>
    Friend Module LinkBuilder
        Friend Sub AddLinks(target As ToolStripItemCollection, links As IEnumerable(Of LinkPersistInfo), inMenu As Boolean)
            For Each link In links
                If link.Item Is Nothing Then Continue For
                If link.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator())
                target.Add(link.Item.CreateLink(link, inMenu))
            Next
        End Sub
    End Module

    Public Class BarItem
        Inherits Component

        Private cap As String = ""
        Private en As Boolean = True
        Friend ReadOnly Shown As New List(Of ToolStripItem)
        Private ReadOnly styles As New Dictionary(Of ToolStripItem, BarItemPaintStyle)

        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
            ImageOptions = New BarItemImageOptions(Me)
        End Sub

        Public Property Name As String
        Public Property Id As Integer
        Public Property Tag As Object
        Public Property CategoryGuid As Guid
        Public Property SuperTip As SuperToolTip
        Public Property PaintStyle As BarItemPaintStyle
        Public ReadOnly Property ImageOptions As BarItemImageOptions
        Public ReadOnly Property ItemAppearance As New StateAppearances
        Public ReadOnly Property ItemInMenuAppearance As New StateAppearances
        Friend Property Manager As BarManager

        Public Property Caption As String
            Get
                Return cap
            End Get
            Set(value As String)
                cap = If(value, "")
                UpdateLinks()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return en
            End Get
            Set(value As Boolean)
                en = value
                UpdateLinks()
            End Set
        End Property

        ''' <summary>True while the owning manager is inside BeginInit / EndInit: no change events then.</summary>
        Protected ReadOnly Property IsLoading As Boolean
            Get
                Return Manager IsNot Nothing AndAlso Manager.IsLoading
            End Get
        End Property

        ''' <summary>Clicks the item as the user would.</summary>
        Public Sub PerformClick()
            If en Then OnClick()
        End Sub

        Protected Overridable Sub OnClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        ''' <summary>Makes the ToolStrip item that shows one link of this item.</summary>
        Friend Overridable Function CreateLink(link As LinkPersistInfo, inMenu As Boolean) As ToolStripItem
            Dim t As ToolStripItem = If(inMenu, New ToolStripMenuItem(), CType(New ToolStripButton(), ToolStripItem))
            AddHandler t.Click, Sub() PerformClick()
            Return Register(t, link)
        End Function

        Friend Function Register(t As ToolStripItem, link As LinkPersistInfo) As ToolStripItem
            t.Name = Name
            t.Visible = link.Visible
            If ItemAppearance.Normal.Options.UseFont AndAlso ItemAppearance.Normal.Font IsNot Nothing Then t.Font = ItemAppearance.Normal.Font
            styles(t) = If(link.PaintStyle = BarItemPaintStyle.Standard, PaintStyle, link.PaintStyle)
            Shown.Add(t)
            UpdateLink(t)
            Return t
        End Function

        Friend Sub UpdateLinks()
            For Each t In Shown
                UpdateLink(t)
            Next
        End Sub

        Protected Overridable Sub UpdateLink(t As ToolStripItem)
            t.Enabled = en
            If TypeOf t Is ToolStripControlHost Then Return
            t.Text = cap
            t.Image = ImageOptions.Image
            Dim style = styles(t)
            If t.Image Is Nothing OrElse style = BarItemPaintStyle.Caption Then
                t.DisplayStyle = ToolStripItemDisplayStyle.Text
            ElseIf style = BarItemPaintStyle.CaptionGlyph OrElse TypeOf t Is ToolStripMenuItem Then
                t.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            Else
                t.DisplayStyle = ToolStripItemDisplayStyle.Image
            End If
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class BarStaticItem
        Inherits BarItem
        Friend Overrides Function CreateLink(link As LinkPersistInfo, inMenu As Boolean) As ToolStripItem
            Return Register(New ToolStripLabel(), link)
        End Function
    End Class

    Public Class BarCheckItem
        Inherits BarItem

        Private chk As Boolean

        Public Event CheckedChanged As ItemClickEventHandler

        Public Property CheckBoxVisibility As CheckBoxVisibility

        Public Property Checked As Boolean
            Get
                Return chk
            End Get
            Set(value As Boolean)
                If value = chk Then Return
                chk = value
                UpdateLinks()
                If Not IsLoading Then RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me))
            End Set
        End Property

        Public Property BindableChecked As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Protected Overrides Sub OnClick()
            Checked = Not Checked
            MyBase.OnClick()
        End Sub

        Protected Overrides Sub UpdateLink(t As ToolStripItem)
            MyBase.UpdateLink(t)
            If TypeOf t Is ToolStripButton Then DirectCast(t, ToolStripButton).Checked = chk
            If TypeOf t Is ToolStripMenuItem Then DirectCast(t, ToolStripMenuItem).Checked = chk
        End Sub
    End Class

    Public Class BarSubItem
        Inherits BarItem

        Public ReadOnly Property LinksPersistInfo As New BarList(Of LinkPersistInfo)

        Friend Overrides Function CreateLink(link As LinkPersistInfo, inMenu As Boolean) As ToolStripItem
            Dim t As ToolStripDropDownItem = If(inMenu, New ToolStripMenuItem(), CType(New ToolStripDropDownButton(), ToolStripDropDownItem))
            AddLinks(t.DropDownItems, LinksPersistInfo, True)
            Return Register(t, link)
        End Function
    End Class

    Public Class BarEditItem
        Inherits BarItem

        Private value As Object
        Private syncing As Boolean

        Public Event EditValueChanged As EventHandler

        Public Property Edit As RepositoryItem
        Public Property EditWidth As Integer

        Public Property EditValue As Object
            Get
                Return value
            End Get
            Set(v As Object)
                If Object.Equals(v, value) Then Return
                value = v
                UpdateLinks()
                If Not IsLoading Then OnEditValueChanged(EventArgs.Empty)
            End Set
        End Property

        Protected Overridable Sub OnEditValueChanged(e As EventArgs)
            RaiseEvent EditValueChanged(Me, e)
        End Sub

        Friend Overrides Function CreateLink(link As LinkPersistInfo, inMenu As Boolean) As ToolStripItem
            Dim t As ToolStripControlHost
            Dim cb = TryCast(Edit, RepositoryItemComboBox)
            If cb IsNot Nothing Then
                Dim c As New ToolStripComboBox With {
                    .DropDownStyle = If(cb.TextEditStyle = XtraEditors.Controls.TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)}
                If cb.Appearance.Options.UseFont Then c.Font = cb.Appearance.Font
                FillCombo(c, cb)
                AddHandler c.DropDown, Sub() FillCombo(c, cb)
                AddHandler c.SelectedIndexChanged, Sub() Take(c.SelectedItem)
                AddHandler c.TextUpdate, Sub() Take(c.Text)
                t = c
            Else
                Dim tb As New ToolStripTextBox()
                AddHandler tb.TextChanged, Sub() Take(tb.Text)
                t = tb
            End If
            ' Mono's host disposes its control even from the finalizer, which crashes at process exit; the ToolStrip disposes it instead.
            GC.SuppressFinalize(t)
            Dim w = If(link.Width > 0, link.Width, EditWidth)
            If w > 0 Then t.Size = New Size(w, t.Height)
            Return Register(t, link)
        End Function

        Private Sub FillCombo(c As ToolStripComboBox, cb As RepositoryItemComboBox)
            syncing = True
            c.Items.Clear()
            For Each o In cb.Items
                c.Items.Add(o)
            Next
            syncing = False
            UpdateLink(c)
        End Sub

        Private Sub Take(v As Object)
            If Not syncing Then EditValue = v
        End Sub

        Protected Overrides Sub UpdateLink(t As ToolStripItem)
            MyBase.UpdateLink(t)
            syncing = True
            Dim s = If(value Is Nothing, "", value.ToString())
            If TypeOf t Is ToolStripComboBox Then
                Dim c = DirectCast(t, ToolStripComboBox)
                Dim i = If(value Is Nothing, -1, c.Items.IndexOf(value))
                If i < 0 AndAlso s <> "" Then i = c.FindStringExact(s)
                If c.SelectedIndex <> i Then c.SelectedIndex = i
                If c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.Text <> s Then c.Text = s
            ElseIf TypeOf t Is ToolStripTextBox AndAlso t.Text <> s Then
                t.Text = s
            End If
            syncing = False
        End Sub
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property UseWholeRow As Boolean
        Public Property DisableClose As Boolean
        Public Property DisableCustomization As Boolean
    End Class

    Public Class Bar
        Public Property BarName As String
        Public Property Text As String
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public ReadOnly Property LinksPersistInfo As New BarList(Of LinkPersistInfo)
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property BarAppearance As New StateAppearances

        Friend Function CreateToolStrip() As ToolStrip
            Dim ts As New ToolStrip With {.Name = BarName, .Text = Text, .CanOverflow = True}
            If Not OptionsBar.DrawDragBorder Then ts.GripStyle = ToolStripGripStyle.Hidden
            If BarAppearance.Normal.Options.UseFont AndAlso BarAppearance.Normal.Font IsNot Nothing Then ts.Font = BarAppearance.Normal.Font
            If DockStyle = BarDockStyle.Left OrElse DockStyle = BarDockStyle.Right Then ts.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
            AddLinks(ts.Items, LinksPersistInfo, False)
            Return ts
        End Function
    End Class

    Public Class BarDockControl
        Inherits Panel

        Public Property Manager As BarManager

        Friend Sub AddBar(ts As ToolStrip)
            ts.Dock = If(Dock = DockStyle.Left OrElse Dock = DockStyle.Right, DockStyle.Left, DockStyle.Top)
            Controls.Add(ts)
            ' The last child docks last, so later rows go below (or right of) earlier ones.
            Controls.SetChildIndex(ts, 0)
            AddHandler ts.SizeChanged, Sub() FitSize()
            FitSize()
        End Sub

        Private Sub FitSize()
            Dim n = 0
            For Each c As Control In Controls
                n += If(Dock = DockStyle.Left OrElse Dock = DockStyle.Right, c.Width, c.Height)
            Next
            If Dock = DockStyle.Left OrElse Dock = DockStyle.Right Then Width = n Else Height = n
        End Sub
    End Class

    Public Class BarAndDockingControllerBarProperties
        Public Property AllowLinkLighting As Boolean = True
    End Class

    Public Class BarAndDockingControllerDockingProperties
        Public Property ViewStyle As Docking2010.Views.DockingViewStyle
    End Class

    Public Class BarAndDockingController
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public ReadOnly Property PropertiesBar As New BarAndDockingControllerBarProperties
        Public ReadOnly Property PropertiesDocking As New BarAndDockingControllerDockingProperties
        Public ReadOnly Property LookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private initCount As Integer
        Private built As Boolean

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public ReadOnly Property Bars As New BarList(Of Bar)
        Public ReadOnly Property DockControls As New BarList(Of BarDockControl)
        Public ReadOnly Property Items As New BarItems(Me)
        Public ReadOnly Property RepositoryItems As New BarList(Of RepositoryItem)
        Public ReadOnly Property Categories As New BarList(Of BarManagerCategory)
        Public Property Form As Control
        Public Property Controller As BarAndDockingController
        Public Property MaxItemId As Integer

        Friend ReadOnly Property IsLoading As Boolean
            Get
                Return initCount > 0
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initCount = Math.Max(0, initCount - 1)
            If initCount = 0 Then Build()
        End Sub

        ''' <summary>Puts each bar, as a ToolStrip, into the dock control on its side of the form, row by row.</summary>
        Private Sub Build()
            If built Then Return
            built = True
            For Each bar In Bars.OrderBy(Function(b) b.DockRow).ThenBy(Function(b) b.DockCol)
                Dim side = If(bar.DockStyle = BarDockStyle.Left, DockStyle.Left, If(bar.DockStyle = BarDockStyle.Right, DockStyle.Right,
                              If(bar.DockStyle = BarDockStyle.Bottom, DockStyle.Bottom, DockStyle.Top)))
                Dim dc = DockControls.FirstOrDefault(Function(d) d.Dock = side)
                If dc IsNot Nothing Then dc.AddBar(bar.CreateToolStrip())
            Next
        End Sub
    End Class

    Public Class BarItems
        Inherits BarList(Of BarItem)
        Private ReadOnly owner As BarManager
        Friend Sub New(owner As BarManager)
            Me.owner = owner
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BarItem)
            item.Manager = owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

End Namespace
