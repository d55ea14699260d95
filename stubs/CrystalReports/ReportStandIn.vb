' Stand-in: the plain rendering that the three report-engine stand-ins (Crystal Reports, Stimulsoft
' Reports, Microsoft ReportViewer) share. A report is its bound tables and its parameter values:
' a viewer shows them in plain grids, export and print write them as plain text.
Imports System.Drawing.Printing
Imports System.IO

Namespace ReportStandIn

    ''' <summary>What a report holds: the data bound to it and the values set on it.</summary>
    Public Class ReportContent
        Public Property Title As String = ""
        Public ReadOnly Tables As New List(Of DataTable)
        Public ReadOnly Values As New Dictionary(Of String, Object)

        ''' <summary>Keeps a DataSet's tables, a DataTable, a DataView's rows or a list of items.</summary>
        Public Sub Bind(ByVal name As String, ByVal data As Object)
            If TypeOf data Is DataSet Then
                For Each t As DataTable In CType(data, DataSet).Tables
                    Tables.Add(t)
                Next
            ElseIf TypeOf data Is DataTable Then
                Tables.Add(CType(data, DataTable))
            ElseIf TypeOf data Is DataView Then
                Tables.Add(CType(data, DataView).ToTable(name))
            ElseIf TypeOf data Is System.Collections.IEnumerable Then
                Dim t As New DataTable(name)
                t.Columns.Add("Value", GetType(Object))
                For Each item As Object In CType(data, System.Collections.IEnumerable)
                    t.Rows.Add(item)
                Next
                Tables.Add(t)
            End If
        End Sub

        Public Function ToText() As String
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine(Title)
            For Each pair In Values
                sb.AppendLine(pair.Key & " = " & Convert.ToString(pair.Value))
            Next
            For Each t As DataTable In Tables
                sb.AppendLine()
                sb.AppendLine("[" & t.TableName & "]")
                sb.AppendLine(String.Join(vbTab, t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
                For Each r As DataRow In t.Rows
                    sb.AppendLine(String.Join(vbTab, r.ItemArray.Select(Function(v) Convert.ToString(v))))
                Next
            Next
            Return sb.ToString()
        End Function

        Public Sub WriteText(ByVal fileName As String)
            File.WriteAllText(fileName, ToText())
        End Sub

        ''' <summary>Prints the text on the named printer, or the default one when no name is given.</summary>
        Public Sub Print(ByVal printerName As String, ByVal copies As Integer)
            Dim lines As String() = ToText().Split({vbCrLf, vbLf}, StringSplitOptions.None)
            Using doc As New PrintDocument()
                If printerName <> "" Then doc.PrinterSettings.PrinterName = printerName
                If copies > 0 Then doc.PrinterSettings.Copies = CShort(copies)
                Dim nextLine As Integer = 0
                AddHandler doc.PrintPage,
                    Sub(sender, e)
                        Dim y As Single = e.MarginBounds.Top
                        Using f As New Font(FontFamily.GenericMonospace, 9)
                            Do While nextLine < lines.Length AndAlso y + f.Height <= e.MarginBounds.Bottom
                                e.Graphics.DrawString(lines(nextLine), f, Brushes.Black, e.MarginBounds.Left, y)
                                y += f.Height
                                nextLine += 1
                            Loop
                        End Using
                        e.HasMorePages = nextLine < lines.Length
                    End Sub
                doc.Print()
            End Using
        End Sub
    End Class

    ''' <summary>A plain view of a report: its values in one grid, each bound table in a grid of its own tab.</summary>
    Public Class ContentView
        Inherits UserControl

        Private ReadOnly _values As New DataGridView With {.Dock = DockStyle.Top, .Height = 120, .ReadOnly = True, .AllowUserToAddRows = False}
        Private ReadOnly _tabs As New TabControl With {.Dock = DockStyle.Fill}

        Public Sub New()
            Controls.Add(_tabs)
            Controls.Add(_values)
        End Sub

        Public Sub Display(ByVal content As ReportContent)
            _tabs.TabPages.Clear()
            Dim values As New DataTable("Parameters")
            values.Columns.Add("Name")
            values.Columns.Add("Value")
            If content Is Nothing Then
                _values.DataSource = values
                Return
            End If
            For Each pair In content.Values
                values.Rows.Add(pair.Key, Convert.ToString(pair.Value))
            Next
            _values.DataSource = values
            For Each t As DataTable In content.Tables
                Dim page As New TabPage(t.TableName)
                page.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = t})
                _tabs.TabPages.Add(page)
            Next
        End Sub
    End Class
End Namespace
