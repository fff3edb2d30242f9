' Stand-in for the program's spreadsheet control (namespaces FarPoint.*), written from the program's calls.
' This file: the sheet model (cells, rows, columns, sheets), cell types, borders, ranges, print settings,
' chart placeholders and the XML format used by Save/Open and the Serializer.
Imports System.Drawing
Imports System.Globalization
Imports System.Xml
Imports System.Xml.Linq
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win

    ''' <summary>
    ''' Holds a sheet model whose rows, columns and cells each keep a Store that is created only
    ''' when something is written, so untouched rows stay Nothing in RowStores. A cell's displayed
    ''' formatting is built by overlaying the default column, the default row, then its column, its
    ''' row and the cell itself. Values set as text are parsed into numbers, dates or option indexes
    ''' according to the cell type in effect. Every change goes through SheetView.Changed, which
    ''' tells the owning FpSpread. SpreadXml writes and reads the whole model as XML for saving,
    ''' opening and copying a sheet through the Serializer.
    ''' </summary>
    Public Interface IBorder
    End Interface

    Public Class LineBorder
        Implements IBorder
        Friend ReadOnly Color As Color, Thickness As Integer, Left, Top, Right, Bottom As Boolean
        Public Sub New(color As Color)
            Me.New(color, 1, True, True, True, True)
        End Sub
        Public Sub New(color As Color, thickness As Integer, left As Boolean, top As Boolean, right As Boolean, bottom As Boolean)
            Me.Color = color : Me.Thickness = thickness
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub
    End Class

    Public Enum ComplexBorderSideStyle
        None = 0
        ''' <summary>
        ''' This stub defines only None and DoubleLine, while Spread's ComplexBorderSideStyle also
        ''' has single-line styles such as thin, medium and thick lines.
        ''' </summary>
        DoubleLine = 1
    End Enum

    Public Class ComplexBorderSide
        Friend ReadOnly Style As ComplexBorderSideStyle
        Public Sub New(style As ComplexBorderSideStyle)
            Me.Style = style
        End Sub
    End Class

    Public Class ComplexBorder
        Implements IBorder
        Friend ReadOnly Left, Top, Right, Bottom As ComplexBorderSide
        Public Sub New(side As ComplexBorderSide)
            Me.New(side, side, side, side)
        End Sub
        Public Sub New(left As ComplexBorderSide, top As ComplexBorderSide, right As ComplexBorderSide, bottom As ComplexBorderSide)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub
    End Class

    ''' <summary>Copies one sheet through the stand-in's XML (a deep, independent copy).</summary>
    Public Class Serializer
        ''' <summary>
        ''' Only a SheetView can be written here, because any other object fails the DirectCast.
        ''' Spread's Serializer also writes other kinds of object.
        ''' </summary>
        Public Shared Function GetObjectXml(obj As Object, name As String) As String
            Return New XElement(XmlConvert.EncodeName(name), Spread.SpreadXml.WriteSheet(DirectCast(obj, Spread.SheetView))).ToString()
        End Function
        ''' <summary>
        ''' The type and name arguments are ignored in this stub. The first Sheet child of the root
        ''' is read whatever the root is called, whereas Spread uses these arguments to pick what it
        ''' loads.
        ''' </summary>
        Public Shared Function LoadObjectXml(type As Type, xml As String, name As String) As Object
            Return Spread.SpreadXml.ReadSheet(XElement.Parse(xml).Element("Sheet"))
        End Function
    End Class

End Namespace

Namespace FarPoint.Win.Spread.CellType

    Public MustInherit Class BaseCellType
        Friend MustOverride Function ToXml() As XElement
    End Class

    Public Class GeneralCellType
        Inherits BaseCellType
        Friend Overrides Function ToXml() As XElement
            Return New XElement("GeneralCellType")
        End Function
    End Class

    Public Class NumberCellType
        Inherits BaseCellType
        Public Property DecimalPlaces As Integer = 2
        ''' <summary>
        ''' MaximumValue and MinimumValue are only stored and saved in this stub. SetText and Format
        ''' never check them, so out-of-range numbers are kept as entered, whereas Spread's
        ''' NumberCellType limits entry to this range.
        ''' </summary>
        Public Property MaximumValue As Double = 99999999999999.0
        Public Property MinimumValue As Double = -99999999999999.0
        Public Property Separator As String = ","
        Public Property ShowSeparator As Boolean
        Friend Function Format(d As Double) As String
            Dim nf = DirectCast(CultureInfo.CurrentCulture.NumberFormat.Clone(), NumberFormatInfo)
            nf.NumberGroupSeparator = If(Separator, ",")
            Return d.ToString(If(ShowSeparator, "N", "F") & Math.Max(0, DecimalPlaces), nf)
        End Function
        Friend Overrides Function ToXml() As XElement
            Return New XElement("NumberCellType", New XAttribute("decimalPlaces", DecimalPlaces), New XAttribute("separator", If(Separator, "")),
                New XAttribute("showSeparator", ShowSeparator), New XAttribute("minimum", MinimumValue.ToString("R", CultureInfo.InvariantCulture)),
                New XAttribute("maximum", MaximumValue.ToString("R", CultureInfo.InvariantCulture)))
        End Function
    End Class

    Public Class MultiOptionCellType
        Inherits BaseCellType
        Public Property Items As String() = New String() {}
        Friend Overrides Function ToXml() As XElement
            Return New XElement("MultiOptionCellType", From s In If(Items, New String() {}) Select New XElement("Item", s))
        End Function
    End Class

End Namespace

Namespace FarPoint.Win.Spread.Model

    Public Enum ReferenceStyle
        A1 = 0
        R1C1 = 1
    End Enum

    Public Class CellRange
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property RowCount As Integer
        Public ReadOnly Property ColumnCount As Integer
        Public Sub New(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Me.Row = row : Me.Column = column : Me.RowCount = rowCount : Me.ColumnCount = columnCount
        End Sub
    End Class

End Namespace

Namespace FarPoint.Excel
    <Flags> Public Enum ExcelSaveFlags
        ''' <summary>
        ''' This stub defines only these two flags, while Spread's ExcelSaveFlags has more, such as
        ''' UseOOXMLFormat.
        ''' </summary>
        NoFlagsSet = 0
        SaveAsFiltered = 1
    End Enum
End Namespace

Namespace FarPoint.Win.Chart
    ' Compile-only: used by the LifeCycleCost form, which nothing creates.
    Public Class LabelArea
        Public Property Text As String
    End Class
    Public Class StackedBarSeries
    End Class
    Public Class ChartModel
        Public ReadOnly Property LabelAreas As New List(Of LabelArea)
    End Class
End Namespace


Namespace FarPoint.Win.Spread

    Public Enum CellHorizontalAlignment
        General = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum CellVerticalAlignment
        General = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum

    Public Enum BorderCollapse
        Separate = 0
        Collapse = 1
    End Enum

    Public Enum PrintOrientation
        Auto = 0
        Portrait = 1
        Landscape = 2
    End Enum

    Public Enum PrintHeader
        [Inherit] = 0
        Show = 1
        Hide = 2
    End Enum

    ''' <summary>Page margins in hundredths of an inch.</summary>
    Public Class PrintMargin
        Public Property Left As Integer = 50
        Public Property Right As Integer = 50
        Public Property Top As Integer = 50
        Public Property Bottom As Integer = 50
    End Class

    Public Class PrintInfo
        Public Property Margin As New PrintMargin
        Public Property Orientation As PrintOrientation = PrintOrientation.Auto
        Public Property ShowColumnHeader As PrintHeader = PrintHeader.Show
        Public Property ShowRowHeader As PrintHeader = PrintHeader.Show
        Public Property ShowGrid As Boolean = True
        Public Property ShowShadows As Boolean = True
        Public Property ZoomFactor As Single = 1.0F
        Public Property ShowPrintDialog As Boolean
    End Class

    ''' <summary>Compile-only chart placeholder (charts are not drawn).</summary>
    Public Class SpreadChart
        Public Property Model As New FarPoint.Win.Chart.ChartModel
    End Class

    Public Class SpreadChartCollection
        Private ReadOnly items As New List(Of SpreadChart)
        Default Public ReadOnly Property Item(index As Integer) As SpreadChart
            Get
                Return items(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Friend Sub Add(chart As SpreadChart)
            items.Add(chart)
        End Sub
        Public Sub Remove(chart As SpreadChart)
            items.Remove(chart)
        End Sub
    End Class

    ''' <summary>Values and formatting of one cell, row, column or default row/column.</summary>
    Friend Class Store
        Public Value As Object
        Public Text As String                 ' text as typed into a general cell, Nothing once Value is set
        Public CellType As BaseCellType
        Public ForeColor As Color = Color.Empty
        Public BackColor As Color = Color.Empty
        Public Font As Font
        Public HAlign As CellHorizontalAlignment?
        Public VAlign As CellVerticalAlignment?
        Public Locked As Boolean?
        Public Border As IBorder
        Public RowSpan As Integer = 1
        Public ColumnSpan As Integer = 1
        Public Size As Single = -1            ' row height or column width, -1 = not set
        Public Resizable As Boolean = True
        Public Cells As Dictionary(Of Integer, Store)   ' rows only: cells by column

        Public Sub Overlay(s As Store)
            If s Is Nothing Then Return
            If s.CellType IsNot Nothing Then CellType = s.CellType
            If Not s.ForeColor.IsEmpty Then ForeColor = s.ForeColor
            If Not s.BackColor.IsEmpty Then BackColor = s.BackColor
            If s.Font IsNot Nothing Then Font = s.Font
            If s.HAlign.HasValue Then HAlign = s.HAlign
            If s.VAlign.HasValue Then VAlign = s.VAlign
            If s.Locked.HasValue Then Locked = s.Locked
            If s.Border IsNot Nothing Then Border = s.Border
        End Sub
    End Class

    Public Class SheetView
        Implements System.ComponentModel.ISupportInitialize

        Friend RowStores As New List(Of Store)      ' one entry per row (Nothing = untouched row)
        Friend ColStores As New List(Of Store)      ' one entry per column
        Friend DefRow, DefCol As Store
        Friend Owner As FpSpread
        Friend ActiveRow, ActiveCol, TopRow, LeftCol As Integer
        Friend Selection As CellRange
        Private mName As String = "Sheet1"
        Private mRowHeader, mColumnFooter As SheetArea, mCharts As SpreadChartCollection

        Public Sub New()
            Reset()
        End Sub

        Public Sub Reset()
            RowStores.Clear() : ColStores.Clear()
            DefRow = New Store With {.Size = 20} : DefCol = New Store With {.Size = 64}
            RowCount = 500 : ColumnCount = 500
            ColumnHeaderRowCount = 1 : RowHeaderColumnCount = 1
            ActiveRow = 0 : ActiveCol = 0 : TopRow = 0 : LeftCol = 0 : Selection = Nothing
            PrintInfo = New PrintInfo : mCharts = New SpreadChartCollection
            Changed()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Property SheetName As String
            Get
                Return mName
            End Get
            Set(value As String)
                mName = value : Changed()
            End Set
        End Property

        Public Property RowCount As Integer
            Get
                Return RowStores.Count
            End Get
            Set(value As Integer)
                Resize(RowStores, value)
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return ColStores.Count
            End Get
            Set(value As Integer)
                Resize(ColStores, value)
                For Each r In RowStores
                    If r IsNot Nothing AndAlso r.Cells IsNot Nothing Then
                        For Each k In r.Cells.Keys.Where(Function(c) c >= value).ToList() : r.Cells.Remove(k) : Next
                    End If
                Next
            End Set
        End Property

        Private Sub Resize(list As List(Of Store), n As Integer)
            n = Math.Max(0, n)
            If n < list.Count Then list.RemoveRange(n, list.Count - n)
            While list.Count < n : list.Add(Nothing) : End While
            Changed()
        End Sub

        Public Property ColumnHeaderRowCount As Integer
        Public Property RowHeaderColumnCount As Integer
        Public Property ReferenceStyle As ReferenceStyle
        Public Property PrintInfo As PrintInfo
        Public ReadOnly Property Charts As SpreadChartCollection
            Get
                Return mCharts
            End Get
        End Property

        Public ReadOnly Property Cells As New Cells(Me)
        Public ReadOnly Property Rows As New Rows(Me)
        Public ReadOnly Property Columns As New Columns(Me)

        Public ReadOnly Property RowHeader As SheetArea
            Get
                If mRowHeader Is Nothing Then mRowHeader = New SheetArea
                Return mRowHeader
            End Get
        End Property

        Public ReadOnly Property ColumnFooter As SheetArea
            Get
                If mColumnFooter Is Nothing Then mColumnFooter = New SheetArea
                Return mColumnFooter
            End Get
        End Property

        Public ReadOnly Property ActiveCell As Cell
            Get
                Return New Cell(Me, ActiveRow, ActiveCol)
            End Get
        End Property

        ''' <summary>
        ''' The index is ignored and at most one selection is kept, so every index returns the same
        ''' range. With no selection, the active cell comes back as a 1×1 range. Spread instead
        ''' keeps a list of selections addressed by this index.
        ''' </summary>
        Public Function GetSelection(index As Integer) As CellRange
            Return If(Selection, New CellRange(ActiveRow, ActiveCol, 1, 1))
        End Function

        ''' <summary>Clears values (dataOnly) or values and formatting of a block of cells.</summary>
        Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            For r = Math.Max(0, row) To Math.Min(row + rowCount, Me.RowCount) - 1
                Dim rs = RowStores(r)
                If rs Is Nothing OrElse rs.Cells Is Nothing Then Continue For
                For c = column To column + columnCount - 1
                    Dim st As Store = Nothing
                    If Not rs.Cells.TryGetValue(c, st) Then Continue For
                    If dataOnly Then st.Value = Nothing : st.Text = Nothing Else rs.Cells.Remove(c)
                Next
            Next
            Changed()
        End Sub

        ''' <summary>
        ''' Every argument is ignored in this stub. The returned chart has an empty model and takes
        ''' no data from the range, whereas Spread's AddChart builds a chart of the range's data
        ''' with the given series type, size and position.
        ''' </summary>
        Public Function AddChart(range As CellRange, seriesType As Type, width As Integer, height As Integer, x As Integer, y As Integer) As SpreadChart
            Dim ch As New SpreadChart
            Charts.Add(ch)
            Return ch
        End Function

        ' ---- storage helpers ----

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.SheetChanged(Me)
        End Sub

        Friend Function GetStore(r As Integer, c As Integer) As Store
            If r < 0 OrElse r >= RowStores.Count Then Return Nothing
            Dim rs = RowStores(r), st As Store = Nothing
            If rs Is Nothing OrElse rs.Cells Is Nothing OrElse Not rs.Cells.TryGetValue(c, st) Then Return Nothing
            Return st
        End Function

        ''' <summary>The cell's store, created on demand; writing past the sheet's size grows it.</summary>
        Friend Function CellStore(r As Integer, c As Integer) As Store
            If r < 0 OrElse c < 0 Then Throw New ArgumentOutOfRangeException("row/column", $"Cell ({r}, {c}) is out of range.")
            If r >= RowCount Then RowCount = r + 1
            If c >= ColumnCount Then ColumnCount = c + 1
            Dim rs = LineStore(True, r)
            If rs.Cells Is Nothing Then rs.Cells = New Dictionary(Of Integer, Store)
            Dim st As Store = Nothing
            If Not rs.Cells.TryGetValue(c, st) Then st = New Store : rs.Cells(c) = st
            Return st
        End Function

        ''' <summary>Store of a row or column (index -1 = the default), created on demand.</summary>
        Friend Function LineStore(isRow As Boolean, i As Integer, Optional create As Boolean = True) As Store
            If i < 0 Then Return If(isRow, DefRow, DefCol)
            Dim list = If(isRow, RowStores, ColStores)
            If i >= list.Count Then
                If Not create Then Return Nothing
                If isRow Then RowCount = i + 1 Else ColumnCount = i + 1
            End If
            If list(i) Is Nothing AndAlso create Then list(i) = New Store
            Return list(i)
        End Function

        ''' <summary>Effective formatting of a cell: defaults, then column, then row, then the cell.</summary>
        Friend Function Style(r As Integer, c As Integer) As Store
            Dim s As New Store
            s.Overlay(DefCol) : s.Overlay(DefRow)
            s.Overlay(LineStore(False, c, False)) : s.Overlay(LineStore(True, r, False))
            Dim cs = GetStore(r, c)
            s.Overlay(cs)
            If cs IsNot Nothing Then s.Value = cs.Value : s.Text = cs.Text : s.RowSpan = cs.RowSpan : s.ColumnSpan = cs.ColumnSpan
            Return s
        End Function

        Friend Function LineSize(isRow As Boolean, i As Integer) As Single
            Dim st = LineStore(isRow, i, False)
            If st IsNot Nothing AndAlso st.Size >= 0 Then Return st.Size
            Return If(isRow, DefRow, DefCol).Size
        End Function

        Friend Sub SetValue(r As Integer, c As Integer, v As Object)
            If v Is Nothing OrElse TypeOf v Is DBNull Then
                Dim st = GetStore(r, c)
                If st IsNot Nothing Then st.Value = Nothing : st.Text = Nothing
            Else
                Dim st = CellStore(r, c)
                st.Value = v : st.Text = Nothing
            End If
            Changed()
        End Sub

        ''' <summary>Text of a cell as its cell type shows it.</summary>
        Friend Function GetText(r As Integer, c As Integer) As String
            Dim st = GetStore(r, c)
            If st Is Nothing OrElse st.Value Is Nothing Then Return ""
            Return FormatValue(Style(r, c).CellType, st.Value, st.Text)
        End Function

        Friend Shared Function FormatValue(ct As BaseCellType, v As Object, typed As String) As String
            If v Is Nothing Then Return ""
            Dim mo = TryCast(ct, MultiOptionCellType), nc = TryCast(ct, NumberCellType)
            If mo IsNot Nothing Then
                Dim d As Double
                If IsNumber(v) OrElse Double.TryParse(CStr(v), d) Then
                    Dim i = CInt(Math.Round(CDbl(v)))
                    If mo.Items IsNot Nothing AndAlso i >= 0 AndAlso i < mo.Items.Length Then Return mo.Items(i)
                End If
                Return ""
            End If
            If nc IsNot Nothing AndAlso IsNumber(v) Then Return nc.Format(CDbl(v))
            If typed IsNot Nothing Then Return typed
            If TypeOf v Is Date Then
                Dim d = CDate(v)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToShortDateString(), d.ToString())
            End If
            Return CStr(v)
        End Function

        Friend Shared Function IsNumber(v As Object) As Boolean
            Select Case Type.GetTypeCode(If(v, "").GetType())
                Case TypeCode.Double, TypeCode.Single, TypeCode.Decimal, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64,
                     TypeCode.Byte, TypeCode.SByte, TypeCode.UInt16, TypeCode.UInt32, TypeCode.UInt64
                    Return True
            End Select
            Return False
        End Function

        Friend Shared Function ParseNumber(t As String, ByRef d As Double) As Boolean
            Return Double.TryParse(t.Trim(), NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, d) _
                AndAlso Not Double.IsNaN(d) AndAlso Not Double.IsInfinity(d)
        End Function

        ''' <summary>Sets a cell from text: numbers (and dates written as dates, in general cells) become typed values.</summary>
        Friend Sub SetText(r As Integer, c As Integer, t As String)
            If String.IsNullOrEmpty(t) Then SetValue(r, c, Nothing) : Return
            Dim ct = Style(r, c).CellType, st = CellStore(r, c), d As Double, dt As Date
            st.Text = Nothing
            If TypeOf ct Is MultiOptionCellType Then
                Dim i = Array.IndexOf(If(DirectCast(ct, MultiOptionCellType).Items, New String() {}), t)
                st.Value = If(i >= 0, i, If(ParseNumber(t, d), CObj(CInt(d)), t))
            ElseIf TypeOf ct Is NumberCellType Then
                st.Value = If(ParseNumber(t, d), CObj(d), t)
            ElseIf ParseNumber(t, d) Then
                st.Value = d : st.Text = t
            ElseIf Date.TryParseExact(t.Trim(), DatePatterns, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, dt) Then
                st.Value = dt : st.Text = t
            Else
                st.Value = t
            End If
            Changed()
        End Sub

        ''' <summary>Short date and general date-time patterns of the current culture (how dates are written as text).</summary>
        Private Shared ReadOnly Property DatePatterns As String()
            Get
                Dim f = CultureInfo.CurrentCulture.DateTimeFormat
                Return f.GetAllDateTimePatterns("d"c).Concat(f.GetAllDateTimePatterns("G"c)).ToArray()
            End Get
        End Property

        Friend Sub InsertRow(i As Integer)
            i = Math.Max(0, Math.Min(i, RowCount))
            RowStores.Insert(i, Nothing)
            Changed()
        End Sub

        Friend Sub RemoveRow(i As Integer)
            If i < 0 OrElse i >= RowCount Then Return
            RowStores.RemoveAt(i)
            If ActiveRow >= RowCount Then ActiveRow = Math.Max(0, RowCount - 1)
            Changed()
        End Sub

        ' ---- measuring ----

        Private Shared measureG As Graphics
        Friend Shared ReadOnly Property Measurer As Graphics
            Get
                If measureG Is Nothing Then measureG = Graphics.FromImage(New Bitmap(1, 1))
                Return measureG
            End Get
        End Property

        Friend Shared ReadOnly Property DefaultFont As Font
            Get
                Return System.Windows.Forms.Control.DefaultFont
            End Get
        End Property

        ''' <summary>Size a cell's content needs, in pixels (MultiOption items are stacked).</summary>
        Friend Function ContentSize(r As Integer, c As Integer) As SizeF
            Dim s = Style(r, c), f = If(s.Font, DefaultFont)
            Dim mo = TryCast(s.CellType, MultiOptionCellType)
            If mo IsNot Nothing AndAlso mo.Items IsNot Nothing AndAlso mo.Items.Length > 0 Then
                Dim w = mo.Items.Max(Function(it) Measurer.MeasureString(it, f).Width)
                Return New SizeF(w + 22, mo.Items.Length * (f.GetHeight(Measurer) + 2) + 4)
            End If
            Dim t = GetText(r, c)
            If t = "" Then Return SizeF.Empty
            Dim sz = Measurer.MeasureString(t, f)
            Return New SizeF(sz.Width + 6, sz.Height + 4)
        End Function

        Friend Function PreferredHeight(r As Integer) As Single
            Dim h = DefaultFont.GetHeight(Measurer) + 4
            Dim rs = LineStore(True, r, False)
            If rs IsNot Nothing AndAlso rs.Cells IsNot Nothing Then
                For Each kv In rs.Cells
                    If kv.Value.RowSpan <= 1 Then h = Math.Max(h, ContentSize(r, kv.Key).Height)
                Next
            End If
            Return CSng(Math.Ceiling(h))
        End Function

        Friend Function PreferredWidth(c As Integer) As Single
            Dim w As Single = 0
            For r = 0 To RowCount - 1
                Dim st = GetStore(r, c)
                If st IsNot Nothing AndAlso st.ColumnSpan <= 1 Then w = Math.Max(w, ContentSize(r, c).Width)
            Next
            Return CSng(Math.Ceiling(If(w = 0, DefCol.Size, w)))
        End Function

        ''' <summary>Cells that span several rows or columns: (row, column, rowSpan, columnSpan).</summary>
        Friend Function Spans() As List(Of Rectangle)
            Dim list As New List(Of Rectangle)
            For r = 0 To RowCount - 1
                Dim rs = RowStores(r)
                If rs Is Nothing OrElse rs.Cells Is Nothing Then Continue For
                For Each kv In rs.Cells
                    If kv.Value.RowSpan > 1 OrElse kv.Value.ColumnSpan > 1 Then
                        list.Add(New Rectangle(kv.Key, r, Math.Max(1, kv.Value.ColumnSpan), Math.Max(1, kv.Value.RowSpan)))
                    End If
                Next
            Next
            Return list
        End Function

        ''' <summary>Last row and column holding a value or a visible format (for printing and export).</summary>
        Friend Function UsedSize() As Size
            Dim sz As New Size(0, 0)
            For r = 0 To RowCount - 1
                Dim rs = RowStores(r)
                If rs Is Nothing OrElse rs.Cells Is Nothing Then Continue For
                For Each kv In rs.Cells
                    Dim st = kv.Value
                    If st.Value IsNot Nothing OrElse st.Border IsNot Nothing OrElse Not st.BackColor.IsEmpty Then
                        sz.Width = Math.Max(sz.Width, Math.Min(ColumnCount, kv.Key + st.ColumnSpan))
                        sz.Height = Math.Max(sz.Height, Math.Min(RowCount, r + st.RowSpan))
                    End If
                Next
            Next
            Return sz
        End Function
    End Class

    ''' <summary>Row header or column footer area; only its column defaults are used.</summary>
    Public Class SheetArea
        Private mSheet As SheetView
        Public ReadOnly Property Columns As Columns
            Get
                If mSheet Is Nothing Then mSheet = New SheetView
                Return mSheet.Columns
            End Get
        End Property
    End Class

    Public Class Cells
        Private ReadOnly sheet As SheetView
        Friend Sub New(sheet As SheetView)
            Me.sheet = sheet
        End Sub
        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(sheet, row, column)
            End Get
        End Property
        Public Function [Get](row As Integer, column As Integer) As Cell
            Return New Cell(sheet, row, column)
        End Function
    End Class

    Public Class Cell
        Private ReadOnly s As SheetView, r, c As Integer
        Friend Sub New(sheet As SheetView, row As Integer, column As Integer)
            s = sheet : r = row : c = column
        End Sub

        Private Function W() As Store
            s.Changed()
            Return s.CellStore(r, c)
        End Function

        Public Property Value As Object
            Get
                Dim st = s.GetStore(r, c)
                Return If(st Is Nothing, Nothing, st.Value)
            End Get
            Set(v As Object)
                s.SetValue(r, c, v)
            End Set
        End Property

        Public Property Text As String
            Get
                Return s.GetText(r, c)
            End Get
            Set(v As String)
                s.SetText(r, c, v)
            End Set
        End Property

        Public Property CellType As BaseCellType
            Get
                Return s.Style(r, c).CellType
            End Get
            Set(v As BaseCellType)
                W().CellType = v
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return s.Style(r, c).ForeColor
            End Get
            Set(v As Color)
                W().ForeColor = v
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return s.Style(r, c).BackColor
            End Get
            Set(v As Color)
                W().BackColor = v
            End Set
        End Property

        Public Property Border As IBorder
            Get
                Return s.Style(r, c).Border
            End Get
            Set(v As IBorder)
                W().Border = v
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return s.Style(r, c).HAlign.GetValueOrDefault()
            End Get
            Set(v As CellHorizontalAlignment)
                W().HAlign = v
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return s.Style(r, c).VAlign.GetValueOrDefault()
            End Get
            Set(v As CellVerticalAlignment)
                W().VAlign = v
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return s.Style(r, c).Locked.GetValueOrDefault()
            End Get
            Set(v As Boolean)
                W().Locked = v
            End Set
        End Property

        Public Property RowSpan As Integer
            Get
                Return s.Style(r, c).RowSpan
            End Get
            Set(v As Integer)
                W().RowSpan = Math.Max(1, v)
            End Set
        End Property

        Public Property ColumnSpan As Integer
            Get
                Return s.Style(r, c).ColumnSpan
            End Get
            Set(v As Integer)
                W().ColumnSpan = Math.Max(1, v)
            End Set
        End Property

        Public ReadOnly Property Row As Row
            Get
                Return New Row(s, r)
            End Get
        End Property

        Public ReadOnly Property Column As Column
            Get
                Return New Column(s, c)
            End Get
        End Property
    End Class

    Public Class Row
        Private ReadOnly s As SheetView
        Public ReadOnly Property Index As Integer
        Friend Sub New(sheet As SheetView, index As Integer)
            s = sheet : Me.Index = index
        End Sub
        Public Property Height As Single
            Get
                Return s.LineSize(True, Index)
            End Get
            Set(v As Single)
                s.LineStore(True, Index).Size = v : s.Changed()
            End Set
        End Property
        Public Property Locked As Boolean
            Get
                Return If(s.LineStore(True, Index, False), New Store).Locked.GetValueOrDefault()
            End Get
            Set(v As Boolean)
                s.LineStore(True, Index).Locked = v
            End Set
        End Property
        ''' <summary>Inserts a blank row before this one.</summary>
        Public Sub Add()
            s.InsertRow(Index)
        End Sub
        ''' <summary>Deletes this row; later rows move up.</summary>
        Public Sub Remove()
            s.RemoveRow(Index)
        End Sub
        Public Function GetPreferredHeight() As Single
            Return s.PreferredHeight(Index)
        End Function
    End Class

    Public Class Column
        Private ReadOnly s As SheetView
        Public ReadOnly Property Index As Integer
        Friend Sub New(sheet As SheetView, index As Integer)
            s = sheet : Me.Index = index
        End Sub

        Private Function R() As Store
            Return If(s.LineStore(False, Index, False), New Store)
        End Function

        Private Function W() As Store
            s.Changed()
            Return s.LineStore(False, Index)
        End Function

        Public Property Width As Single
            Get
                Return s.LineSize(False, Index)
            End Get
            Set(v As Single)
                W().Size = v
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return R().Locked.GetValueOrDefault()
            End Get
            Set(v As Boolean)
                W().Locked = v
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return R().HAlign.GetValueOrDefault()
            End Get
            Set(v As CellHorizontalAlignment)
                W().HAlign = v
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return R().VAlign.GetValueOrDefault()
            End Get
            Set(v As CellVerticalAlignment)
                W().VAlign = v
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return R().BackColor
            End Get
            Set(v As Color)
                W().BackColor = v
            End Set
        End Property

        Public Property Font As Font
            Get
                Return R().Font
            End Get
            Set(v As Font)
                W().Font = v
            End Set
        End Property

        Public Property Resizable As Boolean
            Get
                Return R().Resizable
            End Get
            Set(v As Boolean)
                W().Resizable = v
            End Set
        End Property

        Public Function GetPreferredWidth() As Single
            Return s.PreferredWidth(Index)
        End Function
    End Class

    Public Class Rows
        Private ReadOnly s As SheetView
        Friend Sub New(sheet As SheetView)
            s = sheet
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return New Row(s, index)
            End Get
        End Property
        Public Function [Get](index As Integer) As Row
            Return New Row(s, index)
        End Function
        Public ReadOnly Property [Default] As Row
            Get
                Return New Row(s, -1)
            End Get
        End Property
    End Class

    Public Class Columns
        Private ReadOnly s As SheetView
        Friend Sub New(sheet As SheetView)
            s = sheet
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return New Column(s, index)
            End Get
        End Property
        Public Function [Get](index As Integer) As Column
            Return New Column(s, index)
        End Function
        Public ReadOnly Property [Default] As Column
            Get
                Return New Column(s, -1)
            End Get
        End Property
    End Class

    Public Class SheetViewCollection
        Friend ReadOnly list As New List(Of SheetView)
        Private ReadOnly owner As FpSpread
        Friend Sub New(owner As FpSpread)
            Me.owner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return list(index)
            End Get
        End Property

        ''' <summary>The sheet with this exact name, or Nothing.</summary>
        Default Public ReadOnly Property Item(name As String) As SheetView
            Get
                Return list.FirstOrDefault(Function(s) s.SheetName = name)
            End Get
        End Property

        ''' <summary>Late-bound and Object arguments: a String is a name, anything else an index.</summary>
        Default Public ReadOnly Property Item(key As Object) As SheetView
            Get
                If TypeOf key Is String Then
                    Dim named = Item(CStr(key))
                    If named IsNot Nothing OrElse Not IsNumeric(key) Then Return named
                End If
                Return list(CInt(key))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Friend Function IndexOf(sheet As SheetView) As Integer
            Return list.IndexOf(sheet)
        End Function

        Public Sub Add(sheet As SheetView)
            Insert(list.Count, sheet)
        End Sub

        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets : Add(s) : Next
        End Sub

        Friend Sub Insert(index As Integer, sheet As SheetView)
            list.Insert(index, sheet)
            sheet.Owner = owner
            owner.SheetsChanged(Nothing)
        End Sub

        Public Sub RemoveAt(index As Integer)
            Dim active = owner.ActiveSheet
            list(index).Owner = Nothing
            list.RemoveAt(index)
            owner.SheetsChanged(active)
        End Sub

        Friend Sub Clear()
            For Each s In list : s.Owner = Nothing : Next
            list.Clear()
            owner.SheetsChanged(Nothing)
        End Sub

        ''' <summary>Removes the sheet at fromIndex and inserts it at toIndex.</summary>
        Public Sub Move(fromIndex As Integer, toIndex As Integer)
            Dim active = owner.ActiveSheet, s = list(fromIndex)
            list.RemoveAt(fromIndex)
            list.Insert(toIndex, s)
            owner.SheetsChanged(active)
        End Sub

    End Class

    ' The stand-in's file format (Save/Open; the Serializer wraps one Sheet in an element of the given name):
    '   <Spread activeSheet="i">
    '     <Sheet name rowCount columnCount columnHeaderRowCount rowHeaderColumnCount>
    '       <DefaultRow height/> <DefaultColumn width/> <Column index width .../>
    '       <Row index height ...> <Cell column type value text .../> </Row>
    ' type is a TypeCode name (String when left out; Double, Single, Int32, DateTime as ISO 8601, Boolean, ...), value is
    ' invariant text, text is the text typed into a general cell. Rows, columns and cells may carry foreColor, backColor
    ' (color name or #AARRGGBB), font, align, valign, locked, rowSpan, columnSpan, resizable, and child elements
    ' NumberCellType, MultiOptionCellType (Item children), GeneralCellType, LineBorder or ComplexBorder.
    Friend Module SpreadXml
        Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Friend Function WriteSpread(sheets As IEnumerable(Of SheetView), active As Integer) As XDocument
            Return New XDocument(New XElement("Spread", New XAttribute("activeSheet", active), sheets.Select(AddressOf WriteSheet)))
        End Function

        Friend Function ReadSpread(doc As XDocument, ByRef active As Integer) As List(Of SheetView)
            If doc.Root Is Nothing OrElse doc.Root.Name <> "Spread" Then Throw New System.IO.InvalidDataException("Not a spreadsheet file.")
            active = CInt(If(CType(doc.Root.Attribute("activeSheet"), Integer?), 0))
            Return doc.Root.Elements("Sheet").Select(AddressOf ReadSheet).ToList()
        End Function

        Friend Function WriteSheet(s As SheetView) As XElement
            Dim el = New XElement("Sheet", New XAttribute("name", If(s.SheetName, "")), New XAttribute("rowCount", s.RowCount),
                New XAttribute("columnCount", s.ColumnCount), New XAttribute("columnHeaderRowCount", s.ColumnHeaderRowCount),
                New XAttribute("rowHeaderColumnCount", s.RowHeaderColumnCount),
                WriteStore("DefaultRow", s.DefRow, "height"), WriteStore("DefaultColumn", s.DefCol, "width"))
            For c = 0 To s.ColumnCount - 1
                If s.ColStores(c) IsNot Nothing Then el.Add(WriteStore("Column", s.ColStores(c), "width", New XAttribute("index", c)))
            Next
            For r = 0 To s.RowCount - 1
                Dim rs = s.RowStores(r)
                If rs Is Nothing Then Continue For
                Dim rel = WriteStore("Row", rs, "height", New XAttribute("index", r))
                If rs.Cells IsNot Nothing Then
                    For Each kv In rs.Cells.OrderBy(Function(p) p.Key)
                        Dim cel = WriteStore("Cell", kv.Value, Nothing, New XAttribute("column", kv.Key))
                        Dim v = kv.Value.Value
                        If v Is Nothing AndAlso cel.Attributes().Count() = 1 AndAlso Not cel.HasElements Then Continue For   ' blank cell
                        If v IsNot Nothing Then
                            Dim code = Type.GetTypeCode(v.GetType())
                            If code = TypeCode.Object OrElse code = TypeCode.DBNull Then code = TypeCode.String
                            cel.Add(New XAttribute("type", code.ToString()), New XAttribute("value", ValueText(v)))
                            If kv.Value.Text IsNot Nothing Then cel.Add(New XAttribute("text", kv.Value.Text))
                        End If
                        rel.Add(cel)
                    Next
                End If
                el.Add(rel)
            Next
            Return el
        End Function

        Private Function ValueText(v As Object) As String
            If TypeOf v Is Double Then Return CDbl(v).ToString("R", Inv)
            If TypeOf v Is Single Then Return CSng(v).ToString("R", Inv)
            If TypeOf v Is Date Then Return CDate(v).ToString("o", Inv)
            Return Convert.ToString(v, Inv)
        End Function

        Private Function WriteStore(name As String, st As Store, sizeName As String, ParamArray extra As Object()) As XElement
            Dim el As New XElement(name, extra)
            If sizeName IsNot Nothing AndAlso st.Size >= 0 Then el.Add(New XAttribute(sizeName, st.Size.ToString("R", Inv)))
            If Not st.ForeColor.IsEmpty Then el.Add(New XAttribute("foreColor", ColorText(st.ForeColor)))
            If Not st.BackColor.IsEmpty Then el.Add(New XAttribute("backColor", ColorText(st.BackColor)))
            If st.Font IsNot Nothing Then el.Add(New XAttribute("font", FontConv.ConvertToInvariantString(st.Font)))
            If st.HAlign.HasValue Then el.Add(New XAttribute("align", st.HAlign.Value.ToString()))
            If st.VAlign.HasValue Then el.Add(New XAttribute("valign", st.VAlign.Value.ToString()))
            If st.Locked.HasValue Then el.Add(New XAttribute("locked", st.Locked.Value))
            If st.RowSpan > 1 Then el.Add(New XAttribute("rowSpan", st.RowSpan))
            If st.ColumnSpan > 1 Then el.Add(New XAttribute("columnSpan", st.ColumnSpan))
            If Not st.Resizable Then el.Add(New XAttribute("resizable", False))
            If st.CellType IsNot Nothing Then el.Add(st.CellType.ToXml())
            Dim lb = TryCast(st.Border, LineBorder), cb = TryCast(st.Border, ComplexBorder)
            If lb IsNot Nothing Then
                el.Add(New XElement("LineBorder", New XAttribute("color", ColorText(lb.Color)), New XAttribute("thickness", lb.Thickness),
                    New XAttribute("left", lb.Left), New XAttribute("top", lb.Top), New XAttribute("right", lb.Right), New XAttribute("bottom", lb.Bottom)))
            ElseIf cb IsNot Nothing Then
                el.Add(New XElement("ComplexBorder", New XAttribute("left", SideText(cb.Left)), New XAttribute("top", SideText(cb.Top)),
                    New XAttribute("right", SideText(cb.Right)), New XAttribute("bottom", SideText(cb.Bottom))))
            End If
            Return el
        End Function

        Friend Function ReadSheet(el As XElement) As SheetView
            If el Is Nothing Then Throw New System.IO.InvalidDataException("No sheet in the XML.")
            Dim s As New SheetView With {.SheetName = CStr(el.Attribute("name"))}
            s.RowCount = If(CType(el.Attribute("rowCount"), Integer?), 500)
            s.ColumnCount = If(CType(el.Attribute("columnCount"), Integer?), 500)
            s.ColumnHeaderRowCount = If(CType(el.Attribute("columnHeaderRowCount"), Integer?), 1)
            s.RowHeaderColumnCount = If(CType(el.Attribute("rowHeaderColumnCount"), Integer?), 1)
            If el.Element("DefaultRow") IsNot Nothing Then ReadStore(el.Element("DefaultRow"), s.DefRow, "height")
            If el.Element("DefaultColumn") IsNot Nothing Then ReadStore(el.Element("DefaultColumn"), s.DefCol, "width")
            For Each ce In el.Elements("Column")
                ReadStore(ce, s.LineStore(False, CInt(ce.Attribute("index"))), "width")
            Next
            For Each re In el.Elements("Row")
                Dim r = CInt(re.Attribute("index"))
                ReadStore(re, s.LineStore(True, r), "height")
                For Each cel In re.Elements("Cell")
                    Dim st = s.CellStore(r, CInt(cel.Attribute("column")))
                    ReadStore(cel, st, Nothing)
                    Dim v = cel.Attribute("value")
                    If v IsNot Nothing Then
                        Dim code = CType([Enum].Parse(GetType(TypeCode), If(CStr(cel.Attribute("type")), "String")), TypeCode)
                        st.Value = If(code = TypeCode.DateTime, Date.Parse(v.Value, Inv, DateTimeStyles.RoundtripKind), Convert.ChangeType(v.Value, code, Inv))
                        st.Text = CStr(cel.Attribute("text"))
                    End If
                Next
            Next
            Return s
        End Function

        Private Sub ReadStore(el As XElement, st As Store, sizeName As String)
            If sizeName IsNot Nothing AndAlso el.Attribute(sizeName) IsNot Nothing Then st.Size = Single.Parse(el.Attribute(sizeName).Value, Inv)
            If el.Attribute("foreColor") IsNot Nothing Then st.ForeColor = ParseColor(el.Attribute("foreColor").Value)
            If el.Attribute("backColor") IsNot Nothing Then st.BackColor = ParseColor(el.Attribute("backColor").Value)
            If el.Attribute("font") IsNot Nothing Then st.Font = CType(FontConv.ConvertFromInvariantString(el.Attribute("font").Value), Font)
            If el.Attribute("align") IsNot Nothing Then st.HAlign = CType([Enum].Parse(GetType(CellHorizontalAlignment), el.Attribute("align").Value), CellHorizontalAlignment)
            If el.Attribute("valign") IsNot Nothing Then st.VAlign = CType([Enum].Parse(GetType(CellVerticalAlignment), el.Attribute("valign").Value), CellVerticalAlignment)
            If el.Attribute("locked") IsNot Nothing Then st.Locked = CBool(el.Attribute("locked"))
            st.RowSpan = If(CType(el.Attribute("rowSpan"), Integer?), 1)
            st.ColumnSpan = If(CType(el.Attribute("columnSpan"), Integer?), 1)
            st.Resizable = If(CType(el.Attribute("resizable"), Boolean?), True)
            Dim e As XElement = el.Element("NumberCellType")
            If e IsNot Nothing Then
                st.CellType = New NumberCellType With {.DecimalPlaces = If(CType(e.Attribute("decimalPlaces"), Integer?), 2),
                    .Separator = If(CStr(e.Attribute("separator")), ","), .ShowSeparator = If(CType(e.Attribute("showSeparator"), Boolean?), False),
                    .MinimumValue = If(CType(e.Attribute("minimum"), Double?), -99999999999999.0), .MaximumValue = If(CType(e.Attribute("maximum"), Double?), 99999999999999.0)}
            End If
            e = el.Element("MultiOptionCellType")
            If e IsNot Nothing Then st.CellType = New MultiOptionCellType With {.Items = e.Elements("Item").Select(Function(i) i.Value).ToArray()}
            If el.Element("GeneralCellType") IsNot Nothing Then st.CellType = New GeneralCellType
            e = el.Element("LineBorder")
            If e IsNot Nothing Then
                st.Border = New LineBorder(ParseColor(If(CStr(e.Attribute("color")), "Black")), If(CType(e.Attribute("thickness"), Integer?), 1),
                    If(CType(e.Attribute("left"), Boolean?), True), If(CType(e.Attribute("top"), Boolean?), True),
                    If(CType(e.Attribute("right"), Boolean?), True), If(CType(e.Attribute("bottom"), Boolean?), True))
            End If
            e = el.Element("ComplexBorder")
            If e IsNot Nothing Then
                st.Border = New ComplexBorder(ParseSide(e.Attribute("left")), ParseSide(e.Attribute("top")), ParseSide(e.Attribute("right")), ParseSide(e.Attribute("bottom")))
            End If
        End Sub

        Private ReadOnly FontConv As System.ComponentModel.TypeConverter = System.ComponentModel.TypeDescriptor.GetConverter(GetType(Font))

        Private Function ColorText(c As Color) As String
            Return If(c.IsNamedColor, c.Name, "#" & c.ToArgb().ToString("X8"))
        End Function

        Private Function ParseColor(t As String) As Color
            If t.StartsWith("#") Then Return Color.FromArgb(Integer.Parse(t.Substring(1), NumberStyles.HexNumber))
            Return Color.FromName(t)
        End Function

        Private Function SideText(s As ComplexBorderSide) As String
            Return If(s Is Nothing, ComplexBorderSideStyle.None, s.Style).ToString()
        End Function

        Private Function ParseSide(a As XAttribute) As ComplexBorderSide
            Return New ComplexBorderSide(If(a Is Nothing, ComplexBorderSideStyle.None, CType([Enum].Parse(GetType(ComplexBorderSideStyle), a.Value), ComplexBorderSideStyle)))
        End Function
    End Module

End Namespace
