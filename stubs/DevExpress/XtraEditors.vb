' Stand-in for DevExpress XtraEditors (XtraForm, SimpleButton, CheckEdit, ComboBoxEdit, ColorEdit, DateEdit, GroupControl,
' LabelControl, PanelControl, XtraScrollableControl, list boxes, repository items, editor buttons): a working replacement
' on WinForms controls, written from this program's calls.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Down
        Combo
        Search
        Clear
    End Enum

    Public Enum BorderStyles
        NoBorder
        HotFlat
        UltraFlat
        [Default]
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum ShowDropDown
        Never
        SingleClick
    End Enum

    Public Class EditorButton
        Public Sub New()
        End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Public Property Kind As ButtonPredefines = ButtonPredefines.Combo
    End Class

    Public Class EditorButtonCollection
        Inherits List(Of EditorButton)
    End Class

    ''' Items of a combo editor; when the editor is a ComboBoxEdit every change reaches its drop-down list.
    Public Class ComboBoxItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of Object)
        Friend Owner As ComboBox
        Public Sub AddRange(items As Object())
            For Each o In items
                Add(o)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As Object)
            MyBase.InsertItem(index, item)
            If Owner IsNot Nothing Then Owner.Items.Insert(index, item)
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            If Owner IsNot Nothing Then Owner.Items.RemoveAt(index)
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As Object)
            MyBase.SetItem(index, item)
            If Owner IsNot Nothing Then Owner.Items(index) = item
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If Owner IsNot Nothing Then Owner.Items.Clear()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ''' Settings of an editor; the grid's columns and the bars' edit items keep one without a control.
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize
        Private mOwner As Control
        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceFocused As New AppearanceObject
        ''' The control these settings belong to (Nothing for a repository item of a grid or bar).
        Public Property OwnerEdit As Control
            Get
                Return mOwner
            End Get
            Friend Set(value As Control)
                mOwner = value
                Appearance.Owner = value
            End Set
        End Property
        ''' True between the designer's BeginInit and EndInit: the owning editor raises no change events then.
        Friend Property IsLoading As Boolean
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            IsLoading = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            IsLoading = False
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Property TextEditStyle As TextEditStyles
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property Items As New ComboBoxItemCollection
        Public Property DropDownRows As Integer = 7
        Public Property ImmediatePopup As Boolean
        Public Property ShowDropDown As ShowDropDown = ShowDropDown.SingleClick
        Public ReadOnly Property AppearanceDropDown As New AppearanceObject
        Public ReadOnly Property AppearanceItemSelected As New AppearanceObject
    End Class

    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemFontEdit
        Inherits RepositoryItemComboBox
    End Class

    Public Class RepositoryItemSearchControl
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class SearchButton
        Inherits EditorButton
        Public Sub New()
            MyBase.New(ButtonPredefines.Search)
        End Sub
    End Class

    Public Class ClearButton
        Inherits EditorButton
        Public Sub New()
            MyBase.New(ButtonPredefines.Clear)
        End Sub
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Public Property Caption As String
            Get
                Return If(OwnerEdit Is Nothing, mCaption, OwnerEdit.Text)
            End Get
            Set(value As String)
                mCaption = value
                If OwnerEdit IsNot Nothing Then OwnerEdit.Text = value
            End Set
        End Property
        Private mCaption As String = ""
    End Class

    Public Class RepositoryItemColorEdit
        Inherits RepositoryItemButtonEdit
        Public Property ShowCustomColors As Boolean = True
        Public Property ShowSystemColors As Boolean = True
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemButtonEdit
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
        Public Property ShowTitle As Boolean
        Public Property [Step] As Integer = 10
        Public Property Minimum As Integer = 0
        Public Property Maximum As Integer = 100
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum ImageLocation
        [Default]
        TopLeft
        TopCenter
        MiddleLeft
        MiddleCenter
        MiddleRight
    End Enum

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
    End Enum

    Public Class XtraForm
        Inherits Form
        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property IconOptions As New FormIconOptions(Me)

        ' A dialog that disposes itself while shown modally (frmDialog does) would leave Mono's
        ' other windows disabled, so the disposal waits until ShowDialog has returned.
        Private mDisposeAfterDialog As Boolean
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso Modal Then
                mDisposeAfterDialog = True
                DialogResult = DialogResult.Cancel
                Return
            End If
            ' Mono restores the other MDI children when one opens maximized; as in Windows, the
            ' child left active when a maximized one goes away is maximized again.
            Dim oParent As Form = If(disposing AndAlso IsMdiChild AndAlso WindowState = FormWindowState.Maximized AndAlso Not MdiParent.Disposing, MdiParent, Nothing)
            MyBase.Dispose(disposing)
            If oParent IsNot Nothing AndAlso oParent.ActiveMdiChild IsNot Nothing Then oParent.ActiveMdiChild.WindowState = FormWindowState.Maximized
        End Sub

        ' Mono's WebBrowser, which has no engine here, starts its engine at its first use, and cannot
        ' once any other browser has been disposed or collected (they share one engine, which each
        ' disposal marks stopped): it could then never navigate. As the form loads, a new browser marks
        ' the engine started again and each of the form's browsers starts its own.
        Protected Overrides Sub OnLoad(e As EventArgs)
            Dim formBrowsers = Browsers(Me).ToList()
            If formBrowsers.Count > 0 Then
                Using New WebBrowser()
                    For Each b In formBrowsers
                        Try
                            Dim started = b.CanGoBack
                        Catch ex As NullReferenceException ' a browser whose engine failed to start before
                        End Try
                    Next
                End Using
            End If
            MyBase.OnLoad(e)
        End Sub

        Private Shared Function Browsers(parent As Control) As IEnumerable(Of WebBrowser)
            Return parent.Controls.Cast(Of Control).SelectMany(Function(c) If(TypeOf c Is WebBrowser, {CType(c, WebBrowser)}, Browsers(c)))
        End Function

        ' Mono's WebBrowser, which has no engine here, can fail to refresh when its window is
        ' disabled or enabled around a modal dialog; the window's own state is set by then.
        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            Try
                MyBase.OnEnabledChanged(e)
            Catch ex As NullReferenceException When ex.TargetSite?.DeclaringType Is GetType(WebBrowser)
            End Try
        End Sub

        Public Shadows Function ShowDialog() As DialogResult
            Dim result As DialogResult = MyBase.ShowDialog()
            If mDisposeAfterDialog Then Dispose()
            Return result
        End Function
    End Class

    Public Class FormIconOptions
        Private ReadOnly mForm As Form
        Public Sub New(form As Form)
            mForm = form
        End Sub
        Public Property Icon As Icon
            Get
                Return mForm.Icon
            End Get
            Set(value As Icon)
                mForm.Icon = value
            End Set
        End Property
    End Class

    ''' Image and its place on a button; both go straight to the WinForms button.
    Public Class SimpleButtonImageOptions
        Private ReadOnly mButton As Button
        Private mLocation As ImageLocation
        Public Sub New(button As Button)
            mButton = button
        End Sub
        Public Property Image As Image
            Get
                Return mButton.Image
            End Get
            Set(value As Image)
                mButton.Image = value
                Apply()
            End Set
        End Property
        Public Property Location As ImageLocation
            Get
                Return mLocation
            End Get
            Set(value As ImageLocation)
                mLocation = value
                Apply()
            End Set
        End Property
        Friend Sub Apply()
            Dim rel = TextImageRelation.ImageBeforeText, align = ContentAlignment.MiddleLeft
            Select Case mLocation
                Case ImageLocation.MiddleCenter
                    align = ContentAlignment.MiddleCenter
                    If mButton.Text = "" Then rel = TextImageRelation.Overlay
                Case ImageLocation.TopCenter
                    align = ContentAlignment.TopCenter
                    rel = TextImageRelation.ImageAboveText
                Case ImageLocation.MiddleRight
                    align = ContentAlignment.MiddleRight
                    rel = TextImageRelation.TextBeforeImage
                Case ImageLocation.TopLeft
                    align = ContentAlignment.TopLeft
                    rel = TextImageRelation.Overlay
            End Select
            mButton.ImageAlign = align
            mButton.TextImageRelation = If(mButton.Image Is Nothing, TextImageRelation.Overlay, rel)
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button
        Implements ISupportInitialize
        Private Shared ReadOnly mTips As New ToolTip
        Private mStyle As BorderStyles = BorderStyles.Default
        Private mTip As String = ""
        Public Sub New()
            Appearance = New AppearanceObject(Me)
            ImageOptions = New SimpleButtonImageOptions(Me)
            UseVisualStyleBackColor = True
        End Sub
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            ImageOptions.Apply()
        End Sub
        ' Art that is not in this repository shows as a blank placeholder square, so a button
        ' that has only an image can still be seen.
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Image Is Nothing AndAlso Text = "" Then e.Graphics.DrawRectangle(SystemPens.ControlDark, 2, 2, Width - 5, Height - 5)
        End Sub
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property AppearanceHovered As New AppearanceObject
        Public ReadOnly Property AppearancePressed As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property SuperTip As SuperToolTip
        Public Property ToolTip As String
            Get
                Return mTip
            End Get
            Set(value As String)
                mTip = If(value, "")
                mTips.SetToolTip(Me, mTip)
            End Set
        End Property
        Public Property ButtonStyle As BorderStyles
            Get
                Return mStyle
            End Get
            Set(value As BorderStyles)
                mStyle = value
                Select Case value
                    Case BorderStyles.NoBorder
                        FlatStyle = FlatStyle.Flat
                        FlatAppearance.BorderSize = 0
                    Case BorderStyles.HotFlat, BorderStyles.UltraFlat
                        FlatStyle = FlatStyle.Flat
                        FlatAppearance.BorderSize = 1
                    Case Else
                        FlatStyle = FlatStyle.Standard
                End Select
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox
        Implements ISupportInitialize
        Public Event EditValueChanged As EventHandler
        Public Sub New()
            Properties.OwnerEdit = Me
            AutoSize = True
        End Sub
        Public ReadOnly Property Properties As New RepositoryItemCheckEdit
        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CBool(value)
            End Set
        End Property
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Properties.IsLoading Then Return
            MyBase.OnCheckedChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' A drop-down list whose items live in Properties.Items; with the text editor disabled the user only picks.
    Public Class ComboBoxEdit
        Inherits ComboBox
        Implements ISupportInitialize
        Public Event EditValueChanged As EventHandler
        Public Sub New()
            Properties.OwnerEdit = Me
            Properties.Items.Owner = Me
        End Sub
        Public ReadOnly Property Properties As New RepositoryItemComboBox
        Public Property EditValue As Object
            Get
                If SelectedIndex >= 0 Then Return SelectedItem
                Return Text
            End Get
            Set(value As Object)
                Dim i = If(value Is Nothing, -1, Properties.Items.IndexOf(value))
                If i >= 0 Then SelectedIndex = i Else Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString)
            End Set
        End Property
        ''' Text not in the list clears the selection, as the editor holds free text then.
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                If SelectedIndex >= 0 AndAlso FindStringExact(If(value, "")) < 0 Then SelectedIndex = -1
                MyBase.Text = value
            End Set
        End Property
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Properties.TextEditStyle <> TextEditStyles.Standard Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If Properties.TextEditStyle <> TextEditStyles.Standard AndAlso Not DroppedDown Then DroppedDown = True
        End Sub
        Protected Overrides Sub OnDropDown(e As EventArgs)
            MaxDropDownItems = Math.Max(1, Math.Min(100, Properties.DropDownRows))
            MyBase.OnDropDown(e)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ImageComboBoxEdit
        Inherits ComboBoxEdit
    End Class

    ''' Base of the editors built from a text box and a drop button (ColorEdit, DateEdit).
    Public MustInherit Class PopupEditBase
        Inherits UserControl
        Implements ISupportInitialize
        Protected ReadOnly Box As New TextBox With {.Dock = DockStyle.Fill, .BorderStyle = BorderStyle.None}
        Protected ReadOnly DropButton As New Button With {.Dock = DockStyle.Right, .Width = 18, .FlatStyle = FlatStyle.Flat}
        Public Event EditValueChanged As EventHandler
        Public Sub New()
            BorderStyle = BorderStyle.FixedSingle
            BackColor = SystemColors.Window
            DropButton.FlatAppearance.BorderSize = 0
            Controls.Add(Box)
            Controls.Add(DropButton)
            AddHandler DropButton.Click, Sub() OnDropButtonClick()
            AddHandler DropButton.Paint, AddressOf PaintArrow
            AddHandler Box.TextChanged, Sub() OnTextChanged(EventArgs.Empty)
        End Sub
        Protected MustOverride Sub OnDropButtonClick()
        Private Sub PaintArrow(sender As Object, e As PaintEventArgs)
            Dim cx = DropButton.Width \ 2, cy = DropButton.Height \ 2
            Using b As New SolidBrush(If(Enabled, SystemColors.ControlText, SystemColors.GrayText))
                e.Graphics.FillPolygon(b, {New Point(cx - 4, cy - 2), New Point(cx + 5, cy - 2), New Point(cx, cy + 3)})
            End Using
        End Sub
        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
        Public Overrides Property Text As String
            Get
                Return Box.Text
            End Get
            Set(value As String)
                Box.Text = value
            End Set
        End Property
        Protected Sub RaiseEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            Height = Box.PreferredHeight + 4
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' Holds a Color: the swatch shows it (its name is the Text), the swatch or drop button opens the colour dialog.
    Public Class ColorEdit
        Inherits PopupEditBase
        Private mColor As Color = Color.Empty
        Private ReadOnly mSwatch As New Panel With {.Dock = DockStyle.Fill, .Margin = Padding.Empty}
        Public Sub New()
            Properties.OwnerEdit = Me
            Box.Visible = False
            Controls.Add(mSwatch)
            mSwatch.BringToFront()
            AddHandler mSwatch.Click, Sub() OnDropButtonClick()
        End Sub
        Public ReadOnly Property Properties As New RepositoryItemColorEdit
        Public Property Color As Color
            Get
                Return mColor
            End Get
            Set(value As Color)
                If value = mColor Then Return
                mColor = value
                mSwatch.BackColor = If(value.IsEmpty, SystemColors.Window, value)
                Box.Text = If(value.IsEmpty, "", If(value.IsNamedColor, value.Name, String.Format("{0}, {1}, {2}", value.R, value.G, value.B)))
                RaiseEditValueChanged()
            End Set
        End Property
        Public Property EditValue As Object
            Get
                Return mColor
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then
                    Color = Color.Empty
                ElseIf TypeOf value Is Color Then
                    Color = CType(value, Color)
                ElseIf IsNumeric(value) Then
                    Color = Color.FromArgb(CInt(value))
                Else
                    Color = Color.FromName(value.ToString)
                End If
            End Set
        End Property
        Protected Overrides Sub OnDropButtonClick()
            Using dlg As New ColorDialog With {.Color = mColor, .FullOpen = Properties.ShowCustomColors}
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then Color = dlg.Color
            End Using
        End Sub
    End Class

    ''' Holds a date or nothing: typed text or a day picked from the drop-down calendar.
    Public Class DateEdit
        Inherits PopupEditBase
        Public Sub New()
            Properties.OwnerEdit = Me
            AddHandler Box.TextChanged, Sub() RaiseEditValueChanged()
        End Sub
        Public ReadOnly Property Properties As New RepositoryItemDateEdit
        Public Property EditValue As Object
            Get
                If Box.Text.Trim = "" Then Return Nothing
                If IsDate(Box.Text) Then Return CDate(Box.Text)
                Return Box.Text
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then
                    Box.Text = ""
                ElseIf IsDate(value) Then
                    Box.Text = CDate(value).ToShortDateString()
                Else
                    Box.Text = value.ToString
                End If
            End Set
        End Property
        Public Property DateTime As Date
            Get
                Dim v = EditValue
                Return If(TypeOf v Is Date, CDate(v), Date.MinValue)
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property
        Protected Overrides Sub OnDropButtonClick()
            Dim cal As New MonthCalendar With {.MaxSelectionCount = 1}
            If EditValue IsNot Nothing Then cal.SetDate(DateTime)
            Dim host As New ToolStripControlHost(cal) With {.Margin = Padding.Empty, .Padding = Padding.Empty}
            Dim drop As New ToolStripDropDown With {.Padding = Padding.Empty}
            drop.Items.Add(host)
            AddHandler cal.DateSelected, Sub(s, e)
                                             DateTime = e.Start
                                             ' Dismissed as Escape does it: Mono keeps the keyboard on a drop-down with no owner item that is only closed.
                                             GetType(ToolStripDropDown).GetMethod("Dismiss", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(ToolStripDropDownCloseReason)}, Nothing).Invoke(drop, {ToolStripDropDownCloseReason.ItemClicked})
                                         End Sub
            AddHandler drop.Closed, Sub() drop.Dispose()
            drop.Show(Me, New Point(0, Height))
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize
        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' A panel control that scrolls its content.
    Public Class XtraScrollableControl
        Inherits PanelControl
        Public Sub New()
            AutoScroll = True
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label
        Private mMode As LabelAutoSizeMode
        Public Sub New()
            Appearance = New AppearanceObject(Me)
            AutoSize = True
        End Sub
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return mMode
            End Get
            Set(value As LabelAutoSizeMode)
                mMode = value
                AutoSize = (value <> LabelAutoSizeMode.None)
            End Set
        End Property
    End Class

    ''' A label drawn as a link; Click runs the caller's handler, LinkVisited recolours it.
    Public Class HyperlinkLabelControl
        Inherits Label
        Private mVisited As Boolean
        Public Sub New()
            Appearance = New AppearanceObject(Me)
            AutoSize = True
            ForeColor = Color.Blue
            Cursor = Cursors.Hand
        End Sub
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property LinkVisited As Boolean
            Get
                Return mVisited
            End Get
            Set(value As Boolean)
                mVisited = value
                ForeColor = If(value, Color.Purple, Color.Blue)
            End Set
        End Property
        Protected Overrides Sub OnFontChanged(e As EventArgs)
            If Not Font.Underline Then Font = New Font(Font, Font.Style Or FontStyle.Underline) : Return
            MyBase.OnFontChanged(e)
        End Sub
    End Class

    Public Class ProgressBarControl
        Inherits ProgressBar
        Implements ISupportInitialize
        Public ReadOnly Property Properties As New RepositoryItemProgressBar
        Public Shadows Sub PerformStep()
            Minimum = Properties.Minimum
            Maximum = Properties.Maximum
            [Step] = Properties.Step
            MyBase.PerformStep()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ImageListBoxItem
        Public Sub New(value As Object, imageIndex As Integer)
            Me.Value = value
            Me.ImageIndex = imageIndex
        End Sub
        Public Property Value As Object
        Public Property ImageIndex As Integer
        Public Overrides Function ToString() As String
            Return If(Value Is Nothing, "", Value.ToString)
        End Function
    End Class

    Public Class ImageListBoxItemCollection
        Private ReadOnly mList As ListBox
        Public Sub New(list As ListBox)
            mList = list
        End Sub
        Public Function Add(value As Object, Optional imageIndex As Integer = -1) As Integer
            Return mList.Items.Add(New ImageListBoxItem(value, imageIndex))
        End Function
        Public Sub Clear()
            mList.Items.Clear()
        End Sub
    End Class

    ''' A list box whose items carry an image index drawn from ImageList beside the text.
    Public Class ImageListBoxControl
        Inherits ListBox
        Implements ISupportInitialize
        Private mSort As SortOrder
        Public Sub New()
            Appearance = New AppearanceObject(Me)
            Items = New ImageListBoxItemCollection(Me)
            DrawMode = DrawMode.OwnerDrawFixed
            ItemHeight = 20
        End Sub
        Public ReadOnly Property Appearance As AppearanceObject
        Public Shadows ReadOnly Property Items As ImageListBoxItemCollection
        Public Property ImageList As ImageList
        Public Property SortOrder As SortOrder
            Get
                Return mSort
            End Get
            Set(value As SortOrder)
                mSort = value
                Sorted = (value <> SortOrder.None)
            End Set
        End Property
        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            ItemHeight = Math.Max(20, Font.Height + 4)
        End Sub
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index < 0 OrElse e.Index >= MyBase.Items.Count Then Return
            Dim it = TryCast(MyBase.Items(e.Index), ImageListBoxItem)
            Dim x = e.Bounds.X + 2
            If it IsNot Nothing AndAlso ImageList IsNot Nothing AndAlso it.ImageIndex >= 0 AndAlso it.ImageIndex < ImageList.Images.Count Then
                e.Graphics.DrawImage(ImageList.Images(it.ImageIndex), x, e.Bounds.Y + (e.Bounds.Height - ImageList.ImageSize.Height) \ 2)
                x += ImageList.ImageSize.Width + 4
            End If
            TextRenderer.DrawText(e.Graphics, GetItemText(MyBase.Items(e.Index)), e.Font, New Rectangle(x, e.Bounds.Y, e.Bounds.Right - x, e.Bounds.Height), e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            e.DrawFocusRectangle()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ListBoxControl
        Inherits ListBox
    End Class

    ''' The open-file dialog, handed on to the WinForms one.
    Public Class XtraOpenFileDialog
        Inherits Component
        Private ReadOnly mDlg As New OpenFileDialog
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property FileName As String
            Get
                Return mDlg.FileName
            End Get
            Set(value As String)
                mDlg.FileName = value
            End Set
        End Property
        Public Property Filter As String
            Get
                Return mDlg.Filter
            End Get
            Set(value As String)
                mDlg.Filter = value
            End Set
        End Property
        Public Property DefaultExt As String
            Get
                Return mDlg.DefaultExt
            End Get
            Set(value As String)
                mDlg.DefaultExt = value
            End Set
        End Property
        Public Property AddExtension As Boolean
            Get
                Return mDlg.AddExtension
            End Get
            Set(value As Boolean)
                mDlg.AddExtension = value
            End Set
        End Property
        Public Property InitialDirectory As String
            Get
                Return mDlg.InitialDirectory
            End Get
            Set(value As String)
                mDlg.InitialDirectory = value
            End Set
        End Property
        Public Function ShowDialog() As DialogResult
            Return mDlg.ShowDialog()
        End Function
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then mDlg.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
