' Stand-in for the program's spreadsheet control (namespaces FarPoint.*), written from the program's calls.
' This file: the FpSpread control (grid, tab strip, editor, events), file Save/Open, printing and .xls export.
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win.Spread

    ''' <summary>
    ''' Carries only Row and Column, while FarPoint Spread's CellClickEventArgs also gives the mouse
    ''' button, position, header flags and Cancel.
    ''' </summary>
    Public Class CellClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Friend Sub New(row As Integer, column As Integer)
            Me.Row = row : Me.Column = column
        End Sub
    End Class

    Public Class SelectionChangedEventArgs
        Inherits EventArgs
        ''' <summary>The control itself; callers read View.Sheets(0).GetSelection(0).</summary>
        Public ReadOnly Property View As FpSpread
        ''' <summary>
        ''' View here is the FpSpread control itself; in FarPoint Spread the View of these arguments
        ''' is a SpreadView.
        ''' </summary>
        Friend Sub New(view As FpSpread)
            Me.View = view
        End Sub
    End Class

    ''' <summary>
    ''' Carries no data in this stub, while FarPoint Spread's EditorNotifyEventArgs gives the row,
    ''' column, view and editing control.
    ''' </summary>
    Public Class EditorNotifyEventArgs
        Inherits EventArgs
    End Class

    Public Class FpSpread
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event CellDoubleClick As EventHandler(Of CellClickEventArgs)
        Public Event SelectionChanged As EventHandler(Of SelectionChangedEventArgs)
        Public Event EditChange As EventHandler(Of EditorNotifyEventArgs)
        Public Event ButtonClicked As EventHandler(Of EditorNotifyEventArgs)
        Public Event ActiveSheetChanged As EventHandler

        Private Const TabH As Integer = 22, HeadH As Integer = 20, HeadW As Integer = 40
        Private mActive As Integer = -1
        Private ReadOnly vsb As New VScrollBar, hsb As New HScrollBar
        Private WithEvents Editor As New TextBox With {.Visible = False, .Multiline = True, .AcceptsTab = True, .WordWrap = False, .BorderStyle = BorderStyle.None}
        Private editing, quiet, dragging As Boolean
        Private editRow, editCol As Integer, editOldValue As Object, editOldText As String
        Private anchorRow, anchorCol As Integer
        Private ReadOnly tabRects As New List(Of Rectangle)

        Public Sub New()
            Sheets = New SheetViewCollection(Me)
            SetStyle(ControlStyles.Selectable Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            TabStop = True : BackColor = Color.White
            Controls.AddRange(New Control() {vsb, hsb, Editor})
            AddHandler vsb.ValueChanged, Sub() Scrolled()
            AddHandler hsb.ValueChanged, Sub() Scrolled()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property Sheets As SheetViewCollection
        Public Property BorderCollapse As BorderCollapse
        Public Property EditModeReplace As Boolean
        ''' <summary>
        ''' TabStripInsertTab is only stored: no insert tab is drawn or clicked here, unlike
        ''' FarPoint Spread, which shows a tab that adds a new sheet.
        ''' </summary>
        Public Property TabStripInsertTab As Boolean = True

        Public Property ActiveSheetIndex As Integer
            Get
                Return mActive
            End Get
            Set(value As Integer)
                EndEdit(True)
                mActive = If(Sheets.Count = 0, -1, Math.Max(0, Math.Min(value, Sheets.Count - 1)))
                Invalidate()
            End Set
        End Property

        Public Property ActiveSheet As SheetView
            Get
                Return If(mActive >= 0 AndAlso mActive < Sheets.Count, Sheets(mActive), Nothing)
            End Get
            Set(value As SheetView)
                If Sheets.IndexOf(value) >= 0 Then ActiveSheetIndex = Sheets.IndexOf(value)
            End Set
        End Property

        Friend Sub SheetChanged(sheet As SheetView)
            If IsHandleCreated AndAlso sheet Is ActiveSheet Then Invalidate()
        End Sub

        ''' <summary>Keeps the active sheet (if still present) after the collection changed.</summary>
        Friend Sub SheetsChanged(previous As SheetView)
            EndEdit(True)
            Dim i = If(previous Is Nothing, -1, Sheets.IndexOf(previous))
            If i >= 0 Then mActive = i
            If mActive >= Sheets.Count Then mActive = Sheets.Count - 1
            If mActive < 0 AndAlso Sheets.Count > 0 Then mActive = 0
            Invalidate()
        End Sub

        ' ---- files ----

        ''' <summary>Writes all sheets in the stand-in's XML; the caller closes the stream.</summary>
        Public Function Save(stream As Stream, dataOnly As Boolean) As Boolean
            ' dataOnly is ignored here; in FarPoint Spread, True saves only the data, without
            ' formatting.
            EndEdit(True)
            SpreadXml.WriteSpread(Sheets.list, mActive).Save(stream)
            stream.Flush()
            Return True
        End Function

        Public Function Save(fileName As String, dataOnly As Boolean) As Boolean
            Using fs = File.Create(fileName)
                Return Save(fs, dataOnly)
            End Using
        End Function

        ''' <summary>Replaces all sheets from a file written by Save; throws (and keeps the sheets) if the stream is not one.</summary>
        Public Function Open(stream As Stream) As Boolean
            Dim active As Integer
            Dim loaded = SpreadXml.ReadSpread(XDocument.Load(stream), active)
            Sheets.Clear()
            For Each s In loaded : Sheets.Add(s) : Next
            ActiveSheetIndex = active
            Return True
        End Function

        ''' <summary>Writes the sheets' values to an .xls workbook (NPOI).</summary>
        Public Function SaveExcel(stream As Stream, flags As FarPoint.Excel.ExcelSaveFlags) As Boolean
            ' flags are ignored, and only cell values are written, with no styles, spans or sizes,
            ' whereas FarPoint Spread's SaveExcel also exports formatting unless the flags ask for
            ' data only.
            EndEdit(True)
            Dim wb As New NPOI.HSSF.UserModel.HSSFWorkbook
            For Each sh In Sheets.list
                Dim xs = wb.CreateSheet(sh.SheetName), used = sh.UsedSize()
                For r = 0 To used.Height - 1
                    Dim xr = xs.CreateRow(r)
                    For c = 0 To used.Width - 1
                        Dim v = sh.Cells(r, c).Value
                        If SheetView.IsNumber(v) Then
                            xr.CreateCell(c).SetCellValue(CDbl(v))
                        ElseIf v IsNot Nothing Then
                            xr.CreateCell(c).SetCellValue(sh.Cells(r, c).Text)
                        End If
                    Next
                Next
            Next
            wb.Write(stream)
            Return True
        End Function

        ' ---- printing ----

        ''' <summary>Shows the sheet in a print preview, paged by its PrintInfo; the user prints from there.</summary>
        Public Sub PrintSheet(sheet As SheetView)
            ' Always opens a preview, and nothing prints until the user prints from it; FarPoint
            ' Spread's PrintSheet sends the sheet to the printer unless its PrintInfo asks for a
            ' preview.
            EndEdit(True)
            If sheet Is Nothing Then sheet = ActiveSheet
            If sheet Is Nothing Then Return
            Using doc = PrintDocumentFor(sheet), dlg As New PrintPreviewDialog With {.Document = doc, .Width = 900, .Height = 700}
                dlg.ShowDialog()
            End Using
        End Sub

        ''' <summary>A document drawing the sheet's used cells (page order: down, then across).</summary>
        Friend Shared Function PrintDocumentFor(sheet As SheetView) As Printing.PrintDocument
            Dim info = If(sheet.PrintInfo, New PrintInfo), m = If(info.Margin, New PrintMargin)
            Dim zoom = If(info.ZoomFactor > 0, info.ZoomFactor, 1.0F), scale = zoom * 100.0F / 96.0F
            Dim hw = If(info.ShowRowHeader <> PrintHeader.Hide, HeadW, 0), hh = If(info.ShowColumnHeader <> PrintHeader.Hide, HeadH, 0)
            Dim used = sheet.UsedSize(), pages As List(Of Rectangle) = Nothing, page = 0
            Dim doc As New Printing.PrintDocument With {.DocumentName = sheet.SheetName}
            doc.DefaultPageSettings.Landscape = info.Orientation = PrintOrientation.Landscape
            doc.DefaultPageSettings.Margins = New Printing.Margins(m.Left, m.Right, m.Top, m.Bottom)
            AddHandler doc.BeginPrint, Sub() page = 0
            AddHandler doc.PrintPage,
                Sub(sender, e)
                    If pages Is Nothing Then
                        Dim cols = Breaks(sheet, False, used.Width, e.MarginBounds.Width / scale - hw)
                        Dim rows = Breaks(sheet, True, used.Height, e.MarginBounds.Height / scale - hh)
                        pages = (From cb In cols From rb In rows Select New Rectangle(cb.X, rb.X, cb.Y, rb.Y)).ToList()
                    End If
                    Dim p = pages(page), saved = e.Graphics.Save()
                    e.Graphics.TranslateTransform(e.MarginBounds.Left, e.MarginBounds.Top)
                    e.Graphics.ScaleTransform(scale, scale)
                    If p.Width > 0 AndAlso p.Height > 0 Then
                        SheetPainter.PaintHeaders(e.Graphics, sheet, p.Y, p.Bottom - 1, p.X, p.Right - 1, hw, hh)
                        SheetPainter.Paint(e.Graphics, sheet, p.Y, p.Bottom - 1, p.X, p.Right - 1, hw, hh, info.ShowGrid)
                    End If
                    e.Graphics.Restore(saved)
                    page += 1
                    e.HasMorePages = page < pages.Count
                    If Not e.HasMorePages Then page = 0
                End Sub
            Return doc
        End Function

        ''' <summary>Splits rows or columns 0..n-1 into page runs (X = first index, Y = count) that fit the given room.</summary>
        Private Shared Function Breaks(sheet As SheetView, isRow As Boolean, n As Integer, room As Single) As List(Of Point)
            Dim list As New List(Of Point), first = 0, used As Single = 0
            For i = 0 To n - 1
                Dim sz = sheet.LineSize(isRow, i)
                If used + sz > room AndAlso i > first Then list.Add(New Point(first, i - first)) : first = i : used = 0
                used += sz
            Next
            list.Add(New Point(first, n - first))
            Return list
        End Function

        ' ---- screen ----

        Private ReadOnly Property HeadWidth As Integer
            Get
                Return If(ActiveSheet IsNot Nothing AndAlso ActiveSheet.RowHeaderColumnCount > 0, HeadW, 0)
            End Get
        End Property

        Private ReadOnly Property HeadHeight As Integer
            Get
                Return If(ActiveSheet IsNot Nothing AndAlso ActiveSheet.ColumnHeaderRowCount > 0, HeadH, 0)
            End Get
        End Property

        Private ReadOnly Property GridRect As Rectangle
            Get
                Return New Rectangle(0, 0, Math.Max(0, Width - vsb.Width), Math.Max(0, Height - TabH))
            End Get
        End Property

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim tabW = Width \ 2
            vsb.SetBounds(Width - vsb.Width, 0, vsb.Width, Math.Max(0, Height - TabH))
            hsb.SetBounds(tabW, Height - TabH, Math.Max(0, Width - tabW - vsb.Width), TabH)
        End Sub

        ''' <summary>Last row or column (from the first shown) that is at least partly in the grid (with whole: wholly in it).</summary>
        Private Function LastVisible(isRow As Boolean, Optional whole As Boolean = False) As Integer
            Dim s = ActiveSheet, g = GridRect
            Dim i = If(isRow, s.TopRow, s.LeftCol), room = If(isRow, g.Height - HeadHeight, g.Width - HeadWidth)
            Dim n = If(isRow, s.RowCount, s.ColumnCount), pos As Single = 0
            While i < n AndAlso pos < room
                pos += s.LineSize(isRow, i) : i += 1
            End While
            Return If(whole AndAlso pos > room, i - 2, i - 1)
        End Function

        Private Sub UpdateScrollBars()
            Dim s = ActiveSheet
            quiet = True
            SetBar(vsb, s.RowCount, s.TopRow, LastVisible(True) - s.TopRow)
            SetBar(hsb, s.ColumnCount, s.LeftCol, LastVisible(False) - s.LeftCol)
            quiet = False
        End Sub

        Private Shared Sub SetBar(bar As ScrollBar, n As Integer, value As Integer, visible As Integer)
            Dim large = Math.Max(1, visible), max = Math.Max(0, n - 1) + large - 1
            If bar.LargeChange <> large Then bar.LargeChange = large
            If bar.Maximum <> max Then bar.Maximum = max
            If bar.Value <> Math.Min(value, max) Then bar.Value = Math.Min(value, max)
        End Sub

        Private Sub Scrolled()
            If quiet OrElse ActiveSheet Is Nothing Then Return
            EndEdit(True)
            ActiveSheet.TopRow = vsb.Value : ActiveSheet.LeftCol = hsb.Value
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics, s = ActiveSheet, gr = GridRect
            g.Clear(Color.White)
            If s IsNot Nothing Then
                UpdateScrollBars()
                Dim r1 = LastVisible(True), c1 = LastVisible(False), hw = HeadWidth, hh = HeadHeight
                g.SetClip(gr)
                SheetPainter.PaintHeaders(g, s, s.TopRow, r1, s.LeftCol, c1, hw, hh)
                SheetPainter.Paint(g, s, s.TopRow, r1, s.LeftCol, c1, hw, hh, True)
                Dim sel = s.GetSelection(0), r0 = Math.Max(0, sel.Row), c0 = Math.Max(0, sel.Column)
                Dim re = If(sel.RowCount < 0, r1, Math.Min(r1, r0 + sel.RowCount - 1)), ce = If(sel.ColumnCount < 0, c1, Math.Min(c1, c0 + sel.ColumnCount - 1))
                Dim a = SheetPainter.CellRect(s, s.TopRow, s.LeftCol, hw, hh, r0, c0), b = SheetPainter.CellRect(s, s.TopRow, s.LeftCol, hw, hh, re, ce)
                g.SetClip(Rectangle.FromLTRB(hw, hh, gr.Right, gr.Bottom))
                Using br As New SolidBrush(Color.FromArgb(40, SystemColors.Highlight))
                    g.FillRectangle(br, Rectangle.FromLTRB(a.Left, a.Top, b.Right, b.Bottom))
                End Using
                Using pen As New Pen(SystemColors.Highlight, 2)
                    g.DrawRectangle(pen, SheetPainter.CellRect(s, s.TopRow, s.LeftCol, hw, hh, s.ActiveRow, s.ActiveCol))
                End Using
                g.ResetClip()
            End If
            PaintTabs(g)
        End Sub

        Private Sub PaintTabs(g As Graphics)
            Dim y = Height - TabH, x = 2
            g.FillRectangle(SystemBrushes.Control, 0, y, Width, TabH)
            tabRects.Clear()
            Using bold As New Font(Font, FontStyle.Bold)
                For i = 0 To Sheets.Count - 1
                    Dim f = If(i = mActive, bold, Font), w = CInt(g.MeasureString(Sheets(i).SheetName, f).Width) + 16
                    Dim r As New Rectangle(x, y, w, TabH - 3)
                    tabRects.Add(r)
                    g.FillRectangle(If(i = mActive, Brushes.White, SystemBrushes.ControlLight), r)
                    g.DrawRectangle(SystemPens.ControlDark, r)
                    TextRenderer.DrawText(g, Sheets(i).SheetName, f, r, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                    x += w
                Next
            End Using
        End Sub

        ''' <summary>Cell (X = column, Y = row) under a point, -1 for a header; Nothing outside the cells.</summary>
        Private Function HitCell(p As Point) As Point?
            Dim s = ActiveSheet
            If s Is Nothing OrElse Not GridRect.Contains(p) Then Return Nothing
            Dim r = If(p.Y >= HeadHeight, Find(True, p.Y - HeadHeight), -1), c = If(p.X >= HeadWidth, Find(False, p.X - HeadWidth), -1)
            If (r < 0 AndAlso p.Y >= HeadHeight) OrElse (c < 0 AndAlso p.X >= HeadWidth) Then Return Nothing
            For Each sp In s.Spans()
                If sp.Contains(c, r) Then r = sp.Y : c = sp.X
            Next
            Return New Point(c, r)
        End Function

        Private Function Find(isRow As Boolean, offset As Integer) As Integer
            Dim s = ActiveSheet, i = If(isRow, s.TopRow, s.LeftCol), n = If(isRow, s.RowCount, s.ColumnCount), pos As Single = 0
            While i < n
                pos += s.LineSize(isRow, i)
                If offset < pos Then Return i
                i += 1
            End While
            Return -1
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            EndEdit(True)
            If e.Button <> MouseButtons.Left Then Return
            Dim t = tabRects.FindIndex(Function(tr) tr.Contains(e.Location))
            If t >= 0 Then
                If t <> mActive Then ActiveSheetIndex = t : RaiseEvent ActiveSheetChanged(Me, EventArgs.Empty)
                Return
            End If
            Dim hit = HitCell(e.Location), s = ActiveSheet
            If hit Is Nothing Then Return
            Dim r = hit.Value.Y, c = hit.Value.X
            If r < 0 AndAlso c < 0 Then Return
            If r < 0 Then UserSelect(New CellRange(-1, c, -1, 1), 0, c) : Return
            If c < 0 Then UserSelect(New CellRange(r, -1, 1, -1), r, 0) : Return
            If (ModifierKeys And Keys.Shift) <> 0 Then
                ExtendTo(r, c)
            Else
                anchorRow = r : anchorCol = c : UserSelect(New CellRange(r, c, 1, 1), r, c)
            End If
            dragging = True
            Dim st = s.Style(r, c), mo = TryCast(st.CellType, MultiOptionCellType)
            If mo IsNot Nothing AndAlso Not st.Locked.GetValueOrDefault() AndAlso mo.Items IsNot Nothing Then
                Dim rect = SheetPainter.CellRect(s, s.TopRow, s.LeftCol, HeadWidth, HeadHeight, r, c)
                Dim i = CInt(Math.Floor((e.Y - rect.Top - 2) / SheetPainter.OptionHeight(If(st.Font, SheetView.DefaultFont))))
                If i >= 0 AndAlso i < mo.Items.Length Then
                    Dim cs = s.CellStore(r, c)
                    cs.Value = i : cs.Text = Nothing : Invalidate()
                    RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs())
                End If
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If Not dragging OrElse e.Button <> MouseButtons.Left Then Return
            Dim hit = HitCell(e.Location)
            If hit Is Nothing OrElse hit.Value.X < 0 OrElse hit.Value.Y < 0 Then Return
            Dim sel = ActiveSheet.GetSelection(0), r = hit.Value.Y, c = hit.Value.X
            If sel.Row <> Math.Min(anchorRow, r) OrElse sel.Column <> Math.Min(anchorCol, c) OrElse
               sel.RowCount <> Math.Abs(anchorRow - r) + 1 OrElse sel.ColumnCount <> Math.Abs(anchorCol - c) + 1 Then ExtendTo(r, c)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            dragging = False
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim hit = HitCell(e.Location)
            If hit Is Nothing OrElse hit.Value.X < 0 OrElse hit.Value.Y < 0 Then Return
            RaiseEvent CellDoubleClick(Me, New CellClickEventArgs(hit.Value.Y, hit.Value.X))
            If Not IsDisposed AndAlso Visible Then BeginEdit(Nothing)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If ActiveSheet Is Nothing Then Return
            EndEdit(True)
            ActiveSheet.TopRow = Math.Max(0, Math.Min(ActiveSheet.RowCount - 1, ActiveSheet.TopRow - Math.Sign(e.Delta) * 3))
            Invalidate()
        End Sub

        Private Sub ExtendTo(r As Integer, c As Integer)
            UserSelect(New CellRange(Math.Min(anchorRow, r), Math.Min(anchorCol, c), Math.Abs(anchorRow - r) + 1, Math.Abs(anchorCol - c) + 1), r, c)
        End Sub

        ''' <summary>A selection by the user: sets the active cell and selection, scrolls to it, raises SelectionChanged.</summary>
        Private Sub UserSelect(range As CellRange, r As Integer, c As Integer)
            Dim s = ActiveSheet
            s.ActiveRow = Math.Max(0, Math.Min(r, s.RowCount - 1)) : s.ActiveCol = Math.Max(0, Math.Min(c, s.ColumnCount - 1))
            s.Selection = range
            If s.ActiveRow < s.TopRow Then s.TopRow = s.ActiveRow
            While s.ActiveRow > LastVisible(True, True) AndAlso s.TopRow < s.ActiveRow : s.TopRow += 1 : End While
            If s.ActiveCol < s.LeftCol Then s.LeftCol = s.ActiveCol
            While s.ActiveCol > LastVisible(False, True) AndAlso s.LeftCol < s.ActiveCol : s.LeftCol += 1 : End While
            Invalidate()
            RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(Me))
        End Sub

        Private Sub MoveActive(dr As Integer, dc As Integer)
            Dim s = ActiveSheet
            If s Is Nothing Then Return
            Dim r = Math.Max(0, Math.Min(s.RowCount - 1, s.ActiveRow + dr)), c = Math.Max(0, Math.Min(s.ColumnCount - 1, s.ActiveCol + dc))
            anchorRow = r : anchorCol = c
            UserSelect(New CellRange(r, c, 1, 1), r, c)
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Enter, Keys.Tab : Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse ActiveSheet Is Nothing Then Return
            Dim page = Math.Max(1, LastVisible(True) - ActiveSheet.TopRow)
            Select Case e.KeyCode
                Case Keys.Up : MoveActive(-1, 0)
                Case Keys.Down, Keys.Enter : MoveActive(1, 0)
                Case Keys.Left : MoveActive(0, -1)
                Case Keys.Right, Keys.Tab : MoveActive(0, If(e.Shift, -1, 1))
                Case Keys.PageUp : MoveActive(-page, 0)
                Case Keys.PageDown : MoveActive(page, 0)
                Case Keys.Home : MoveActive(0, -ActiveSheet.ActiveCol)
                Case Keys.F2 : BeginEdit(Nothing)
                ' Ctrl+C, Ctrl+V and Ctrl+X do nothing here, while FarPoint Spread's default input
                ' map copies, pastes and cuts through the clipboard.
                Case Else : Return
            End Select
            e.Handled = True
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Not editing AndAlso Not e.Handled AndAlso Not Char.IsControl(e.KeyChar) Then
                If BeginEdit(e.KeyChar.ToString()) Then e.Handled = True
            End If
        End Sub

        ' ---- editing: the editor's text goes into the cell on every change (EditChange then reads it) ----

        ''' <summary>Starts editing the active cell with its text, or with the typed text replacing it.</summary>
        Private Function BeginEdit(typed As String) As Boolean
            Dim s = ActiveSheet
            If s Is Nothing OrElse editing Then Return False
            Dim style = s.Style(s.ActiveRow, s.ActiveCol)
            If style.Locked.GetValueOrDefault() OrElse TypeOf style.CellType Is MultiOptionCellType Then Return False
            editRow = s.ActiveRow : editCol = s.ActiveCol
            Dim st = s.GetStore(editRow, editCol)
            editOldValue = If(st Is Nothing, Nothing, st.Value) : editOldText = If(st Is Nothing, Nothing, st.Text)
            Editor.Font = If(style.Font, SheetView.DefaultFont)
            Editor.Bounds = Rectangle.Inflate(SheetPainter.CellRect(s, s.TopRow, s.LeftCol, HeadWidth, HeadHeight, editRow, editCol), -2, -2)
            quiet = True
            Editor.Text = If(typed, If(TypeOf style.CellType Is NumberCellType AndAlso SheetView.IsNumber(editOldValue), CStr(editOldValue), s.GetText(editRow, editCol)))
            quiet = False
            editing = True
            Editor.Visible = True : Editor.Focus()
            Editor.SelectionStart = Editor.TextLength
            If typed IsNot Nothing Then WriteEditor(False) : RaiseEvent EditChange(Me, New EditorNotifyEventArgs())
            Return True
        End Function

        ''' <summary>Puts the editor's text into the cell; number cells take only numbers (else keep the old value when done).</summary>
        Private Sub WriteEditor(final As Boolean)
            Dim s = ActiveSheet, t = Editor.Text, d As Double
            If s Is Nothing Then Return
            If TypeOf s.Style(editRow, editCol).CellType Is NumberCellType AndAlso t.Trim() <> "" Then
                If SheetView.ParseNumber(t, d) Then
                    s.SetValue(editRow, editCol, d)
                ElseIf final Then
                    RestoreOld()
                End If
            Else
                s.SetText(editRow, editCol, t)
            End If
        End Sub

        Private Sub RestoreOld()
            ActiveSheet.SetValue(editRow, editCol, editOldValue)
            If editOldValue IsNot Nothing Then ActiveSheet.CellStore(editRow, editCol).Text = editOldText
        End Sub

        Private Sub EndEdit(commit As Boolean)
            If Not editing Then Return
            editing = False
            If commit Then WriteEditor(True) Else If ActiveSheet IsNot Nothing Then RestoreOld()
            Dim hadFocus = Editor.Focused
            Editor.Visible = False
            If hadFocus Then Focus()
            Invalidate()
        End Sub

        Private Sub Editor_TextChanged(sender As Object, e As EventArgs) Handles Editor.TextChanged
            If quiet OrElse Not editing Then Return
            ' The cell takes the editor's text on every keystroke, so it already holds the new
            ' value during editing; FarPoint Spread changes the cell only when editing ends.
            WriteEditor(False)
            RaiseEvent EditChange(Me, New EditorNotifyEventArgs())
        End Sub

        Private Sub Editor_KeyDown(sender As Object, e As KeyEventArgs) Handles Editor.KeyDown
            Select Case e.KeyCode
                Case Keys.Enter
                    If e.Alt Then Return
                    EndEdit(True) : MoveActive(1, 0)
                Case Keys.Tab : EndEdit(True) : MoveActive(0, If(e.Shift, -1, 1))
                Case Keys.Escape : EndEdit(False)
                Case Keys.Up, Keys.Down
                    If Editor.Lines.Length > 1 Then Return
                    EndEdit(True) : MoveActive(If(e.KeyCode = Keys.Up, -1, 1), 0)
                Case Else : Return
            End Select
            e.Handled = True : e.SuppressKeyPress = True
        End Sub

        Private Sub Editor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Editor.KeyPress
            OnKeyPress(e)
            If editing AndAlso Not Char.IsControl(e.KeyChar) AndAlso TypeOf ActiveSheet.Style(editRow, editCol).CellType Is NumberCellType AndAlso
               Not Char.IsDigit(e.KeyChar) AndAlso "+-.,eE".IndexOf(e.KeyChar) < 0 Then e.Handled = True
        End Sub

        Private Sub Editor_Leave(sender As Object, e As EventArgs) Handles Editor.Leave
            EndEdit(True)
        End Sub
    End Class

    ''' <summary>Draws cells and headers of a sheet; shared by the screen and printing.</summary>
    Friend Module SheetPainter

        Friend Function OptionHeight(f As Font) As Single
            Return f.GetHeight(SheetView.Measurer) + 2
        End Function

        ''' <summary>Offset of column/row i from the first shown one (negative before it).</summary>
        Private Function Offset(s As SheetView, isRow As Boolean, first As Integer, i As Integer) As Single
            Dim pos As Single = 0
            For k = Math.Min(first, i) To Math.Max(first, i) - 1 : pos += s.LineSize(isRow, k) : Next
            Return If(i >= first, pos, -pos)
        End Function

        ''' <summary>Rectangle of a cell (or its whole span) with cell (r0, c0) at (x0, y0).</summary>
        Friend Function CellRect(s As SheetView, r0 As Integer, c0 As Integer, x0 As Integer, y0 As Integer, r As Integer, c As Integer) As Rectangle
            Dim st = s.GetStore(r, c), rs = If(st Is Nothing, 1, st.RowSpan), cs = If(st Is Nothing, 1, st.ColumnSpan)
            Return Rectangle.Round(New RectangleF(x0 + Offset(s, False, c0, c), y0 + Offset(s, True, r0, r), Offset(s, False, c, c + cs), Offset(s, True, r, r + rs)))
        End Function

        Friend Sub PaintHeaders(g As Graphics, s As SheetView, r0 As Integer, r1 As Integer, c0 As Integer, c1 As Integer, x0 As Integer, y0 As Integer)
            Using sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                For c = If(y0 > 0, c0, c1 + 1) To c1
                    Dim r As New Rectangle(x0 + CInt(Offset(s, False, c0, c)), 0, CInt(s.LineSize(False, c)), y0)
                    HeaderCell(g, r, If(s.ReferenceStyle = ReferenceStyle.R1C1, (c + 1).ToString(), ColumnLetter(c)), sf)
                Next
                For rr = If(x0 > 0, r0, r1 + 1) To r1
                    HeaderCell(g, New Rectangle(0, y0 + CInt(Offset(s, True, r0, rr)), x0, CInt(s.LineSize(True, rr))), (rr + 1).ToString(), sf)
                Next
                If x0 > 0 AndAlso y0 > 0 Then HeaderCell(g, New Rectangle(0, 0, x0, y0), "", sf)
            End Using
        End Sub

        Private Sub HeaderCell(g As Graphics, r As Rectangle, t As String, sf As StringFormat)
            g.FillRectangle(SystemBrushes.Control, r) : g.DrawRectangle(SystemPens.ControlDark, r)
            g.DrawString(t, SheetView.DefaultFont, Brushes.Black, r, sf)
        End Sub

        Private Function ColumnLetter(c As Integer) As String
            Dim t = ""
            c += 1
            While c > 0
                c -= 1 : t = ChrW(AscW("A"c) + c Mod 26) & t : c \= 26
            End While
            Return t
        End Function

        ''' <summary>Paints rows r0..r1 and columns c0..c1 with cell (r0, c0) at (x0, y0).</summary>
        Friend Sub Paint(g As Graphics, s As SheetView, r0 As Integer, r1 As Integer, c0 As Integer, c1 As Integer, x0 As Integer, y0 As Integer, grid As Boolean)
            Dim cells As New List(Of Point), spans = s.Spans()
            For r = r0 To r1
                For c = c0 To c1
                    Dim p As New Point(c, r)
                    If Not spans.Any(Function(sp) sp.Contains(p) AndAlso sp.Location <> p) Then cells.Add(p)
                Next
            Next
            For Each sp In spans    ' spans anchored above or left of the area that reach into it
                If (sp.Y < r0 OrElse sp.X < c0) AndAlso sp.Bottom > r0 AndAlso sp.Right > c0 AndAlso sp.Y <= r1 AndAlso sp.X <= c1 Then cells.Add(sp.Location)
            Next
            For Each p In cells
                Dim rect = CellRect(s, r0, c0, x0, y0, p.Y, p.X), st = s.Style(p.Y, p.X)
                If Not st.BackColor.IsEmpty Then
                    Using br As New SolidBrush(st.BackColor) : g.FillRectangle(br, rect) : End Using
                End If
                If grid Then g.DrawRectangle(Pens.LightGray, rect)
                DrawContent(g, s, p.Y, p.X, st, rect)
            Next
            For Each p In cells
                Dim st = s.Style(p.Y, p.X)
                If st.Border IsNot Nothing Then DrawBorder(g, st.Border, CellRect(s, r0, c0, x0, y0, p.Y, p.X))
            Next
        End Sub

        Private Sub DrawContent(g As Graphics, s As SheetView, r As Integer, c As Integer, st As Store, rect As Rectangle)
            Dim f = If(st.Font, SheetView.DefaultFont)
            Using br As New SolidBrush(If(st.ForeColor.IsEmpty, Color.Black, st.ForeColor))
                Dim mo = TryCast(st.CellType, MultiOptionCellType)
                If mo IsNot Nothing AndAlso mo.Items IsNot Nothing Then
                    Dim h = OptionHeight(f), sel = If(SheetView.IsNumber(st.Value), CInt(Math.Round(CDbl(st.Value))), -1)
                    For i = 0 To mo.Items.Length - 1
                        Dim y = rect.Top + 2 + i * h
                        If y > rect.Bottom Then Exit For
                        g.DrawEllipse(Pens.DimGray, rect.Left + 3, y + (h - 10) / 2, 10, 10)
                        If i = sel Then g.FillEllipse(br, rect.Left + 6, y + (h - 10) / 2 + 3, 4, 4)
                        g.DrawString(mo.Items(i), f, br, rect.Left + 16, y)
                    Next
                    Return
                End If
                Dim t = s.GetText(r, c)
                If t = "" Then Return
                Dim ha = st.HAlign.GetValueOrDefault(), va = st.VAlign.GetValueOrDefault()
                If ha = CellHorizontalAlignment.General Then ha = If(SheetView.IsNumber(st.Value), CellHorizontalAlignment.Right, CellHorizontalAlignment.Left)
                Using sf As New StringFormat With {.Trimming = StringTrimming.None, .FormatFlags = StringFormatFlags.NoWrap,
                        .Alignment = If(ha = CellHorizontalAlignment.Left, StringAlignment.Near, If(ha = CellHorizontalAlignment.Center, StringAlignment.Center, StringAlignment.Far)),
                        .LineAlignment = If(va = CellVerticalAlignment.Top, StringAlignment.Near, If(va = CellVerticalAlignment.Bottom, StringAlignment.Far, StringAlignment.Center))}
                    g.DrawString(t, f, br, RectangleF.Inflate(rect, -2, -1), sf)
                End Using
            End Using
        End Sub

        Private Sub DrawBorder(g As Graphics, b As IBorder, r As Rectangle)
            Dim lb = TryCast(b, LineBorder), cb = TryCast(b, ComplexBorder)
            If lb IsNot Nothing Then
                Using pen As New Pen(lb.Color, Math.Max(1, lb.Thickness))
                    Dim h = (lb.Thickness - 1) \ 2
                    If lb.Left Then g.DrawLine(pen, r.Left + h, r.Top, r.Left + h, r.Bottom)
                    If lb.Top Then g.DrawLine(pen, r.Left, r.Top + h, r.Right, r.Top + h)
                    If lb.Right Then g.DrawLine(pen, r.Right - h, r.Top, r.Right - h, r.Bottom)
                    If lb.Bottom Then g.DrawLine(pen, r.Left, r.Bottom - h, r.Right, r.Bottom - h)
                End Using
            ElseIf cb IsNot Nothing Then
                Side(g, cb.Left, r.Left, r.Top, r.Left, r.Bottom, 1, 0)
                Side(g, cb.Top, r.Left, r.Top, r.Right, r.Top, 0, 1)
                Side(g, cb.Right, r.Right, r.Top, r.Right, r.Bottom, -1, 0)
                Side(g, cb.Bottom, r.Left, r.Bottom, r.Right, r.Bottom, 0, -1)
            End If
        End Sub

        Private Sub Side(g As Graphics, sd As ComplexBorderSide, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer, dx As Integer, dy As Integer)
            ' Each side that is not None is drawn as a black double line two pixels apart,
            ' whatever its style or color; FarPoint Spread draws each side with its own style and
            ' color.
            If sd Is Nothing OrElse sd.Style = ComplexBorderSideStyle.None Then Return
            g.DrawLine(Pens.Black, x1, y1, x2, y2)
            g.DrawLine(Pens.Black, x1 + 2 * dx, y1 + 2 * dy, x2 + 2 * dx, y2 + 2 * dy)
        End Sub
    End Module

End Namespace
