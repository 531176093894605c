' Stand-in for ComponentOne's report engine C1.Win.C1Report (the C1Report component), which no
' package registry serves. Written from what TimeSheetForProject's month report screens call:
' ReportDefinition, ReportName, DataSource.Recordset, Groups(i).Name and Document.
'
' Definition format (ReportDefinition is the inner XML of a layout file's <Reports> element, so it
' holds one or more <Report> elements):
'
'   <Report Name="MonthReport" Title="Hours per task" Period="Start" Sort="TaskName">
'     <Group Name="ProjectName" Caption="Project"/>
'     <Field Name="TaskName" Caption="Task" Width="3"/>
'     <Field Name="ActualWork" Caption="Hours" Width="1" Format="0.00"/>
'     <Total Field="ActualWork"/>
'   </Report>
'
'   Report  Name: chosen by ReportName; when no report has that name the first one is used.
'           Title: printed at the top of the first page and in each page footer.
'           Period (optional): column whose text, taken from the first row, is printed under the title.
'           Sort (optional): DataView sort expression for the rows inside the groups.
'   Group   Name: column the rows are grouped by (several Groups nest, outer first); each group gets a
'           header line "Caption: value" and, if there are Totals, a subtotal line.
'   Field   Name: column shown; Caption: its heading; Width: relative share of the line (default 1);
'           Format: .NET format string for the value (e.g. 0.00, dd-MM-yyyy; 0.00;-0.00;'' also leaves
'           zero blank). Null values print blank. Numeric columns are right-aligned.
'   Total   Field: a shown Field whose values are summed per group and for the whole report.
'
' Document is a PrintDocument: page 1 starts with the title and period, every page with the column
' headings and ends with a footer "title ... Page n of m"; after each group a subtotal line, at the
' end a grand total line.
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing.Printing
Imports System.Linq
Imports System.Xml

Namespace C1.Win.C1Report

    Public Class C1Report
        Inherits Component
        Implements ISupportInitialize

        Private _definition As String = ""
        Private _reports As New List(Of ReportDef)
        Private ReadOnly _source As New DataSource()

        Public Property ReportName As String = ""

        ''' <summary>The report element(s); parsed when set, so a malformed definition fails here.</summary>
        Public Property ReportDefinition As String
            Get
                Return _definition
            End Get
            Set(value As String)
                Dim doc As New XmlDocument()
                doc.LoadXml("<Reports>" & value & "</Reports>")
                Dim list As New List(Of ReportDef)
                For Each node As XmlElement In doc.DocumentElement.SelectNodes("Report")
                    list.Add(New ReportDef(node))
                Next
                _reports = list
                _definition = value
            End Set
        End Property

        Public ReadOnly Property DataSource As DataSource
            Get
                Return _source
            End Get
        End Property

        Public ReadOnly Property Groups As GroupCollection
            Get
                Dim def As ReportDef = CurrentReport(False)
                Return New GroupCollection(If(def Is Nothing, New List(Of Group), def.Groups))
            End Get
        End Property

        ''' <summary>A new printable document built from the definition and the current recordset.</summary>
        Public ReadOnly Property Document As PrintDocument
            Get
                Dim table As DataTable
                If TypeOf _source.Recordset Is DataTable Then
                    table = DirectCast(_source.Recordset, DataTable)
                ElseIf TypeOf _source.Recordset Is DataView Then
                    table = DirectCast(_source.Recordset, DataView).ToTable()
                Else
                    Throw New InvalidOperationException("The report has no data: DataSource.Recordset must be a DataTable or DataView.")
                End If
                Return New ReportDocument(CurrentReport(True), table)
            End Get
        End Property

        Private Function CurrentReport(required As Boolean) As ReportDef
            For Each r As ReportDef In _reports
                If String.Equals(r.Name, ReportName, StringComparison.OrdinalIgnoreCase) Then Return r
            Next
            If _reports.Count > 0 Then Return _reports(0)
            If required Then Throw New InvalidOperationException("The report definition holds no <Report> element.")
            Return Nothing
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class DataSource
        ''' <summary>The rows to report: a DataTable (or DataView).</summary>
        Public Property Recordset As Object
    End Class

    Public Class Group
        Public ReadOnly Property Name As String
        Friend ReadOnly Property Caption As String

        Friend Sub New(name As String, caption As String)
            Me.Name = name
            Me.Caption = caption
        End Sub
    End Class

    Public Class GroupCollection
        Inherits ObjectModel.ReadOnlyCollection(Of Group)

        Friend Sub New(list As IList(Of Group))
            MyBase.New(list)
        End Sub
    End Class

    Friend Class FieldDef
        Public Name, Caption, Format As String
        Public Width As Single
    End Class

    ''' <summary>One parsed Report element.</summary>
    Friend Class ReportDef
        Public Name, Title, Period, Sort As String
        Public ReadOnly Groups As New List(Of Group)
        Public ReadOnly Fields As New List(Of FieldDef)
        Public ReadOnly Totals As New List(Of Integer)   ' indexes into Fields

        Public Sub New(node As XmlElement)
            Name = node.GetAttribute("Name")
            Title = node.GetAttribute("Title")
            Period = node.GetAttribute("Period")
            Sort = node.GetAttribute("Sort")
            For Each g As XmlElement In node.SelectNodes("Group")
                Groups.Add(New Group(Required(g, "Name"), g.GetAttribute("Caption")))
            Next
            For Each f As XmlElement In node.SelectNodes("Field")
                Dim fd As New FieldDef With {.Name = Required(f, "Name"), .Caption = f.GetAttribute("Caption"),
                                             .Format = f.GetAttribute("Format"), .Width = 1}
                If f.HasAttribute("Width") Then fd.Width = Single.Parse(f.GetAttribute("Width"), Globalization.CultureInfo.InvariantCulture)
                Fields.Add(fd)
            Next
            For Each t As XmlElement In node.SelectNodes("Total")
                Dim index As Integer = Fields.FindIndex(Function(fd) fd.Name = t.GetAttribute("Field"))
                If index < 0 Then Throw New XmlException("Report '" & Name & "': Total '" & t.GetAttribute("Field") & "' is not one of its Fields.")
                Totals.Add(index)
            Next
            If Fields.Count = 0 Then Throw New XmlException("Report '" & Name & "' has no Field.")
        End Sub

        Private Function Required(e As XmlElement, attribute As String) As String
            If e.GetAttribute(attribute) = "" Then Throw New XmlException("Report '" & Name & "': <" & e.Name & "> needs " & attribute & ".")
            Return e.GetAttribute(attribute)
        End Function
    End Class

    Friend Enum LineKind
        Title
        Period
        GroupHeader
        Detail
        Subtotal
        GrandTotal
    End Enum

    Friend Class ReportLine
        Public Kind As LineKind
        Public Text As String       ' title, period, group header or total label
        Public Cells As String()    ' one per field, for details and totals
        Public Level As Integer     ' group nesting level
    End Class

    ''' <summary>The built report: its lines, split into pages of the page size when printing starts.</summary>
    Friend Class ReportDocument
        Inherits PrintDocument

        Private ReadOnly _def As ReportDef
        Private ReadOnly _lines As New List(Of ReportLine)
        Private ReadOnly _rightAlign As Boolean()
        Private _pages As List(Of List(Of ReportLine))
        Private _printing As Integer
        Private ReadOnly _font As New Font(FontFamily.GenericSansSerif, 9)
        Private ReadOnly _bold As New Font(FontFamily.GenericSansSerif, 9, FontStyle.Bold)
        Private ReadOnly _titleFont As New Font(FontFamily.GenericSansSerif, 14, FontStyle.Bold)
        Private ReadOnly _smallFont As New Font(FontFamily.GenericSansSerif, 7.5F)

        Friend Sub New(def As ReportDef, table As DataTable)
            _def = def
            DocumentName = If(def.Title <> "", def.Title, def.Name)
            Dim cols As New List(Of String)
            For Each g As Group In def.Groups : cols.Add(g.Name) : Next
            For Each f As FieldDef In def.Fields : cols.Add(f.Name) : Next
            If def.Period <> "" Then cols.Add(def.Period)
            For Each c As String In cols
                If Not table.Columns.Contains(c) Then Throw New InvalidOperationException("Report '" & def.Name & "': the data has no column '" & c & "'.")
            Next
            ReDim _rightAlign(def.Fields.Count - 1)
            For i As Integer = 0 To def.Fields.Count - 1
                Dim t As Type = table.Columns(def.Fields(i).Name).DataType
                _rightAlign(i) = t.IsPrimitive OrElse t Is GetType(Decimal)
            Next
            BuildLines(table)
        End Sub

        Private Sub BuildLines(table As DataTable)
            Dim view As New DataView(table)
            Dim sort As New List(Of String)
            For Each g As Group In _def.Groups : sort.Add("[" & g.Name & "]") : Next
            If _def.Sort <> "" Then sort.Add(_def.Sort)
            view.Sort = String.Join(", ", sort)

            Dim levels As Integer = _def.Groups.Count
            Dim sums(levels)() As Decimal, seen(levels)() As Boolean   ' index levels is the grand total
            For l As Integer = 0 To levels
                sums(l) = New Decimal(_def.Totals.Count - 1) {} : seen(l) = New Boolean(_def.Totals.Count - 1) {}
            Next
            Dim keys(levels - 1) As Object, labels(levels - 1) As String

            _lines.Add(New ReportLine With {.Kind = LineKind.Title, .Text = _def.Title})
            If _def.Period <> "" AndAlso view.Count > 0 Then
                _lines.Add(New ReportLine With {.Kind = LineKind.Period, .Text = "Period: " & Text(view(0)(_def.Period), "")})
            End If

            For r As Integer = 0 To view.Count - 1
                Dim row As DataRowView = view(r)
                ' The outermost group whose value changed: close the groups inside it, open new ones.
                Dim changed As Integer = If(r = 0, 0, levels)
                For l As Integer = 0 To levels - 1
                    If r > 0 AndAlso Not Object.Equals(keys(l), row(_def.Groups(l).Name)) Then changed = l : Exit For
                Next
                If r > 0 Then
                    For l As Integer = levels - 1 To changed Step -1
                        AddTotalLine(LineKind.Subtotal, "Total " & labels(l), l, sums(l), seen(l))
                    Next
                End If
                For l As Integer = changed To levels - 1
                    keys(l) = row(_def.Groups(l).Name)
                    labels(l) = Text(keys(l), "")
                    Dim caption As String = _def.Groups(l).Caption
                    _lines.Add(New ReportLine With {.Kind = LineKind.GroupHeader, .Level = l,
                                                    .Text = If(caption = "", labels(l), caption & ": " & labels(l))})
                Next
                Dim cells(_def.Fields.Count - 1) As String
                For f As Integer = 0 To cells.Length - 1
                    cells(f) = Text(row(_def.Fields(f).Name), _def.Fields(f).Format)
                Next
                _lines.Add(New ReportLine With {.Kind = LineKind.Detail, .Cells = cells, .Level = levels})
                For t As Integer = 0 To _def.Totals.Count - 1
                    Dim v As Object = row(_def.Fields(_def.Totals(t)).Name)
                    If v IsNot Nothing AndAlso Not IsDBNull(v) Then
                        For l As Integer = 0 To levels
                            sums(l)(t) += Convert.ToDecimal(v) : seen(l)(t) = True
                        Next
                    End If
                Next
            Next
            If view.Count > 0 Then
                For l As Integer = levels - 1 To 0 Step -1
                    AddTotalLine(LineKind.Subtotal, "Total " & labels(l), l, sums(l), seen(l))
                Next
            End If
            AddTotalLine(LineKind.GrandTotal, "Grand total", 0, sums(levels), seen(levels))
        End Sub

        ''' <summary>Adds a total line (if the report has totals) and resets its sums.</summary>
        Private Sub AddTotalLine(kind As LineKind, label As String, level As Integer, sums As Decimal(), seen As Boolean())
            If _def.Totals.Count = 0 Then Return
            Dim cells(_def.Fields.Count - 1) As String
            For t As Integer = 0 To _def.Totals.Count - 1
                Dim f As Integer = _def.Totals(t)
                cells(f) = If(seen(t), Text(sums(t), _def.Fields(f).Format), "")
                sums(t) = 0 : seen(t) = False
            Next
            _lines.Add(New ReportLine With {.Kind = kind, .Text = label, .Cells = cells, .Level = level})
        End Sub

        ''' <summary>A value as printed: null and DBNull give blank.</summary>
        Private Shared Function Text(value As Object, format As String) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If format <> "" AndAlso TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(format, Nothing)
            Return value.ToString()
        End Function

        Private Function LineHeight(kind As LineKind) As Single
            Select Case kind
                Case LineKind.Title : Return _titleFont.GetHeight(100) * 1.4F
                Case LineKind.GroupHeader : Return _bold.GetHeight(100) * 1.8F
                Case LineKind.Subtotal, LineKind.GrandTotal : Return _bold.GetHeight(100) * 1.8F
                Case Else : Return _font.GetHeight(100) * 1.4F
            End Select
        End Function

        Private ReadOnly Property HeadingHeight As Single
            Get
                Return _bold.GetHeight(100) * 1.8F
            End Get
        End Property

        Private ReadOnly Property FooterHeight As Single
            Get
                Return _smallFont.GetHeight(100) * 2
            End Get
        End Property

        Private Shared Function IsTop(line As ReportLine) As Boolean
            Return line.Kind = LineKind.Title OrElse line.Kind = LineKind.Period
        End Function

        ''' <summary>Splits the lines into pages; the column headings start each page's body.</summary>
        Private Sub Paginate(settings As PageSettings)
            Dim m As Margins = settings.Margins
            Dim paper As PaperSize = settings.PaperSize
            Dim available As Single = If(settings.Landscape, paper.Width, paper.Height) - m.Top - m.Bottom - FooterHeight
            Dim pages As New List(Of List(Of ReportLine))
            Dim page As New List(Of ReportLine)
            Dim y As Single = 0
            For i As Integer = 0 To _lines.Count - 1
                Dim line As ReportLine = _lines(i)
                Dim need As Single = LineHeight(line.Kind)
                If Not IsTop(line) AndAlso Not page.Exists(Function(p) Not IsTop(p)) Then need += HeadingHeight
                ' A group header stays with the line after it.
                If line.Kind = LineKind.GroupHeader AndAlso i + 1 < _lines.Count Then need += LineHeight(_lines(i + 1).Kind)
                If y + need > available AndAlso page.Exists(Function(p) Not IsTop(p)) Then
                    pages.Add(page)
                    page = New List(Of ReportLine)
                    y = 0
                End If
                If Not IsTop(line) AndAlso Not page.Exists(Function(p) Not IsTop(p)) Then y += HeadingHeight
                page.Add(line)
                y += LineHeight(line.Kind)
            Next
            pages.Add(page)
            _pages = pages
        End Sub

        Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            Paginate(DefaultPageSettings)
            _printing = 0
        End Sub

        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not TypeOf PrintController Is PreviewPrintController Then
                ' Mono's printer output drops text: the page goes to the printer as a picture, two
                ' pixels per 1/100 inch.
                Using picture As New Bitmap(e.PageBounds.Width * 2, e.PageBounds.Height * 2), g As Graphics = Graphics.FromImage(picture)
                    g.Clear(Color.White)
                    g.ScaleTransform(2, 2)
                    DrawPage(g, e.MarginBounds)
                    e.Graphics.DrawImage(picture, e.PageBounds)
                End Using
            Else
                DrawPage(e.Graphics, e.MarginBounds)
            End If
            _printing += 1
            e.HasMorePages = _printing < _pages.Count
        End Sub

        ''' <summary>Draws page _printing: its lines, the column headings and the footer.</summary>
        Private Sub DrawPage(g As Graphics, area As Rectangle)
            Dim y As Single = area.Top
            Dim headingDone As Boolean = False
            Dim x(_def.Fields.Count) As Single   ' column edges
            Dim weight As Single = 0
            For Each f As FieldDef In _def.Fields : weight += f.Width : Next
            x(0) = area.Left
            For i As Integer = 0 To _def.Fields.Count - 1
                x(i + 1) = x(i) + area.Width * _def.Fields(i).Width / weight
            Next

            Using sf As New StringFormat(StringFormatFlags.NoWrap), pen As New Pen(Color.Black, 1), shade As New SolidBrush(Color.Gainsboro)
                sf.Trimming = StringTrimming.EllipsisCharacter
                sf.LineAlignment = StringAlignment.Center
                For Each line As ReportLine In _pages(_printing)
                    Dim h As Single = LineHeight(line.Kind)
                    If Not IsTop(line) AndAlso Not headingDone Then
                        ' Column headings, underlined.
                        For i As Integer = 0 To _def.Fields.Count - 1
                            sf.Alignment = If(_rightAlign(i), StringAlignment.Far, StringAlignment.Near)
                            g.DrawString(_def.Fields(i).Caption, _bold, Brushes.Black, New RectangleF(x(i) + 2, y, x(i + 1) - x(i) - 4, HeadingHeight), sf)
                        Next
                        g.DrawLine(pen, area.Left, y + HeadingHeight - 2, area.Right, y + HeadingHeight - 2)
                        y += HeadingHeight
                        headingDone = True
                    End If
                    sf.Alignment = StringAlignment.Near
                    Select Case line.Kind
                        Case LineKind.Title
                            g.DrawString(line.Text, _titleFont, Brushes.Black, New RectangleF(area.Left, y, area.Width, h), sf)
                        Case LineKind.Period
                            g.DrawString(line.Text, _font, Brushes.Black, New RectangleF(area.Left, y, area.Width, h), sf)
                        Case LineKind.GroupHeader
                            Dim indent As Single = line.Level * 15
                            g.FillRectangle(shade, area.Left + indent, y + h * 0.2F, area.Width - indent, h * 0.75F)
                            g.DrawString(line.Text, _bold, Brushes.Black, New RectangleF(area.Left + indent + 2, y + h * 0.2F, area.Width - indent - 4, h * 0.75F), sf)
                        Case Else
                            Dim total As Boolean = line.Kind <> LineKind.Detail
                            Dim font As Font = If(total, _bold, _font)
                            Dim top As Single = If(total, y + h * 0.2F, y)
                            Dim cellHeight As Single = If(total, h * 0.75F, h)
                            If total Then
                                ' The label spans the columns before the first total (the whole line
                                ' if the first column is a total: numbers sit on the right).
                                Dim labelWidth As Single = x(_def.Totals.Min()) - area.Left
                                If labelWidth < 20 Then labelWidth = area.Width
                                g.DrawString(line.Text, font, Brushes.Black, New RectangleF(area.Left + 2, top, labelWidth - 4, cellHeight), sf)
                            End If
                            For i As Integer = 0 To _def.Fields.Count - 1
                                If line.Cells(i) Is Nothing Then Continue For
                                sf.Alignment = If(_rightAlign(i), StringAlignment.Far, StringAlignment.Near)
                                g.DrawString(line.Cells(i), font, Brushes.Black, New RectangleF(x(i) + 2, top, x(i + 1) - x(i) - 4, cellHeight), sf)
                                If total Then
                                    g.DrawLine(pen, x(i) + 2, top, x(i + 1) - 2, top)
                                    If line.Kind = LineKind.GrandTotal Then g.DrawLine(pen, x(i) + 2, top + 2, x(i + 1) - 2, top + 2)
                                End If
                            Next
                    End Select
                    y += h
                Next
                ' Footer: report title and page number.
                Dim footer As New RectangleF(area.Left, area.Bottom - FooterHeight, area.Width, FooterHeight)
                g.DrawLine(pen, area.Left, footer.Top, area.Right, footer.Top)
                sf.Alignment = StringAlignment.Near
                g.DrawString(DocumentName, _smallFont, Brushes.Black, footer, sf)
                sf.Alignment = StringAlignment.Far
                g.DrawString("Page " & (_printing + 1) & " of " & _pages.Count, _smallFont, Brushes.Black, footer, sf)
            End Using
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                _font.Dispose() : _bold.Dispose() : _titleFont.Dispose() : _smallFont.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
