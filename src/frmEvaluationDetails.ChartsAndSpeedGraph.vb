' Links the form's shift and activity lists, the per-shift chart control, the shift graph and the
' speed/time graph, all of which read the shared SelectedDriver. Picking a row in a list sets
' udShift, whose value is the 1-based key into SelectedDriver.Shifts, so list index 0 maps to
' shift 1. Double clicking a row opens a legislation form with that row's first infringement
' checked. The speed graph is rebuilt from the driver's speed profile when its tab is entered or
' the overspeed checkbox changes. Printing builds a new PrintDocument for a preview dialog, and
' its PrintPage handler draws the driver name above the chart.
Imports System.Drawing.Printing

Partial Public Class frmEvaluationDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A chart value of 0 means no chart is picked; otherwise the value indexes the Charts of the
    ''' shift currently chosen in udShift, so charts are numbered per shift.
    ''' </summary>
    Private Sub udChart_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles udChart.ValueChanged
        'If udChart.Value selected, show it in the graph, else clear the graph
        If IsNothing(SelectedDriver) Or udChart.Value = 0 Then
            ChartGraph1.Clear()
        Else
            ChartGraph1.SetChart(SelectedDriver.Shifts.Item(udShift.Value).Charts(udChart.Value))
        End If
    End Sub

    ''' <summary>
    ''' The last row of the totals list is not a shift and is ignored; for the other rows, list
    ''' index n maps to shift n + 1.
    ''' </summary>
    Private Sub lstShiftsTotal_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstShiftsTotal.MouseDoubleClick
        'If the user double clicks on the shifts overview list, show the frmLegislation with the shift infringements
        If (GetSelectedListIndex(lstShiftsTotal) = -1) Or (GetSelectedListIndex(lstShiftsTotal) = lstShiftsTotal.Items.Count - 1) Then
            'Not a shift selected
        ElseIf SelectedDriver.Shifts.Item(GetSelectedListIndex(lstShiftsTotal) + 1).Infringements.Item > 0 Then
            ' The form is shown first, and then the row whose index is the first infringement's
            ' Item value is checked in its infringement list.
            Dim frm As New frmLegislation
            frm.Show(Me)
            frm.lstInfringements.Items.Item(SelectedDriver.Shifts.Item(GetSelectedListIndex(lstShiftsTotal) + 1).Infringements(1).Item).Checked = True
        End If
    End Sub

    Private Sub lstShiftsTotal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstShiftsTotal.SelectedIndexChanged
        ' Example: with five rows, selecting index 2 sets udShift to 3, while index 4, the last
        ' row, leaves udShift unchanged; a changed value raises udShift's ValueChanged.
        If GetSelectedListIndex(lstShiftsTotal) > -1 And GetSelectedListIndex(lstShiftsTotal) < lstShiftsTotal.Items.Count - 1 Then udShift.Value = GetSelectedListIndex(lstShiftsTotal) + 1
    End Sub

    ''' <summary>
    ''' Unlike the shifts totals list, every row here is an activity, so no last row is excluded.
    ''' </summary>
    Private Sub lstActivitiesAll_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstActivitiesAll.MouseDoubleClick
        If GetSelectedListIndex(lstActivitiesAll) = -1 Then
            'No activity selected
        ElseIf SelectedDriver.Activities.Item(GetSelectedListIndex(lstActivitiesAll) + 1).Infringements.Item > 0 Then
            Dim frm As New frmLegislation
            frm.Show(Me)
            frm.lstInfringements.Items.Item(SelectedDriver.Activities.Item(GetSelectedListIndex(lstActivitiesAll) + 1).Infringements(1).Item).Checked = True
        End If
    End Sub

    Private Sub lstActivitiesAll_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstActivitiesAll.SelectedIndexChanged
        If GetSelectedListIndex(lstActivitiesAll) > -1 Then
            ' An activity's Shifts value is used as the shift number; when it is 0 or less,
            ' udShift keeps its current value.
            If SelectedDriver.Activities.Item(GetSelectedListIndex(lstActivitiesAll) + 1).Shifts > 0 Then udShift.Value = SelectedDriver.Activities.Item(GetSelectedListIndex(lstActivitiesAll) + 1).Shifts
        End If
    End Sub

    ''' <summary>
    ''' The report that gets checked is the one whose row index equals the selected tab index of
    ''' tabActivitiesShifts, so the report list order must follow the tab order.
    ''' </summary>
    Private Sub btnGenerateReport_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim frm As New frmEvaluationDetailsReports
        frm.Show(Me)
        'Check the driver and the report of the selected tab
        If Not IsNothing(SelectedDriver) Then
            For Each lvi As ListViewItem In frm.lstDrivers.Items
                ' Drivers are matched by display name, and only the first row with that name is
                ' checked.
                If lvi.Text = SelectedDriver.Name Then
                    lvi.Checked = True
                    Exit For
                End If
            Next
            frm.lstReports.Items.Item(tabActivitiesShifts.SelectedIndex).Checked = True
        End If
    End Sub

    Private Sub cmbShiftsFilter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbShiftsFilter.SelectedIndexChanged
        ' Reuses the udShift handler so the shift views are rebuilt with the new filter applied.
        Call udShift_ValueChanged(sender, e)
    End Sub

    Private Sub btnLegislation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLegislation.Click
        ' Uses the form's default instance, whereas the double-click handlers each open a new
        ' instance.
        frmLegislation.Show(Me)
    End Sub

    ''' <summary>
    ''' Activities are looked up by the row's Tag, not by its list position, so the order of rows
    ''' does not affect which activity is found.
    ''' </summary>
    Private Sub lstActivities_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstActivities.MouseDoubleClick
        If GetSelectedListIndex(lstActivities) = -1 Then
            'No activity selected
        ElseIf SelectedDriver.Shifts.Item(udShift.Value).Activities(lstActivities.Items.Item(GetSelectedListIndex(lstActivities)).Tag).Infringements.Item > 0 Then
            Dim frm As New frmLegislation
            frm.Show(Me)
            frm.lstInfringements.Items.Item(SelectedDriver.Shifts.Item(udShift.Value).Activities(lstActivities.Items.Item(GetSelectedListIndex(lstActivities)).Tag).Infringements(1).Item).Checked = True
        End If
    End Sub

    Private Sub ShiftGraph1_MouseOverActivity(ByVal ActivityNumber As Integer) Handles ShiftGraph1.MouseOverActivity
        'Select the activity in the list
        For Each lvi As ListViewItem In lstActivities.Items
            ' The graph reports an activity number, and the first row whose Tag equals it is
            ' selected and scrolled into view.
            If lvi.Tag = ActivityNumber Then
                lvi.Selected = True
                lvi.EnsureVisible()
                Exit For
            End If
        Next
    End Sub

    Private Sub tabSpeedChart_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabSpeedChart.Enter
        ' The graph is rebuilt on every tab entry, so it always reflects the driver selected at
        ' that moment.
        DrawSpeedGraph(SelectedDriver)
    End Sub

    'Draw the speed chart for the choosen driver
    Public Function DrawSpeedGraph(ByVal DriverSpeed As Driver) As Boolean
        ' The function returns True only when the driver has at least one speed profile entry;
        ' with no driver or after an error, it returns the default False.
        Try
            'Clear the drivers from the graph
            chartSpeed.Clear()
            ' The chart is cleared before the driver check, so having no driver leaves an empty
            ' chart rather than the previous driver's plot.
            chartSpeed.Refresh()
            If IsNothing(DriverSpeed) Then
                'No driver selected
                Exit Function
            End If

            'Cursor to waiting
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            'Create new linePlot and assign to chart
            Dim lplXY As New NPlot.LinePlot
            Dim ptXY As New NPlot.PointPlot
            'Create data holding arraylist
            Dim alHours As New Collections.ArrayList
            Dim alSpeeds As New Collections.ArrayList
            Dim alHoursOver As New Collections.ArrayList
            Dim alSpeedsOver As New Collections.ArrayList
            Dim arrTime As DateTime

            'Clear arrayLists
            alHours.Clear()
            alSpeeds.Clear()
            alHoursOver.Clear()
            alSpeedsOver.Clear()

            'Set Canvas color
            chartSpeed.BackColor = Color.White

            'Add data to arraylist
            For i As Integer = 1 To DriverSpeed.SpeedProfile.Count
                ' Entries whose date and time do not form a valid date are skipped in both series,
                ' which keeps each time aligned with its speed.
                If IsDate(DriverSpeed.SpeedProfile.Item(i).StartDate & " " & GetTimeString(DriverSpeed.SpeedProfile.Item(i).StartTime)) Then
                    'Time to arraytime
                    arrTime = MyCDate(DriverSpeed.SpeedProfile.Item(i).StartDate & " " & GetTimeString(DriverSpeed.SpeedProfile.Item(i).StartTime))
                    alHours.Add(arrTime)
                    alSpeeds.Add(DriverSpeed.SpeedProfile.Item(i).MaximumSpeed)
                    ' Only speeds strictly above CheckSpeed (the limit) are marked, and only while the checkbox
                    ' is ticked, so toggling it needs a redraw.
                    If chkHighlightOverspeed.Checked And (DriverSpeed.SpeedProfile.Item(i).MaximumSpeed > DriverSpeed.SpeedProfile.Item(i).CheckSpeed) Then
                        alHoursOver.Add(arrTime)
                        alSpeedsOver.Add(DriverSpeed.SpeedProfile.Item(i).MaximumSpeed)
                    End If
                End If
            Next

            'Set the data source for x and y
            lplXY.AbscissaData = alHours
            ' The abscissa holds DateTime values, so the x axis shows time, while the y values are
            ' the maximum speeds.
            lplXY.DataSource = alSpeeds
            lplXY.Color = Color.Blue
            'Add the line to the graph
            chartSpeed.Add(lplXY)

            'Highlight the overspeed if required
            If chkHighlightOverspeed.Checked Then
                ' The marker plot is added only when at least one overspeed point exists, so an
                ' empty point series is never plotted.
                If alHoursOver.Count > 0 Then
                    ptXY.AbscissaData = alHoursOver
                    ptXY.DataSource = alSpeedsOver
                    ptXY.Marker = New NPlot.Marker(NPlot.Marker.MarkerType.Cross1, 10, Color.Red)
                    chartSpeed.Add(ptXY)
                End If
            End If


            'Add the grid
            Dim g As New NPlot.Grid()
            g.HorizontalGridType = NPlot.Grid.GridType.Coarse
            g.VerticalGridType = NPlot.Grid.GridType.Fine
            chartSpeed.Add(g)

            'Draw the chart
            chartSpeed.Refresh()
            chartSpeed.Visible = True

            'Cursor to default
            Cursor = System.Windows.Forms.Cursors.Default

            ' Errors in any step above land in the Catch block, which restores the normal cursor
            ' before showing the message.
            DrawSpeedGraph = (DriverSpeed.SpeedProfile.Count > 0)
        Catch ex As Exception
            Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error DrawSpeedGraph")
        End Try
    End Function

    Private Sub chkHighlightOverspeed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHighlightOverspeed.CheckedChanged
        DrawSpeedGraph(SelectedDriver)
    End Sub

    Private Sub udChartSpeedSize_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles udChartSpeedSize.ValueChanged
        'Set the size of the speedprofile based on the parent panel size and the udChartSpeedSize.Value()
        Dim lngWidth As Integer
        'set width
        lngWidth = panelChartSpeed.Width * (udChartSpeedSize.Value / 100)
        ' Width is a percentage of the panel: for example, a panel width of 800 with a value of 75
        ' gives 600. The Decimal result is rounded to an Integer, so 801 at 50 gives 400.5, which
        ' becomes 400.
        chartSpeed.Width = lngWidth

        'set size and location of the speed chart label
        lblChartSpeed.Location = chartSpeed.Location
        ' The label is kept at the chart's position and size so it covers the same area.
        lblChartSpeed.Size = chartSpeed.Size
    End Sub

    Private Sub btnChartSpeedPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChartSpeedPrint.Click
        ' Printing stops early when there is no driver or the profile is empty, which lets the
        ' PrintPage handler use SelectedDriver.Name without a null check.
        If IsNothing(SelectedDriver) Then Exit Sub
        If SelectedDriver.SpeedProfile.Count = 0 Then Exit Sub
        'Create the printdocument object to enable print preview
        PrintDocument = New PrintDocument

        'Set default paper landscape
        PrintDocument.DefaultPageSettings.Landscape = True
        'Set the document name
        PrintDocument.DocumentName = "Speed/Time Graph"

        ' Assigning the PrintDocument field re-attaches the PrintPage handler to the new instance,
        ' and the preview dialog asks for the pages through that handler.
        Dim frm As New PrintPreviewDialog()
        frm.ShowIcon = False
        frm.Document = PrintDocument
        frm.WindowState = FormWindowState.Maximized
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage
        'Print the selected driver on top of the chart
        Dim objFont As New Font("Mangal", 10, FontStyle.Bold, GraphicsUnit.Point)
        ' The font's line height at the printer's resolution is used to place the chart below the
        ' printed driver name.
        Dim fLineY As Single = objFont.GetHeight(e.Graphics)
        e.Graphics.DrawString(SelectedDriver.Name, objFont, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top)

        Try
            ' The chart starts one text line plus 10 units below the top margin, and its width is
            ' the margin width less 50.
            chartSpeed.Draw(e.Graphics, New Rectangle(e.MarginBounds.Left, e.MarginBounds.Top + fLineY + 10, e.MarginBounds.Width - 50, e.MarginBounds.Height - 20))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        ' The font is disposed only after both the name and the chart have been drawn.
        objFont.Dispose()

    End Sub

    Private Sub ShiftGraph1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftGraph1.Load

    End Sub

    Private Sub lstActivities_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstActivities.SelectedIndexChanged

    End Sub
End Class
