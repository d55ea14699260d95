' Stand-in for DevExpress.XtraPrinting and DevExpress.XtraPrintingLinks: a link takes the visible
' columns and rows of its component (a grid or a pivot), exports them as a workbook through the
' NPOI package (one sheet a page), and prints or previews them as a plain table.

Imports System.Drawing.Printing
Imports XL = NPOI.SS.UserModel

Namespace DevExpress.XtraPrinting

    ''' <summary>What a link can print: the grid and the pivot.</summary>
    Public Interface IPrintable
    End Interface

    ''' <summary>SingleFilePageByPage: a sheet a page in the one file; DifferentFiles: a file a page.</summary>
    Public Enum XlsxExportMode
        ''' <summary>
        ''' Without a SingleFile member, an XlsxExportOptions whose ExportMode is never set reads
        ''' SingleFilePageByPage here; in DevExpress the default mode is SingleFile.
        ''' </summary>
        SingleFilePageByPage
        DifferentFiles
    End Enum

    Public Class XlsxExportOptions
        Public Property ExportMode As XlsxExportMode
    End Class

    Public Enum TextAlignment
        TopLeft
        TopRight
        MiddleLeft
    End Enum

    Public Enum BorderSide
        None
    End Enum

    Public Enum PageInfo
        DateTime
    End Enum

    Public Structure PaddingInfo
        Public ReadOnly Property Left As Integer
        Public ReadOnly Property Right As Integer
        Public ReadOnly Property Top As Integer
        Public ReadOnly Property Bottom As Integer
        Public ReadOnly Property Dpi As Single

        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer, dpi As Single)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
            Me.Dpi = dpi
        End Sub
    End Structure

    Public Class PrintingSystemBase
        Inherits System.ComponentModel.Component
    End Class

    Public Class PrintingSystem
        Inherits PrintingSystemBase
    End Class

    Public Class PageHeaderArea
        Public ReadOnly Property Content As New List(Of String)
    End Class

    Public Class PageHeaderFooter
        Public ReadOnly Property Header As PageHeaderArea
        Public ReadOnly Property Footer As PageHeaderArea

        Public Sub New(header As PageHeaderArea, footer As PageHeaderArea)
            Me.Header = header
            Me.Footer = footer
        End Sub
    End Class

    Public MustInherit Class LinkBase
        Inherits System.ComponentModel.Component
        Private _pages As List(Of DataTable)

        Public Property PrintingSystemBase As PrintingSystemBase

        ''' <summary>The pages this link prints: a table of captions and rows for each.</summary>
        Friend MustOverride Function BuildPages() As List(Of DataTable)

        Public Sub CreateDocument()
            _pages = BuildPages()
        End Sub

        Friend Function Pages() As List(Of DataTable)
            If _pages Is Nothing Then CreateDocument()
            Return _pages
        End Function

        ''' <summary>With DifferentFiles the second page on goes to the file name with the page's number added.</summary>
        Public Sub ExportToXlsx(fileName As String, options As XlsxExportOptions)
            If options Is Nothing OrElse options.ExportMode <> XlsxExportMode.DifferentFiles Then
                ' Only the captions and cell values reach the workbook, one sheet a page, with
                ' dates in one fixed format; DevExpress exports the document as it is laid out,
                ' with its appearance.
                PrintData.WriteWorkbook(Pages(), fileName, True)
                Return
            End If
            For p As Integer = 0 To Pages().Count - 1
                Dim name As String = If(p = 0, fileName, IO.Path.ChangeExtension(fileName, Nothing) & (p + 1) & IO.Path.GetExtension(fileName))
                PrintData.WriteWorkbook(Pages().GetRange(p, 1), name, True)
            Next
        End Sub
    End Class

    Public Class LinkCollection
        Inherits CollectionBase

        Public Function Add(link As LinkBase) As Integer
            Return List.Add(link)
        End Function
    End Class

    Public Class PrintableComponentLink
        Inherits DevExpress.XtraPrintingLinks.PrintableComponentLinkBase

        Public Property Landscape As Boolean
        Public Property PaperKind As PaperKind = PaperKind.A4
        Public Property Margins As New Margins(100, 100, 100, 100)
        Public Property PageHeaderFooter As PageHeaderFooter

        ''' <summary>A window with the page header and the rows, and a button that prints them.</summary>
        Public Sub ShowRibbonPreview(lookAndFeel As DevExpress.LookAndFeel.UserLookAndFeel)
            ' The lookAndFeel argument is not used here; DevExpress styles its ribbon preview
            ' window with it.
            Dim title As List(Of String) = If(PageHeaderFooter?.Header?.Content, New List(Of String))
            Using preview As New Form With {.Text = "Preview", .Width = 900, .Height = 600, .StartPosition = FormStartPosition.CenterScreen}
                ' Only the first page's rows are shown here, in a plain grid, while the Print
                ' button sends every page; the DevExpress ribbon preview shows each page of the
                ' document as it will print.
                Dim rows As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = Pages()(0)}
                Dim print As New Button With {.Text = "Print", .Dock = DockStyle.Bottom}
                AddHandler print.Click, Sub() PrintData.Print(New PrintData.TableDocument(title, Pages(), Landscape, PaperKind, Margins))
                preview.Controls.AddRange({rows, New Label With {.Text = String.Join(vbCrLf, title), .Dock = DockStyle.Top, .AutoSize = True}, print})
                preview.ShowDialog()
            End Using
        End Sub
    End Class

    ''' <summary>Reads a printable component and writes or prints what it shows.</summary>
    Friend Module PrintData

        ''' <summary>The visible columns (captions as names, in visible order) and rows of a grid or grid view, or the pivot's cells.</summary>
        Friend Function TableOf(component As Object) As DataTable
            Dim pivot = TryCast(component, DevExpress.XtraPivotGrid.PivotGridControl)
            If pivot IsNot Nothing Then Return pivot.Summary()
            Dim grid = TryCast(component, DevExpress.XtraGrid.GridControl)
            Dim view = CType(If(grid IsNot Nothing, grid.MainView, component), DevExpress.XtraGrid.Views.Base.ColumnView)
            Dim columns = view.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
            Dim table As New DataTable
            For Each column In columns
                Dim caption As String = column.GetCaption()
                While table.Columns.Contains(caption)
                    caption &= " "
                End While
                table.Columns.Add(caption, GetType(Object))
            Next
            For row As Integer = 0 To view.RowCount - 1
                Dim handle As Integer = row
                table.Rows.Add(columns.Select(Function(c) view.GetRowCellValue(handle, c)).ToArray())
            Next
            Return table
        End Function

        ''' <summary>A grid view's export: its rows to a workbook of one sheet.</summary>
        Friend Sub ExportView(view As Object, fileName As String, xlsx As Boolean)
            WriteWorkbook(New List(Of DataTable) From {TableOf(view)}, fileName, xlsx)
        End Sub

        ''' <summary>Prints on the default printer, or says that none is installed.</summary>
        Friend Sub Print(document As TableDocument)
            Using document
                If PrinterSettings.InstalledPrinters.Count = 0 Then
                    MessageBox.Show("No printer is installed.", "Print")
                Else
                    document.Print()
                End If
            End Using
        End Sub

        ''' <summary>A workbook with one sheet a page: the captions in the first row, then the rows.</summary>
        Friend Sub WriteWorkbook(pages As List(Of DataTable), fileName As String, xlsx As Boolean)
            Dim book As XL.IWorkbook
            If xlsx Then book = New NPOI.XSSF.UserModel.XSSFWorkbook() Else book = New NPOI.HSSF.UserModel.HSSFWorkbook()
            Dim dateStyle As XL.ICellStyle = book.CreateCellStyle()
            dateStyle.DataFormat = book.CreateDataFormat().GetFormat("yyyy-mm-dd hh:mm")
            For p As Integer = 0 To pages.Count - 1
                Dim table As DataTable = pages(p)
                Dim sheet As XL.ISheet = book.CreateSheet("Sheet" & (p + 1))
                Dim header As XL.IRow = sheet.CreateRow(0)
                For c As Integer = 0 To table.Columns.Count - 1
                    header.CreateCell(c).SetCellValue(table.Columns(c).ColumnName.TrimEnd())
                Next
                For r As Integer = 0 To table.Rows.Count - 1
                    Dim line As XL.IRow = sheet.CreateRow(r + 1)
                    For c As Integer = 0 To table.Columns.Count - 1
                        Dim value As Object = table.Rows(r)(c)
                        If value Is Nothing OrElse IsDBNull(value) Then Continue For
                        Dim cell As XL.ICell = line.CreateCell(c)
                        If TypeOf value Is Date Then
                            cell.SetCellValue(CDate(value))
                            cell.CellStyle = dateStyle
                        ElseIf TypeOf value Is Boolean Then
                            cell.SetCellValue(CBool(value))
                        ElseIf IsNumeric(value) AndAlso Not TypeOf value Is String Then
                            cell.SetCellValue(CDbl(value))
                        Else
                            cell.SetCellValue(value.ToString())
                        End If
                    Next
                Next
                For c As Integer = 0 To table.Columns.Count - 1
                    sheet.AutoSizeColumn(c)
                Next
            Next
            Using file As New IO.FileStream(fileName, IO.FileMode.Create)
                book.Write(file)
            End Using
        End Sub

        ''' <summary>Prints the title lines, then each page's captions and rows as plain columns of text.</summary>
        Friend Class TableDocument
            Inherits PrintDocument

            Private ReadOnly _title As List(Of String)
            Private ReadOnly _pages As List(Of DataTable)
            Private _page, _row As Integer
            Private ReadOnly _font As New Font(FontFamily.GenericSansSerif, 8)

            Public Sub New(title As IEnumerable(Of String), pages As List(Of DataTable), landscape As Boolean, paperKind As PaperKind, margins As Margins)
                _title = title.ToList()
                _pages = pages
                DefaultPageSettings.Landscape = landscape
                DefaultPageSettings.Margins = margins
                If PrinterSettings.InstalledPrinters.Count = 0 Then Return
                For Each size As PaperSize In PrinterSettings.PaperSizes
                    If size.Kind = paperKind Then DefaultPageSettings.PaperSize = size
                Next
            End Sub

            Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
                MyBase.OnBeginPrint(e)
                _page = 0
                _row = 0
            End Sub

            Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
                MyBase.OnPrintPage(e)
                Dim area As Rectangle = e.MarginBounds
                Dim lineHeight As Single = _font.GetHeight(e.Graphics) + 2
                Dim y As Single = area.Top
                If _page = 0 AndAlso _row = 0 Then
                    For Each line As String In _title
                        e.Graphics.DrawString(line, _font, Brushes.Black, area.Left, y)
                        y += lineHeight
                    Next
                    y += lineHeight
                End If
                While _page < _pages.Count
                    Dim table As DataTable = _pages(_page)
                    Dim width As Single = area.Width / Math.Max(1, table.Columns.Count)
                    For c As Integer = 0 To table.Columns.Count - 1
                        e.Graphics.DrawString(table.Columns(c).ColumnName, _font, Brushes.Black, New RectangleF(area.Left + c * width, y, width, lineHeight))
                    Next
                    y += lineHeight
                    e.Graphics.DrawLine(Pens.Black, area.Left, y, area.Right, y)
                    While _row < table.Rows.Count
                        If y + lineHeight > area.Bottom Then
                            e.HasMorePages = True
                            Return
                        End If
                        For c As Integer = 0 To table.Columns.Count - 1
                            Dim value As Object = table.Rows(_row)(c)
                            e.Graphics.DrawString(If(IsDBNull(value), "", CStr(value)), _font, Brushes.Black, New RectangleF(area.Left + c * width, y, width, lineHeight))
                        Next
                        y += lineHeight
                        _row += 1
                    End While
                    _page += 1
                    _row = 0
                    If _page < _pages.Count Then
                        e.HasMorePages = True
                        Return
                    End If
                End While
            End Sub

            Protected Overrides Sub Dispose(disposing As Boolean)
                If disposing Then _font.Dispose()
                MyBase.Dispose(disposing)
            End Sub
        End Class

    End Module

End Namespace

Namespace DevExpress.XtraPrintingLinks

    Public Class PrintableComponentLinkBase
        Inherits DevExpress.XtraPrinting.LinkBase

        Public Property Component As DevExpress.XtraPrinting.IPrintable

        Friend Overrides Function BuildPages() As List(Of DataTable)
            Return New List(Of DataTable) From {DevExpress.XtraPrinting.PrintData.TableOf(Component)}
        End Function
    End Class

    Public Class CompositeLinkBase
        Inherits DevExpress.XtraPrinting.LinkBase

        Public ReadOnly Property Links As New DevExpress.XtraPrinting.LinkCollection

        ''' <summary>Each link added so far starts its own page.</summary>
        Public Sub CreatePageForEachLink()
            CreateDocument()
        End Sub

        Friend Overrides Function BuildPages() As List(Of DataTable)
            Dim pages As New List(Of DataTable)
            For Each link As DevExpress.XtraPrinting.LinkBase In Links
                pages.AddRange(link.Pages())
            Next
            Return pages
        End Function
    End Class

    Public Class CompositeLink
        Inherits CompositeLinkBase
    End Class

End Namespace
