' Stand-in for DevExpress XtraRichEdit (RichEditControl, RichEditDocumentServer, the Document API, the rich-edit bar items)
' and DevExpress.Office / DevExpress.Drawing.Printing: a working replacement on a WinForms RichTextBox, written from this program's calls.
' The RichTextBox holds text, character formatting and alignment; pictures are private-use characters mapped to images;
' sections (page size, margins, footer) are kept beside it. RTF, HTML and plain text are read and written here, and
' pages are laid out here for printing (System.Drawing) and PDF (PDFsharp).
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.ComponentModel
Imports DevExpress.Office
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.API.Layout

Namespace DevExpress.Office
    Public Enum DocumentUnit
        Document
        Inch
        Millimeter
        Centimeter
        Point
    End Enum
End Namespace

Namespace DevExpress.Drawing.Printing
    ''' Paper kinds; the numbers match System.Drawing.Printing.PaperKind.
    Public Enum DXPaperKind
        Custom = 0
        Letter = 1
        Legal = 5
        Executive = 7
        A3 = 8
        A4 = 9
        A5 = 11
    End Enum
End Namespace

Namespace DevExpress.XtraRichEdit

    Public Enum DocumentFormat
        Undefined
        PlainText
        Rtf
        Html
        Doc
    End Enum

    Public Class RichEditAppearance
        Friend Sub New(owner As Control)
            Text = New DevExpress.Utils.AppearanceObject(owner)
        End Sub
        Public ReadOnly Property Text As DevExpress.Utils.AppearanceObject
    End Class

    Public Class RichEditControl
        Inherits RichTextBox

        Private ReadOnly undoStack As New Stack(Of Tuple(Of String, Integer))
        Private edits As Integer
        Friend Walking As Integer
        Friend Zoom As Single = 1
        Friend AutoFitWindow As Boolean
        Friend Event UiChanged As EventHandler

        Public Sub New()
            Document = New Document(Me)
            Appearance = New RichEditAppearance(Me)
            HideSelection = False
            AcceptsTab = True
        End Sub

        Public ReadOnly Property Document As Document
        Public ReadOnly Property Appearance As RichEditAppearance
        Public Property MenuManager As Object

        Public Property HtmlText As String
            Get
                Return DocIO.WriteHtml(Document)
            End Get
            Set(value As String)
                DocIO.LoadString(Document, value, DocumentFormat.Html, "")
            End Set
        End Property

        Public Property RtfText As String
            Get
                Return DocIO.WriteRtf(Document)
            End Get
            Set(value As String)
                DocIO.LoadString(Document, value, DocumentFormat.Rtf, "")
            End Set
        End Property

        Public Sub LoadDocument(fileName As String, format As DocumentFormat)
            DocIO.LoadFile(Document, fileName, format)
        End Sub

        Public Sub LoadDocument(stream As Stream, format As DocumentFormat)
            DocIO.LoadStream(Document, stream, format, "")
        End Sub

        Public Sub SaveDocument(fileName As String, format As DocumentFormat)
            Using fs As New FileStream(DocIO.NativePath(fileName), FileMode.Create)
                DocIO.SaveStream(Document, fs, format)
            End Using
        End Sub

        Public Sub SaveDocument(stream As Stream, format As DocumentFormat)
            DocIO.SaveStream(Document, stream, format)
        End Sub

        Public Sub ExportToPdf(fileName As String)
            PdfExport.Save(Document, DocIO.NativePath(fileName))
        End Sub

        Public Sub BeginUpdate()
            SuspendLayout()
        End Sub

        Public Sub EndUpdate()
            ResumeLayout()
            NotifyUi()
        End Sub

        Friend Sub NotifyUi()
            RaiseEvent UiChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            edits += 1
            MyBase.OnTextChanged(e)
        End Sub

        ''' Runs a toolbar command; commands that change the document can be undone (Mono's own undo covers typing only).
        Friend Sub RunCommand(action As Action, changesDocument As Boolean)
            Dim before = If(changesDocument, DocIO.WriteRtf(Document), Nothing)
            action()
            If changesDocument Then undoStack.Push(Tuple.Create(before, edits))
            NotifyUi()
            If Visible Then Focus()
        End Sub

        Friend Sub UndoLast()
            If undoStack.Count > 0 AndAlso (undoStack.Peek().Item2 = edits OrElse Not CanUndo) Then
                DocIO.LoadString(Document, undoStack.Pop().Item1, DocumentFormat.Rtf, "")
            Else
                Undo()
            End If
        End Sub

        ''' Mono draws no ZoomFactor, so zoom scales the shown fonts; reading the document divides it out again.
        Friend Sub SetZoom(z As Single)
            z = Math.Max(0.25F, Math.Min(4.0F, z))
            Dim k = z / Zoom
            Dim ss = SelectionStart, sl = SelectionLength
            Walking += 1
            Runs.ApplyFont(Me, 0, TextLength, Function(f) New Font(f.FontFamily, f.Size * k, f.Style))
            Me.Select(ss, sl)
            Walking -= 1
            Zoom = z
        End Sub
    End Class

    Public Class RichEditDocumentServer
        Private ReadOnly box As New RichTextBox()

        Public Sub New()
            Document = New Document(box)
        End Sub

        Public ReadOnly Property Document As Document

        Public ReadOnly Property DocumentLayout As DocumentLayout
            Get
                Return New DocumentLayout(Document)
            End Get
        End Property

        Public Sub LoadDocument(fileName As String)
            DocIO.LoadFile(Document, fileName, DocumentFormat.Undefined)
        End Sub

        Public Sub SaveDocument(stream As Stream, format As DocumentFormat)
            DocIO.SaveStream(Document, stream, format)
        End Sub
    End Class

    Friend Class Picture
        Public Image As Image
        Public WidthTw, HeightTw As Single
        Public Sub New(img As Image, w As Single, h As Single)
            Image = img
            WidthTw = If(w > 0, w, img.Width * 1440.0F / 96)
            HeightTw = If(h > 0, h, img.Height * 1440.0F / 96)
        End Sub
    End Class

    Friend Class RunInfo
        Public Start As Integer
        Public Text As New StringBuilder()
        Public Font As Font
        Public Color As Color
    End Class

    Friend Class ParaInfo
        Public Start, Length As Integer
        Public Align As HorizontalAlignment
        Public Font As Font
        Public Runs As New List(Of RunInfo)
        Public Function PlainText() As String
            Return String.Concat(Runs.Select(Function(r) r.Text.ToString()))
        End Function
    End Class

    ''' Reading and changing the RichTextBox content run by run.
    Friend Module Runs
        Private Const BF As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

        Friend Function SameFont(a As Font, b As Font) As Boolean
            Return a.Name = b.Name AndAlso a.Size = b.Size AndAlso a.Style = b.Style
        End Function

        ''' Sets the font of [start, start+len), each run changed by fn; the caret's font when len is 0.
        Friend Sub ApplyFont(box As RichTextBox, start As Integer, len As Integer, fn As Func(Of Font, Font))
            If len = 0 Then
                box.Select(start, 0)
                box.SelectionFont = fn(If(box.SelectionFont, box.Font))
                Return
            End If
            ' All fonts are read before any is set (Mono can read a stale font right after a set).
            Dim groups As New List(Of Tuple(Of Integer, Integer, Font))
            For Each r In RawParas(box).SelectMany(Function(p) p.Runs)
                Dim s = Math.Max(start, r.Start), e = Math.Min(start + len, r.Start + r.Text.Length)
                If e > s Then groups.Add(Tuple.Create(s, e - s, r.Font))
            Next
            For Each g In groups
                box.Select(g.Item1, g.Item2)
                box.SelectionFont = fn(g.Item3)
            Next
        End Sub

        ''' Paragraphs with their runs of equal font and colour, in document (unzoomed) sizes.
        Friend Function ReadParas(sd As SubDocument) As List(Of ParaInfo)
            Dim rc = TryCast(sd.Box, RichEditControl), zoom = If(rc Is Nothing, 1.0F, rc.Zoom)
            Dim res = RawParas(sd.Box)
            If zoom = 1 Then Return res
            Dim unzoom = Function(f As Font) New Font(f.FontFamily, CSng(Math.Round(f.Size / zoom * 2) / 2), f.Style)
            For Each p In res
                p.Font = unzoom(p.Font)
                For Each r In p.Runs
                    r.Font = unzoom(r.Font)
                Next
            Next
            Return res
        End Function

        ''' Paragraphs and runs as the box shows them: from Mono's line tags when they can be read, else one character at a time.
        Private Function RawParas(box As RichTextBox) As List(Of ParaInfo)
            Dim t = box.Text
            Dim res = TagParas(box, t)
            If res IsNot Nothing Then Return res
            res = New List(Of ParaInfo)
            Dim rc = TryCast(box, RichEditControl)
            Dim ss = box.SelectionStart, sl = box.SelectionLength
            If rc IsNot Nothing Then rc.Walking += 1
            Try
                Dim p As ParaInfo = Nothing
                For i = 0 To t.Length
                    If p Is Nothing Then
                        box.Select(i, 0)
                        p = New ParaInfo With {.Start = i, .Align = box.SelectionAlignment, .Font = If(box.SelectionFont, box.Font)}
                        res.Add(p)
                    End If
                    If i = t.Length OrElse t(i) = vbLf Then
                        p.Length = i - p.Start
                        p = Nothing
                        Continue For
                    End If
                    box.Select(i, 1)
                    AddChar(p, i, t(i), If(box.SelectionFont, box.Font), box.SelectionColor)
                Next
            Finally
                box.Select(ss, sl)
                If rc IsNot Nothing Then rc.Walking -= 1
            End Try
            Return res
        End Function

        Private Sub AddChar(p As ParaInfo, pos As Integer, ch As String, f As Font, c As Color)
            If c.IsEmpty OrElse c.IsSystemColor Then c = Color.Black
            Dim last = If(p.Runs.Count > 0, p.Runs(p.Runs.Count - 1), Nothing)
            If last IsNot Nothing AndAlso last.Start + last.Text.Length = pos AndAlso last.Color.ToArgb() = c.ToArgb() AndAlso SameFont(last.Font, f) Then
                last.Text.Append(ch)
            Else
                Dim r As New RunInfo With {.Start = pos, .Font = f, .Color = c}
                r.Text.Append(ch)
                p.Runs.Add(r)
            End If
        End Sub

        Private Function Fld(o As Object, name As String) As Object
            Return o.GetType().GetField(name, BF).GetValue(o)
        End Function

        ''' Reads Mono's text lines (a tree of lines, each with its tags of font and colour); Nothing when they do not
        ''' add up to the box's text, so the slow path is taken.
        Private Function TagParas(box As RichTextBox, t As String) As List(Of ParaInfo)
            Try
                Dim d = GetType(TextBoxBase).GetField("document", BF).GetValue(box)
                Dim sentinel = Fld(d, "sentinel"), n = Fld(d, "document")
                Dim lines As New List(Of Object), stack As New Stack(Of Object)
                While stack.Count > 0 OrElse (n IsNot Nothing AndAlso n IsNot sentinel)
                    If n IsNot Nothing AndAlso n IsNot sentinel Then
                        stack.Push(n)
                        n = Fld(n, "left")
                    Else
                        n = stack.Pop()
                        lines.Add(n)
                        n = Fld(n, "right")
                    End If
                End While
                Dim res As New List(Of ParaInfo), sb As New StringBuilder()
                Dim p As ParaInfo = Nothing
                For Each ln In lines
                    Dim txt = Fld(ln, "text").ToString(), body = txt.TrimEnd(ChrW(10), ChrW(13))
                    Dim tag = Fld(ln, "tags")
                    If p Is Nothing Then
                        p = New ParaInfo With {.Start = sb.Length, .Align = CType(Fld(ln, "alignment"), HorizontalAlignment), .Font = CType(Fld(tag, "font"), Font)}
                        res.Add(p)
                    End If
                    While tag IsNot Nothing
                        Dim s = CInt(Fld(tag, "start")) - 1, len = CInt(tag.GetType().GetProperty("Length", BF).GetValue(tag, Nothing))
                        For k = Math.Max(0, s) To Math.Min(body.Length, s + len) - 1
                            AddChar(p, sb.Length + k, body(k), CType(Fld(tag, "font"), Font), CType(Fld(tag, "color"), Color))
                        Next
                        tag = Fld(tag, "next")
                    End While
                    sb.Append(body)
                    If Fld(ln, "ending").ToString() <> "Wrap" Then
                        p.Length = sb.Length - p.Start
                        p = Nothing
                        sb.Append(txt.Substring(body.Length))
                    End If
                Next
                If p IsNot Nothing Then p.Length = sb.Length - p.Start
                If t.EndsWith(vbLf) AndAlso (res.Count = 0 OrElse res(res.Count - 1).Start < t.Length) Then res.Add(New ParaInfo With {.Start = t.Length, .Font = box.Font})
                Return If(sb.ToString() = t, res, Nothing)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' The cells of a paragraph (runs split at tabs).
        Friend Function Cells(p As ParaInfo) As List(Of List(Of RunInfo))
            Dim res As New List(Of List(Of RunInfo)) From {New List(Of RunInfo)}
            For Each r In p.Runs
                Dim parts = r.Text.ToString().Split(CChar(vbTab)), pos = r.Start
                For k = 0 To parts.Length - 1
                    If k > 0 Then res.Add(New List(Of RunInfo))
                    If parts(k) <> "" Then
                        Dim nr As New RunInfo With {.Start = pos, .Font = r.Font, .Color = r.Color}
                        nr.Text.Append(parts(k))
                        res(res.Count - 1).Add(nr)
                    End If
                    pos += parts(k).Length + 1
                Next
            Next
            Return res
        End Function
    End Module

    ''' RTF, HTML and plain text in and out.
    Friend Module DocIO
        Private ReadOnly Latin1 As Encoding = Encoding.GetEncoding("iso-8859-1")
        Private ReadOnly Aliases As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        ''' Mono names a font by the family it found (Arial shows as Nimbus Sans); files keep the name the document asked for.
        Friend Sub RememberFont(name As String)
            Using f As New Font(name, 10)
                SyncLock Aliases
                    If Not Aliases.ContainsKey(f.Name) Then Aliases(f.Name) = name
                End SyncLock
            End Using
        End Sub

        Friend Function FontName(f As Font) As String
            Dim n As String = Nothing
            SyncLock Aliases
                Return If(Aliases.TryGetValue(f.Name, n), n, f.Name)
            End SyncLock
        End Function
        Private Const FieldMark As Char = ChrW(&HF8FF)

        ''' The program joins paths with backslashes; on Unix they become slashes.
        Friend Function NativePath(p As String) As String
            Return If(Path.DirectorySeparatorChar = "/"c, p.Replace("\"c, "/"c), p)
        End Function

        Friend Sub LoadFile(doc As Document, fileName As String, format As DocumentFormat)
            fileName = NativePath(fileName)
            Using fs = File.OpenRead(fileName)
                LoadStream(doc, fs, format, Path.GetDirectoryName(Path.GetFullPath(fileName)))
            End Using
        End Sub

        Friend Sub LoadStream(doc As Document, s As Stream, format As DocumentFormat, baseDir As String)
            Dim ms As New MemoryStream()
            s.CopyTo(ms)
            Dim bytes = ms.ToArray()
            Dim head = Latin1.GetString(bytes, 0, Math.Min(bytes.Length, 512))
            If format = DocumentFormat.Undefined Then
                format = If(head.StartsWith("{\rtf"), DocumentFormat.Rtf, If(head.IndexOf("<html", StringComparison.OrdinalIgnoreCase) >= 0, DocumentFormat.Html, DocumentFormat.PlainText))
            End If
            If format = DocumentFormat.Doc AndAlso Not head.StartsWith("{\rtf") Then Throw New NotSupportedException("Word 97-2003 (.doc) files are not read; save it as RTF.")
            Dim text = If(format = DocumentFormat.Rtf OrElse format = DocumentFormat.Doc, Latin1.GetString(bytes), New StreamReader(New MemoryStream(bytes), Encoding.UTF8, True).ReadToEnd())
            LoadString(doc, text, If(format = DocumentFormat.Doc, DocumentFormat.Rtf, format), baseDir)
        End Sub

        Friend Sub LoadString(doc As Document, text As String, format As DocumentFormat, baseDir As String)
            doc.Reset()
            Select Case format
                Case DocumentFormat.Rtf
                    ReadRtf(doc, text)
                Case DocumentFormat.Html
                    ReadRtf(doc, HtmlReader.ToRtf(doc, text, baseDir))
                Case Else
                    doc.Box.Text = text.Replace(vbCrLf, vbLf)
            End Select
            Dim rc = TryCast(doc.Box, RichEditControl)
            If rc IsNot Nothing Then
                If rc.Zoom <> 1 Then
                    Dim z = rc.Zoom
                    rc.Zoom = 1
                    rc.SetZoom(z)
                End If
                rc.Select(0, 0)
                rc.NotifyUi()
            End If
        End Sub

        Friend Sub SaveStream(doc As Document, s As Stream, format As DocumentFormat)
            Dim bytes As Byte()
            Select Case format
                Case DocumentFormat.Rtf, DocumentFormat.Doc
                    bytes = Latin1.GetBytes(WriteRtf(doc))
                Case DocumentFormat.Html
                    bytes = Encoding.UTF8.GetBytes(WriteHtml(doc))
                Case Else
                    bytes = Encoding.UTF8.GetBytes(Regex.Replace(doc.Box.Text, "[\uE000-\uF8FF]", "").Replace(vbLf, vbCrLf))
            End Select
            s.Write(bytes, 0, bytes.Length)
            s.Flush()
        End Sub

        '---------------------------------------------------------------- RTF out
        Friend Function WriteRtf(doc As Document) As String
            Dim fonts As New List(Of String), colors As New List(Of Integer)
            Dim body = RtfParas(doc, fonts, colors)
            Dim sec = doc.Sections(0), foot = ""
            If sec.Footer IsNot Nothing Then
                foot = "{\footer " & RtfParas(sec.Footer, fonts, colors)
                For Each sh In sec.Footer.ShapeList
                    Dim pic As New Picture(sh.Image, 0, 0)
                    foot &= String.Format("{{\shp{{\*\shpinst\shpleft{0}\shptop{1}\shpright{2}\shpbottom{3}\shpbxpage\shpbypage\shpwr3{{\sp{{\sn pib}}{{\sv {4}}}}}}}}}",
                                          CInt(sh.OffsetTw.X), CInt(sh.OffsetTw.Y), CInt(sh.OffsetTw.X + pic.WidthTw), CInt(sh.OffsetTw.Y + pic.HeightTw), PictRtf(pic))
                Next
                foot &= "}"
            End If
            Return RtfDoc(fonts, colors, String.Format("\paperw{0}\paperh{1}\margl{2}\margr{3}\margt{4}\margb{5}{6}\sectd{7}", CInt(sec.PageWidthTw), CInt(sec.PageHeightTw),
                            CInt(sec.MarginTw(0)), CInt(sec.MarginTw(1)), CInt(sec.MarginTw(2)), CInt(sec.MarginTw(3)),
                            If(sec.Page.Landscape, "\landscape", ""), If(sec.DifferentFirstPage, "\titlepg", "")) & vbCrLf & foot & body)
        End Function

        ''' The font and colour tables, then the rest.
        Friend Function RtfDoc(fonts As List(Of String), colors As List(Of Integer), rest As String) As String
            Dim sb As New StringBuilder("{\rtf1\ansi\ansicpg1252\deff0{\fonttbl")
            For i = 0 To fonts.Count - 1
                sb.AppendFormat("{{\f{0}\fnil {1};}}", i, fonts(i))
            Next
            sb.Append("}{\colortbl;")
            For Each c In colors.Select(Function(x) Color.FromArgb(x))
                sb.AppendFormat("\red{0}\green{1}\blue{2};", c.R, c.G, c.B)
            Next
            Return sb.Append("}").Append(rest).Append("}").ToString()
        End Function

        ''' The opening of a run's group, "{\f0\fs20\b\cf1 ", adding its font and colour to the tables.
        Friend Function RunOpen(fonts As List(Of String), colors As List(Of Integer), font As String, size As Single, st As FontStyle, c As Color) As String
            If Not fonts.Contains(font) Then fonts.Add(font)
            If Not colors.Contains(c.ToArgb()) Then colors.Add(c.ToArgb())
            Return String.Format("{{\f{0}\fs{1}{2}{3}{4}\cf{5} ", fonts.IndexOf(font), CInt(size * 2), If(st.HasFlag(FontStyle.Bold), "\b", ""),
                                 If(st.HasFlag(FontStyle.Italic), "\i", ""), If(st.HasFlag(FontStyle.Underline), "\ul", ""), colors.IndexOf(c.ToArgb()) + 1)
        End Function

        Private Function RtfParas(sd As SubDocument, fonts As List(Of String), colors As List(Of Integer)) As String
            Dim sb As New StringBuilder()
            Dim paras = ReadParas(sd)
            For pi = 0 To paras.Count - 1
                Dim p = paras(pi)
                sb.Append("\pard").Append(Choose(CInt(p.Align) + 1, "\ql", "\qr", "\qc")).Append(" ")
                For Each r In p.Runs
                    sb.Append(RunOpen(fonts, colors, FontName(r.Font), r.Font.SizeInPoints, r.Font.Style, r.Color))
                    Dim s = r.Text.ToString(), pos = 0
                    ' A field's result is wrapped as a field group; the rest is plain text.
                    For Each f In sd.FieldList.Where(Function(x) x.Start >= r.Start AndAlso x.Start < r.Start + s.Length).OrderBy(Function(x) x.Start)
                        Dim a = f.Start - r.Start, n = Math.Min(f.Length, s.Length - a)
                        sb.Append(Esc(s.Substring(pos, a - pos), sd.Pictures))
                        sb.Append("{\field{\*\fldinst ").Append(f.Code).Append("}{\fldrslt ").Append(Esc(s.Substring(a, n), sd.Pictures)).Append("}}")
                        pos = a + n
                    Next
                    sb.Append(Esc(s.Substring(pos), sd.Pictures)).Append("}")
                Next
                If pi < paras.Count - 1 Then sb.Append("\par").Append(vbCrLf)
            Next
            Return sb.ToString()
        End Function

        ''' Escapes text for RTF; picture characters become pictures when pics is given.
        Friend Function Esc(s As String, pics As Dictionary(Of Char, Picture)) As String
            Dim sb As New StringBuilder()
            Dim pic As Picture = Nothing
            For Each ch In s
                Dim n = Convert.ToInt32(ch)
                If ch = "\"c OrElse ch = "{"c OrElse ch = "}"c Then
                    sb.Append("\"c).Append(ch)
                ElseIf ch = vbTab Then
                    sb.Append("\tab ")
                ElseIf n = 12 Then
                    sb.Append("\page ")
                ElseIf pics IsNot Nothing AndAlso pics.TryGetValue(ch, pic) Then
                    sb.Append(PictRtf(pic))
                ElseIf n > 127 Then
                    sb.Append("\u").Append(If(n > 32767, n - 65536, n)).Append("?")
                ElseIf n >= 32 Then
                    sb.Append(ch)
                End If
            Next
            Return sb.ToString()
        End Function

        Private Function PictRtf(p As Picture) As String
            Dim bytes = PngBytes(p.Image)
            Return String.Format("{{\pict\pngblip\picw{0}\pich{1}\picwgoal{2}\pichgoal{3} {4}}}", p.Image.Width, p.Image.Height, CInt(p.WidthTw), CInt(p.HeightTw),
                                 BitConverter.ToString(bytes).Replace("-", ""))
        End Function

        Friend Function PngBytes(img As Image) As Byte()
            Using ms As New MemoryStream()
                img.Save(ms, Imaging.ImageFormat.Png)
                Return ms.ToArray()
            End Using
        End Function

        '---------------------------------------------------------------- RTF in
        Private Function GroupEnd(s As String, open As Integer) As Integer
            Dim depth = 0, i = open
            While i < s.Length
                Dim ch = s(i)
                If ch = "\"c Then
                    i += 1
                ElseIf ch = "{"c Then
                    depth += 1
                ElseIf ch = "}"c Then
                    depth -= 1
                    If depth = 0 Then Return i
                End If
                i += 1
            End While
            Return s.Length - 1
        End Function

        ''' Replaces each group that starts with the control word (e.g. "pict") by fn(group, length of its opening).
        Private Function ReplaceGroups(s As String, word As String, fn As Func(Of String, Integer, String)) As String
            Dim re As New Regex("\{(\\\*)?\\" & word & "(?![a-z])")
            Dim m = re.Match(s)
            While m.Success
                Dim e = GroupEnd(s, m.Index)
                Dim g = s.Substring(m.Index, e - m.Index + 1)
                Dim r = fn(g, m.Length)
                s = s.Substring(0, m.Index) & r & s.Substring(e + 1)
                m = re.Match(s, m.Index + r.Length)
            End While
            Return s
        End Function

        Private Function Unwrap(g As String, head As Integer) As String
            If head < g.Length - 1 AndAlso g(head) = " "c Then head += 1
            Return g.Substring(head, g.Length - head - 1)
        End Function

        Private Function PlainOf(g As String) As String
            Return Regex.Replace(Regex.Replace(g, "\\[a-z]+-?\d* ?|\\\*", ""), "[{}]", "").Trim()
        End Function

        Private Function ParsePict(g As String) As Picture
            Dim num = Function(w As String, d As Integer)
                          Dim m = Regex.Match(g, "\\" & w & "(-?\d+)")
                          Return If(m.Success, CInt(m.Groups(1).Value), d)
                      End Function
            Dim data = Regex.Replace(g.Substring(1, g.Length - 2), "\{[^{}]*\}", "")
            data = Regex.Replace(Regex.Replace(data, "\\[a-z]+-?\d* ?", ""), "[^0-9a-fA-F]", "")
            Dim bytes(data.Length \ 2 - 1) As Byte
            For i = 0 To bytes.Length - 1
                bytes(i) = Convert.ToByte(data.Substring(i * 2, 2), 16)
            Next
            Try
                Dim img As New Bitmap(Image.FromStream(New MemoryStream(bytes)))
                Return New Picture(img, num("picwgoal", 0) * num("picscalex", 100) / 100.0F, num("pichgoal", 0) * num("picscaley", 100) / 100.0F)
            Catch ex As ArgumentException
                Return Nothing
            End Try
        End Function

        Private Function PlaceHolder(ch As Char) As String
            Dim n = Convert.ToInt32(ch)
            Return "\u" & If(n > 32767, n - 65536, n) & "?"
        End Function

        ''' Turns pictures into placeholder characters (or footer shapes) and fields into their results.
        Private Function Prepare(sd As SubDocument, s As String, shapes As Boolean, fields As List(Of String)) As String
            s = ReplaceGroups(s, "nonshppict", Function(g, h) "")
            s = ReplaceGroups(s, "shppict", AddressOf Unwrap)
            s = ReplaceGroups(s, "shp", Function(g, h)
                                             Dim m = Regex.Match(g, "\{\\pict(?![a-z])")
                                             If Not m.Success Then Return ""
                                             Dim pic = ParsePict(g.Substring(m.Index, GroupEnd(g, m.Index) - m.Index + 1))
                                             If pic Is Nothing Then Return ""
                                             If Not shapes Then Return PlaceHolder(sd.AddPicture(pic))
                                             Dim x = Regex.Match(g, "\\shpleft(-?\d+)"), y = Regex.Match(g, "\\shptop(-?\d+)")
                                             sd.ShapeList.Add(New Shape(sd.Owner, pic.Image) With {.OffsetTw = New PointF(If(x.Success, CSng(x.Groups(1).Value), 0), If(y.Success, CSng(y.Groups(1).Value), 0))})
                                             Return ""
                                         End Function)
            s = ReplaceGroups(s, "pict", Function(g, h)
                                              Dim pic = ParsePict(g)
                                              Return If(pic Is Nothing, "", PlaceHolder(sd.AddPicture(pic)))
                                          End Function)
            s = ReplaceGroups(s, "field", Function(g, h)
                                               Dim ins = Regex.Match(g, "\{\\\*\\fldinst")
                                               Dim rs = Regex.Match(g, "\{\\fldrslt")
                                               Dim result = If(rs.Success, Unwrap(g.Substring(rs.Index, GroupEnd(g, rs.Index) - rs.Index + 1), rs.Length), "")
                                               If fields Is Nothing OrElse Not ins.Success Then Return result
                                               Dim code = PlainOf(g.Substring(ins.Index, GroupEnd(g, ins.Index) - ins.Index + 1))
                                               fields.Add(code & vbTab & PlainOf(result))
                                               Return PlaceHolder(FieldMark)
                                           End Function)
            Return Regex.Replace(s, "\\page(?![a-z])", "\u12?")
        End Function

        Private Sub ReadRtf(doc As Document, rtf As String)
            Dim sec = doc.Sections(0)
            Dim num = Function(word As String, d As Single)
                          Dim m = Regex.Match(rtf, "\\" & word & "(-?\d+)")
                          Return If(m.Success, CSng(m.Groups(1).Value), d)
                      End Function
            Dim land = Regex.IsMatch(rtf, "\\landscape(?![a-z])")
            Dim w = num("paperw", sec.WidthTw), h = num("paperh", sec.HeightTw)
            sec.SetPaper(If(land, h, w), If(land, w, h), land)
            sec.MarginTw = {num("margl", sec.MarginTw(0)), num("margr", sec.MarginTw(1)), num("margt", sec.MarginTw(2)), num("margb", sec.MarginTw(3))}
            sec.DifferentFirstPage = Regex.IsMatch(rtf, "\\titlepg(?![a-z])")
            Dim ft = Regex.Match(rtf, "\{\\fonttbl")
            If ft.Success Then
                For Each m As Match In Regex.Matches(rtf.Substring(ft.Index, GroupEnd(rtf, ft.Index) - ft.Index), "\\f\d+(?:\\[a-z]+-?\d* ?|\{[^{}]*\}|\s)*([^;\\{}]+);")
                    RememberFont(m.Groups(1).Value.Trim())
                Next
            End If
            Dim footer As String = Nothing
            For Each word In {"footerr", "footer", "footerl", "footerf", "headerr", "header", "headerl", "headerf"}
                rtf = ReplaceGroups(rtf, word, Function(g, hd)
                                                   If footer Is Nothing AndAlso word.StartsWith("footer") AndAlso word <> "footerf" AndAlso word <> "footerl" Then footer = Unwrap(g, hd)
                                                   Return ""
                                               End Function)
            Next
            doc.Box.Rtf = Prepare(doc, rtf, False, Nothing)
            If footer Is Nothing Then Return
            Dim fsd = sec.BeginUpdateFooter()
            Dim fields As New List(Of String)
            Dim tables = String.Concat(Regex.Matches(rtf, "\{\\(fonttbl|colortbl)").Cast(Of Match)().Select(Function(m) rtf.Substring(m.Index, GroupEnd(rtf, m.Index) - m.Index + 1)))
            fsd.Box.Rtf = "{\rtf1\ansi\deff0" & tables & Prepare(fsd, footer, True, fields) & "}"
            For Each f In fields
                Dim i = fsd.Box.Text.IndexOf(FieldMark)
                If i < 0 Then Exit For
                Dim parts = f.Split(CChar(vbTab))
                fsd.Box.Select(i, 1)
                fsd.Box.SelectedText = If(parts(1) = "", "1", parts(1))
                fsd.FieldList.Add(New Field(parts(0), i, Math.Max(1, parts(1).Length)))
            Next
            sec.EndUpdateFooter(fsd)
        End Sub

        '---------------------------------------------------------------- HTML out
        Friend Function WriteHtml(doc As Document) As String
            Dim sb As New StringBuilder("<!DOCTYPE html>" & vbCrLf & "<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8""><title></title></head>" & vbCrLf & "<body>" & vbCrLf)
            Dim paras = ReadParas(doc), inTable = False
            For Each p In paras
                Dim t = p.PlainText()
                Dim isRow = t.Contains(vbTab)
                If isRow <> inTable Then sb.Append(If(isRow, "<table style=""border-collapse:collapse"">", "</table>")).Append(vbCrLf)
                inTable = isRow
                If isRow Then
                    sb.Append("<tr>")
                    For Each c In Cells(p)
                        sb.Append("<td style=""padding:0 8pt 0 0;vertical-align:top"">").Append(HtmlRuns(doc, c)).Append("</td>")
                    Next
                    sb.Append("</tr>")
                ElseIf t.Contains(ChrW(12)) Then
                    sb.Append("<p style=""page-break-before:always;margin:0""></p>")
                Else
                    sb.AppendFormat("<p style=""margin:0;text-align:{0}"">", p.Align.ToString().ToLower())
                    sb.Append(If(t = "", "<span style=""font-size:" & Pt(p.Font.SizeInPoints) & """>&nbsp;</span>", HtmlRuns(doc, p.Runs))).Append("</p>")
                End If
                sb.Append(vbCrLf)
            Next
            If inTable Then sb.Append("</table>")
            Return sb.Append("</body></html>").ToString()
        End Function

        Private Function Pt(v As Single) As String
            Return v.ToString(Globalization.CultureInfo.InvariantCulture) & "pt"
        End Function

        Private Function HtmlRuns(doc As Document, runs As List(Of RunInfo)) As String
            Dim sb As New StringBuilder()
            Dim pic As Picture = Nothing
            For Each r In runs
                sb.AppendFormat("<span style=""font-family:'{0}';font-size:{1};{2}{3}{4}color:#{5:X6}"">", FontName(r.Font), Pt(r.Font.SizeInPoints),
                                If(r.Font.Bold, "font-weight:bold;", ""), If(r.Font.Italic, "font-style:italic;", ""),
                                If(r.Font.Underline, "text-decoration:underline;", ""), r.Color.ToArgb() And &HFFFFFF)
                For Each ch In r.Text.ToString()
                    If doc.Pictures.TryGetValue(ch, pic) Then
                        sb.AppendFormat("<img src=""data:image/png;base64,{0}"" width=""{1}"" height=""{2}"">", Convert.ToBase64String(PngBytes(pic.Image)), CInt(pic.WidthTw / 15), CInt(pic.HeightTw / 15))
                    Else
                        sb.Append(Net.WebUtility.HtmlEncode(ch.ToString()))
                    End If
                Next
                sb.Append("</span>")
            Next
            Return sb.ToString()
        End Function
    End Module

    ''' Converts HTML (the program's reports, or this editor's own HTML) into RTF: text with its fonts, colours and
    ''' alignment from tags, inline styles and class rules of the page's style sheets; table rows become tab-separated
    ''' paragraphs; pictures become picture characters.
    Friend Module HtmlReader
        Private Class Sty
            Public Font As String = "Times New Roman", Size As Single = 12, Bold, Italic, Under As Boolean
            Public Color As Color = Color.Black, Align As HorizontalAlignment, Tag As String, PageBreak As Boolean
            Public Function Copy() As Sty
                Dim c = DirectCast(MemberwiseClone(), Sty)
                c.PageBreak = False
                Return c
            End Function
        End Class

        Private Class HRun
            Public Text As String, S As Sty
        End Class

        Private Class HPara
            Public Align As HorizontalAlignment
            Public Runs As New List(Of HRun)
            Public Function Empty() As Boolean
                Return Runs.All(Function(r) r.Text = "")
            End Function
        End Class

        Private ReadOnly Blocks As New HashSet(Of String) From {"p", "div", "h1", "h2", "h3", "h4", "h5", "h6", "ul", "ol", "li", "blockquote", "pre", "center", "dl", "dt", "dd", "form", "address", "table", "hr"}
        Private ReadOnly Voids As New HashSet(Of String) From {"br", "img", "hr", "meta", "link", "input", "col", "base", "area", "wbr"}
        Private ReadOnly Skips As New HashSet(Of String) From {"script", "style", "title", "head"}
        Private ReadOnly Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

        Private Function Attrs(s As String) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each m As Match In Regex.Matches(s, "([a-zA-Z-]+)\s*=\s*(?:""([^""]*)""|'([^']*)'|([^\s>""']+))")
                d(m.Groups(1).Value) = m.Groups(2).Value & m.Groups(3).Value & m.Groups(4).Value
            Next
            Return d
        End Function

        Private Function Decls(s As String) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each part In s.Split(";"c)
                Dim i = part.IndexOf(":"c)
                If i > 0 Then d(part.Substring(0, i).Trim()) = part.Substring(i + 1).Trim()
            Next
            Return d
        End Function

        Private Function ParseColor(v As String) As Color?
            v = v.Trim().ToLower()
            Try
                If v.StartsWith("#") Then
                    If v.Length = 4 Then v = "#" & v(1) & v(1) & v(2) & v(2) & v(3) & v(3)
                    Return Color.FromArgb(Convert.ToInt32(v.Substring(1, 6), 16) Or &HFF000000)
                End If
                Dim m = Regex.Match(v, "rgb\(\s*(\d+)\s*,\s*(\d+)\s*,\s*(\d+)")
                If m.Success Then Return Color.FromArgb(CInt(m.Groups(1).Value), CInt(m.Groups(2).Value), CInt(m.Groups(3).Value))
                Dim c = Color.FromName(v)
                If c.IsKnownColor Then Return Color.FromArgb(c.ToArgb())
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

        Private Function ParseSize(v As String, parent As Single) As Single
            v = v.Trim().ToLower()
            Dim named = {"xx-small", "x-small", "small", "medium", "large", "x-large", "xx-large"}
            Dim i = Array.IndexOf(named, v)
            If i >= 0 Then Return {7, 7.5F, 10, 12, 13.5F, 18, 24}(i)
            Dim m = Regex.Match(v, "^([\d.]+)\s*(pt|px|em|rem|%)?")
            If Not m.Success Then Return parent
            Dim n = Single.Parse(m.Groups(1).Value, Inv)
            Select Case m.Groups(2).Value
                Case "pt" : Return n
                Case "em", "rem" : Return n * parent
                Case "%" : Return n * parent / 100
                Case Else : Return n * 0.75F
            End Select
        End Function

        Private Sub ApplyDecls(s As Sty, d As Dictionary(Of String, String))
            Dim v As String = Nothing
            If d.TryGetValue("font-family", v) Then s.Font = v.Split(","c)(0).Trim(" "c, """"c, "'"c)
            If d.TryGetValue("font-size", v) Then s.Size = ParseSize(v, s.Size)
            If d.TryGetValue("font-weight", v) Then s.Bold = v.Contains("bold") OrElse (Val(v) >= 600)
            If d.TryGetValue("font-style", v) Then s.Italic = v.Contains("italic")
            If d.TryGetValue("text-decoration", v) Then s.Under = v.Contains("underline")
            If d.TryGetValue("color", v) AndAlso ParseColor(v).HasValue Then s.Color = ParseColor(v).Value
            If d.TryGetValue("text-align", v) Then s.Align = If(v.Contains("center"), HorizontalAlignment.Center, If(v.Contains("right"), HorizontalAlignment.Right, HorizontalAlignment.Left))
            If d.TryGetValue("page-break-before", v) AndAlso v.Contains("always") Then s.PageBreak = True
        End Sub

        Private Function ReadCss(html As String, baseDir As String) As Dictionary(Of String, String)
            Dim css As New StringBuilder()
            For Each m As Match In Regex.Matches(html, "<link\b[^>]*>", RegexOptions.IgnoreCase)
                Dim a = Attrs(m.Value), href As String = Nothing
                If a.TryGetValue("href", href) AndAlso href.ToLower().EndsWith(".css") Then
                    Dim p = LocalPath(href, baseDir)
                    If p IsNot Nothing AndAlso File.Exists(p) Then css.Append(File.ReadAllText(p)).Append(vbLf)
                End If
            Next
            For Each m As Match In Regex.Matches(html, "<style[^>]*>([\s\S]*?)</style>", RegexOptions.IgnoreCase)
                css.Append(m.Groups(1).Value).Append(vbLf)
            Next
            Dim rules As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each m As Match In Regex.Matches(Regex.Replace(css.ToString(), "/\*[\s\S]*?\*/", ""), "([^{}]+)\{([^}]*)\}")
                For Each sel In m.Groups(1).Value.Split(","c)
                    Dim k = sel.Trim()
                    rules(k) = If(rules.ContainsKey(k), rules(k) & ";", "") & m.Groups(2).Value
                Next
            Next
            Return rules
        End Function

        Private Function LocalPath(src As String, baseDir As String) As String
            If src.StartsWith("file:", StringComparison.OrdinalIgnoreCase) Then src = New Uri(src).LocalPath
            If src.Contains("://") Then Return Nothing
            src = DocIO.NativePath(Uri.UnescapeDataString(src))
            If Not Path.IsPathRooted(src) AndAlso baseDir <> "" Then src = Path.Combine(baseDir, src)
            Return src
        End Function

        Private Function LoadImage(src As String, baseDir As String) As Image
            Try
                If src.StartsWith("data:", StringComparison.OrdinalIgnoreCase) Then
                    Return New Bitmap(Image.FromStream(New MemoryStream(Convert.FromBase64String(src.Substring(src.IndexOf(","c) + 1)))))
                End If
                Dim p = LocalPath(src, baseDir)
                If p Is Nothing OrElse Not File.Exists(p) Then Return Nothing
                Return New Bitmap(Image.FromStream(New MemoryStream(File.ReadAllBytes(p))))
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Friend Function ToRtf(doc As SubDocument, html As String, baseDir As String) As String
            Dim rules = ReadCss(html, baseDir)
            Dim stack As New List(Of Sty) From {New Sty With {.Tag = ""}}
            Dim paras As New List(Of HPara)
            Dim cur As New HPara()
            ' A row of the outermost table: each cell a list of lines; at the row's end line k of every cell
            ' becomes one tab-separated paragraph.
            Dim row As List(Of List(Of HPara)) = Nothing
            Dim tableDepth = 0, skip = 0, pending = False
            Dim top = Function() stack(stack.Count - 1)
            Dim trimEnd = Sub(p As HPara)
                              If p.Runs.Count > 0 Then p.Runs(p.Runs.Count - 1).Text = p.Runs(p.Runs.Count - 1).Text.TrimEnd(" "c)
                          End Sub
            Dim endPara = Sub(force As Boolean)
                              trimEnd(cur)
                              If force OrElse Not cur.Empty() Then paras.Add(cur)
                              cur = New HPara With {.Align = top().Align}
                          End Sub
            Dim add = Sub(t As String) cur.Runs.Add(New HRun With {.Text = t, .S = top()})
            Dim flushRow = Sub()
                               If row Is Nothing Then Return
                               For k = 0 To row.Max(Function(c) c.Count) - 1
                                   Dim p As New HPara With {.Align = If(row.Count = 1, row(0)(k).Align, HorizontalAlignment.Left)}
                                   For c = 0 To row.Count - 1
                                       If c > 0 Then p.Runs.Add(New HRun With {.Text = vbTab, .S = top()})
                                       If k < row(c).Count Then trimEnd(row(c)(k)) : p.Runs.AddRange(row(c)(k).Runs)
                                   Next
                                   If Not p.Empty() AndAlso p.Runs.Any(Function(r) r.Text.Trim(" "c, CChar(vbTab)) <> "") Then paras.Add(p)
                               Next
                               row = Nothing
                               cur = New HPara With {.Align = top().Align}
                           End Sub
            ' Blocks inside a cell start a new line of the cell when more content follows.
            Dim content = Sub(t As String)
                              If pending AndAlso row IsNot Nothing AndAlso Not cur.Empty() Then
                                  cur = New HPara With {.Align = top().Align}
                                  row(row.Count - 1).Add(cur)
                              End If
                              pending = False
                              If cur.Empty() Then cur.Align = top().Align
                              add(t)
                          End Sub
            Dim closeTag = Sub(name As String)
                               Dim idx = stack.FindLastIndex(Function(s) s.Tag = name)
                               If idx > 0 Then stack.RemoveRange(idx, stack.Count - idx)
                               If (name = "tr" OrElse name = "table") AndAlso tableDepth = 1 Then flushRow()
                               If name = "table" Then tableDepth = Math.Max(0, tableDepth - 1)
                               If Blocks.Contains(name) AndAlso tableDepth = 0 Then endPara(False)
                               If tableDepth > 0 AndAlso (Blocks.Contains(name) OrElse name = "tr") Then pending = True
                           End Sub
            Dim tokens = Regex.Matches(html, "<!--[\s\S]*?-->|<!\[CDATA\[[\s\S]*?\]\]>|<!?[^>]*?>|[^<]+")
            For Each tk As Match In tokens
                Dim v = tk.Value
                If v.StartsWith("<!") Then Continue For
                If Not v.StartsWith("<") Then
                    If skip > 0 Then Continue For
                    Dim t = Net.WebUtility.HtmlDecode(Regex.Replace(v, "\s+", " "))
                    Dim lastText = String.Concat(cur.Runs.Select(Function(r) r.Text))
                    If lastText = "" OrElse lastText.EndsWith(" ") OrElse pending Then t = t.TrimStart(" "c)
                    If t <> "" Then content(t)
                    Continue For
                End If
                Dim m = Regex.Match(v, "^<(/?)([a-zA-Z][a-zA-Z0-9]*)([\s\S]*?)(/?)>$")
                If Not m.Success Then Continue For
                Dim name = m.Groups(2).Value.ToLower(), closing = m.Groups(1).Value = "/"
                If Skips.Contains(name) Then
                    skip = Math.Max(0, skip + If(closing, -1, 1))
                    Continue For
                End If
                If skip > 0 Then Continue For
                If closing Then
                    closeTag(name)
                    Continue For
                End If
                ' A table opened outside a cell of the open table ends that table first, as a browser does.
                If name = "table" AndAlso tableDepth > 0 AndAlso stack.FindLastIndex(Function(s) s.Tag = "table") > stack.FindLastIndex(Function(s) s.Tag = "td" OrElse s.Tag = "th") Then closeTag("table")
                Dim a = Attrs(m.Groups(3).Value)
                Dim st = top().Copy()
                st.Tag = name
                Select Case name
                    Case "b", "strong", "th" : st.Bold = True
                    Case "i", "em", "cite" : st.Italic = True
                    Case "u", "ins" : st.Under = True
                    Case "h1" : st.Size = 24 : st.Bold = True
                    Case "h2" : st.Size = 18 : st.Bold = True
                    Case "h3" : st.Size = 14 : st.Bold = True
                    Case "h4", "h5", "h6" : st.Bold = True
                    Case "center" : st.Align = HorizontalAlignment.Center
                    Case "font"
                        If a.ContainsKey("face") Then st.Font = a("face").Split(","c)(0).Trim()
                        If a.ContainsKey("color") AndAlso ParseColor(a("color")).HasValue Then st.Color = ParseColor(a("color")).Value
                        If a.ContainsKey("size") Then st.Size = {7.5F, 10, 12, 13.5F, 18, 24, 36}(Math.Max(1, Math.Min(7, CInt(Val(a("size"))))) - 1)
                End Select
                If a.ContainsKey("align") Then ApplyDecls(st, Decls("text-align:" & a("align")))
                If rules.ContainsKey(name) Then ApplyDecls(st, Decls(rules(name)))
                If a.ContainsKey("class") Then
                    For Each c In a("class").Split(" "c)
                        If c <> "" AndAlso rules.ContainsKey("." & c) Then ApplyDecls(st, Decls(rules("." & c)))
                        If c <> "" AndAlso rules.ContainsKey(name & "." & c) Then ApplyDecls(st, Decls(rules(name & "." & c)))
                    Next
                End If
                If a.ContainsKey("style") Then ApplyDecls(st, Decls(a("style")))
                Select Case name
                    Case "br"
                        If tableDepth > 0 Then pending = True Else endPara(True)
                    Case "img"
                        Dim img = LoadImage(If(a.ContainsKey("src"), a("src"), ""), baseDir)
                        If img IsNot Nothing Then
                            Dim dw = If(a.ContainsKey("width"), Val(a("width")) * 15, 0), dh = If(a.ContainsKey("height"), Val(a("height")) * 15, 0)
                            If dw > 0 AndAlso dh = 0 Then dh = dw * img.Height / img.Width
                            If dh > 0 AndAlso dw = 0 Then dw = dh * img.Width / img.Height
                            stack.Add(st)
                            content(doc.AddPicture(New Picture(img, CSng(dw), CSng(dh))).ToString())
                            stack.RemoveAt(stack.Count - 1)
                        End If
                    Case "table"
                        If tableDepth = 0 Then endPara(False)
                        tableDepth += 1
                    Case "tr"
                        If tableDepth = 1 Then flushRow()
                    Case "td", "th"
                        If tableDepth = 1 Then
                            If row Is Nothing Then row = New List(Of List(Of HPara))
                            cur = New HPara With {.Align = st.Align}
                            row.Add(New List(Of HPara) From {cur})
                            pending = False
                            ' A cell's background colour (a palette's swatch) shows as a 40 x 20 picture of that colour.
                            If a.ContainsKey("bgcolor") AndAlso ParseColor(a("bgcolor")).HasValue Then
                                Dim sw As New Bitmap(40, 20)
                                Using g = Graphics.FromImage(sw) : g.Clear(ParseColor(a("bgcolor")).Value) : End Using
                                content(doc.AddPicture(New Picture(sw, 0, 0)).ToString())
                            End If
                        ElseIf Not cur.Empty() Then
                            add(" ")
                        End If
                End Select
                If Blocks.Contains(name) AndAlso tableDepth > 0 AndAlso name <> "table" Then pending = True
                If Blocks.Contains(name) AndAlso tableDepth = 0 Then
                    endPara(False)
                    cur.Align = st.Align
                    If st.PageBreak Then
                        stack.Add(st)
                        add(ChrW(12))
                        stack.RemoveAt(stack.Count - 1)
                        endPara(True)
                    End If
                End If
                If Not Voids.Contains(name) AndAlso m.Groups(4).Value <> "/" Then stack.Add(st)
            Next
            flushRow()
            endPara(False)
            ' RTF of the paragraphs
            Dim fonts As New List(Of String), colors As New List(Of Integer)
            Dim body As New StringBuilder()
            For Each p In paras
                If body.Length > 0 Then body.Append("\par").Append(vbCrLf)
                body.Append("\pard").Append(Choose(CInt(p.Align) + 1, "\ql", "\qr", "\qc")).Append(" ")
                ' Neighbouring runs of one format are merged (Mono's RichTextBox misdraws a tab run followed by a like run).
                Dim merged As New List(Of HRun)
                For Each r In p.Runs.Where(Function(x) x.Text <> "")
                    Dim l = If(merged.Count > 0, merged(merged.Count - 1).S, Nothing)
                    If l IsNot Nothing AndAlso l.Font = r.S.Font AndAlso l.Size = r.S.Size AndAlso l.Bold = r.S.Bold AndAlso l.Italic = r.S.Italic AndAlso l.Under = r.S.Under AndAlso l.Color = r.S.Color Then
                        merged(merged.Count - 1).Text &= r.Text
                    Else
                        merged.Add(New HRun With {.Text = r.Text, .S = r.S})
                    End If
                Next
                For Each r In merged
                    Dim st = If(r.S.Bold, FontStyle.Bold, 0) Or If(r.S.Italic, FontStyle.Italic, 0) Or If(r.S.Under, FontStyle.Underline, 0)
                    body.Append(DocIO.RunOpen(fonts, colors, r.S.Font, r.S.Size, CType(st, FontStyle), r.S.Color)).Append(DocIO.Esc(r.Text, Nothing)).Append("}")
                Next
            Next
            Return DocIO.RtfDoc(fonts, colors, body.ToString())
        End Function
    End Module

    ''' One laid-out page: what to draw, in points from the page's top-left corner.
    Friend Class DrawItem
        Public Text As String, Font As Font, Color As Color, Image As Image
        Public X, Y, W, H, Ascent As Single
        Public Start, [End] As Integer
    End Class

    Friend Class LaidPage
        Public Width, Height As Single
        Public Items As New List(Of DrawItem)
        Public Start As Integer = -1, [End] As Integer
    End Class

    Friend Class LaidLine
        Public Items As New List(Of DrawItem)
        Public Width, TextWidth, Height, Ascent As Single
    End Class

    ''' Lays the document out in pages (word wrap, tab rows as table columns, pictures, page breaks, the footer).
    Friend Module PageLayout
        Private ReadOnly Measurer As Graphics = MakeMeasurer()
        Friend ReadOnly Typo As StringFormat = MakeFormat()

        Private Function MakeMeasurer() As Graphics
            Dim g = Graphics.FromImage(New Bitmap(1, 1))
            g.PageUnit = GraphicsUnit.Pixel
            Return g
        End Function

        Private Function MakeFormat() As StringFormat
            Dim f = CType(StringFormat.GenericTypographic.Clone(), StringFormat)
            f.FormatFlags = f.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces Or StringFormatFlags.NoWrap
            Return f
        End Function

        ''' Text width in points; the PDF export measures with its own fonts instead.
        Private Measure As Func(Of String, Font, Single) = AddressOf GdiMeasure

        Private Function GdiMeasure(s As String, f As Font) As Single
            SyncLock Measurer
                Return Measurer.MeasureString(s, f, PointF.Empty, Typo).Width * 72 / Measurer.DpiX
            End SyncLock
        End Function

        Private Function Ascent(f As Font) As Single
            Return f.SizeInPoints * f.FontFamily.GetCellAscent(f.Style) / f.FontFamily.GetEmHeight(f.Style)
        End Function

        Private Function LineHeight(f As Font) As Single
            Return f.SizeInPoints * f.FontFamily.GetLineSpacing(f.Style) / f.FontFamily.GetEmHeight(f.Style)
        End Function

        ''' Word-wraps runs into lines of the given width.
        Friend Function LayoutRuns(sd As SubDocument, runs As List(Of RunInfo), emptyFont As Font, width As Single, align As HorizontalAlignment, maxH As Single) As List(Of LaidLine)
            Dim lines As New List(Of LaidLine)
            Dim line As New LaidLine()
            Dim pic As Picture = Nothing
            Dim finish = Sub()
                             If line.Items.Count = 0 Then
                                 Dim f = If(runs.Count > 0, runs(0).Font, emptyFont)
                                 line.Height = LineHeight(f) : line.Ascent = Ascent(f)
                             End If
                             Dim dx = If(align = HorizontalAlignment.Center, (width - line.TextWidth) / 2, If(align = HorizontalAlignment.Right, width - line.TextWidth, 0))
                             For Each it In line.Items
                                 it.X += Math.Max(0, dx)
                                 it.Y = line.Ascent - it.Ascent
                             Next
                             lines.Add(line)
                             line = New LaidLine()
                         End Sub
            For Each r In runs
                Dim s = r.Text.ToString()
                For Each tk As Match In Regex.Matches(s, "[\uE000-\uF8FF]|[^ \uE000-\uF8FF]+| +")
                    Dim t = tk.Value, pos = r.Start + tk.Index
                    Dim it As New DrawItem With {.Start = pos, .[End] = pos + t.Length, .Font = r.Font, .Color = r.Color}
                    If t.Length = 1 AndAlso sd.Pictures.TryGetValue(t(0), pic) Then
                        Dim k = Math.Min(1, Math.Min(width / (pic.WidthTw / 20), maxH / (pic.HeightTw / 20)))
                        it.Image = pic.Image : it.W = pic.WidthTw / 20 * k : it.H = pic.HeightTw / 20 * k : it.Ascent = it.H
                    ElseIf t(0) = " "c AndAlso line.Items.Count = 0 Then
                        Continue For
                    Else
                        it.Text = t : it.W = Measure(t, r.Font) : it.H = LineHeight(r.Font) : it.Ascent = Ascent(r.Font)
                    End If
                    If line.Items.Count > 0 AndAlso line.Width + it.W > width + 0.5F Then
                        finish()
                        If it.Text IsNot Nothing AndAlso t(0) = " "c Then Continue For
                    End If
                    Dim last = If(line.Items.Count > 0, line.Items(line.Items.Count - 1), Nothing)
                    If last IsNot Nothing AndAlso it.Text IsNot Nothing AndAlso last.Text IsNot Nothing AndAlso last.Font Is it.Font AndAlso last.[End] = it.Start Then
                        last.Text &= it.Text : last.W += it.W : last.[End] = it.[End]
                    Else
                        it.X = line.Width
                        line.Items.Add(it)
                    End If
                    line.Width += it.W
                    If t(0) <> " "c Then line.TextWidth = line.Width
                    line.Ascent = Math.Max(line.Ascent, it.Ascent)
                    line.Height = Math.Max(line.Height, it.Ascent + (it.H - it.Ascent))
                    If it.Image IsNot Nothing Then line.Height = Math.Max(line.Height, it.H + LineHeight(r.Font) - Ascent(r.Font))
                Next
            Next
            If line.Items.Count > 0 OrElse lines.Count = 0 Then finish()
            Return lines
        End Function

        Friend Function Build(doc As Document, autoFitWindow As Boolean, Optional measureWith As Func(Of String, Font, Single) = Nothing) As List(Of LaidPage)
            SyncLock Typo
                Measure = If(measureWith, AddressOf GdiMeasure)
                Try
                    Return BuildPages(doc, autoFitWindow)
                Finally
                    Measure = AddressOf GdiMeasure
                End Try
            End SyncLock
        End Function

        Private Function BuildPages(doc As Document, autoFitWindow As Boolean) As List(Of LaidPage)
            Dim sec = doc.Sections(0)
            Dim W = sec.PageWidthTw / 20, H = sec.PageHeightTw / 20
            Dim L = sec.MarginTw(0) / 20, R = sec.MarginTw(1) / 20, T = sec.MarginTw(2) / 20
            Dim cw = Math.Max(36, W - L - R)
            Dim footParas = If(sec.Footer Is Nothing, Nothing, ReadParas(sec.Footer))
            Dim footH As Single = 0
            If footParas IsNot Nothing Then footH = footParas.Sum(Function(p) LayoutRuns(sec.Footer, p.Runs, p.Font, cw, p.Align, H).Sum(Function(x) x.Height))
            Dim bottom = H - sec.MarginTw(3) / 20
            If footH > 0 Then bottom = Math.Min(bottom, H - 36 - footH - 4)
            bottom = Math.Max(bottom, T + 36)
            Dim pages As New List(Of LaidPage)
            Dim page As LaidPage = Nothing, y As Single = 0
            Dim newPage = Sub()
                              page = New LaidPage With {.Width = W, .Height = H}
                              pages.Add(page)
                              y = T
                          End Sub
            newPage()
            Dim place = Sub(lines As List(Of LaidLine), x As Single, top As Single)
                            For Each ln In lines
                                For Each it In ln.Items
                                    it.X += x : it.Y += top
                                    page.Items.Add(it)
                                    If page.Start < 0 OrElse it.Start < page.Start Then page.Start = it.Start
                                    page.[End] = Math.Max(page.[End], it.[End])
                                Next
                                top += ln.Height
                            Next
                        End Sub
            Dim paras = ReadParas(doc)
            Dim i = 0
            While i < paras.Count
                Dim p = paras(i)
                Dim text = p.PlainText()
                If text.Contains(ChrW(12)) Then
                    ' A page break: what else the paragraph holds goes on the new page.
                    newPage()
                    Dim rest As New ParaInfo With {.Start = p.Start, .Align = p.Align, .Font = p.Font}
                    For Each pr In p.Runs
                        Dim nr As New RunInfo With {.Start = pr.Start, .Font = pr.Font, .Color = pr.Color}
                        nr.Text.Append(pr.Text.ToString().Replace(ChrW(12), ""))
                        rest.Runs.Add(nr)
                    Next
                    If rest.PlainText().Trim() = "" Then
                        i += 1
                        Continue While
                    End If
                    p = rest
                    text = rest.PlainText()
                End If
                If Not text.Contains(vbTab) Then
                    For Each ln In LayoutRuns(doc, p.Runs, p.Font, cw, p.Align, bottom - T)
                        If y + ln.Height > bottom AndAlso y > T Then newPage()
                        place(New List(Of LaidLine) From {ln}, L, y)
                        y += ln.Height
                    Next
                    i += 1
                    Continue While
                End If
                ' A block of tab-separated rows is laid out as a table: columns as wide as their widest cell
                ' (AutoFit Contents), or spread over the page width (AutoFit Window).
                Dim rows As New List(Of List(Of List(Of RunInfo)))
                While i < paras.Count AndAlso paras(i).PlainText().Contains(vbTab)
                    rows.Add(Cells(paras(i)))
                    i += 1
                End While
                Dim n = rows.Max(Function(x) x.Count)
                Dim colW(n - 1) As Single
                For Each row In rows
                    For c = 0 To row.Count - 1
                        colW(c) = Math.Max(colW(c), row(c).Sum(Function(x) RunWidth(doc, x)) + 8)
                    Next
                Next
                Dim total = colW.Sum()
                If total > cw Then
                    ' Too wide: columns narrower than a fair share keep their width, the others share the rest.
                    Dim fixedCols As New HashSet(Of Integer), share = cw / n, changed = True
                    While changed AndAlso fixedCols.Count < n
                        changed = False
                        share = (cw - fixedCols.Sum(Function(c) colW(c))) / (n - fixedCols.Count)
                        For c = 0 To n - 1
                            If Not fixedCols.Contains(c) AndAlso colW(c) <= share Then fixedCols.Add(c) : changed = True
                        Next
                    End While
                    For c = 0 To n - 1
                        If Not fixedCols.Contains(c) Then colW(c) = share
                    Next
                ElseIf autoFitWindow AndAlso total > 0 Then
                    For c = 0 To n - 1
                        colW(c) *= cw / total
                    Next
                End If
                For Each row In rows
                    Dim laid = row.Select(Function(cell, c) LayoutRuns(doc, cell, p.Font, Math.Max(8, colW(c) - 8), HorizontalAlignment.Left, bottom - T)).ToList()
                    Dim rh = laid.Max(Function(x) x.Sum(Function(ln) ln.Height))
                    If y + rh > bottom AndAlso y > T Then newPage()
                    Dim x0 = L
                    For c = 0 To laid.Count - 1
                        place(laid(c), x0, y)
                        x0 += colW(c)
                    Next
                    y += rh
                Next
            End While
            ' The footer, with PAGE fields showing each page's number, and its pictures.
            If sec.Footer IsNot Nothing Then
                For pn = 1 To pages.Count
                    page = pages(pn - 1)
                    Dim fy = H - 36 - footH
                    For Each fp In footParas
                        Dim runs = fp.Runs.Select(Function(fr) PageRun(sec.Footer, fr, pn)).ToList()
                        Dim lines = LayoutRuns(sec.Footer, runs, fp.Font, cw, fp.Align, H)
                        Dim s = page.Start, e = page.[End]
                        place(lines, L, fy)
                        page.Start = s : page.[End] = e
                        fy += lines.Sum(Function(x) x.Height)
                    Next
                    For Each sh In sec.Footer.ShapeList
                        Dim dpi = If(sh.Image.HorizontalResolution > 1, sh.Image.HorizontalResolution, 96)
                        Dim iw = sh.Image.Width * 72.0F / dpi, ih = sh.Image.Height * 72.0F / dpi
                        Dim k = Math.Min(1, Math.Min(W / 4 / iw, sec.MarginTw(3) / 20 / ih))
                        iw *= k : ih *= k
                        page.Items.Add(New DrawItem With {.Image = sh.Image, .W = iw, .H = ih,
                                       .X = Math.Max(0, Math.Min(sh.OffsetTw.X / 20, W - iw - 4)), .Y = Math.Max(0, Math.Min(sh.OffsetTw.Y / 20, H - ih - 4))})
                    Next
                Next
            End If
            For Each pg In pages
                If pg.Start < 0 Then pg.Start = If(pages.IndexOf(pg) > 0, pages(pages.IndexOf(pg) - 1).[End], 0) : pg.[End] = pg.Start
            Next
            Return pages
        End Function

        ''' Unwrapped width of a run: its text plus its pictures.
        Private Function RunWidth(sd As SubDocument, r As RunInfo) As Single
            Dim w As Single = 0
            Dim t = r.Text.ToString()
            For Each ch In t.Where(Function(x) sd.Pictures.ContainsKey(x))
                w += sd.Pictures(ch).WidthTw / 20
            Next
            Return w + Measure(Regex.Replace(t, "[\uE000-\uF8FF]", ""), r.Font)
        End Function

        Private Function PageRun(sd As SubDocument, r As RunInfo, pageNo As Integer) As RunInfo
            Dim s = r.Text.ToString()
            For Each f In sd.FieldList.Where(Function(x) x.Code.ToUpper().StartsWith("PAGE") AndAlso x.Start >= r.Start AndAlso x.Start < r.Start + s.Length).OrderByDescending(Function(x) x.Start)
                Dim a = f.Start - r.Start
                s = s.Substring(0, a) & pageNo & s.Substring(Math.Min(s.Length, a + f.Length))
            Next
            Dim nr As New RunInfo With {.Start = r.Start, .Font = r.Font, .Color = r.Color}
            nr.Text.Append(s)
            Return nr
        End Function

        ''' Draws a page in device pixels (libgdiplus does not apply PageUnit to text), points scaled by the device resolution.
        Friend Sub Paint(g As Graphics, p As LaidPage)
            g.PageUnit = GraphicsUnit.Pixel
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Dim kx = g.DpiX / 72, ky = g.DpiY / 72
            For Each it In p.Items
                If it.Image IsNot Nothing Then
                    g.DrawImage(it.Image, it.X * kx, it.Y * ky, it.W * kx, it.H * ky)
                Else
                    Using b As New SolidBrush(it.Color), f As New Font(it.Font.FontFamily, it.Font.SizeInPoints * ky, it.Font.Style, GraphicsUnit.Pixel)
                        g.DrawString(it.Text, f, b, it.X * kx, it.Y * ky, Typo)
                    End Using
                End If
            Next
        End Sub
    End Module

    ''' Writes the laid-out pages into a PDF with PDFsharp (text as text, pictures as images).
    Friend Module PdfExport
        Private resolverSet As Boolean

        Private Class FcFontResolver
            Implements PdfSharp.Fonts.IFontResolver
            Private ReadOnly cache As New Dictionary(Of String, PdfSharp.Fonts.FontResolverInfo)

            Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As PdfSharp.Fonts.FontResolverInfo Implements PdfSharp.Fonts.IFontResolver.ResolveTypeface
                Dim key = familyName & "|" & bold & "|" & italic
                SyncLock cache
                    If Not cache.ContainsKey(key) Then
                        Dim psi As New ProcessStartInfo("fc-match", String.Format("-f ""%{{file}}|%{{weight}}|%{{slant}}"" ""{0}:fontformat=TrueType:weight={1}:slant={2}""", familyName, If(bold, 200, 80), If(italic, 100, 0))) With {
                            .UseShellExecute = False, .RedirectStandardOutput = True}
                        Dim parts = {"", "80", "0"}
                        Try
                            Using pr = Process.Start(psi)
                                parts = pr.StandardOutput.ReadToEnd().Split("|"c)
                                pr.WaitForExit()
                            End Using
                        Catch ex As ComponentModel.Win32Exception
                        End Try
                        If parts.Length < 3 OrElse Not File.Exists(parts(0)) Then Return Nothing
                        cache(key) = New PdfSharp.Fonts.FontResolverInfo(parts(0), bold AndAlso Val(parts(1)) < 180, italic AndAlso Val(parts(2)) = 0)
                    End If
                    Return cache(key)
                End SyncLock
            End Function

            Public Function GetFont(faceName As String) As Byte() Implements PdfSharp.Fonts.IFontResolver.GetFont
                Return File.ReadAllBytes(faceName)
            End Function
        End Class

        Friend Sub Save(doc As Document, fileName As String)
            If Not resolverSet Then
                If Environment.OSVersion.Platform <> PlatformID.Win32NT Then PdfSharp.Fonts.GlobalFontSettings.FontResolver = New FcFontResolver()
                resolverSet = True
            End If
            Dim rc = TryCast(doc.Box, RichEditControl)
            Dim pdf As New PdfSharp.Pdf.PdfDocument()
            Dim fonts As New Dictionary(Of String, PdfSharp.Drawing.XFont)
            Dim streams As New List(Of MemoryStream)
            Dim xfont = Function(f As Font)
                            Dim key = f.Name & f.SizeInPoints & f.Style
                            If Not fonts.ContainsKey(key) Then fonts(key) = New PdfSharp.Drawing.XFont(f.Name, f.SizeInPoints, CType(f.Style And 3, PdfSharp.Drawing.XFontStyleEx))
                            Return fonts(key)
                        End Function
            Dim mg = PdfSharp.Drawing.XGraphics.CreateMeasureContext(New PdfSharp.Drawing.XSize(2000, 2000), PdfSharp.Drawing.XGraphicsUnit.Point, PdfSharp.Drawing.XPageDirection.Downwards)
            For Each p In PageLayout.Build(doc, rc IsNot Nothing AndAlso rc.AutoFitWindow, Function(s, f) CSng(mg.MeasureString(s, xfont(f), PdfSharp.Drawing.XStringFormats.Default).Width))
                Dim pg = pdf.AddPage()
                pg.Width = PdfSharp.Drawing.XUnit.FromPoint(p.Width)
                pg.Height = PdfSharp.Drawing.XUnit.FromPoint(p.Height)
                If p.Items.Count = 0 Then Continue For ' PDFsharp writes a broken stream for an empty drawing
                Using gx = PdfSharp.Drawing.XGraphics.FromPdfPage(pg)
                    For Each it In p.Items
                        If it.Image IsNot Nothing Then
                            Dim ms As New MemoryStream(DocIO.PngBytes(it.Image))
                            streams.Add(ms)
                            gx.DrawImage(PdfSharp.Drawing.XImage.FromStream(ms), it.X, it.Y, it.W, it.H)
                        Else
                            gx.DrawString(it.Text, xfont(it.Font), New PdfSharp.Drawing.XSolidBrush(PdfSharp.Drawing.XColor.FromArgb(it.Color.ToArgb())), it.X, it.Y, PdfSharp.Drawing.XStringFormats.TopLeft)
                            If it.Font.Underline Then gx.DrawLine(New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(it.Color.ToArgb()), 0.5), it.X, it.Y + it.Ascent + 1.5, it.X + it.W, it.Y + it.Ascent + 1.5)
                        End If
                    Next
                End Using
            Next
            pdf.Save(fileName)
        End Sub
    End Module
End Namespace

Namespace DevExpress.XtraRichEdit.API.Native

    Public Enum ParagraphAlignment
        Left
        Right
        Center
        Justify
    End Enum

    Public Class DocumentPosition
        Private ReadOnly pos As Integer
        Friend Sub New(p As Integer)
            pos = p
        End Sub
        Public Function ToInt() As Integer
            Return pos
        End Function
        Public Overrides Function ToString() As String
            Return pos.ToString()
        End Function
    End Class

    Public Class DocumentRange
        Friend Sub New(s As Integer, len As Integer)
            Start = New DocumentPosition(s)
            [End] = New DocumentPosition(s + len)
            Length = len
        End Sub
        Public ReadOnly Property Start As DocumentPosition
        Public ReadOnly Property [End] As DocumentPosition
        Public ReadOnly Property Length As Integer
    End Class

    ''' A text part (the main body or a footer) on its own RichTextBox.
    Public Class SubDocument
        Friend ReadOnly Box As RichTextBox
        Friend ReadOnly Pictures As New Dictionary(Of Char, Picture)
        Friend ReadOnly FieldList As New List(Of Field)
        Friend ReadOnly ShapeList As New List(Of Shape)
        Friend Owner As Document
        Private nextPicture As Integer = &HE000

        Friend Sub New(box As RichTextBox, owner As Document)
            Me.Box = box
            Me.Owner = If(owner, TryCast(Me, Document))
            Fields = New FieldCollection(Me)
            Shapes = New ShapeCollection(Me)
        End Sub

        Friend Function AddPicture(p As Picture) As Char
            Dim ch = ChrW(nextPicture)
            nextPicture = Math.Min(nextPicture + 1, &HF8FE)
            Pictures(ch) = p
            Return ch
        End Function

        Friend Sub Clear()
            Pictures.Clear()
            FieldList.Clear()
            ShapeList.Clear()
            nextPicture = &HE000
        End Sub

        Public ReadOnly Property Fields As FieldCollection
        Public ReadOnly Property Shapes As ShapeCollection

        Public ReadOnly Property Range As DocumentRange
            Get
                Return New DocumentRange(0, Box.TextLength)
            End Get
        End Property

        Public Function CreatePosition(start As Integer) As DocumentPosition
            Return New DocumentPosition(Math.Max(0, Math.Min(start, Box.TextLength)))
        End Function

        Public Function CreateRange(start As Integer, length As Integer) As DocumentRange
            start = Math.Max(0, Math.Min(start, Box.TextLength))
            Return New DocumentRange(start, Math.Max(0, Math.Min(length, Box.TextLength - start)))
        End Function

        Public Function InsertText(pos As DocumentPosition, text As String) As DocumentRange
            Dim p = Math.Min(pos.ToInt(), Box.TextLength)
            text = text.Replace(vbCrLf, vbLf)
            Box.Select(p, 0)
            Box.SelectedText = text
            For Each f In FieldList.Where(Function(x) x.Start >= p)
                f.Start += text.Length
            Next
            Return New DocumentRange(p, text.Length)
        End Function

        Public Function GetText(range As DocumentRange) As String
            Return Box.Text.Substring(range.Start.ToInt(), range.Length)
        End Function

        Public Sub Delete(range As DocumentRange)
            Dim s = range.Start.ToInt(), n = range.Length
            Box.Select(s, n)
            Box.SelectedText = ""
            FieldList.RemoveAll(Function(x) x.Start >= s AndAlso x.Start < s + n)
            For Each f In FieldList.Where(Function(x) x.Start >= s + n)
                f.Start -= n
            Next
        End Sub

        Public Function BeginUpdateCharacters(range As DocumentRange) As CharacterProperties
            Return New CharacterProperties(range)
        End Function

        Public Sub EndUpdateCharacters(cp As CharacterProperties)
            Dim zoom = If(TypeOf Box Is RichEditControl, DirectCast(Box, RichEditControl).Zoom, 1.0F)
            Dim s = cp.Range.Start.ToInt(), n = cp.Range.Length
            Runs.ApplyFont(Box, s, n, Function(f)
                                          Dim st = f.Style
                                          If cp.Bold.HasValue Then st = If(cp.Bold.Value, st Or FontStyle.Bold, st And Not FontStyle.Bold)
                                          If cp.Italic.HasValue Then st = If(cp.Italic.Value, st Or FontStyle.Italic, st And Not FontStyle.Italic)
                                          If cp.FontName IsNot Nothing Then DocIO.RememberFont(cp.FontName)
                                          Return New Font(If(cp.FontName, f.Name), If(cp.FontSize.HasValue, cp.FontSize.Value * zoom, f.Size), st)
                                      End Function)
            If cp.ForeColor.HasValue Then
                Box.Select(s, n)
                Box.SelectionColor = cp.ForeColor.Value
            End If
        End Sub

        Public Function BeginUpdateParagraphs(range As DocumentRange) As ParagraphProperties
            Return New ParagraphProperties(range)
        End Function

        Public Sub EndUpdateParagraphs(pp As ParagraphProperties)
            If Not pp.Alignment.HasValue Then Return
            Box.Select(pp.Range.Start.ToInt(), pp.Range.Length)
            Box.SelectionAlignment = If(pp.Alignment.Value = ParagraphAlignment.Center, HorizontalAlignment.Center,
                                        If(pp.Alignment.Value = ParagraphAlignment.Right, HorizontalAlignment.Right, HorizontalAlignment.Left))
        End Sub
    End Class

    Public Class Document
        Inherits SubDocument
        Private ReadOnly secs As New List(Of Section)

        Friend Sub New(box As RichTextBox)
            MyBase.New(box, Nothing)
            secs.Add(New Section(Me))
        End Sub

        ''' A new document: one Letter section with 1-inch margins, no footer, no pictures.
        Friend Sub Reset()
            Clear()
            secs.Clear()
            secs.Add(New Section(Me))
        End Sub

        Public Property Unit As DocumentUnit = DocumentUnit.Document

        Public ReadOnly Property Sections As IList(Of Section)
            Get
                Return secs.AsReadOnly()
            End Get
        End Property

        Friend ReadOnly Property TwipsPerUnit As Single
            Get
                Select Case Unit
                    Case DocumentUnit.Inch : Return 1440
                    Case DocumentUnit.Millimeter : Return 1440 / 25.4F
                    Case DocumentUnit.Centimeter : Return 1440 / 2.54F
                    Case DocumentUnit.Point : Return 20
                    Case Else : Return 4.8F
                End Select
            End Get
        End Property
    End Class

    Public Class CharacterProperties
        Friend Sub New(r As DocumentRange)
            Range = r
        End Sub
        Friend ReadOnly Range As DocumentRange
        Public Property Bold As Boolean?
        Public Property Italic As Boolean?
        Public Property FontSize As Single?
        Public Property FontName As String
        Public Property ForeColor As Color?
    End Class

    Public Class ParagraphProperties
        Friend Sub New(r As DocumentRange)
            Range = r
        End Sub
        Friend ReadOnly Range As DocumentRange
        Public Property Alignment As ParagraphAlignment?
    End Class

    ''' A field (PAGE...) whose result occupies Start..Start+Length of its part; pages show their own number there.
    Public Class Field
        Friend Code As String, Start, Length As Integer
        Friend Sub New(code As String, start As Integer, length As Integer)
            Me.Code = code.Trim()
            Me.Start = start
            Me.Length = length
        End Sub
    End Class

    Public Class FieldCollection
        Private ReadOnly sd As SubDocument
        Friend Sub New(owner As SubDocument)
            sd = owner
        End Sub

        Public Function Create(pos As DocumentPosition, code As String) As Field
            Dim r = sd.InsertText(pos, Result(code))
            Dim f As New Field(code, r.Start.ToInt(), r.Length)
            sd.FieldList.Add(f)
            Return f
        End Function

        Private Function Result(code As String) As String
            Select Case code.Trim().Split(" "c)(0).ToUpper()
                Case "DATE" : Return Date.Now.ToShortDateString()
                Case "TIME" : Return Date.Now.ToShortTimeString()
                Case Else : Return "1"
            End Select
        End Function

        ''' Recomputes each field's result (PAGE shows 1 here; every printed page shows its own number).
        Public Sub Update()
            For Each f In sd.FieldList.OrderByDescending(Function(x) x.Start).ToList()
                Dim r = Result(f.Code)
                sd.Box.Select(f.Start, f.Length)
                sd.Box.SelectedText = r
                Dim d = r.Length - f.Length
                f.Length = r.Length
                For Each g In sd.FieldList.Where(Function(x) x.Start > f.Start)
                    g.Start += d
                Next
            Next
        End Sub
    End Class

    ''' A floating picture placed at Offset (document units from the page's top-left corner).
    Public Class Shape
        Friend ReadOnly Image As Image
        Friend OffsetTw As PointF
        Private ReadOnly doc As Document
        Friend Sub New(owner As Document, img As Image)
            doc = owner
            Image = img
        End Sub
        Public Property Offset As PointF
            Get
                Return New PointF(OffsetTw.X / doc.TwipsPerUnit, OffsetTw.Y / doc.TwipsPerUnit)
            End Get
            Set(value As PointF)
                OffsetTw = New PointF(value.X * doc.TwipsPerUnit, value.Y * doc.TwipsPerUnit)
            End Set
        End Property
    End Class

    Public Class ShapeCollection
        Private ReadOnly sd As SubDocument
        Friend Sub New(owner As SubDocument)
            sd = owner
        End Sub
        Public Function InsertPicture(pos As DocumentPosition, image As Image) As Shape
            Dim s As New Shape(sd.Owner, New Bitmap(image))
            sd.ShapeList.Add(s)
            Return s
        End Function
    End Class

    Public Class Section
        Private ReadOnly doc As Document
        Friend WidthTw As Single = 12240, HeightTw As Single = 15840
        Friend MarginTw As Single() = {1440, 1440, 1440, 1440}
        Friend Footer As SubDocument

        Friend Sub New(owner As Document)
            doc = owner
            Page = New SectionPage(Me)
            Margins = New SectionMargins(Me)
        End Sub

        Friend ReadOnly Property Unit As Single
            Get
                Return doc.TwipsPerUnit
            End Get
        End Property

        Friend ReadOnly Property PageWidthTw As Single
            Get
                Return If(Page.Landscape, HeightTw, WidthTw)
            End Get
        End Property

        Friend ReadOnly Property PageHeightTw As Single
            Get
                Return If(Page.Landscape, WidthTw, HeightTw)
            End Get
        End Property

        ''' Portrait width and height in twips.
        Friend Sub SetPaper(w As Single, h As Single, landscape As Boolean)
            WidthTw = w : HeightTw = h
            Page.Landscape = landscape
        End Sub

        Public ReadOnly Property Page As SectionPage
        Public ReadOnly Property Margins As SectionMargins
        Public Property DifferentFirstPage As Boolean

        Public Function BeginUpdateFooter() As SubDocument
            If Footer Is Nothing Then Footer = New SubDocument(New RichTextBox(), doc)
            Return Footer
        End Function

        Public Sub EndUpdateFooter(footer As SubDocument)
            Me.Footer = footer
        End Sub

        Public Sub LinkFooterToPrevious()
            Dim i = doc.Sections.IndexOf(Me)
            If i > 0 Then Footer = doc.Sections(i - 1).Footer
        End Sub
    End Class

    Public Class SectionPage
        Private ReadOnly sec As Section
        Friend Sub New(owner As Section)
            sec = owner
        End Sub

        Public Property Landscape As Boolean

        Public Property PaperKind As DevExpress.Drawing.Printing.DXPaperKind
            Get
                For Each k In PaperSizes.Keys
                    If Math.Abs(PaperSizes(k).Width - sec.WidthTw) < 20 AndAlso Math.Abs(PaperSizes(k).Height - sec.HeightTw) < 20 Then Return k
                Next
                Return DevExpress.Drawing.Printing.DXPaperKind.Custom
            End Get
            Set(value As DevExpress.Drawing.Printing.DXPaperKind)
                If PaperSizes.ContainsKey(value) Then sec.SetPaper(PaperSizes(value).Width, PaperSizes(value).Height, Landscape)
            End Set
        End Property

        Public ReadOnly Property Width As Single
            Get
                Return sec.PageWidthTw / sec.Unit
            End Get
        End Property

        Public ReadOnly Property Height As Single
            Get
                Return sec.PageHeightTw / sec.Unit
            End Get
        End Property

        ''' Portrait sizes in twips.
        Friend Shared ReadOnly PaperSizes As New Dictionary(Of DevExpress.Drawing.Printing.DXPaperKind, Size) From {
            {DevExpress.Drawing.Printing.DXPaperKind.Letter, New Size(12240, 15840)}, {DevExpress.Drawing.Printing.DXPaperKind.Legal, New Size(12240, 20160)},
            {DevExpress.Drawing.Printing.DXPaperKind.Executive, New Size(10440, 15120)}, {DevExpress.Drawing.Printing.DXPaperKind.A3, New Size(16838, 23811)},
            {DevExpress.Drawing.Printing.DXPaperKind.A4, New Size(11906, 16838)}, {DevExpress.Drawing.Printing.DXPaperKind.A5, New Size(8391, 11906)}}
    End Class

    Public Class SectionMargins
        Private ReadOnly sec As Section
        Friend Sub New(owner As Section)
            sec = owner
        End Sub
        Public Property Left As Single
            Get
                Return sec.MarginTw(0) / sec.Unit
            End Get
            Set(value As Single)
                sec.MarginTw(0) = value * sec.Unit
            End Set
        End Property
        Public Property Right As Single
            Get
                Return sec.MarginTw(1) / sec.Unit
            End Get
            Set(value As Single)
                sec.MarginTw(1) = value * sec.Unit
            End Set
        End Property
        Public Property Top As Single
            Get
                Return sec.MarginTw(2) / sec.Unit
            End Get
            Set(value As Single)
                sec.MarginTw(2) = value * sec.Unit
            End Set
        End Property
        Public Property Bottom As Single
            Get
                Return sec.MarginTw(3) / sec.Unit
            End Get
            Set(value As Single)
                sec.MarginTw(3) = value * sec.Unit
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraRichEdit.API.Layout
    Public Class FixedRange
        Friend Sub New(s As Integer, len As Integer)
            Start = s
            Length = len
        End Sub
        Public ReadOnly Property Start As Integer
        Public ReadOnly Property Length As Integer
    End Class

    Public Class LayoutPageArea
        Friend Sub New(s As Integer, len As Integer)
            Range = New FixedRange(s, len)
        End Sub
        Public ReadOnly Property Range As FixedRange
    End Class

    Public Class LayoutPageAreaCollection
        Inherits ObjectModel.ReadOnlyCollection(Of LayoutPageArea)
        Friend Sub New(items As IList(Of LayoutPageArea))
            MyBase.New(items)
        End Sub
    End Class

    Public Class LayoutPage
        Friend Sub New(p As DevExpress.XtraRichEdit.LaidPage)
            PageAreas = New LayoutPageAreaCollection({New LayoutPageArea(p.Start, p.[End] - p.Start)})
        End Sub
        Public ReadOnly Property PageAreas As LayoutPageAreaCollection
    End Class

    Public Class DocumentLayout
        Private ReadOnly pages As List(Of DevExpress.XtraRichEdit.LaidPage)
        Friend Sub New(doc As Document)
            pages = DevExpress.XtraRichEdit.PageLayout.Build(doc, False)
        End Sub
        ''' The page with this index, or Nothing past the last page.
        Public Function GetPage(pageIndex As Integer) As LayoutPage
            Return If(pageIndex >= 0 AndAlso pageIndex < pages.Count, New LayoutPage(pages(pageIndex)), Nothing)
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraRichEdit.Design
    Public Class RepositoryItemRichEditFontSizeEdit
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Public Sub New()
            For Each s In {8, 9, 10, 11, 12, 14, 16, 18, 20, 22, 24, 26, 28, 36, 48, 72}
                Items.Add(s.ToString())
            Next
        End Sub
        Public Property Control As RichEditControl
    End Class

    Public Class RepositoryItemRichEditStyleEdit
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Public Property Control As RichEditControl
    End Class
End Namespace

Namespace DevExpress.XtraRichEdit.Forms.Design
    Public Class RepositoryItemBorderLineStyle
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Public Property Control As RichEditControl
    End Class

    Public Class RepositoryItemBorderLineWeight
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Public Property Control As RichEditControl
    End Class
End Namespace

Namespace DevExpress.XtraRichEdit.UI
    Friend Interface IRichEditItem
        Property Control As RichEditControl
    End Interface

    Friend Module ItemWiring
        ''' Moves the item's state handler from the old control to the new one.
        Friend Sub Rewire(oldC As RichEditControl, newC As RichEditControl, h As EventHandler)
            If oldC IsNot Nothing Then
                RemoveHandler oldC.SelectionChanged, h
                RemoveHandler oldC.UiChanged, h
            End If
            If newC IsNot Nothing Then
                AddHandler newC.SelectionChanged, h
                AddHandler newC.UiChanged, h
            End If
        End Sub

        Friend Sub SetControl(items As IEnumerable(Of DevExpress.XtraBars.LinkPersistInfo), c As RichEditControl)
            For Each l In items
                If TypeOf l.Item Is IRichEditItem Then DirectCast(l.Item, IRichEditItem).Control = c
            Next
        End Sub

        Friend Function SelFont(c As RichEditControl) As Font
            Return If(c.SelectionFont, c.Font)
        End Function

        ''' Changes the selection's font run by run (the caret's font when nothing is selected), as a command.
        Friend Sub ChangeFont(c As RichEditControl, fn As Func(Of Font, Font))
            c.RunCommand(Sub()
                             Dim ss = c.SelectionStart, sl = c.SelectionLength
                             c.Walking += 1
                             Runs.ApplyFont(c, ss, sl, fn)
                             c.Select(ss, sl)
                             c.Walking -= 1
                         End Sub, True)
        End Sub

        Friend Sub SetStyle(c As RichEditControl, st As FontStyle, [on] As Boolean)
            ChangeFont(c, Function(f) New Font(f.FontFamily, f.Size, If([on], f.Style Or st, f.Style And Not st)))
        End Sub

        Friend Sub SetPage(c As RichEditControl, act As Action(Of Section))
            c.RunCommand(Sub()
                             For Each s In c.Document.Sections
                                 act(s)
                             Next
                         End Sub, True)
        End Sub

        Friend Sub InsertAtCaret(c As RichEditControl, s As String)
            c.RunCommand(Sub() c.SelectedText = s, True)
        End Sub
    End Module

    ''' A bar button that runs a command on its RichEditControl.
    Public MustInherit Class RichEditCommandBarButtonItem
        Inherits DevExpress.XtraBars.BarButtonItem
        Implements IRichEditItem
        Private ReadOnly act As Action(Of RichEditControl)
        Friend Sub New(caption As String, act As Action(Of RichEditControl))
            Me.Caption = caption
            Me.act = act
        End Sub
        Public Property Control As RichEditControl Implements IRichEditItem.Control
        Protected Overrides Sub OnClick()
            If Control IsNot Nothing Then act(Control)
            MyBase.OnClick()
        End Sub
    End Class

    ''' A checkable bar item: a click runs its command, and its check mark follows the control's state.
    Public MustInherit Class RichEditCommandBarCheckItem
        Inherits DevExpress.XtraBars.BarCheckItem
        Implements IRichEditItem
        Private ctl As RichEditControl
        Private ReadOnly act As Action(Of RichEditControl, Boolean), isOn As Func(Of RichEditControl, Boolean)
        Friend Sub New(caption As String, act As Action(Of RichEditControl, Boolean), isOn As Func(Of RichEditControl, Boolean))
            Me.Caption = caption
            Me.act = act
            Me.isOn = isOn
        End Sub
        Public Property Control As RichEditControl Implements IRichEditItem.Control
            Get
                Return ctl
            End Get
            Set(value As RichEditControl)
                Rewire(ctl, value, AddressOf OnState)
                ctl = value
            End Set
        End Property
        Protected Overrides Sub OnClick()
            MyBase.OnClick()
            If ctl IsNot Nothing Then act(ctl, Checked)
        End Sub
        Private Sub OnState(sender As Object, e As EventArgs)
            If ctl.Walking = 0 Then Checked = isOn(ctl)
        End Sub
    End Class

    ''' An edit item (font name, size) that shows the selection's value and applies a new one.
    Public MustInherit Class RichEditCommandBarEditItem
        Inherits DevExpress.XtraBars.BarEditItem
        Implements IRichEditItem
        Private ctl As RichEditControl
        Private syncing As Boolean
        Public Property Control As RichEditControl Implements IRichEditItem.Control
            Get
                Return ctl
            End Get
            Set(value As RichEditControl)
                Rewire(ctl, value, AddressOf OnState)
                ctl = value
                Dim cb = TryCast(Edit, DevExpress.XtraEditors.Repository.RepositoryItemComboBox)
                If cb IsNot Nothing AndAlso cb.Items.Count = 0 Then FillItems(cb.Items)
            End Set
        End Property
        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            If Not syncing AndAlso ctl IsNot Nothing AndAlso EditValue IsNot Nothing AndAlso EditValue.ToString() <> "" Then Execute(ctl, EditValue.ToString())
            MyBase.OnEditValueChanged(e)
        End Sub
        Private Sub OnState(sender As Object, e As EventArgs)
            If ctl.Walking > 0 Then Return
            syncing = True
            EditValue = Current(ctl)
            syncing = False
        End Sub
        Friend Overridable Sub FillItems(items As DevExpress.XtraEditors.Controls.ComboBoxItemCollection)
        End Sub
        Friend MustOverride Sub Execute(c As RichEditControl, value As String)
        Friend MustOverride Function Current(c As RichEditControl) As String
    End Class

    ''' A drop-down of rich-edit items; its own items get the same control.
    Public Class RichEditCommandBarSubItem
        Inherits DevExpress.XtraBars.BarSubItem
        Implements IRichEditItem
        Private ctl As RichEditControl
        Friend Sub New(caption As String)
            Me.Caption = caption
        End Sub
        Public Property Control As RichEditControl Implements IRichEditItem.Control
            Get
                Return ctl
            End Get
            Set(value As RichEditControl)
                ctl = value
                SetControl(LinksPersistInfo, value)
            End Set
        End Property
    End Class

    Public Class UndoItem
        Inherits RichEditCommandBarButtonItem
        Public Sub New()
            MyBase.New("Undo", Sub(c) c.UndoLast())
        End Sub
    End Class

    Public Class CutItem
        Inherits RichEditCommandBarButtonItem
        Public Sub New()
            MyBase.New("Cut", Sub(c) c.RunCommand(AddressOf c.Cut, True))
        End Sub
    End Class

    Public Class CopyItem
        Inherits RichEditCommandBarButtonItem
        Public Sub New()
            MyBase.New("Copy", Sub(c) c.RunCommand(AddressOf c.Copy, False))
        End Sub
    End Class

    Public Class PasteItem
        Inherits RichEditCommandBarButtonItem
        Public Sub New()
            MyBase.New("Paste", Sub(c) c.RunCommand(Sub() c.Paste(), True))
        End Sub
    End Class

    Public Class ChangeFontNameItem
        Inherits RichEditCommandBarEditItem
        Public Sub New()
            Caption = "Font"
            EditWidth = 140
        End Sub
        Friend Overrides Sub FillItems(items As DevExpress.XtraEditors.Controls.ComboBoxItemCollection)
            For Each f In FontFamily.Families
                items.Add(f.Name)
            Next
        End Sub
        Friend Overrides Sub Execute(c As RichEditControl, value As String)
            DocIO.RememberFont(value)
            ChangeFont(c, Function(f) New Font(value, f.Size, f.Style))
        End Sub
        Friend Overrides Function Current(c As RichEditControl) As String
            Return SelFont(c).Name
        End Function
    End Class

    ''' Sizes in points as the document holds them (the shown fonts carry the zoom).
    Public Class ChangeFontSizeItem
        Inherits RichEditCommandBarEditItem
        Public Sub New()
            Caption = "Font Size"
            EditWidth = 50
        End Sub
        Friend Overrides Sub Execute(c As RichEditControl, value As String)
            Dim sz = CSng(Val(value))
            If sz >= 1 AndAlso sz <= 1638 Then ChangeFont(c, Function(f) New Font(f.FontFamily, sz * c.Zoom, f.Style))
        End Sub
        Friend Overrides Function Current(c As RichEditControl) As String
            Return Math.Round(SelFont(c).Size / c.Zoom * 2) / 2 & ""
        End Function
    End Class

    Public Class ChangeFontColorItem
        Inherits RichEditCommandBarButtonItem
        Public Sub New()
            MyBase.New("Font Color", Sub(c)
                                         Using dlg As New ColorDialog With {.Color = c.SelectionColor}
                                             If dlg.ShowDialog() = DialogResult.OK Then c.RunCommand(Sub() c.SelectionColor = dlg.Color, True)
                                         End Using
                                     End Sub)
        End Sub
    End Class

    Public Class ToggleFontBoldItem
        Inherits RichEditCommandBarCheckItem
        Public Sub New()
            MyBase.New("Bold", Sub(c, v) SetStyle(c, FontStyle.Bold, v), Function(c) SelFont(c).Bold)
        End Sub
    End Class

    Public Class ToggleFontItalicItem
        Inherits RichEditCommandBarCheckItem
        Public Sub New()
            MyBase.New("Italic", Sub(c, v) SetStyle(c, FontStyle.Italic, v), Function(c) SelFont(c).Italic)
        End Sub
    End Class

    Public Class ToggleFontUnderlineItem
        Inherits RichEditCommandBarCheckItem
        Public Sub New()
            MyBase.New("Underline", Sub(c, v) SetStyle(c, FontStyle.Underline, v), Function(c) SelFont(c).Underline)
        End Sub
    End Class

    Public Class ShowFontFormItem
        Inherits RichEditCommandBarButtonItem
        Public Sub New()
            MyBase.New("Font...", Sub(c)
                                      Dim f = SelFont(c)
                                      Using dlg As New FontDialog With {.Font = New Font(f.FontFamily, f.Size / c.Zoom, f.Style), .ShowColor = True, .Color = c.SelectionColor}
                                          If dlg.ShowDialog() <> DialogResult.OK Then Return
                                          ChangeFont(c, Function(x) New Font(dlg.Font.FontFamily, dlg.Font.Size * c.Zoom, dlg.Font.Style))
                                          c.SelectionColor = dlg.Color
                                      End Using
                                  End Sub)
        End Sub
    End Class

    ''' A page break is a paragraph holding a form feed; printing and PDF start a new page there.
    Public Class InsertPageBreakItem
        Inherits RichEditCommandBarButtonItem
        Public Sub New()
            MyBase.New("Page Break", Sub(c) InsertAtCaret(c, If(c.SelectionStart = 0 OrElse c.Text(c.SelectionStart - 1) = vbLf, "", vbLf) & ChrW(12) & vbLf))
        End Sub
    End Class

    ''' The picture is kept with the document (RTF, HTML, printing, PDF); the editor shows its placeholder character.
    Public Class InsertPictureItem
        Inherits RichEditCommandBarButtonItem
        Public Sub New()
            MyBase.New("Picture", Sub(c)
                                      Using dlg As New OpenFileDialog With {.Filter = "Pictures|*.png;*.jpg;*.jpeg;*.gif;*.bmp|All files|*.*"}
                                          If dlg.ShowDialog() <> DialogResult.OK Then Return
                                          Using src = Image.FromFile(dlg.FileName)
                                              InsertAtCaret(c, c.Document.AddPicture(New Picture(New Bitmap(src), 0, 0)).ToString())
                                          End Using
                                      End Using
                                  End Sub)
        End Sub
    End Class

    Public Class InsertSymbolItem
        Inherits RichEditCommandBarButtonItem
        Public Sub New()
            MyBase.New("Symbol", AddressOf PickSymbol)
        End Sub

        Private Shared Sub PickSymbol(c As RichEditControl)
            Dim picked As String = Nothing
            Using frm As New Form With {.Text = "Symbol", .Size = New Size(520, 420), .StartPosition = FormStartPosition.CenterParent,
                                        .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
                Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
                For Each n In Enumerable.Range(&HA1, &HFF - &HA1 + 1).Concat({&H2013, &H2014, &H2018, &H2019, &H201C, &H201D, &H2022, &H2026, &H20AC, &H2122, &H2190, &H2191, &H2192, &H2193, &H2605, &H2665, &H2713})
                    Dim b As New Button With {.Text = ChrW(n), .Size = New Size(32, 32), .Font = New Font(SelFont(c).FontFamily, 12)}
                    AddHandler b.Click, Sub()
                                            picked = b.Text
                                            frm.Close()
                                        End Sub
                    flow.Controls.Add(b)
                Next
                frm.Controls.Add(flow)
                frm.ShowDialog()
            End Using
            If picked IsNot Nothing Then InsertAtCaret(c, picked)
        End Sub
    End Class

    Public Class ToggleTableAutoFitItem
        Inherits RichEditCommandBarSubItem
        Public Sub New()
            MyBase.New("AutoFit")
        End Sub
    End Class

    ''' Tables (tab-separated rows) print with columns as wide as their contents.
    Public Class ToggleTableAutoFitContentsItem
        Inherits RichEditCommandBarCheckItem
        Public Sub New()
            MyBase.New("AutoFit Contents", Sub(c, v) c.RunCommand(Sub() c.AutoFitWindow = False, False), Function(c) Not c.AutoFitWindow)
        End Sub
    End Class

    ''' Tables (tab-separated rows) print spread over the page width.
    Public Class ToggleTableAutoFitWindowItem
        Inherits RichEditCommandBarCheckItem
        Public Sub New()
            MyBase.New("AutoFit Window", Sub(c, v) c.RunCommand(Sub() c.AutoFitWindow = True, False), Function(c) c.AutoFitWindow)
        End Sub
    End Class

    Public Class ChangeSectionPageMarginsItem
        Inherits RichEditCommandBarSubItem
        Public Sub New()
            MyBase.New("Margins")
        End Sub
    End Class

    ''' Sets every section's margins (twips: left, right, top, bottom).
    Public MustInherit Class SetSectionPageMarginsItemBase
        Inherits RichEditCommandBarCheckItem
        Friend Sub New(caption As String, m As Single())
            MyBase.New(caption, Sub(c, v) SetPage(c, Sub(s) s.MarginTw = CType(m.Clone(), Single())), Function(c) c.Document.Sections(0).MarginTw.SequenceEqual(m))
        End Sub
    End Class

    Public Class SetNormalSectionPageMarginsItem
        Inherits SetSectionPageMarginsItemBase
        Public Sub New()
            MyBase.New("Normal", {1440, 1440, 1440, 1440})
        End Sub
    End Class

    Public Class SetNarrowSectionPageMarginsItem
        Inherits SetSectionPageMarginsItemBase
        Public Sub New()
            MyBase.New("Narrow", {720, 720, 720, 720})
        End Sub
    End Class

    Public Class SetModerateSectionPageMarginsItem
        Inherits SetSectionPageMarginsItemBase
        Public Sub New()
            MyBase.New("Moderate", {1080, 1080, 1440, 1440})
        End Sub
    End Class

    Public Class SetWideSectionPageMarginsItem
        Inherits SetSectionPageMarginsItemBase
        Public Sub New()
            MyBase.New("Wide", {2880, 2880, 1440, 1440})
        End Sub
    End Class

    Public Class ChangeSectionPageOrientationItem
        Inherits RichEditCommandBarSubItem
        Public Sub New()
            MyBase.New("Orientation")
        End Sub
    End Class

    Public Class SetPortraitPageOrientationItem
        Inherits RichEditCommandBarCheckItem
        Public Sub New()
            MyBase.New("Portrait", Sub(c, v) SetPage(c, Sub(s) s.Page.Landscape = False), Function(c) Not c.Document.Sections(0).Page.Landscape)
        End Sub
    End Class

    Public Class SetLandscapePageOrientationItem
        Inherits RichEditCommandBarCheckItem
        Public Sub New()
            MyBase.New("Landscape", Sub(c, v) SetPage(c, Sub(s) s.Page.Landscape = True), Function(c) c.Document.Sections(0).Page.Landscape)
        End Sub
    End Class

    ''' A drop-down of the paper sizes.
    Public Class ChangeSectionPaperKindItem
        Inherits RichEditCommandBarSubItem
        Public Sub New()
            MyBase.New("Size")
            For Each k In SectionPage.PaperSizes.Keys
                Dim kind = k, sz = SectionPage.PaperSizes(k)
                LinksPersistInfo.Add(New DevExpress.XtraBars.LinkPersistInfo(New SetPaperKindItem(String.Format("{0} ({1:0.##} x {2:0.##} in)", k, sz.Width / 1440, sz.Height / 1440),
                    Sub(c, v) SetPage(c, Sub(s) s.Page.PaperKind = kind), Function(c) c.Document.Sections(0).Page.PaperKind = kind)))
            Next
        End Sub
    End Class

    Friend Class SetPaperKindItem
        Inherits RichEditCommandBarCheckItem
        Friend Sub New(caption As String, act As Action(Of RichEditControl, Boolean), isOn As Func(Of RichEditControl, Boolean))
            MyBase.New(caption, act, isOn)
        End Sub
    End Class

    Public Class ZoomOutItem
        Inherits RichEditCommandBarButtonItem
        Public Sub New()
            MyBase.New("Zoom Out", Sub(c) c.RunCommand(Sub() c.SetZoom(c.Zoom / 1.25F), False))
        End Sub
    End Class

    Public Class ZoomInItem
        Inherits RichEditCommandBarButtonItem
        Public Sub New()
            MyBase.New("Zoom In", Sub(c) c.RunCommand(Sub() c.SetZoom(c.Zoom * 1.25F), False))
        End Sub
    End Class

    ''' The rich-edit toolbar; its items act on Control.
    Public Class CommonBar
        Inherits DevExpress.XtraBars.Bar
        Private ctl As RichEditControl
        Public Property Control As RichEditControl
            Get
                Return ctl
            End Get
            Set(value As RichEditControl)
                ctl = value
                SetControl(LinksPersistInfo, value)
            End Set
        End Property
    End Class

    ''' Connects its bar items to the RichEditControl they act on.
    Public Class RichEditBarController
        Inherits Component
        Implements ISupportInitialize
        Private ctl As RichEditControl
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public ReadOnly Property BarItems As New List(Of DevExpress.XtraBars.BarItem)
        Public Property Control As RichEditControl
            Get
                Return ctl
            End Get
            Set(value As RichEditControl)
                ctl = value
                For Each i In BarItems.OfType(Of IRichEditItem)()
                    i.Control = value
                Next
                If value IsNot Nothing Then value.NotifyUi()
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Control = ctl
        End Sub
    End Class
End Namespace
