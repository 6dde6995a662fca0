' Stand-in for FarPoint Spread for WinForms (FarPoint.Win.Spread), which no registry here serves:
' the control that draws its active sheet, prints a sheet through System.Drawing.Printing and
' saves it as .xlsx through ClosedXML. Scroll-bar settings and renderers are plain values.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports ClosedXML.Excel

Namespace FarPoint.Win.Spread

    Public Enum ScrollBarPolicy
        AsNeeded
        Never
    End Enum

    Public Enum TabStripPolicy
        AsNeeded
    End Enum

    Public Class FpScrollBarButtonCollection
        Public Sub New(buttons As String)
            Me.Buttons = buttons
        End Sub

        Public ReadOnly Property Buttons As String
    End Class

    Public Class FlatScrollBarRenderer
        Public Property ArrowColor As Color
        Public Property BackColor As Color
        Public Property BorderActiveColor As Color
        Public Property TrackBarBackColor As Color
    End Class

    Public Class SpreadScrollBar
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String
        Public Property Renderer As FlatScrollBarRenderer
    End Class

    Public Enum PrintOrientation
        Auto
        Portrait
        Landscape
    End Enum

    Public Enum PrintType
        All
    End Enum

    Public Enum Centering
        None
        Horizontal
    End Enum

    Public Enum ResetOption
        None
        All
    End Enum

    ''' <summary>Scales the sheet from startFactor down by interval, to endFactor at least, until it fits.</summary>
    Public Class ScaleRule
        Private ReadOnly startFactor, endFactor, interval As Single

        Public Sub New(resetOption As ResetOption, startFactor As Single, endFactor As Single, interval As Single)
            Me.startFactor = startFactor
            Me.endFactor = endFactor
            Me.interval = interval
        End Sub

        Friend Function Fit(width As Single, room As Single) As Single
            Dim factor = startFactor
            While width * factor > room AndAlso factor - interval >= endFactor
                factor -= interval
            End While
            Return factor
        End Function
    End Class

    Public Class SmartPrintRulesCollection
        Inherits List(Of ScaleRule)
    End Class

    Public Class PrintMargin
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Class

    Public Class PrintInfo
        Public Property Header As String
        Public Property Orientation As PrintOrientation
        Public Property PrintType As PrintType
        Public Property Centering As Centering
        Public Property ShowBorder As Boolean = True
        Public Property ShowColor As Boolean = True
        Public ReadOnly Property Margin As New PrintMargin
        Public Property SmartPrintRules As SmartPrintRulesCollection
        Public Property SmartPrintPagesWide As Integer = 1
        Public Property SmartPrintPagesTall As Integer = 1
        Public Property UseSmartPrint As Boolean
        Public Property Preview As Boolean
    End Class

    Public Class SheetViewCollection
        Inherits ObjectModel.Collection(Of SheetView)

        Private ReadOnly owner As FpSpread

        Friend Sub New(owner As FpSpread)
            Me.owner = owner
        End Sub

        Public Sub AddRange(sheets As SheetView())
            For Each sheet In sheets
                Add(sheet)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As SheetView)
            item.Owner = owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Private Const HeaderHeight As Single = 24
        Private Const RowHeaderWidth As Single = 40
        Private ReadOnly scrollBar As New VScrollBar With {.Dock = DockStyle.Right, .Visible = False}

        Public Sub New()
            Sheets = New SheetViewCollection(Me)
            DoubleBuffered = True
            ResizeRedraw = True
            BackColor = Color.White
            Controls.Add(scrollBar)
            AddHandler scrollBar.ValueChanged, Sub() Invalidate()
        End Sub

        Public ReadOnly Property Sheets As SheetViewCollection
        Public ReadOnly Property HorizontalScrollBar As New SpreadScrollBar
        Public ReadOnly Property VerticalScrollBar As New SpreadScrollBar
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property TabStripPolicy As TabStripPolicy

        ''' <summary>
        ''' This stub always answers with sheet 0, because it has no active sheet index. In FarPoint
        ''' Spread the active sheet follows ActiveSheetIndex and the sheet tabs.
        ''' </summary>
        Public ReadOnly Property ActiveSheet As SheetView
            Get
                Return Sheets(0)
            End Get
        End Property

        ''' <summary>Shows the scroll bar while the rows pass the view, and redraws.</summary>
        Friend Sub SheetChanged()
            Dim sheet = ActiveSheet
            Dim shown = Math.Max(1, CInt(Math.Floor((ClientSize.Height - HeaderHeight) / sheet.Rows.Default.Height)))
            scrollBar.Maximum = Math.Max(0, sheet.RowCount - 1)
            scrollBar.LargeChange = shown
            scrollBar.Visible = sheet.RowCount > shown
            If Not scrollBar.Visible Then scrollBar.Value = 0
            Invalidate()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            If Sheets.Count > 0 Then SheetChanged()
        End Sub

        ''' <summary>
        ''' This stub only draws the sheet. Clicks and keys neither select nor edit cells, unlike
        ''' FarPoint Spread, where cells can be selected and edited in place.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Sheets.Count > 0 Then PaintSheet(e.Graphics, ActiveSheet, 0, ClientSize.Height, scrollBar.Value, True, Pens.LightGray, True)
        End Sub

        ''' <summary>
        ''' Draws the column header from (0, top), then the rows from firstRow while they fit above
        ''' bottom (at least one), and returns the first row not drawn.
        ''' </summary>
        Private Function PaintSheet(g As Graphics, sheet As SheetView, top As Single, bottom As Single, firstRow As Integer, colors As Boolean, grid As Pen, rowNumbers As Boolean) As Integer
            Dim left As Single = If(rowNumbers, RowHeaderWidth, 0)
            Dim headerBack = If(colors, SystemColors.Control, Color.Empty)
            If rowNumbers Then DrawCell(g, New RectangleF(0, top, left, HeaderHeight), "", Font, Color.Black, headerBack, CellHorizontalAlignment.Center, grid)
            Dim x = left
            For c = 0 To sheet.ColumnCount - 1
                Dim header = sheet.ColumnHeader.Cells(0, c)
                DrawCell(g, New RectangleF(x, top, sheet.ColumnWidth(c), HeaderHeight), sheet.HeaderText(c), If(header.Font, Font), If(colors, header.ForeColor, Color.Black), headerBack, CellHorizontalAlignment.Center, grid)
                x += sheet.ColumnWidth(c)
            Next
            Dim y = top + HeaderHeight
            Dim row = firstRow
            While row < sheet.RowCount AndAlso (row = firstRow OrElse y + sheet.RowHeight(row) <= bottom)
                Dim height = sheet.RowHeight(row)
                If rowNumbers Then DrawCell(g, New RectangleF(0, y, left, height), (row + 1).ToString(), Font, Color.Black, headerBack, CellHorizontalAlignment.Center, grid)
                x = left
                For c = 0 To sheet.ColumnCount - 1
                    Dim cell = sheet.Cells(row, c)
                    DrawCell(g, New RectangleF(x, y, sheet.ColumnWidth(c), height), cell.Text, If(cell.Font, Font), If(colors, cell.ForeColor, Color.Black), If(colors, cell.BackColor, Color.Empty), sheet.Columns(c).HorizontalAlignment, grid)
                    x += sheet.ColumnWidth(c)
                Next
                y += height
                row += 1
            End While
            Return row
        End Function

        Private Shared Sub DrawCell(g As Graphics, bounds As RectangleF, text As String, font As Font, foreColor As Color, backColor As Color, alignment As CellHorizontalAlignment, grid As Pen)
            If Not backColor.IsEmpty Then
                Using brush As New SolidBrush(backColor)
                    g.FillRectangle(brush, bounds)
                End Using
            End If
            Dim align = If(alignment = CellHorizontalAlignment.Center, StringAlignment.Center, If(alignment = CellHorizontalAlignment.Right, StringAlignment.Far, StringAlignment.Near))
            DrawText(g, text, font, If(foreColor.IsEmpty, Color.Black, foreColor), RectangleF.Inflate(bounds, -2, 0), align)
            If grid IsNot Nothing Then g.DrawRectangle(grid, bounds.X, bounds.Y, bounds.Width, bounds.Height)
        End Sub

        Private Shared Sub DrawText(g As Graphics, text As String, font As Font, color As Color, bounds As RectangleF, alignment As StringAlignment)
            Using format As New StringFormat(StringFormatFlags.NoWrap) With {.Alignment = alignment, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter},
                  brush As New SolidBrush(color)
                g.DrawString(text, font, brush, bounds, format)
            End Using
        End Sub

        ''' <summary>
        ''' Prints the sheet with its PrintInfo: orientation, margins, the header (/n new line,
        ''' /l /c /r alignment, /fz size, /fb1 bold, /p page number; other codes dropped), borders,
        ''' colours and the smart-print scale; with Preview it shows a preview first.
        ''' </summary>
        Public Sub PrintSheet(sheetIndex As Integer)
            Dim sheet = Sheets(sheetIndex)
            Dim info = sheet.PrintInfo
            Using document As New PrintDocument With {.DocumentName = sheet.SheetName}
                If info.Orientation = PrintOrientation.Landscape Then
                    ' A sheet of paper turned sideways: Mono's preview draws pages upright whatever Landscape says.
                    Dim paper = document.DefaultPageSettings.PaperSize
                    document.DefaultPageSettings.PaperSize = New PaperSize(paper.PaperName, paper.Height, paper.Width)
                End If
                document.DefaultPageSettings.Margins.Top = info.Margin.Top
                document.DefaultPageSettings.Margins.Bottom = info.Margin.Bottom
                Dim nextRow, page As Integer
                AddHandler document.BeginPrint, Sub()
                                                    nextRow = 0
                                                    page = 0
                                                End Sub
                AddHandler document.PrintPage, Sub(sender, e)
                                                   page += 1
                                                   ' Drawn on an image first, two pixels to a hundredth of an inch: on a
                                                   ' printer's page libgdiplus misplaces text and drops text laid out in a box.
                                                   Using image As New Bitmap(e.PageBounds.Width * 2, e.PageBounds.Height * 2)
                                                       image.SetResolution(200, 200)
                                                       Using g = Graphics.FromImage(image)
                                                           g.Clear(Color.White)
                                                           g.ScaleTransform(2, 2)
                                                           nextRow = PrintPage(g, sheet, page, e.MarginBounds, nextRow)
                                                       End Using
                                                       e.Graphics.DrawImage(image, e.PageBounds)
                                                   End Using
                                                   e.HasMorePages = nextRow < sheet.RowCount
                                               End Sub
                If info.Preview Then
                    Using preview As New PrintPreviewDialog With {.Document = document, .StartPosition = FormStartPosition.Manual, .Bounds = Screen.PrimaryScreen.WorkingArea}
                        ' Mono's preview only logs a click on its print button (the first); it prints here.
                        For Each bar In preview.Controls.OfType(Of ToolBar)()
                            AddHandler bar.ButtonClick, Sub(sender, e)
                                                            If bar.Buttons.IndexOf(e.Button) <> 0 Then Return
                                                            document.PrintController = New StandardPrintController()
                                                            document.Print()
                                                        End Sub
                        Next
                        preview.ShowDialog()
                    End Using
                Else
                    document.Print()
                End If
            End Using
        End Sub

        ''' <summary>Draws one page: the header, then the rows from firstRow that fit; returns the first row left.</summary>
        Private Function PrintPage(g As Graphics, sheet As SheetView, page As Integer, bounds As Rectangle, firstRow As Integer) As Integer
            Dim info = sheet.PrintInfo
            Dim top = PrintHeader(g, info.Header, page, bounds)
            Dim width = Enumerable.Range(0, sheet.ColumnCount).Sum(Function(c) sheet.ColumnWidth(c))
            Dim scale = 1.0F
            If info.UseSmartPrint AndAlso info.SmartPrintRules IsNot Nothing Then
                For Each rule In info.SmartPrintRules
                    scale = rule.Fit(width, bounds.Width * info.SmartPrintPagesWide)
                Next
            End If
            Dim left As Single = bounds.Left
            If info.Centering = Centering.Horizontal Then left += (bounds.Width - width * scale) / 2
            g.TranslateTransform(left, top)
            g.ScaleTransform(scale, scale)
            Return PaintSheet(g, sheet, 0, (bounds.Bottom - top) / scale, firstRow, info.ShowColor, If(info.ShowBorder, Pens.Black, Nothing), False)
        End Function

        Private Shared Function PrintHeader(g As Graphics, header As String, page As Integer, bounds As Rectangle) As Single
            Dim y As Single = bounds.Top
            For Each line In Split(If(header, ""), "/n")
                Dim size = Regex.Match(line, "/fz""(\d+)""")
                Dim text = Regex.Replace(line, "/f[nz]""[^""]*""|/f[a-z]?\d|/fn|\s+(?=/)|[\r\n]", "").Replace("/p", page.ToString())
                Using font As New Font("돋움", If(size.Success, CSng(size.Groups(1).Value), 10), If(line.Contains("/fb1"), FontStyle.Bold, FontStyle.Regular))
                    For Each part In Regex.Split(text, "(?=/[lcr])")
                        Dim align = If(part.StartsWith("/c"), StringAlignment.Center, If(part.StartsWith("/r"), StringAlignment.Far, StringAlignment.Near))
                        DrawText(g, Regex.Replace(part, "^/[lcr]", ""), font, Color.Black, New RectangleF(bounds.Left, y, bounds.Width, font.GetHeight(100)), align)
                    Next
                    y += font.GetHeight(100)
                End Using
            Next
            Return y
        End Function

        ''' <summary>Writes the active sheet as .xlsx: the column labels first when asked, then the values.</summary>
        Public Sub SaveExcel(fileName As String, withHeaders As Boolean)
            Dim sheet = ActiveSheet
            Dim first = If(withHeaders, 2, 1)
            Using book As New XLWorkbook()
                Dim worksheet = book.Worksheets.Add(sheet.SheetName)
                For c = 0 To sheet.ColumnCount - 1
                    If withHeaders Then worksheet.Cell(1, c + 1).SetValue(sheet.HeaderText(c))
                    For r = 0 To sheet.RowCount - 1
                        ' Each cell goes into the workbook as its displayed text, so numbers and
                        ' dates land as text. FarPoint writes the cell's value.
                        worksheet.Cell(first + r, c + 1).SetValue(sheet.Cells(r, c).Text)
                    Next
                Next
                book.SaveAs(fileName)
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
