' Keeps the evaluation form's shift graph and chart graph in step with three infringement
' highlight checkboxes, fills the driver list on load and re-sorts that list when a column header
' is clicked. On load the form first hides charts and removes tabs according to the data source
' and basic mode. It then translates its text and adds one list row per driver of every site. Each
' row's tag records the site and driver positions so the row can be traced back to its driver.
' Column clicks drive the sorter that the load handler attached.
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Drawing

Partial Public Class frmEvaluationDetails
    Inherits System.Windows.Forms.Form

#Region "General"
#Region "Declarations"
    Private WithEvents PrintDocument As Printing.PrintDocument
#End Region
#Region "General Procedures"
    ''' <summary>
    ''' Copies all three checkbox states to both graphs every time, so whichever box changed, the
    ''' two graphs always show the same infringement types.
    ''' </summary>
    Private Sub HighlightInfringements()
        Me.ShiftGraph1.DisplayInfringementDailyDriving = Me.chkHighlightDailyDriving.Checked
        Me.ChartGraph1.DisplayInfringementDailyDriving = Me.chkHighlightDailyDriving.Checked
        Me.ShiftGraph1.DisplayInfringementSecurityBreak = Me.chkHighlightSecurityBreak.Checked
        Me.ChartGraph1.DisplayInfringementSecurityBreak = Me.chkHighlightSecurityBreak.Checked
        Me.ShiftGraph1.DisplayInfringementDailyRest = Me.chkHighlightDailyRest.Checked
        Me.ChartGraph1.DisplayInfringementDailyRest = Me.chkHighlightDailyRest.Checked
    End Sub
#End Region
#End Region

#Region "Summary Page"
#Region "Events"
    Private Sub chkHighlightDailyDriving_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHighlightDailyDriving.CheckedChanged
        Call HighlightInfringements()
    End Sub

    Private Sub chkHighlightSecurityBreak_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHighlightSecurityBreak.CheckedChanged
        Call HighlightInfringements()
    End Sub

    Private Sub chkHighlightDailyRest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHighlightDailyRest.CheckedChanged
        Call HighlightInfringements()
    End Sub

#End Region

#End Region

#Region "Drivers"
#Region "General"
#Region "Events"
    Private Sub frmEvaluationDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Clears the header of the second column, which holds each driver's site name.
        If Controller = True Then Me.lstDrivers.Columns(1).Text = ""

        ' TISCompact data and basic mode both lose the four extra tabs, but the chart controls are
        ' hidden only for TISCompact outside basic mode.
        If DataSource = DataSourceType.TISCompact Or BasicVersion = True Then
            'No charts
            If BasicVersion = False Then
                Me.ChartGraph1.Visible = False
                Me.udChart.Visible = False
                Me.lblChart.Visible = False
                ' Both group boxes are widened to end where the hidden chart's right edge was,
                ' taking over its space.
                Me.gpbDrivers.Width = Me.ChartGraph1.Right - Me.gpbDrivers.Left
                Me.gpbShifts.Width = Me.ChartGraph1.Right - Me.gpbDrivers.Left
            End If
            'No tabs
            Me.tabActivitiesShifts.TabPages.Remove(Me.tabSpeedChart)
            Me.tabActivitiesShifts.TabPages.Remove(Me.tabFreeDays)
            Me.tabActivitiesShifts.TabPages.Remove(Me.tabKmCheck)
            Me.tabActivitiesShifts.TabPages.Remove(Me.tabShiftsTotal)
        End If
        ' TDCS data keeps the free days and shift totals tabs and drops only the km check and
        ' speed chart tabs.
        If DataSource = DataSourceType.TDCS Then
            'No tabs
            Me.tabActivitiesShifts.TabPages.Remove(Me.tabKmCheck)
            Me.tabActivitiesShifts.TabPages.Remove(Me.tabSpeedChart)
        End If
        ' The label is set for TISOffice data and also whenever blnUTC is False.
        If DataSource = DataSourceType.TISOffice Or blnUTC = False Then Me.lblUTC.Text = Translate("Times are in UTC", "")


        TranslateForm(Me, Me.ToolTip1)
        Me.ToolTip1.ToolTipTitle = Translate(Me.ToolTip1.ToolTipTitle, "")

        ' The sorter is attached before any rows exist, so every added row is placed by the
        ' current sort settings.
        Me.lstDrivers.ListViewItemSorter = Me.lvwColumnSorter
        Dim s As Integer
        For s = 1 To Sites.Count
            Dim d As Integer
            For d = 1 To Sites(s).Drivers.Count
                Dim drv As Driver = Sites(s).Drivers(d)
                Dim lvw As New ListViewItem(drv.Name)
                ' Stores the 1-based site and driver positions, for example site 2, driver 3 gives
                ' "2_3".
                lvw.Tag = s & "_" & d
                lvw.SubItems.Add(Sites(s).Name)
                ' The infringement count is added as the sub-item's text.
                lvw.SubItems.Add(drv.Infringements.Count)
                ' Image 0 marks drivers who were dismissed or who quit; other rows get no image.
                If Sites(s).Drivers(d).Dismissed Or Sites(s).Drivers(d).Quit Then lvw.ImageIndex = 0
                Me.lstDrivers.Items.Add(lvw)
            Next
        Next
        Me.cmbShiftsFilter.SelectedIndex = 0
        If DataSource = DataSourceType.TDCS Then
            ' The tooltips here are on or off to match the infringements form for the current data
            ' source.
            Me.ToolTip1.Active = frmInfringementsTDCS.ToolTip1.Active
        Else
            Me.ToolTip1.Active = frmInfringements.ToolTip1.Active
        End If
    End Sub

    ''' <summary>
    ''' Clicking the sorted column again reverses its order; clicking a different column sorts that
    ''' column ascending.
    ''' </summary>
    Private Sub lstDrivers_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstDrivers.ColumnClick
        ' Determine whether the column is the same as the last column clicked.
        If e.Column = Me.lvwColumnSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If Me.lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending Then
                Me.lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Descending
            Else
                Me.lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            Me.lvwColumnSorter.SortColumn = e.Column
            Me.lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        Me.lstDrivers.Sort()
    End Sub

#End Region
#End Region
#End Region
End Class
