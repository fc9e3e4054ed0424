' Stand-in for SAP Crystal Reports for .NET (CrystalDecisions.*): only the members the Infringements
' program calls. It is not a report renderer: a ReportDocument keeps the DataSet given to
' SetDataSource and the texts set on its report objects, and CrystalReportViewer shows that data
' as a title, the texts and a read-only grid per table.
Imports System.Drawing.Printing

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>A named object of a report whose Text the program may set.</summary>
    Public Class TextObject
        Public Name As String
        Public Text As String = ""
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class ReportObjects
        Implements IEnumerable
        Private ReadOnly objects As New Dictionary(Of String, TextObject)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>The object of that name; asking for one creates it.</summary>
        Default Public ReadOnly Property Item(ByVal name As String) As TextObject
            Get
                If Not objects.ContainsKey(name) Then objects(name) = New TextObject(name)
                Return objects(name)
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return objects.Values.GetEnumerator
        End Function
    End Class

    Public Class ReportDefinition
        Public ReadOnly ReportObjects As New ReportObjects
        ''' <summary>The report's sections; a data-only report has none.</summary>
        Public ReadOnly Sections As New ArrayList
    End Class

    Public Class SummaryInfo
        Public ReportTitle As String = ""
    End Class

    Public Class ReportDocument
        Public ReadOnly ReportDefinition As New ReportDefinition
        Public ReadOnly SummaryInfo As New SummaryInfo
        Public DataSet As DataSet

        Public Sub SetDataSource(ByVal data As DataSet)
            DataSet = data
        End Sub

        ''' <summary>Reads a report written by ExportToDisk.</summary>
        Public Sub Load(ByVal path As String)
            ' In this stub, Load reads only an XML data set with its schema and takes the title
            ' from the data set's extended properties, unlike Crystal Reports, where Load opens a
            ' report file.
            DataSet = New DataSet
            DataSet.ReadXml(path, XmlReadMode.ReadSchema)
            SummaryInfo.ReportTitle = CStr(DataSet.ExtendedProperties("ReportTitle"))
        End Sub

        ''' <summary>Writes the report's data and title, with the schema, to the file.</summary>
        Public Sub ExportToDisk(ByVal path As String, ByVal overwrite As Boolean)
            If Not overwrite AndAlso IO.File.Exists(path) Then Exit Sub
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.GetFullPath(path)))
            If DataSet Is Nothing Then DataSet = New DataSet
            DataSet.ExtendedProperties("ReportTitle") = SummaryInfo.ReportTitle
            DataSet.WriteXml(path, XmlWriteMode.WriteSchema)
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class

End Namespace

Namespace CrystalDecisions.Shared
End Namespace

Namespace CrystalDecisions.ReportSource
End Namespace

Namespace CrystalDecisions.Windows.Forms

    Public Class NavigateEventArgs
        Inherits EventArgs
    End Class

    Public Class CrystalReportViewer
        Inherits UserControl

        Public Event Navigate(ByVal source As Object, ByVal e As NavigateEventArgs)

        Private ReadOnly tools As New ToolStrip
        Private ReadOnly btnExport As New ToolStripButton("Export")
        Private ReadOnly btnPrint As New ToolStripButton("Print")
        Private ReadOnly body As New FlowLayoutPanel
        Private source As Object
        Private printRows As List(Of String), printLine As Integer

        ''' <summary>
        ''' In this stub these properties are only stored and change nothing that is shown,
        ''' including the selection formulas, unlike the Crystal Reports viewer, where they filter
        ''' the records and toggle drill-down, the group tree and toolbar buttons.
        ''' </summary>
        Public Property ActiveViewIndex As Integer
        Public Property EnableDrillDown As Boolean
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""
        Public Property ShowCloseButton As Boolean
        Public Property ShowRefreshButton As Boolean
        Public Property ShowGroupTreeButton As Boolean
        Public Property DisplayGroupTree As Boolean

        Public Sub New()
            body.Dock = DockStyle.Fill
            body.FlowDirection = FlowDirection.TopDown
            body.WrapContents = False
            body.AutoScroll = True
            tools.Items.AddRange(New ToolStripItem() {btnExport, btnPrint})
            Controls.Add(body)
            Controls.Add(tools)
            AddHandler btnExport.Click, AddressOf Export
            AddHandler btnPrint.Click, AddressOf Print
        End Sub

        Public Property ShowExportButton As Boolean
            Get
                Return btnExport.Available
            End Get
            Set(ByVal value As Boolean)
                btnExport.Available = value
            End Set
        End Property

        Public Property ShowPrintButton As Boolean
            Get
                Return btnPrint.Available
            End Get
            Set(ByVal value As Boolean)
                btnPrint.Available = value
            End Set
        End Property

        ''' <summary>
        ''' The zoom level is ignored in this stub, unlike the Crystal Reports viewer, which changes
        ''' the magnification of the displayed report.
        ''' </summary>
        Public Sub Zoom(ByVal level As Integer)
        End Sub

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                ShowReport()
            End Set
        End Property

        Private ReadOnly Property Data As DataSet
            Get
                Dim rpt As CrystalReports.Engine.ReportDocument = TryCast(source, CrystalReports.Engine.ReportDocument)
                If rpt Is Nothing Then Return Nothing
                Return rpt.DataSet
            End Get
        End Property

        ' Title, texts and one grid per table of the report's data.
        Private Sub ShowReport()
            body.Controls.Clear()
            Dim rpt As CrystalReports.Engine.ReportDocument = TryCast(source, CrystalReports.Engine.ReportDocument)
            If rpt Is Nothing Then Exit Sub
            Dim title As New Label With {.AutoSize = True, .Font = New Font(Font.FontFamily, 12, FontStyle.Bold), .Text = rpt.SummaryInfo.ReportTitle}
            If title.Text = "" Then title.Text = rpt.GetType.Name
            body.Controls.Add(title)
            For Each t As CrystalReports.Engine.TextObject In rpt.ReportDefinition.ReportObjects
                body.Controls.Add(New Label With {.AutoSize = True, .Text = t.Text})
            Next
            If rpt.DataSet Is Nothing Then Exit Sub
            For Each table As DataTable In rpt.DataSet.Tables
                body.Controls.Add(New Label With {.AutoSize = True, .Font = New Font(Font, FontStyle.Bold), .Text = table.TableName})
                Dim grid As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                    .DataSource = table, .Width = Math.Max(200, ClientSize.Width - 30), .Height = 60 + 22 * Math.Min(table.Rows.Count, 20),
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
                AddHandler grid.DataBindingComplete, Sub(g, ev) CType(g, DataGridView).AutoResizeColumns()
                body.Controls.Add(grid)
            Next
        End Sub

        Private Sub Export(ByVal sender As Object, ByVal e As EventArgs)
            If Data Is Nothing Then Exit Sub
            Using dlg As New SaveFileDialog With {.Filter = "XML|*.xml", .FileName = "report.xml"}
                If dlg.ShowDialog(Me) = DialogResult.OK Then Data.WriteXml(dlg.FileName, XmlWriteMode.WriteSchema)
            End Using
        End Sub

        Private Sub Print(ByVal sender As Object, ByVal e As EventArgs)
            If Data Is Nothing Then Exit Sub
            printRows = New List(Of String)
            For Each table As DataTable In Data.Tables
                printRows.Add(table.TableName)
                For Each row As DataRow In table.Rows
                    printRows.Add(String.Join("  ", Array.ConvertAll(row.ItemArray, Function(v) Convert.ToString(v))))
                Next
            Next
            printLine = 0
            Using doc As New PrintDocument, dlg As New PrintPreviewDialog
                AddHandler doc.PrintPage, AddressOf PrintPage
                dlg.Document = doc
                dlg.ShowDialog(Me)
            End Using
        End Sub

        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim y As Single = e.MarginBounds.Top
            While printLine < printRows.Count AndAlso y < e.MarginBounds.Bottom
                e.Graphics.DrawString(printRows(printLine), Font, Brushes.Black, e.MarginBounds.Left, y)
                y += Font.GetHeight(e.Graphics)
                printLine += 1
            End While
            e.HasMorePages = printLine < printRows.Count
        End Sub

        Protected Overridable Sub OnNavigate(ByVal e As NavigateEventArgs)
            RaiseEvent Navigate(Me, e)
        End Sub
    End Class

End Namespace
