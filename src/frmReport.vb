''' <summary>
''' Report viewer window built on a Crystal Reports viewer. On load it translates itself and marks
''' the evaluation-details button when any site page has a summary message or passes Validate. It
''' also hides export and print in demo mode and copies tooltip activation from the infringements
''' form that matches the current data source. The evaluation button either brings the TDCS
''' infringements wizard to its evaluation tab or opens a new evaluation-details form. The warnings
''' button opens a new warnings form.
''' </summary>
Public Class frmReport

#Region "Private Member Vars"


#End Region

#Region "IWizard Interface Support"
    ''' <summary>
    ''' Each member is given an explicit value, so every report kind keeps a fixed integer from 0 to
    ''' 17.
    ''' </summary>
    Public Enum ReportType
        Detailed = 0
        Summarised = 1
        DetailsShifts = 2
        DetailsShiftsTotal = 3
        DetailsActivities = 4
        DetailsKmCheck = 5
        DetailsFreeDays = 6
        OptimalWorktimeUsage = 7
        RoutePlanning = 8
        WorkTimePlanning = 9
        Faults = 10
        FaultsSummary = 11
        OverSpeeds = 12
        Companies = 13
        VehiclesSummary = 14
        Warnings = 15
        AttestationOfActivities = 16
        ControllerSlovak = 17
    End Enum

    Public [Type] As ReportType
#End Region

    Private Sub btnEvaluationDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEvaluationDetails.Click
        If DataSource = DataSourceType.TDCS Then
            ' The tab is selected only when the wizard still holds it; otherwise the click does
            ' nothing.
            If frmInfringementsTDCS.tabWizard.TabPages.Contains(frmInfringementsTDCS.tabEvaluation) Then
                frmInfringementsTDCS.tabWizard.SelectedTab = frmInfringementsTDCS.tabEvaluation
                frmInfringementsTDCS.Focus()
            End If
        Else
            Dim objEvaluationDetails As New frmEvaluationDetails
            objEvaluationDetails.Show()
        End If
    End Sub

    Private Sub frmReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Form translation
        TranslateForm(Me, Me.ToolTip1)
        Me.ToolTip1.ToolTipTitle = Translate(Me.ToolTip1.ToolTipTitle, "")

        Dim siteCounter As Integer
        Dim counter As Integer

        'Evaluation control and default pages evaluation warning
        If Not IsNothing(Sites) Then
            ' Sites and their Pages are walked with indexes starting at 1. Because Or does not
            ' short-circuit, Validate runs even when SummariseMessage is already True.
            For siteCounter = 1 To Sites.Count
                For counter = 1 To Sites.Item(siteCounter).Pages.Count
                    If Sites.Item(siteCounter).Pages(counter).SummariseMessage Or Sites.Item(siteCounter).Pages(counter).Validate() Then
                        Me.btnEvaluationDetails.ImageIndex = 0
                        Exit For
                    End If
                Next
                ' The inner Exit For leaves only the page loop, so this check also stops the site
                ' loop once a page has set the marker image.
                If Me.btnEvaluationDetails.ImageIndex = 0 Then Exit For
            Next
        End If

        'Not Enabled in DEMO mode
        If Security.DemoMode() Then
            Me.CrystalReportViewer1.ShowExportButton = False
            Me.CrystalReportViewer1.ShowPrintButton = False
        End If

        'Tooltip
        If DataSource = DataSourceType.TDCS Then
            ' Tooltips here follow whatever the user chose on the infringements form for the
            ' active data source.
            Me.ToolTip1.Active = frmInfringementsTDCS.ToolTip1.Active
        Else
            Me.ToolTip1.Active = frmInfringements.ToolTip1.Active
        End If

    End Sub

    Private Sub CrystalReportViewer1_Navigate(ByVal source As Object, ByVal e As CrystalDecisions.Windows.Forms.NavigateEventArgs) Handles CrystalReportViewer1.Navigate

    End Sub

    Private Sub btnWarnings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWarnings.Click
        Dim objWarnings As New frmWarnings
        objWarnings.Show()
    End Sub
End Class
