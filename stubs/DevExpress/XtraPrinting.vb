' Stand-in for DevExpress XtraPrinting (PrintingSystem, PrintableComponentLink, the print preview form): a working
' replacement on System.Drawing.Printing, written from this program's calls. A link lays its component out in pages
' (a RichEditControl's document, a grid's rows as a table, any other control as a picture); the preview form draws
' those pages through the link's PrintDocument, and its Print button sends the same PrintDocument to a printer.
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace DevExpress.XtraPrinting

    Public Enum PrintingSystemCommand
        ShowOnePage
        ShowManyPages
    End Enum

    ''' One page: its size in points and how to draw it (the Graphics is set to points by the drawer).
    Friend Class PrintPage
        Public Width, Height As Single
        Public Draw As Action(Of Graphics)
    End Class

    ''' The PrintDocument of a link: each PrintPage event draws the next page of the link's document.
    Friend Class LinkPrintDocument
        Inherits PrintDocument
        Friend Pages As New List(Of PrintPage)
        Private index As Integer

        Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
            index = 0
            MyBase.OnBeginPrint(e)
        End Sub

        Protected Overrides Sub OnQueryPageSettings(e As QueryPageSettingsEventArgs)
            If index < Pages.Count Then e.PageSettings.Landscape = Pages(index).Width > Pages(index).Height
            MyBase.OnQueryPageSettings(e)
        End Sub

        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            If index < Pages.Count Then
                Dim st = e.Graphics.Save()
                Pages(index).Draw(e.Graphics)
                e.Graphics.Restore(st)
            End If
            index += 1
            e.HasMorePages = index < Pages.Count
        End Sub

        ''' Draws page i through the PrintPage event onto any Graphics (the preview's page pictures).
        Friend Sub RenderPage(i As Integer, g As Graphics)
            index = i
            Dim r = New Rectangle(0, 0, CInt(Pages(i).Width * 100 / 72), CInt(Pages(i).Height * 100 / 72))
            OnPrintPage(New PrintPageEventArgs(g, r, r, Nothing))
        End Sub
    End Class

    Public Class LinkCollection
        Inherits List(Of Object)
        Public Overloads Sub AddRange(items As Object())
            MyBase.AddRange(items)
        End Sub
    End Class

    Public Class PrintingSystem
        Inherits Component
        Implements ISupportInitialize
        Private form As PrintPreviewFormEx
        Friend OnePage As Boolean

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Links As New LinkCollection

        ''' The preview window (made again after it was closed).
        Public ReadOnly Property PreviewFormEx As PrintPreviewFormEx
            Get
                If form Is Nothing OrElse form.IsDisposed Then form = New PrintPreviewFormEx()
                Return form
            End Get
        End Property

        Public Sub ExecCommand(command As PrintingSystemCommand)
            OnePage = command = PrintingSystemCommand.ShowOnePage
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PrintableComponentLink
        Inherits Component
        Friend ReadOnly Document As New LinkPrintDocument()
        Private ps As PrintingSystem

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Component As Object
        Public Property Landscape As Boolean

        Public Property PrintingSystemBase As PrintingSystem
            Get
                Return PrintingSystem
            End Get
            Set(value As PrintingSystem)
                ps = value
            End Set
        End Property

        Public ReadOnly Property PrintingSystem As PrintingSystem
            Get
                If ps Is Nothing Then ps = New PrintingSystem()
                Return ps
            End Get
        End Property

        ''' Lays the component out in pages.
        Public Sub CreateDocument()
            Dim pages = Document.Pages
            pages.Clear()
            Dim rc = TryCast(Component, DevExpress.XtraRichEdit.RichEditControl)
            If rc IsNot Nothing Then
                For Each lp In DevExpress.XtraRichEdit.PageLayout.Build(rc.Document, rc.AutoFitWindow)
                    Dim p = lp
                    pages.Add(New PrintPage With {.Width = p.Width, .Height = p.Height, .Draw = Sub(g) DevExpress.XtraRichEdit.PageLayout.Paint(g, p)})
                Next
                Return
            End If
            Dim grid = FindGrid(TryCast(Component, Control))
            If grid IsNot Nothing Then
                pages.AddRange(TablePages(grid))
            ElseIf TypeOf Component Is Control Then
                Dim c = DirectCast(Component, Control)
                Dim bmp As New Bitmap(Math.Max(1, c.Width), Math.Max(1, c.Height))
                c.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
                Dim w = If(Landscape, 792, 612), h = If(Landscape, 612, 792)
                pages.Add(New PrintPage With {.Width = w, .Height = h, .Draw = Sub(g)
                                                                                  g.PageUnit = GraphicsUnit.Pixel
                                                                                  Dim k = CSng(Math.Min((w - 72) / bmp.Width, (h - 72) / bmp.Height)) * g.DpiX / 72
                                                                                  g.DrawImage(bmp, 36 * g.DpiX / 72, 36 * g.DpiY / 72, bmp.Width * k, bmp.Height * k)
                                                                              End Sub})
            End If
        End Sub

        Private Function FindGrid(c As Control) As DataGridView
            If c Is Nothing Then Return Nothing
            If TypeOf c Is DataGridView Then Return DirectCast(c, DataGridView)
            For Each child As Control In c.Controls
                Dim g = FindGrid(child)
                If g IsNot Nothing Then Return g
            Next
            Return Nothing
        End Function

        ''' A grid's visible columns and rows as a table, the header repeated on every page.
        Private Function TablePages(dgv As DataGridView) As List(Of PrintPage)
            Dim cols = dgv.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
            Dim rows As New List(Of String())
            For Each r As DataGridViewRow In dgv.Rows
                If r.IsNewRow OrElse Not r.Visible Then Continue For
                rows.Add(cols.Select(Function(c) CellText(r.Cells(c.Index).Value, r.Cells(c.Index).FormattedValue)).ToArray())
            Next
            If rows.Count = 0 Then
                Dim dv = If(TryCast(dgv.DataSource, DataView), TryCast(dgv.DataSource, DataTable)?.DefaultView)
                If dv IsNot Nothing Then
                    For Each drv As DataRowView In dv
                        rows.Add(cols.Select(Function(c) If(dv.Table.Columns.Contains(c.DataPropertyName), CellText(drv(c.DataPropertyName), Nothing), "")).ToArray())
                    Next
                End If
            End If
            Dim header = cols.Select(Function(c) c.HeaderText).ToArray()
            Dim font As New Font(dgv.Font.FontFamily, 8, FontStyle.Regular, GraphicsUnit.Pixel), bold As New Font(dgv.Font.FontFamily, 8, FontStyle.Bold, GraphicsUnit.Pixel)
            Dim W As Single = If(Landscape, 792, 612), H As Single = If(Landscape, 612, 792), M As Single = 36
            Dim widths(cols.Count - 1) As Single
            Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
                For i = 0 To cols.Count - 1
                    widths(i) = g.MeasureString(header(i), bold).Width + 6
                    For Each r In rows
                        widths(i) = Math.Max(widths(i), Math.Min(200, g.MeasureString(r(i), font).Width + 6))
                    Next
                Next
            End Using
            ' Columns keep their widths; those past the page's width go on further pages (bands of columns).
            Dim bands As New List(Of Integer())
            For i = 0 To widths.Length - 1
                If bands.Count = 0 OrElse widths.Skip(bands.Last()(0)).Take(i - bands.Last()(0) + 1).Sum() > W - 2 * M Then bands.Add({i, i}) Else bands.Last()(1) = i
            Next
            Dim rowH = font.GetHeight() + 4
            Dim perPage = Math.Max(1, CInt(Math.Floor((H - 2 * M) / rowH)) - 1)
            Dim pages As New List(Of PrintPage)
            Dim first = 0
            Do
                Dim part = rows.Skip(first).Take(perPage).ToList()
                For Each band In bands
                    pages.Add(New PrintPage With {.Width = W, .Height = H, .Draw = Sub(g)
                                                                                      ' Drawn in points through a scale, with pixel-unit fonts: libgdiplus ignores PageUnit for text.
                                                                                      g.PageUnit = GraphicsUnit.Pixel
                                                                                      g.ScaleTransform(g.DpiX / 72, g.DpiY / 72)
                                                                                      Dim sf As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
                                                                                      Dim y = M
                                                                                      Dim drawRow = Sub(cells As String(), f As Font, back As Brush)
                                                                                                        Dim x = M
                                                                                                        For i = band(0) To band(1)
                                                                                                            Dim rect As New RectangleF(x, y, widths(i), rowH)
                                                                                                            If back IsNot Nothing Then g.FillRectangle(back, rect)
                                                                                                            g.DrawRectangle(Pens.Gray, rect.X, rect.Y, rect.Width, rect.Height)
                                                                                                            g.DrawString(cells(i), f, Brushes.Black, New RectangleF(x + 3, y + 2, widths(i) - 6, rowH - 2), sf)
                                                                                                            x += widths(i)
                                                                                                        Next
                                                                                                        y += rowH
                                                                                                    End Sub
                                                                                      drawRow(header, bold, Brushes.Gainsboro)
                                                                                      For Each r In part
                                                                                          drawRow(r, font, Nothing)
                                                                                      Next
                                                                                  End Sub})
                Next
                first += perPage
            Loop While first < rows.Count
            Return pages
        End Function

        Private Function CellText(value As Object, formatted As Object) As String
            If TypeOf value Is Boolean Then Return If(CBool(value), "Yes", "")
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Return Convert.ToString(If(formatted, value))
        End Function

        Public Sub ShowPreview()
            Dim f = PrintingSystem.PreviewFormEx
            f.ShowPages(Me)
            f.Show()
            f.Activate()
        End Sub

        Public Sub ShowPreviewDialog()
            Dim f = PrintingSystem.PreviewFormEx
            If f.Visible OrElse f.MdiParent IsNot Nothing Then
                f.Dispose()
                f = PrintingSystem.PreviewFormEx
            End If
            f.ShowPages(Me)
            f.ShowDialog()
        End Sub
    End Class

    ''' The print preview: the link's pages as pictures, with Print, zoom and one-page / all-pages views.
    Public Class PrintPreviewFormEx
        Inherits DevExpress.XtraEditors.XtraForm
        Private link As PrintableComponentLink
        Private ReadOnly view As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.DimGray}
        Private ReadOnly status As New ToolStripLabel()
        Private zoom As Single = 1
        Private onePage As Boolean

        Public Sub New()
            Text = "Print Preview"
            Size = New Size(900, 800)
            StartPosition = FormStartPosition.CenterScreen
            Dim tools As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
            tools.Items.Add("Print...", Nothing, Sub() PrintNow())
            tools.Items.Add(New ToolStripSeparator())
            tools.Items.Add("Zoom In", Nothing, Sub() SetZoom(zoom * 1.25F))
            tools.Items.Add("Zoom Out", Nothing, Sub() SetZoom(zoom / 1.25F))
            tools.Items.Add("One Page", Nothing, Sub()
                                                      onePage = True
                                                      FitPage()
                                                  End Sub)
            tools.Items.Add("Many Pages", Nothing, Sub()
                                                        onePage = False
                                                        SetZoom(0.5F)
                                                    End Sub)
            tools.Items.Add(New ToolStripSeparator())
            tools.Items.Add("Close", Nothing, Sub() Close())
            tools.Items.Add(status)
            Controls.Add(view)
            Controls.Add(tools)
            AddHandler view.Resize, Sub() If onePage Then FitPage()
        End Sub

        Public Property AllowFormSkin As Boolean

        ''' Draws every page of the link's document through its PrintDocument.
        Friend Sub ShowPages(l As PrintableComponentLink)
            link = l
            onePage = l.PrintingSystem.OnePage
            view.Controls.Clear()
            Dim pages = l.Document.Pages
            For i = 0 To pages.Count - 1
                Dim bmp As New Bitmap(CInt(pages(i).Width * 2), CInt(pages(i).Height * 2))
                bmp.SetResolution(144, 144)
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    l.Document.RenderPage(i, g)
                End Using
                view.Controls.Add(New PictureBox With {.Image = bmp, .SizeMode = PictureBoxSizeMode.Zoom, .Margin = New Padding(10), .BackColor = Color.White, .Tag = pages(i)})
            Next
            status.Text = pages.Count & If(pages.Count = 1, " page", " pages")
            If onePage Then FitPage() Else SetZoom(zoom)
        End Sub

        Private Sub FitPage()
            If view.Controls.Count = 0 Then Return
            Dim p = DirectCast(view.Controls(0).Tag, PrintPage)
            SetZoom(Math.Max(0.1F, Math.Min((view.ClientSize.Width - 40) / (p.Width * 96 / 72), (view.ClientSize.Height - 30) / (p.Height * 96 / 72))))
        End Sub

        Private Sub SetZoom(z As Single)
            zoom = Math.Max(0.1F, Math.Min(5, z))
            view.WrapContents = Not onePage
            view.FlowDirection = If(onePage, FlowDirection.TopDown, FlowDirection.LeftToRight)
            For Each pb As PictureBox In view.Controls
                Dim p = DirectCast(pb.Tag, PrintPage)
                pb.Size = New Size(CInt(p.Width * 96 / 72 * zoom), CInt(p.Height * 96 / 72 * zoom))
            Next
        End Sub

        Private Sub PrintNow()
            If link Is Nothing Then Return
            Using dlg As New PrintDialog With {.Document = link.Document, .UseEXDialog = True}
                Try
                    If dlg.ShowDialog(Me) = DialogResult.OK Then link.Document.Print()
                Catch ex As InvalidPrinterException
                    MessageBox.Show(Me, ex.Message, "Print", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            End Using
        End Sub
    End Class
End Namespace
