' Stand-in for the ComponentOne print document (namespace C1.C1Preview): C1PrintDocument and its render
' objects (RenderTable, RenderText, RenderParagraph, RenderRichText, RenderImage), laid out into pages
' and drawn with System.Drawing; printed through a PrintDocument and exported to PDF with PDFsharp.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing

Namespace C1.C1Preview

    Public Enum AlignHorzEnum
        Left = 0
        Center = 1
        Right = 2
        Justify = 3
        Near = 4
        Far = 5
    End Enum
    Public Enum AlignVertEnum
        Top = 0
        Center = 1
        Bottom = 2
    End Enum
    Public Enum TableSizingModeEnum
        [Default] = 0
        Fixed = 1
        Auto = 2
        Proportional = 3
        Star = 4
        Stretch = 5
        RelativeColumnWidth = 6
    End Enum
    Public Enum TableHeaderEnum
        None
        Page
    End Enum
    Public Enum PageBreakBehaviorEnum
        [Default]
        Before
        After
    End Enum
    Public Enum BreakEnum
        None
        Page
    End Enum
    Public Enum PageNumberingChangeModeEnum
        [Set] = 0
        SetValue = 0
        Increment = 1
    End Enum
    Public Enum UnitTypeEnum
        Inch
        Mm
        Cm
        Point
    End Enum
    Public Enum FontHandling
        [Default]
        BestEffort
        BalancedApproach
        ConvertToOutlines
    End Enum

    ''' A length; numbers are inches. Auto and percentages are resolved by the layout.
    Public Structure Unit
        Public ReadOnly Inches As Double
        Public ReadOnly Percent As Double
        Public ReadOnly IsAuto As Boolean
        Public ReadOnly IsSet As Boolean

        Public Sub New(v As Double, t As UnitTypeEnum)
            Inches = v * If(t = UnitTypeEnum.Mm, 1 / 25.4, If(t = UnitTypeEnum.Cm, 1 / 2.54, If(t = UnitTypeEnum.Point, 1 / 72, 1)))
            IsSet = True
        End Sub
        Public Sub New(s As String)
            s = s.Trim().ToLowerInvariant()
            IsSet = True
            If s = "auto" Then IsAuto = True : Return
            Dim n = Double.Parse(s.TrimEnd("a"c, "b"c, "c"c, "d"c, "e"c, "f"c, "g"c, "h"c, "i"c, "j"c, "k"c, "l"c, "m"c, "n"c, "o"c, "p"c, "q"c, "r"c, "s"c, "t"c, "u"c, "v"c, "w"c, "x"c, "y"c, "z"c, "%"c), Globalization.CultureInfo.InvariantCulture)
            If s.EndsWith("%") Then Percent = n : Return
            Inches = If(s.EndsWith("mm"), n / 25.4, If(s.EndsWith("cm"), n / 2.54, If(s.EndsWith("pt"), n / 72, n)))
        End Sub
        Public Shared ReadOnly Property Auto As Unit
            Get
                Return New Unit("auto")
            End Get
        End Property
        Public Shared Widening Operator CType(s As String) As Unit
            Return New Unit(s)
        End Operator
        Public Shared Widening Operator CType(d As Double) As Unit
            Return New Unit(d, UnitTypeEnum.Inch)
        End Operator
        Friend Function Resolve(whole As Double) As Double
            Return If(Percent <> 0, whole * Percent / 100, Inches)
        End Function
    End Structure

    Public Class LineDef
        Public ReadOnly Property Width As Unit
        Public ReadOnly Property Color As Color
        Public Sub New(width As Unit, color As Color)
            Me.Width = width : Me.Color = color
        End Sub
        Public Shared ReadOnly Property [Default] As New LineDef(New Unit(0.5, UnitTypeEnum.Point), Color.Black)
        Public Shared ReadOnly Property Empty As New LineDef(New Unit(0, UnitTypeEnum.Point), Color.Transparent)
    End Class

    ''' Four sides (and the inner lines of a table) of a style: borders, grid lines, padding or spacing.
    Public Class Sides(Of T)
        Friend ReadOnly Vals As New Dictionary(Of String, T)
        Private Sub SetAll(v As T, ParamArray names As String())
            For Each n In names
                Vals(n) = v
            Next
        End Sub
        Friend Function [Get](name As String, ByRef v As T) As Boolean
            Return Vals.TryGetValue(name, v)
        End Function
        Public WriteOnly Property All As T
            Set(v As T)
                SetAll(v, "Left", "Right", "Top", "Bottom", "Horz", "Vert")
            End Set
        End Property
        Public Property Left As T
            Get
                Return Vals("Left")
            End Get
            Set(v As T)
                Vals("Left") = v
            End Set
        End Property
        Public Property Right As T
            Get
                Return Vals("Right")
            End Get
            Set(v As T)
                Vals("Right") = v
            End Set
        End Property
        Public Property Top As T
            Get
                Return Vals("Top")
            End Get
            Set(v As T)
                Vals("Top") = v
            End Set
        End Property
        Public Property Bottom As T
            Get
                Return Vals("Bottom")
            End Get
            Set(v As T)
                Vals("Bottom") = v
            End Set
        End Property
        Public Property Horz As T
            Get
                Return Vals("Horz")
            End Get
            Set(v As T)
                Vals("Horz") = v
            End Set
        End Property
        Public Property Vert As T
            Get
                Return Vals("Vert")
            End Get
            Set(v As T)
                Vals("Vert") = v
            End Set
        End Property
    End Class

    Public Class StyleCollection
        Friend ReadOnly Owner As Style
        Friend Sub New(o As Style)
            Owner = o
        End Sub
        Public Function Add() As Style
            Return New Style With {.Parent = Owner}
        End Function
    End Class

    ''' Text and box attributes; unset text attributes come from the parent chain (cell, row, column, table, document).
    Public Class Style
        Friend ReadOnly Vals As New Dictionary(Of String, Object)
        Friend Parent As Style
        Public ReadOnly Property Borders As New Sides(Of LineDef)
        Public ReadOnly Property GridLines As New Sides(Of LineDef)
        Public ReadOnly Property Padding As New Sides(Of Unit)
        Public ReadOnly Property Spacing As New Sides(Of Unit)
        Public ReadOnly Property Children As StyleCollection
            Get
                Return New StyleCollection(Me)
            End Get
        End Property
        Private Function [Get](Of T)(name As String, dflt As T) As T
            Dim v As Object = Nothing
            If Vals.TryGetValue(name, v) Then Return CType(v, T)
            If Parent IsNot Nothing Then Return Parent.Get(name, dflt)
            Return dflt
        End Function
        Public Property FontName As String
            Get
                Return [Get]("FontName", "Arial")
            End Get
            Set(v As String)
                Vals("FontName") = v
            End Set
        End Property
        Public Property FontSize As Single
            Get
                Return [Get]("FontSize", 10.0F)
            End Get
            Set(v As Single)
                Vals("FontSize") = v
            End Set
        End Property
        Public Property FontBold As Boolean
            Get
                Return [Get]("FontBold", False)
            End Get
            Set(v As Boolean)
                Vals("FontBold") = v
            End Set
        End Property
        Public Property FontItalic As Boolean
            Get
                Return [Get]("FontItalic", False)
            End Get
            Set(v As Boolean)
                Vals("FontItalic") = v
            End Set
        End Property
        Public Property FontUnderline As Boolean
            Get
                Return [Get]("FontUnderline", False)
            End Get
            Set(v As Boolean)
                Vals("FontUnderline") = v
            End Set
        End Property
        Public Property Font As Font
            Get
                Return New Font(FontName, FontSize, CType(If(FontBold, 1, 0) Or If(FontItalic, 2, 0) Or If(FontUnderline, 4, 0), FontStyle))
            End Get
            Set(v As Font)
                FontName = v.Name : FontSize = v.SizeInPoints : FontBold = v.Bold : FontItalic = v.Italic : FontUnderline = v.Underline
            End Set
        End Property
        Public Property TextAlignHorz As AlignHorzEnum
            Get
                Return [Get]("TextAlignHorz", AlignHorzEnum.Left)
            End Get
            Set(v As AlignHorzEnum)
                Vals("TextAlignHorz") = v
            End Set
        End Property
        Public Property TextAlignVert As AlignVertEnum
            Get
                Return [Get]("TextAlignVert", AlignVertEnum.Top)
            End Get
            Set(v As AlignVertEnum)
                Vals("TextAlignVert") = v
            End Set
        End Property
        Public Property TextColor As Color
            Get
                Return [Get]("TextColor", Color.Black)
            End Get
            Set(v As Color)
                Vals("TextColor") = v
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Dim v As Object = Nothing
                Return If(Vals.TryGetValue("BackColor", v), CType(v, Color), Color.Empty)
            End Get
            Set(v As Color)
                Vals("BackColor") = v
            End Set
        End Property
        Public Property LineSpacing As Single
            Get
                Return [Get]("LineSpacing", 100.0F)
            End Get
            Set(v As Single)
                Vals("LineSpacing") = v
            End Set
        End Property
        Public Property WordWrap As Boolean
            Get
                Return [Get]("WordWrap", True)
            End Get
            Set(v As Boolean)
                Vals("WordWrap") = v
            End Set
        End Property
        Public Property MeasureTrailingSpaces As Boolean
            Get
                Return [Get]("MeasureTrailingSpaces", False)
            End Get
            Set(v As Boolean)
                Vals("MeasureTrailingSpaces") = v
            End Set
        End Property
        ''' A copy of this style's text attributes over a new parent, for one cell.
        Friend Shared Function Chain(ParamArray styles As Style()) As Style
            Dim r As New Style
            For i = styles.Length - 1 To 0 Step -1
                If styles(i) Is Nothing Then Continue For
                Dim s As New Style With {.Parent = r}
                For Each kv In styles(i).Vals
                    s.Vals(kv.Key) = kv.Value
                Next
                r = s
            Next
            Return r
        End Function
        Friend Shared Function Side(Of T)(name As String, dflt As T, ParamArray sides As Sides(Of T)()) As T
            For Each s In sides
                Dim v As T
                If s IsNot Nothing AndAlso s.Get(name, v) Then Return v
            Next
            Return dflt
        End Function
    End Class

    ''' What a page is drawn with: its number and page count, for [PageNo] and [PageCount].
    Public Class PageContext
        Public PageNo As Integer = 1
        Public PageCount As Integer = 1
        Friend Function Tags(s As String) As String
            If s Is Nothing Then Return ""
            Return s.Replace("[PageNo]", PageNo.ToString()).Replace("[PageCount]", PageCount.ToString())
        End Function
    End Class

    ''' A slice of a render object that goes onto one page as a whole.
    Friend Class Band
        Public Height As Double
        Public Draw As Action(Of Graphics, Double, Double, PageContext)
        Public BreakBefore As Boolean
        Public BreakAfter As Boolean
        Public Header As List(Of Band)
        Public Numbering As PageNumberingChange
    End Class

    Public MustInherit Class RenderObject
        Public Property Style As New Style
        Public Property X As Unit
        Public Property Y As Unit
        Public Property Width As Unit
        Public Property Height As Unit
        Public Property BreakBefore As BreakEnum
        Public Property PageNumberingChange As PageNumberingChange
        Friend Doc As C1PrintDocument

        Friend Shared Function Measurer() As Graphics
            Dim g = Graphics.FromImage(New Bitmap(1, 1))
            g.PageUnit = GraphicsUnit.Inch
            Return g
        End Function
        Friend MustOverride Function Measure(g As Graphics, width As Double) As SizeF
        Friend MustOverride Sub Draw(g As Graphics, x As Double, y As Double, width As Double, height As Double, ctx As PageContext)
        Friend Overridable Function Bands(g As Graphics, width As Double) As List(Of Band)
            ' The object's Height is not applied here for text, paragraph and rich-text objects:
            ' the band is as tall as the measured content plus top and bottom spacing, whereas
            ' ComponentOne gives an object with a set Height that height.
            Dim h = Measure(g, width).Height + Style.Spacing.Vals.Sum(Function(kv) If(kv.Key = "Top" OrElse kv.Key = "Bottom", kv.Value.Inches, 0))
            Dim sp = Style.Side("Top", New Unit(0, UnitTypeEnum.Inch), Style.Spacing).Inches
            Return New List(Of Band) From {New Band With {.Height = h, .BreakBefore = BreakBefore = BreakEnum.Page, .Numbering = PageNumberingChange,
                .Draw = Sub(gr, x, y, ctx) Draw(gr, x, y + sp, width, h, ctx)}}
        End Function
        Friend Function BoxWidth(avail As Double) As Double
            Return If(Width.IsSet AndAlso Not Width.IsAuto, Width.Resolve(avail), avail)
        End Function

        ' Draws text in a box with the style's font, colour, alignment and wrapping.
        Friend Shared Function TextFormat(s As Style) As StringFormat
            Dim f As New StringFormat
            ' Justify falls to the near side and is drawn left-aligned, while ComponentOne spreads
            ' justified lines to the full width.
            f.Alignment = If(s.TextAlignHorz = AlignHorzEnum.Center, StringAlignment.Center, If(s.TextAlignHorz = AlignHorzEnum.Right OrElse s.TextAlignHorz = AlignHorzEnum.Far, StringAlignment.Far, StringAlignment.Near))
            f.LineAlignment = If(s.TextAlignVert = AlignVertEnum.Center, StringAlignment.Center, If(s.TextAlignVert = AlignVertEnum.Bottom, StringAlignment.Far, StringAlignment.Near))
            If Not s.WordWrap Then f.FormatFlags = StringFormatFlags.NoWrap
            If s.MeasureTrailingSpaces Then f.FormatFlags = f.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
            Return f
        End Function
        ' Text is measured and drawn in pixels of the measuring bitmap (inches times its resolution), the
        ' size Mono's GDI+ gives fonts on every surface; drawing scales them to the surface's own units per
        ' inch: its DpiX, or TextDpi where that differs (Mono's printer surface places text in points).
        ' Scaled text runs a little wider or narrower than measured: a line measured whole is drawn
        ' unbroken, and no text is clipped (the printer surface would clip it away).
        Private Shared ReadOnly Px As Graphics = Graphics.FromImage(New Bitmap(1, 1))
        <ThreadStatic> Friend Shared TextDpi As Single
        Friend Shared Function MeasureString(text As String, f As Font, width As Double, fmt As StringFormat) As SizeF
            Dim sz = Px.MeasureString(text, f, New SizeF(CSng(Math.Max(width, 0.01) * Px.DpiX), 100000), fmt)
            Return New SizeF(sz.Width / Px.DpiX, sz.Height / Px.DpiY)
        End Function
        Friend Shared Sub DrawString(g As Graphics, text As String, f As Font, b As Brush, r As RectangleF, fmt As StringFormat)
            Dim pts = {r.Location, New PointF(r.Right, r.Bottom)}
            g.Transform.TransformPoints(pts)
            Dim st = g.Save(), kx = Px.DpiX, ky = Px.DpiY, n, lines As Integer
            Dim box As New RectangleF(pts(0).X * kx, pts(0).Y * ky, (pts(1).X - pts(0).X) * kx, (pts(1).Y - pts(0).Y) * ky)
            Px.MeasureString(text, f, New SizeF(Math.Max(box.Width, 1), 100000), fmt, n, lines)
            g.ResetTransform()
            g.PageUnit = GraphicsUnit.Pixel
            g.ScaleTransform(If(TextDpi > 0, TextDpi, g.DpiX) / kx, If(TextDpi > 0, TextDpi, g.DpiY) / ky)
            Using one As New StringFormat(fmt) With {.FormatFlags = fmt.FormatFlags Or StringFormatFlags.NoClip Or If(lines = 1, StringFormatFlags.NoWrap, 0)}
                g.DrawString(text, f, b, box, one)
            End Using
            g.Restore(st)
        End Sub
        Friend Shared Function MeasureText(g As Graphics, text As String, s As Style, width As Double) As SizeF
            If String.IsNullOrEmpty(text) Then text = " "
            Using f = s.Font
                ' Text drawn at a page's resolution runs a little wider or narrower than measured here
                ' (DrawString keeps its lines), so it is given a little more height.
                Dim sz = MeasureString(text, f, width, TextFormat(s))
                Return New SizeF(sz.Width, CSng(sz.Height * s.LineSpacing / 100 + f.GetHeight(Px) / Px.DpiY * 0.15))
            End Using
        End Function
        Friend Shared Sub DrawText(g As Graphics, text As String, s As Style, r As RectangleF)
            If String.IsNullOrEmpty(text) Then Return
            Using f = s.Font, b As New SolidBrush(s.TextColor)
                DrawString(g, text, f, b, r, TextFormat(s))
            End Using
        End Sub
    End Class

    Public Class RenderText
        Inherits RenderObject
        Public Property Text As String = ""
        Public Sub New()
        End Sub
        Public Sub New(text As String)
            Me.Text = text
        End Sub
        Public Sub New(text As String, font As Font, color As Color, align As AlignHorzEnum)
            Me.Text = text : Style.Font = font : Style.TextColor = color : Style.TextAlignHorz = align
        End Sub
        Friend Overrides Function Measure(g As Graphics, width As Double) As SizeF
            Return MeasureText(g, Text, Style, BoxWidth(width))
        End Function
        Friend Overrides Sub Draw(g As Graphics, x As Double, y As Double, width As Double, height As Double, ctx As PageContext)
            DrawText(g, ctx.Tags(Text), Style, New RectangleF(CSng(x), CSng(y), CSng(BoxWidth(width)), CSng(height)))
        End Sub
    End Class

    Public Class ParagraphContent
        Friend ReadOnly Parts As New List(Of Tuple(Of String, Style))
        Friend Owner As RenderParagraph
        Public Sub AddText(text As String)
            AddText(text, Nothing)
        End Sub
        Public Sub AddText(text As String, style As Style)
            Parts.Add(Tuple.Create(text, If(style, Owner.Style)))
        End Sub
    End Class

    ''' Runs of text, each with its own style, flowing one after another.
    Public Class RenderParagraph
        Inherits RenderObject
        Private Shared ReadOnly Typo As New StringFormat(StringFormat.GenericTypographic) With {.FormatFlags = StringFormatFlags.MeasureTrailingSpaces Or StringFormatFlags.NoWrap}
        Public ReadOnly Property Content As New ParagraphContent With {.Owner = Me}
        Public Sub New()
        End Sub
        Public Sub New(doc As C1PrintDocument)
            Me.Doc = doc
        End Sub
        ' Lays the runs out word by word; returns the height, drawing when g2 is given.
        Private Function Flow(g As Graphics, x As Double, y As Double, width As Double, draw As Boolean) As Double
            Dim cx = 0.0, cy = 0.0, lineH = 0.0
            For Each p In Content.Parts
                Dim st = Style.Chain(p.Item2, Style)
                Using f = st.Font, b As New SolidBrush(st.TextColor)
                    Dim fh = f.GetHeight(96) / 96
                    Dim lines = p.Item1.Replace(vbCr, "").Split(CChar(vbLf))
                    For li = 0 To lines.Length - 1
                        If li > 0 Then cy += Math.Max(lineH, fh) : cx = 0 : lineH = 0
                        For Each w In System.Text.RegularExpressions.Regex.Split(lines(li), "(?<= )")
                            If w = "" Then Continue For
                            Dim ww = MeasureString(w, f, 1000, Typo).Width
                            If cx > 0 AndAlso cx + ww > width Then cy += lineH : cx = 0 : lineH = 0
                            If draw Then DrawString(g, w, f, b, New RectangleF(CSng(x + cx), CSng(y + cy), CSng(ww + 0.5), CSng(fh * 2)), Typo)
                            cx += ww : lineH = Math.Max(lineH, fh)
                        Next
                        lineH = Math.Max(lineH, fh)
                    Next
                End Using
            Next
            Return cy + lineH
        End Function
        Friend Overrides Function Measure(g As Graphics, width As Double) As SizeF
            Return New SizeF(CSng(width), CSng(Flow(g, 0, 0, BoxWidth(width), False)))
        End Function
        Friend Overrides Sub Draw(g As Graphics, x As Double, y As Double, width As Double, height As Double, ctx As PageContext)
            Flow(g, x, y, BoxWidth(width), True)
        End Sub
    End Class

    ''' An RTF body, shown as its plain text in the object's style.
    Public Class RenderRichText
        Inherits RenderObject
        Private ReadOnly _text As String
        Public Sub New(rtf As String)
            Using rb As New System.Windows.Forms.RichTextBox
                Try
                    ' Fonts, colours and other formatting inside the RTF are lost, whereas
                    ' ComponentOne renders the rich text with its own formatting.
                    rb.Rtf = rtf
                    _text = rb.Text
                Catch ex As ArgumentException
                    _text = rtf
                End Try
            End Using
        End Sub
        Friend Overrides Function Measure(g As Graphics, width As Double) As SizeF
            Return MeasureText(g, _text, Style, BoxWidth(width))
        End Function
        Friend Overrides Sub Draw(g As Graphics, x As Double, y As Double, width As Double, height As Double, ctx As PageContext)
            DrawText(g, _text, Style, New RectangleF(CSng(x), CSng(y), CSng(BoxWidth(width)), CSng(height)))
        End Sub
    End Class

    Public Class RenderImage
        Inherits RenderObject
        Public Property Image As Image
        Public Sub New()
        End Sub
        Public Sub New(img As Image)
            Image = img
        End Sub
        Private Function Size(avail As Double) As SizeF
            If Image Is Nothing Then Return New SizeF(0, 0)
            Dim ar = Image.Height / Math.Max(Image.Width, 1)
            Dim w = If(Width.IsSet AndAlso Not Width.IsAuto, Width.Resolve(avail), If(Height.IsSet AndAlso Not Height.IsAuto, Height.Inches / ar, Math.Min(Image.Width / Image.HorizontalResolution, avail)))
            Dim h = If(Height.IsSet AndAlso Not Height.IsAuto, Height.Inches, w * ar)
            Return New SizeF(CSng(w), CSng(h))
        End Function
        Friend Overrides Function Measure(g As Graphics, width As Double) As SizeF
            Return Size(width)
        End Function
        Friend Overrides Sub Draw(g As Graphics, x As Double, y As Double, width As Double, height As Double, ctx As PageContext)
            If Image IsNot Nothing Then
                Dim s = Size(width)
                Dim dx = If(Style.TextAlignHorz = AlignHorzEnum.Center, (width - s.Width) / 2, If(Style.TextAlignHorz = AlignHorzEnum.Right, width - s.Width, 0))
                g.DrawImage(Image, New RectangleF(CSng(x + dx), CSng(y), s.Width, s.Height))
            End If
        End Sub
    End Class

    Public Class PageNumberingChange
        Public ReadOnly Property Mode As PageNumberingChangeModeEnum
        Public ReadOnly Property Value As Integer
        Public Sub New(mode As PageNumberingChangeModeEnum, value As Integer)
            Me.Mode = mode : Me.Value = value
        End Sub
    End Class

    ' ---------------- tables ----------------

    Public Class TableCell
        Public Property Text As String = ""
        Public Property SpanCols As Integer = 1
        Public Property SpanRows As Integer = 1
        Public Property RenderObject As RenderObject
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property CellStyle As New Style
    End Class

    Public Class TableRow
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property CellStyle As New Style
        Public Property Height As Unit
        Public Property PageBreakBehavior As PageBreakBehaviorEnum
    End Class

    Public Class TableCol
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property CellStyle As New Style
        Public Property Width As Unit
        Public Property SizingMode As TableSizingModeEnum
        Public Property Size As Unit
            Get
                Return Width
            End Get
            Set(v As Unit)
                Width = v
            End Set
        End Property
    End Class

    ''' A growing list: asking for an item past the end adds items up to it.
    Public Class GrowList(Of T As New)
        Friend ReadOnly Items As New List(Of T)
        Default Public ReadOnly Property Item(i As Integer) As T
            Get
                Do While Items.Count <= i
                    Items.Add(New T)
                Loop
                Return Items(i)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
    End Class

    Public Class TableRowGroup
        Friend Start, Count As Integer
        Public Property PageHeader As Boolean
        Public Property PageFooter As Boolean
        Public Property Header As TableHeaderEnum
            Get
                Return If(PageHeader, TableHeaderEnum.Page, TableHeaderEnum.None)
            End Get
            Set(v As TableHeaderEnum)
                PageHeader = v = TableHeaderEnum.Page
            End Set
        End Property
    End Class

    Public Class RenderTable
        Inherits RenderObject

        Private ReadOnly _cells As New Dictionary(Of Long, TableCell)
        Private ReadOnly _groups As New List(Of TableRowGroup)
        Public ReadOnly Property Rows As New GrowList(Of TableRow)
        Public ReadOnly Property Cols As New GrowList(Of TableCol)
        Public ReadOnly Property CellStyle As New Style
        Public Property ColumnSizingMode As TableSizingModeEnum

        Public Sub New()
        End Sub
        Public Sub New(doc As C1PrintDocument)
            Me.Doc = doc
        End Sub

        Public ReadOnly Property Cells(r As Integer, c As Integer) As TableCell
            Get
                Dim k = CLng(r) << 20 Or c
                Dim cell As TableCell = Nothing
                If Not _cells.TryGetValue(k, cell) Then
                    cell = New TableCell : _cells(k) = cell
                    Dim x = Rows(r), y = Cols(c)
                End If
                Return cell
            End Get
        End Property

        Public ReadOnly Property RowGroups(start As Integer, count As Integer) As TableRowGroup
            Get
                Dim g = _groups.FirstOrDefault(Function(x) x.Start = start AndAlso x.Count = count)
                If g Is Nothing Then g = New TableRowGroup With {.Start = start, .Count = count} : _groups.Add(g)
                Return g
            End Get
        End Property

        Private Function CellAt(r As Integer, c As Integer) As TableCell
            Dim cell As TableCell = Nothing
            _cells.TryGetValue(CLng(r) << 20 Or c, cell)
            Return cell
        End Function

        Private Function CellText(cell As TableCell) As String
            Return If(cell.Text, "")
        End Function

        ' The style a cell's text is drawn with: cell, row, column, table, document.
        Private Function TextStyle(cell As TableCell, r As Integer, c As Integer) As Style
            Return Style.Chain(cell.Style, cell.CellStyle, Rows(r).Style, Rows(r).CellStyle, Cols(c).Style, Cols(c).CellStyle, CellStyle, Style, If(Doc Is Nothing, Nothing, Doc.Style))
        End Function
        Private Function Pad(cell As TableCell, r As Integer, c As Integer, side As String) As Double
            Return Style.Side(side, New Unit(0.02, UnitTypeEnum.Inch), cell.CellStyle.Padding, cell.Style.Padding, Rows(r).CellStyle.Padding, Cols(c).CellStyle.Padding, CellStyle.Padding).Inches
        End Function

        ' Column widths: fixed or percent as given, the rest by content, then fitted to the width.
        Private Function ColWidths(g As Graphics, avail As Double) As Double()
            Dim n = Cols.Count, w(n - 1) As Double, free(n - 1) As Boolean
            For c = 0 To n - 1
                Dim u = Cols(c).Width
                If u.IsSet AndAlso Not u.IsAuto Then
                    w(c) = u.Resolve(avail)
                Else
                    free(c) = True
                    For Each kv In _cells
                        Dim cell = kv.Value
                        If (kv.Key And &HFFFFF) <> c OrElse cell.SpanCols > 1 Then Continue For
                        Dim r = CInt(kv.Key >> 20)
                        Dim cw = If(cell.RenderObject IsNot Nothing, cell.RenderObject.Measure(g, avail).Width, MeasureText(g, CellText(cell), TextStyle(cell, r, c), 1000).Width)
                        w(c) = Math.Max(w(c), cw + Pad(cell, r, c, "Left") + Pad(cell, r, c, "Right") + 0.02)
                    Next
                End If
            Next
            ' A column sized to its content keeps that width where other free columns take up the rest.
            If Enumerable.Range(0, n).Any(Function(c) free(c) AndAlso Cols(c).SizingMode <> TableSizingModeEnum.Auto) Then
                For c = 0 To n - 1
                    free(c) = free(c) AndAlso Cols(c).SizingMode <> TableSizingModeEnum.Auto
                Next
            End If
            Dim tableAuto = Width.IsAuto OrElse ColumnSizingMode = TableSizingModeEnum.Auto
            Dim target = If(Width.IsSet AndAlso Not Width.IsAuto, Width.Resolve(avail), avail)
            Dim fixedSum = Enumerable.Range(0, n).Where(Function(c) Not free(c)).Sum(Function(c) w(c))
            Dim freeSum = Enumerable.Range(0, n).Where(Function(c) free(c)).Sum(Function(c) w(c))
            Dim nFree = free.Count(Function(f) f)
            If nFree > 0 AndAlso Not tableAuto AndAlso fixedSum + freeSum < target Then
                For c = 0 To n - 1
                    If free(c) Then w(c) += (target - fixedSum - freeSum) / nFree
                Next
            ElseIf nFree > 0 AndAlso fixedSum + freeSum > avail AndAlso freeSum > 0 Then
                Dim k = Math.Max(avail - fixedSum, freeSum * 0.3) / freeSum
                For c = 0 To n - 1
                    If free(c) Then w(c) *= k
                Next
            End If
            ' Columns set wider in all than the table are narrowed alike to fit it.
            Dim total = w.Sum()
            For c = 0 To n - 1
                If total > target Then w(c) *= target / total
            Next
            Return w
        End Function

        Friend Overrides Function Measure(g As Graphics, width As Double) As SizeF
            Dim bs = Bands(g, width)
            Return New SizeF(CSng(ColWidths(g, width).Sum()), CSng(bs.Sum(Function(b) b.Height)))
        End Function

        Friend Overrides Sub Draw(g As Graphics, x As Double, y As Double, width As Double, height As Double, ctx As PageContext)
            For Each b In Bands(g, width)
                b.Draw(g, x, y, ctx) : y += b.Height
            Next
        End Sub

        ' One band per row; rows of a page-header group repeat at the top of each further page.
        Friend Overrides Function Bands(g As Graphics, width As Double) As List(Of Band)
            Dim result As New List(Of Band)
            If Cols.Count = 0 OrElse Rows.Count = 0 Then
                result.Add(New Band With {.BreakBefore = BreakBefore = BreakEnum.Page, .Numbering = PageNumberingChange, .Draw = Sub(a, b, c, d) Return})
                Return result
            End If
            Dim w = ColWidths(g, width), nR = Rows.Count, nC = Cols.Count
            Dim xs(nC) As Double
            Dim dx = If(Style.TextAlignHorz = AlignHorzEnum.Center, (width - w.Sum()) / 2, If(Style.TextAlignHorz = AlignHorzEnum.Right, width - w.Sum(), 0))
            For c = 0 To nC - 1
                xs(c + 1) = xs(c) + w(c)
            Next
            Dim h(nR - 1) As Double
            For r = 0 To nR - 1
                h(r) = If(Rows(r).Height.IsSet AndAlso Not Rows(r).Height.IsAuto, Rows(r).Height.Inches, 0)
            Next
            For pass = 1 To 2
                For Each kv In _cells
                    Dim cell = kv.Value, r = CInt(kv.Key >> 20), c = CInt(kv.Key And &HFFFFF)
                    If (pass = 1) <> (cell.SpanRows <= 1) OrElse r >= nR Then Continue For
                    Dim cw = xs(Math.Min(c + cell.SpanCols, nC)) - xs(c) - Pad(cell, r, c, "Left") - Pad(cell, r, c, "Right")
                    Dim ch = If(cell.RenderObject IsNot Nothing, cell.RenderObject.Measure(g, cw).Height, MeasureText(g, CellText(cell), TextStyle(cell, r, c), cw).Height) + Pad(cell, r, c, "Top") + Pad(cell, r, c, "Bottom")
                    Dim last = Math.Min(r + Math.Max(cell.SpanRows, 1), nR) - 1
                    Dim have = Enumerable.Range(r, last - r + 1).Sum(Function(i) h(i))
                    If ch > have Then h(last) += ch - have
                Next
            Next
            Dim spTop = Style.Side("Top", New Unit(0, UnitTypeEnum.Inch), Style.Spacing).Inches
            Dim spBottom = Style.Side("Bottom", New Unit(0, UnitTypeEnum.Inch), Style.Spacing).Inches
            Dim header As New List(Of Band)
            For r = 0 To nR - 1
                Dim row = r, isFirst = r = 0, isLast = r = nR - 1
                Dim b As New Band With {.Height = h(r) + If(isFirst, spTop, 0) + If(isLast, spBottom, 0), .BreakAfter = Rows(r).PageBreakBehavior = PageBreakBehaviorEnum.After}
                b.Draw = Sub(gr, x0, y0, ctx) DrawRow(gr, row, x0 + dx, y0 + If(isFirst, spTop, 0), xs, h, ctx)
                If isFirst Then b.BreakBefore = BreakBefore = BreakEnum.Page : b.Numbering = PageNumberingChange
                If _groups.Any(Function(gp) gp.PageHeader AndAlso row >= gp.Start AndAlso row < gp.Start + gp.Count) Then
                    header.Add(New Band With {.Height = h(r), .Draw = Sub(gr, x0, y0, ctx) DrawRow(gr, row, x0 + dx, y0, xs, h, ctx)})
                ElseIf header.Count > 0 Then
                    b.Header = header
                End If
                result.Add(b)
            Next
            Return result
        End Function

        Private Sub DrawRow(g As Graphics, r As Integer, x0 As Double, y0 As Double, xs As Double(), h As Double(), ctx As PageContext)
            Dim nC = xs.Length - 1, nR = h.Length
            Dim rowBack = Rows(r).Style.BackColor
            If rowBack <> Color.Empty Then g.FillRectangle(New SolidBrush(rowBack), CSng(x0), CSng(y0), CSng(xs(nC)), CSng(h(r)))
            For c = 0 To nC - 1
                Dim cell = CellAt(r, c)
                Dim sc = If(cell Is Nothing, 1, Math.Max(cell.SpanCols, 1)), sr = If(cell Is Nothing, 1, Math.Max(cell.SpanRows, 1))
                Dim rect As New RectangleF(CSng(x0 + xs(c)), CSng(y0), CSng(xs(Math.Min(c + sc, nC)) - xs(c)), CSng(Enumerable.Range(r, Math.Min(sr, nR - r)).Sum(Function(i) h(i))))
                If cell IsNot Nothing Then
                    Dim st = TextStyle(cell, r, c)
                    Dim back = If(cell.Style.BackColor <> Color.Empty, cell.Style.BackColor, Cols(c).Style.BackColor)
                    If back <> Color.Empty Then g.FillRectangle(New SolidBrush(back), rect)
                    Dim inner As New RectangleF(CSng(rect.X + Pad(cell, r, c, "Left")), CSng(rect.Y + Pad(cell, r, c, "Top")), CSng(rect.Width - Pad(cell, r, c, "Left") - Pad(cell, r, c, "Right")), CSng(rect.Height - Pad(cell, r, c, "Top") - Pad(cell, r, c, "Bottom")))
                    If cell.RenderObject IsNot Nothing Then
                        cell.RenderObject.Draw(g, inner.X, inner.Y, inner.Width, inner.Height, ctx)
                    Else
                        DrawText(g, ctx.Tags(CellText(cell)), st, inner)
                    End If
                    For Each sd In {"Left", "Right", "Top", "Bottom"}
                        Line(g, Style.Side(sd, Nothing, cell.Style.Borders, cell.CellStyle.Borders, Rows(r).Style.Borders), rect, sd)
                    Next
                End If
                ' grid lines of the table: outer sides on the edges, Horz/Vert inside
                Dim gl = Style.GridLines
                Line(g, Style.Side(If(c = 0, "Left", "Vert"), Nothing, gl), rect, "Left")
                Line(g, Style.Side(If(c + sc >= nC, "Right", "Vert"), Nothing, gl), rect, "Right")
                Line(g, Style.Side(If(r = 0, "Top", "Horz"), Nothing, gl), rect, "Top")
                Line(g, Style.Side(If(r + sr >= nR, "Bottom", "Horz"), Nothing, gl), rect, "Bottom")
                c += sc - 1
            Next
            Dim full As New RectangleF(CSng(x0), CSng(y0), CSng(xs(nC)), CSng(h(r)))
            Line(g, Style.Side("Left", Nothing, Style.Borders), full, "Left")
            Line(g, Style.Side("Right", Nothing, Style.Borders), full, "Right")
            If r = 0 Then Line(g, Style.Side("Top", Nothing, Style.Borders), full, "Top")
            If r = nR - 1 Then Line(g, Style.Side("Bottom", Nothing, Style.Borders), full, "Bottom")
        End Sub

        Friend Shared Sub Line(g As Graphics, ld As LineDef, r As RectangleF, side As String)
            If ld Is Nothing OrElse ld.Width.Inches <= 0 Then Return
            Using p As New Pen(ld.Color, CSng(ld.Width.Inches))
                Select Case side
                    Case "Left" : g.DrawLine(p, r.Left, r.Top, r.Left, r.Bottom)
                    Case "Right" : g.DrawLine(p, r.Right, r.Top, r.Right, r.Bottom)
                    Case "Top" : g.DrawLine(p, r.Left, r.Top, r.Right, r.Top)
                    Case Else : g.DrawLine(p, r.Left, r.Bottom, r.Right, r.Bottom)
                End Select
            End Using
        End Sub
    End Class

    ' ---------------- the document ----------------

    Public Class C1PageSettings
        Public Property Landscape As Boolean
        Public Property PaperKind As PaperKind = PaperKind.Letter
        Public Property LeftMargin As Unit = New Unit(1, UnitTypeEnum.Inch)
        Public Property RightMargin As Unit = New Unit(1, UnitTypeEnum.Inch)
        Public Property TopMargin As Unit = New Unit(1, UnitTypeEnum.Inch)
        Public Property BottomMargin As Unit = New Unit(1, UnitTypeEnum.Inch)
        Public Sub New()
        End Sub
        ''' <summary>
        ''' The color argument is dropped and no colour setting is kept, unlike ComponentOne's page
        ''' settings, which keep it for printing.
        ''' </summary>
        Public Sub New(landscape As Boolean, paper As PaperKind, color As Boolean, left As Unit, right As Unit, top As Unit, bottom As Unit)
            Me.Landscape = landscape : PaperKind = paper : LeftMargin = left : RightMargin = right : TopMargin = top : BottomMargin = bottom
        End Sub
        Public Sub New(landscape As Boolean, paper As PaperKind, color As Boolean, left As Unit, right As Unit, top As Unit, bottom As Unit,
                       source As PaperSourceKind, sourceRaw As Integer, printerName As String, resolution As PrinterResolutionKind, resX As Integer, resY As Integer)
            ' Paper source, printer name and resolution are dropped here, whereas ComponentOne
            ' carries them into the settings it prints with.
            Me.New(landscape, paper, color, left, right, top, bottom)
        End Sub
        Friend Function Clone() As C1PageSettings
            Return DirectCast(MemberwiseClone(), C1PageSettings)
        End Function
        Friend ReadOnly Property PageSize As SizeF
            Get
                ' Only Legal and A4 get their own sizes; every other paper kind is laid out as
                ' Letter (8.5 by 11 inches), whereas ComponentOne uses the size of the paper
                ' chosen.
                Dim s = If(PaperKind = PaperKind.Legal, New SizeF(8.5, 14), If(PaperKind = PaperKind.A4, New SizeF(8.27, 11.69), New SizeF(8.5, 11)))
                Return If(Landscape, New SizeF(s.Height, s.Width), s)
            End Get
        End Property
    End Class

    Public Class PageLayout
        Public Property PageHeader As RenderObject
        Public Property PageFooter As RenderObject
        Public Property Watermark As RenderObject
        Public Property PageSettings As New C1PageSettings
        Friend Function Clone() As PageLayout
            Return New PageLayout With {.PageHeader = PageHeader, .PageFooter = PageFooter, .Watermark = Watermark, .PageSettings = PageSettings.Clone()}
        End Function
    End Class

    Public Class PageLayouts
        Friend Doc As C1PrintDocument
        Public ReadOnly Property [Default] As PageLayout
            Get
                Return Doc.PageLayout
            End Get
        End Property
    End Class

    Public Class DocumentInfo
        Public Property Creator As String
    End Class

    Public Class RenderObjectCollection
        Friend ReadOnly Items As New List(Of RenderObject)
        Public Sub Add(o As RenderObject)
            Items.Add(o)
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
    End Class

    Public Class BodyObject
        Public ReadOnly Property Children As New RenderObjectCollection
    End Class

    ''' One laid-out page: the layout it was started with, its bands and absolutely placed objects.
    Public Class DocPage
        Friend Layout As PageLayout
        Friend ReadOnly Bands As New List(Of Tuple(Of Band, Double))
        Friend ReadOnly Directs As New List(Of Tuple(Of Double, Double, RenderObject))
        Friend Ctx As New PageContext
    End Class

    Public Class C1PrintDocument
        Inherits Component
        Implements ISupportInitialize

        ' Body objects (Nothing layout = the layout at Generate) or immediate-mode blocks with their layout.
        Private ReadOnly _blocks As New List(Of Tuple(Of RenderObject, PageLayout, Double, Double))
        Private _immediate As Boolean
        Friend ReadOnly Pages As New List(Of DocPage)
        Private _generated As Boolean

        Public Property PageLayout As New PageLayout
        Public ReadOnly Property PageLayouts As New PageLayouts With {.Doc = Me}
        Public ReadOnly Property Body As New BodyObject
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property DocumentInfo As New DocumentInfo
        Public Property AllowNonReflowableDocs As Boolean
        Public Property FontHandling As FontHandling
        Public Property TagsInputDialogClass As Type

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub Clear()
            Body.Children.Items.Clear()
            _blocks.Clear()
            Pages.Clear()
            _generated = False
            _immediate = False
        End Sub

        Public Sub StartDoc()
            Clear()
            _immediate = True
        End Sub

        Public Sub RenderBlock(o As RenderObject)
            _blocks.Add(Tuple.Create(o, PageLayout.Clone(), -1.0, -1.0))
        End Sub

        Public Sub RenderDirect(x As Double, y As Double, o As RenderObject)
            _blocks.Add(Tuple.Create(o, PageLayout.Clone(), x, y))
        End Sub

        Public Sub RenderDirectText(x As Double, y As Double, text As String, w As Double, h As Double, st As Style)
            Dim t As New RenderText(text) With {.Width = w, .Height = h}
            t.Style = Style.Chain(st)
            RenderDirect(x, y, t)
        End Sub

        Public Sub RenderDirectImage(x As Double, y As Double, img As Image, w As Double, h As Double, st As Style)
            ' The style argument is not applied to the image, unlike ComponentOne, which gives the
            ' placed object that style.
            RenderDirect(x, y, New RenderImage(img) With {.Width = w, .Height = h})
        End Sub

        Public Sub EndDoc()
            Generate()
        End Sub

        Public ReadOnly Property PageCount As Integer
            Get
                If Not _generated Then Generate()
                Return Pages.Count
            End Get
        End Property

        ''' Lays the body (or the immediate-mode blocks) out into pages.
        Public Sub Generate()
            Pages.Clear()
            Dim g = RenderObject.Measurer()
            Dim page As DocPage = Nothing, y = 0.0, bottom = 0.0, left = 0.0, width = 0.0
            Dim numbering As New List(Of Tuple(Of Integer, Integer)) ' page index, first number
            Dim newPage = Sub(lay As PageLayout)
                              page = New DocPage With {.Layout = lay}
                              Pages.Add(page)
                              Dim ps = lay.PageSettings, sz = ps.PageSize
                              left = ps.LeftMargin.Inches : width = sz.Width - left - ps.RightMargin.Inches
                              y = ps.TopMargin.Inches : bottom = sz.Height - ps.BottomMargin.Inches
                              If lay.PageHeader IsNot Nothing Then
                                  Dim hb = lay.PageHeader.Bands(g, width)
                                  page.Bands.Add(Tuple.Create(New Band With {.Height = hb.Sum(Function(b) b.Height), .Draw = Sub(gr, x0, y0, ctx) lay.PageHeader.Draw(gr, x0, y0, width, 0, ctx)}, y))
                                  y += hb.Sum(Function(b) b.Height)
                              End If
                              If lay.PageFooter IsNot Nothing Then bottom -= lay.PageFooter.Measure(g, width).Height
                          End Sub
            Dim items = If(_immediate OrElse Body.Children.Count = 0, _blocks, Body.Children.Items.Select(Function(o) Tuple.Create(o, CType(Nothing, PageLayout), -1.0, -1.0)).Concat(_blocks).ToList())
            For Each it In items
                Dim lay = If(it.Item2, PageLayout)
                If it.Item3 >= 0 Then
                    If page Is Nothing Then newPage(lay)
                    page.Directs.Add(Tuple.Create(it.Item3, it.Item4, it.Item1))
                    Continue For
                End If
                If page IsNot Nothing AndAlso lay IsNot page.Layout AndAlso it.Item2 IsNot Nothing Then page.Layout = If(page.Bands.Count = 0, lay, page.Layout)
                Dim bands = it.Item1.Bands(g, If(page Is Nothing, lay.PageSettings.PageSize.Width - lay.PageSettings.LeftMargin.Inches - lay.PageSettings.RightMargin.Inches, width))
                Dim lastBreak = False
                For Each b In bands
                    Dim needNew = page Is Nothing OrElse lastBreak OrElse (b.BreakBefore AndAlso page.Bands.Any(Function(x) x.Item1.Height > 0 AndAlso x.Item2 > lay.PageSettings.TopMargin.Inches - 0.001 AndAlso Not IsHeader(page, x))) OrElse y + b.Height > bottom + 0.0001
                    If needNew AndAlso page IsNot Nothing AndAlso Not lastBreak AndAlso Not b.BreakBefore AndAlso Not page.Bands.Skip(If(page.Layout.PageHeader Is Nothing, 0, 1)).Any() Then needNew = False
                    If needNew Then
                        newPage(lay)
                        If b.Header IsNot Nothing AndAlso Not b.BreakBefore Then
                            For Each hb In b.Header
                                page.Bands.Add(Tuple.Create(hb, y)) : y += hb.Height
                            Next
                        End If
                    End If
                    ' Only Value is used. A change with Mode Increment therefore restarts the
                    ' numbering at Value just as Set does, whereas ComponentOne adds Value to the
                    ' running page number.
                    If b.Numbering IsNot Nothing Then numbering.Add(Tuple.Create(Pages.Count - 1, b.Numbering.Value))
                    page.Bands.Add(Tuple.Create(b, y))
                    y += b.Height
                    lastBreak = b.BreakAfter
                Next
            Next
            If Pages.Count = 0 Then newPage(PageLayout)
            ' page numbers: restart where a table asks; [PageCount] counts the pages of that run
            If numbering.Count = 0 OrElse numbering(0).Item1 > 0 Then numbering.Insert(0, Tuple.Create(0, 1))
            For i = 0 To numbering.Count - 1
                Dim first = numbering(i).Item1, last = If(i + 1 < numbering.Count, numbering(i + 1).Item1 - 1, Pages.Count - 1)
                For p = first To last
                    Pages(p).Ctx = New PageContext With {.PageNo = numbering(i).Item2 + p - first, .PageCount = numbering(i).Item2 + last - first}
                Next
            Next
            _generated = True
        End Sub

        Private Shared Function IsHeader(page As DocPage, x As Tuple(Of Band, Double)) As Boolean
            Return page.Layout.PageHeader IsNot Nothing AndAlso x Is page.Bands(0)
        End Function

        ''' Draws page i with the graphics in inches, the page's top-left corner at the origin.
        Public Sub DrawPage(g As Graphics, i As Integer, Optional offsetX As Single = 0, Optional offsetY As Single = 0)
            If Not _generated Then Generate()
            Dim p = Pages(i), ps = p.Layout.PageSettings, sz = ps.PageSize
            Dim left = ps.LeftMargin.Inches, width = sz.Width - left - ps.RightMargin.Inches
            g.PageUnit = GraphicsUnit.Inch
            g.TranslateTransform(offsetX, offsetY)
            g.TextRenderingHint = Text.TextRenderingHint.AntiAlias
            If p.Layout.Watermark IsNot Nothing Then
                Dim wm = p.Layout.Watermark
                wm.Draw(g, left + wm.X.Inches, ps.TopMargin.Inches + wm.Y.Inches, width, wm.Measure(g, width).Height, p.Ctx)
            End If
            For Each b In p.Bands
                b.Item1.Draw(g, left, b.Item2, p.Ctx)
            Next
            If p.Layout.PageFooter IsNot Nothing Then
                Dim fh = p.Layout.PageFooter.Measure(g, width).Height
                p.Layout.PageFooter.Draw(g, left, sz.Height - ps.BottomMargin.Inches - fh, width, fh, p.Ctx)
            End If
            For Each d In p.Directs
                Dim o = d.Item3
                o.Draw(g, d.Item1, d.Item2, If(o.Width.IsSet, o.Width.Inches, width), If(o.Height.IsSet, o.Height.Inches, o.Measure(g, width).Height), p.Ctx)
            Next
        End Sub

        ''' Page i as a bitmap at the given resolution.
        Public Function RenderPage(i As Integer, dpi As Integer) As Bitmap
            If Not _generated Then Generate()
            Dim sz = Pages(i).Layout.PageSettings.PageSize
            Dim bmp As New Bitmap(CInt(sz.Width * dpi), CInt(sz.Height * dpi))
            bmp.SetResolution(dpi, dpi)
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                DrawPage(g, i)
            End Using
            Return bmp
        End Function

        ''' A PrintDocument that prints the pages.
        Public Function MakePrintDocument() As PrintDocument
            Dim pd As New PrintDocument, i = 0
            AddHandler pd.BeginPrint, Sub(s, e)
                                          If Not _generated Then Generate()
                                          i = 0
                                          ' Mono's printer surface takes its paper and orientation from the default page settings.
                                          Dim ps = Pages(0).Layout.PageSettings
                                          Dim paper = pd.PrinterSettings.PaperSizes.Cast(Of PaperSize)().FirstOrDefault(Function(p) p.Kind = ps.PaperKind)
                                          If paper IsNot Nothing Then pd.DefaultPageSettings.PaperSize = paper
                                          pd.DefaultPageSettings.Landscape = ps.Landscape
                                      End Sub
            AddHandler pd.QueryPageSettings, Sub(s, e) If i < Pages.Count Then e.PageSettings.Landscape = Pages(i).Layout.PageSettings.Landscape
            ' Mono sends CUPS the settings as they end: "landscape" there turns the pages after the first upright.
            AddHandler pd.EndPrint, Sub(s, e) pd.DefaultPageSettings.Landscape = False
            AddHandler pd.PrintPage, Sub(s, e)
                                         ' A printer's page, not a preview's, takes its text in points.
                                         RenderObject.TextDpi = If(pd.PrintController.IsPreview, 0, 72)
                                         DrawPage(e.Graphics, i, -e.PageSettings.HardMarginX / 100, -e.PageSettings.HardMarginY / 100)
                                         RenderObject.TextDpi = 0
                                         i += 1
                                         e.HasMorePages = i < Pages.Count
                                     End Sub
            Return pd
        End Function

        Public Sub Print(settings As PrinterSettings, showProgress As Boolean)
            ' showProgress is ignored and the standard controller shows no progress window,
            ' whereas ComponentOne shows a progress dialog when it is true.
            Using pd = MakePrintDocument()
                If settings IsNot Nothing Then pd.PrinterSettings = settings
                pd.PrintController = New StandardPrintController
                pd.Print()
            End Using
        End Sub

        ''' Writes the document as a PDF file, one page image per page.
        Public Sub Export(fileName As String, showOptions As Boolean)
            ' showOptions is ignored and the output is always PDF, whatever the file's extension.
            ' ComponentOne picks the export format from the extension, can show an options dialog,
            ' and writes text as text rather than as 200 dpi bitmaps.
            If Not _generated Then Generate()
            Using pdf As New PdfSharp.Pdf.PdfDocument
                For i = 0 To Pages.Count - 1
                    Dim sz = Pages(i).Layout.PageSettings.PageSize
                    Dim pg = pdf.AddPage()
                    pg.Width = PdfSharp.Drawing.XUnit.FromInch(sz.Width) : pg.Height = PdfSharp.Drawing.XUnit.FromInch(sz.Height)
                    Using bmp = RenderPage(i, 200), ms As New IO.MemoryStream
                        bmp.Save(ms, Imaging.ImageFormat.Png)
                        ms.Position = 0
                        Using xg = PdfSharp.Drawing.XGraphics.FromPdfPage(pg), img = PdfSharp.Drawing.XImage.FromStream(ms)
                            xg.DrawImage(img, 0, 0, pg.Width.Point, pg.Height.Point)
                        End Using
                    End Using
                Next
                pdf.Save(fileName)
            End Using
        End Sub
    End Class

End Namespace

Namespace C1.C1Preview.Export
    ''' Export formats of a document (C1.C1Preview.Export).
    Public Enum ExportFormat
        Pdf
    End Enum
End Namespace

Namespace C1.C1Preview.RenderObjects
    ''' Placeholder of the render-object namespace the forms import (C1.C1Preview.RenderObjects).
    Public Class RenderObjectsInfo
    End Class
End Namespace
