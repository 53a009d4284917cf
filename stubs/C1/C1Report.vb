' Stand-in for the ComponentOne report engine (namespace C1.C1Report): C1Report reads named report
' definitions (fields with text, picture, font, colour and position in twips) from an XML file and
' prints or renders them. Also holds the imported-only namespace C1.Win.C1Report.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Xml

Namespace C1.C1Report

    ''' A font whose parts can be changed one by one.
    Public Class FieldFont
        Public Property Name As String = "Arial"
        Public Property Size As Single = 10
        Public Property Bold As Boolean
        Public Property Italic As Boolean
        Public Property Underline As Boolean
        Friend Function ToFont() As Font
            Return New Font(Name, Size, CType(If(Bold, 1, 0) Or If(Italic, 2, 0) Or If(Underline, 4, 0), FontStyle))
        End Function
    End Class

    Public Class Field
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Picture As Object
        Public Property ForeColor As Color = Color.Black
        Public Property Font As New FieldFont
        Public Property Left As Double
        Public Property Top As Double
        Public Property Width As Double = 2880
        Public Property Height As Double = 300
    End Class

    Public Class FieldCollection
        Inherits List(Of Field)
        Default Public Overloads ReadOnly Property Item(name As String) As Field
            Get
                Dim f = Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then Throw New ArgumentException("No field " & name)
                Return f
            End Get
        End Property
    End Class

    Public Class C1Report
        Inherits Component
        Implements ISupportInitialize

        Public Property ReportName As String = ""
        Public Property ReportDefinition As String
        Public Property DisposeC1Document As Boolean
        Public Property Landscape As Boolean
        Public Property PaperWidth As Double = 12240
        Public Property PaperHeight As Double = 15840
        Public ReadOnly Property Fields As New FieldCollection

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Shared Function Reports(fileName As String) As IEnumerable(Of XmlElement)
            Dim d As New XmlDocument
            d.Load(fileName)
            Return d.SelectNodes("/Reports/Report").Cast(Of XmlElement)()
        End Function

        Public Shared Function GetReportInfo(fileName As String) As String()
            Return Reports(fileName).Select(Function(r) r.GetAttribute("Name")).ToArray()
        End Function

        ''' Reads the report of that name: <Report Name= PaperWidth= PaperHeight= Landscape=><Field Name= Text= Left= Top= Width= Height= Font= FontSize= Bold= /></Report>
        Public Sub Load(fileName As String, reportName As String)
            ' Only the report name, paper size, Landscape and each field's text, position, size,
            ' font name, font size and bold are read. Colour, italic, underline and picture keep
            ' Field's defaults, whereas ComponentOne's Load restores the whole report definition.
            Dim r = Reports(fileName).FirstOrDefault(Function(x) String.Equals(x.GetAttribute("Name"), reportName, StringComparison.OrdinalIgnoreCase))
            If r Is Nothing Then Throw New ArgumentException("Report " & reportName & " not found in " & fileName)
            FromXml(r)
        End Sub

        Private Sub FromXml(r As XmlElement)
            ReportName = r.GetAttribute("Name")
            Dim num = Function(e As XmlElement, a As String, d As Double) If(e.HasAttribute(a), Double.Parse(e.GetAttribute(a), Globalization.CultureInfo.InvariantCulture), d)
            PaperWidth = num(r, "PaperWidth", 12240) : PaperHeight = num(r, "PaperHeight", 15840)
            Landscape = r.GetAttribute("Landscape") = "True"
            Fields.Clear()
            For Each e As XmlElement In r.SelectNodes("Field")
                Fields.Add(New Field With {.Name = e.GetAttribute("Name"), .Text = e.GetAttribute("Text"), .Left = num(e, "Left", 0), .Top = num(e, "Top", 0),
                    .Width = num(e, "Width", 2880), .Height = num(e, "Height", 300),
                    .Font = New FieldFont With {.Name = If(e.HasAttribute("Font"), e.GetAttribute("Font"), "Arial"), .Size = CSng(num(e, "FontSize", 10)), .Bold = e.GetAttribute("Bold") = "True"}})
            Next
        End Sub

        ''' Takes the other report as it stands, edits included.
        Public Sub CopyFrom(other As C1Report)
            ' The copy goes through Save and FromXml, so only what Save writes carries over.
            ' Pictures, colours, italic and underline of the other report's fields are dropped
            ' here, unlike ComponentOne's CopyFrom.
            Dim sb As New System.Text.StringBuilder
            Using w = XmlWriter.Create(sb)
                other.Save(w)
            End Using
            Dim d As New XmlDocument
            d.LoadXml(sb.ToString())
            FromXml(d.DocumentElement)
        End Sub

        ''' Writes the report as Load reads it.
        Public Sub Save(w As XmlWriter)
            Dim inv = Globalization.CultureInfo.InvariantCulture
            w.WriteStartElement("Report")
            w.WriteAttributeString("Name", ReportName)
            w.WriteAttributeString("PaperWidth", PaperWidth.ToString(inv)) : w.WriteAttributeString("PaperHeight", PaperHeight.ToString(inv))
            w.WriteAttributeString("Landscape", Landscape.ToString())
            For Each f In Fields
                w.WriteStartElement("Field")
                w.WriteAttributeString("Name", f.Name) : w.WriteAttributeString("Text", f.Text)
                w.WriteAttributeString("Left", f.Left.ToString(inv)) : w.WriteAttributeString("Top", f.Top.ToString(inv))
                w.WriteAttributeString("Width", f.Width.ToString(inv)) : w.WriteAttributeString("Height", f.Height.ToString(inv))
                w.WriteAttributeString("Font", f.Font.Name) : w.WriteAttributeString("FontSize", f.Font.Size.ToString(inv))
                w.WriteAttributeString("Bold", f.Font.Bold.ToString())
                w.WriteEndElement()
            Next
            w.WriteEndElement()
        End Sub

        ' Draws the fields; positions and sizes are twips from the page corner.
        Private Sub DrawPage(g As Graphics)
            g.PageUnit = GraphicsUnit.Inch
            For Each f In Fields
                Dim r As New RectangleF(CSng(f.Left / 1440), CSng(f.Top / 1440), CSng(f.Width / 1440), CSng(f.Height / 1440))
                Dim img = TryCast(f.Picture, Image)
                If img IsNot Nothing Then
                    g.DrawImage(img, r)
                ElseIf Not String.IsNullOrEmpty(f.Text) Then
                    Using fn = f.Font.ToFont(), b As New SolidBrush(f.ForeColor)
                        C1.C1Preview.RenderObject.DrawString(g, f.Text, fn, b, r, StringFormat.GenericDefault)
                    End Using
                End If
            Next
        End Sub

        ''' <summary>
        ''' Render does nothing in this stub, while ComponentOne's Render renders the report; here
        ''' the fields are drawn only when Document prints.
        ''' </summary>
        Public Sub Render()
        End Sub

        Public Function GetPageCount() As Integer
            ' This stub always gives 1 here, in place of the number of rendered pages.
            Return 1
        End Function

        ''' The report as a PrintDocument of one page.
        Public ReadOnly Property Document As PrintDocument
            Get
                Dim pd As New PrintDocument
                pd.DefaultPageSettings.Landscape = Landscape
                pd.DefaultPageSettings.PaperSize = New PaperSize(ReportName, CInt(PaperWidth / 14.4), CInt(PaperHeight / 14.4))
                pd.PrintController = New StandardPrintController
                AddHandler pd.PrintPage, Sub(s, e)
                                             e.Graphics.TranslateTransform(-e.PageSettings.HardMarginX / 100.0F, -e.PageSettings.HardMarginY / 100.0F)
                                             C1.C1Preview.RenderObject.TextDpi = If(pd.PrintController.IsPreview, 0, 72)
                                             DrawPage(e.Graphics)
                                             C1.C1Preview.RenderObject.TextDpi = 0
                                         End Sub
                Return pd
            End Get
        End Property
    End Class

End Namespace

Namespace C1.Win.C1Report
    ''' Placeholder of the imported-only namespace C1.Win.C1Report.
    Public Class C1ReportInfo
    End Class
End Namespace
