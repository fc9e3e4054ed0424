''' <summary>
''' Shows the company table from one of two databases in a grid, writes grid edits back, and prints
''' the rows as a report. Load picks the query and adapter from DataSource and fills the shared
''' table dt. Save and print both work on dt, and Save relies on the adapter that Load created for
''' the same DataSource. Saving runs two hearings commands and then reloads lists on the matching
''' infringements form.
''' </summary>
Public Class frmCompanies

#Region "Variables and Enums"

    Private da As SqlClient.SqlDataAdapter
    Private da2 As OleDb.OleDbDataAdapter
    Private dt As New DataTable

    Private dsCom As New dsCompanies
    Private cb As SqlClient.SqlCommandBuilder
    Private cb2 As OleDb.OleDbCommandBuilder

#End Region

#Region "Sub / Function"

    Private Sub frmCompanies_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'load companies

        If DataSource = DataSourceType.TISOffice Then
            da = New SqlClient.SqlDataAdapter("SELECT * FROM Companies", cnDB)

            ' The command builder derives the insert, update and delete commands that da.Update
            ' needs when saving; without it, saving changed rows would fail.
            cb = New SqlClient.SqlCommandBuilder(da)
            da.Fill(dt)

            dgCompanies.DataSource = dt
            ' The first column returned by SELECT * is hidden from the user but stays in dt.
            dgCompanies.Columns(0).Visible = False
        Else
            ' Unlike the SQL branch, this query sorts companies by CO_NAME.
            da2 = New OleDb.OleDbDataAdapter("SELECT * FROM COMPANIES ORDER BY CO_NAME", cnDB)

            cb2 = New OleDb.OleDbCommandBuilder(da2)
            da2.Fill(dt)

            dgCompanies.DataSource = dt
            dgCompanies.Columns(0).Visible = False
        End If

        ' In Controller mode the form is titled Haulier instead of its designer caption.
        If Controller = True Then
            Me.Text = "Haulier"
        End If

        TranslateForm(Me, ToolTip1)
        ToolTip1.ToolTipTitle = Translate(ToolTip1.ToolTipTitle, "")

        If DataSource = DataSourceType.TDCS Then
            ' The tooltip on/off state follows the infringements form that matches the data
            ' source.
            ToolTip1.Active = frmInfringementsTDCS.ToolTip1.Active
        Else
            ToolTip1.Active = frmInfringements.ToolTip1.Active
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If DataSource = DataSourceType.TISOffice Then
            'db tisoffice

            da.Update(dt)
            ' The table is written first, so the two commands below run against the saved company
            ' rows.
            Dim cmdSP As SqlClient.SqlCommand
            cmdSP = New SqlClient.SqlCommand("sp_HearingsVehicle", cnDB)
            cmdSP.ExecuteNonQuery()

            cmdSP = New SqlClient.SqlCommand("sp_HearingsDrivers", cnDB)
            cmdSP.ExecuteNonQuery()

            ' The open infringements form reloads its lists so it reflects the saved changes.
            frmInfringements.FillSites()
            frmInfringements.FillDrivers()
            frmInfringements.FillVehicles()
        Else
            'db tdcs

            da2.Update(dt)
            Dim cmdSP As OleDb.OleDbCommand
            cmdSP = New OleDb.OleDbCommand("_HearingsVehicle", cnDB)
            cmdSP.ExecuteNonQuery()

            cmdSP = New OleDb.OleDbCommand("_HearingsDrivers", cnDB)
            cmdSP.ExecuteNonQuery()

            ' On this path only the sites list is reloaded.
            frmInfringementsTDCS.FillSites()

        End If

        Me.Close()

    End Sub

    Private Sub btnCompaniesPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompaniesPrint.Click

        Dim dsComp As New dsCompanies
        Dim drow As DataRow
        Dim rw As DataRow

        Me.Cursor = Cursors.WaitCursor


        'fill report dataset
        For Each rw In dt.Rows

            ' Each grid row is copied into the report dataset, mapping database column names to
            ' report column names.
            drow = dsComp.Tables("Companies").NewRow

            drow("Company Name") = rw("CO_NAME")

            drow("Company Address") = rw("CO_Address")
            drow("Post Code") = rw("CO_Postcode")
            drow("Telephone") = rw("CO_Telno")
            drow("Fax") = rw("CO_Faxno")
            drow("Contact Name") = rw("CO_Contact")

            ' Contact Position is filled only for TISOffice and stays empty otherwise.
            If DataSource = DataSourceType.TISOffice Then
                drow("Contact Position") = rw("CO_Contactpos")
            End If

            drow("E-Mail") = rw("CO_Email")

            dsComp.Tables("Companies").Rows.Add(drow)

        Next

        'report
        Dim report As New rptCompanies

        If Controller = True Then

            Dim ReportObject As Object
            ' The text object is reached late-bound through Object so its Text can be changed to
            ' read Haulier Name.
            ReportObject = report.ReportDefinition.ReportObjects.Item("txtCompName")

            ReportObject.Text = "Haulier Name"
        End If

        'translate
        TranslateReport(report, "Companies Report", "")

        'set data source
        report.SetDataSource(dsComp)
        ' The viewer is set up for the companies report with the evaluation button and group tree
        ' hidden.
        Dim rptVwr As New frmReport
        rptVwr.Type = frmReport.ReportType.Companies
        rptVwr.CrystalReportViewer1.ReportSource = report
        rptVwr.btnEvaluationDetails.Visible = False
        rptVwr.CrystalReportViewer1.Zoom(2)
        rptVwr.CrystalReportViewer1.ShowGroupTreeButton = False
        rptVwr.CrystalReportViewer1.DisplayGroupTree = False
        rptVwr.Show()
        Me.Cursor = Cursors.Default

    End Sub

#End Region

End Class
