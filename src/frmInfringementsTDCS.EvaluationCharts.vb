' Event handlers for a form that shows one driver's shifts, activities and charts, and mirrors the
' vehicle tab's period controls onto the driver tab's controls. SelectedDriver is the shared
' state. Shifts and activities are read from it with 1-based indices: zero-based list positions
' plus one, or udShift.Value. Double-clicking a shift or activity that has infringements opens
' frmLegislation with the type of its first infringement selected. The three highlight check boxes
' always push their flags to both graphs together, so the graphs agree.
Option Explicit On
Imports Microsoft.Win32
Imports NPlot
Imports System.Math
Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing means no driver is loaded. Only udChart_ValueChanged tests for that before reading
    ''' Shifts or Activities.
    ''' </summary>
    Public SelectedDriver As Driver

    Friend WithEvents chkHighlightDailyRest As System.Windows.Forms.CheckBox
    Friend WithEvents chkHighlightSecurityBreak As System.Windows.Forms.CheckBox
    Friend WithEvents chkHighlightDailyDriving As System.Windows.Forms.CheckBox
    Friend WithEvents ChartGraph1 As Infringements.ChartGraph
    Friend WithEvents ShiftGraph1 As Infringements.ShiftGraph
    Friend WithEvents chkShowHelp As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Changing the filter reruns the shift spinner's handler, with the combo as sender.
    ''' </summary>
    Private Sub cmbShiftsFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbShiftsFilter.SelectedIndexChanged
        udShift_ValueChanged(sender, e)
    End Sub

    Private Sub udChart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udChart.ValueChanged
        ' Or evaluates both sides, which is harmless here because udChart is always present. With
        ' no driver, or with chart 0, the graph is emptied.
        If IsNothing(SelectedDriver) Or udChart.Value = 0 Then
            ChartGraph1.Clear()
        Else
            ' Both spinners pick the chart. For example, udShift 2 and udChart 3 show chart 3 of
            ' shift 2.
            ChartGraph1.SetChart(SelectedDriver.Shifts(udShift.Value).GetChart(udChart.Value))
        End If
    End Sub

    Private Sub ShiftGraph1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftGraph1.Load

    End Sub

    ''' <summary>
    ''' This has no Handles clause, so it only runs if it is attached elsewhere. Items are matched
    ''' by Tag, which holds the activity number, not the list position. Only the first match is
    ''' selected and scrolled into view. If nothing matches, the selection is left as it was.
    ''' </summary>
    Private Sub ShiftGraph1_MouseOverActivity(ByVal ActivityNumber As Integer)
        For Each tActivityItem As ListViewItem In lstActivities.Items
            If tActivityItem.Tag = ActivityNumber Then
                tActivityItem.Selected = True
                tActivityItem.EnsureVisible()
                Exit For
            End If
        Next tActivityItem

    End Sub

    Private Sub lstShiftsTotal_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstShiftsTotal.MouseDoubleClick
        ' Row i stands for shift i + 1. Nothing happens when no row is selected or when the last
        ' row is selected, because the last row is not mapped to a shift.
        If GetSelectedListIndex(lstShiftsTotal) = -1 Or GetSelectedListIndex(lstShiftsTotal) = lstShiftsTotal.Items.Count - 1 Then

        Else
            ' Only shifts with at least one infringement open the legislation form. The type of the
            ' first infringement is used as the row in lstInfringements.
            If SelectedDriver.Shifts(GetSelectedListIndex(lstShiftsTotal) + 1).Infringements.Count > 0 Then
                Dim NewInfringements As New frmLegislation
                NewInfringements.Show(Me)
                ' The infringement's Type is used directly as the zero-based item index in
                ' lstInfringements.
                NewInfringements.lstInfringements.Items(SelectedDriver.Shifts(GetSelectedListIndex(lstShiftsTotal) + 1).Infringements(1).Type).Selected = True
            End If
        End If
    End Sub

    Private Sub lstShiftsTotal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstShiftsTotal.SelectedIndexChanged
        ' Same bounds as the double-click. For example, row 2 sets shift 3. Assigning a different
        ' value raises udShift's ValueChanged.
        If GetSelectedListIndex(lstShiftsTotal) > -1 And GetSelectedListIndex(lstShiftsTotal) < lstShiftsTotal.Items.Count - 1 Then
            udShift.Value = GetSelectedListIndex(lstShiftsTotal) + 1
        End If
    End Sub

    Private Sub chkHighlightDailyDriving_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHighlightDailyDriving.CheckedChanged
        HighlightInfringements()
    End Sub

    Private Sub chkHighlightSecurityBreak_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHighlightSecurityBreak.CheckedChanged
        HighlightInfringements()
    End Sub

    Private Sub chkHighlightDailyRest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHighlightDailyRest.CheckedChanged
        HighlightInfringements()
    End Sub

    ''' <summary>
    ''' All three flags are resent whenever any one box changes, so both graphs always reflect the
    ''' full set of check boxes.
    ''' </summary>
    Private Sub HighlightInfringements()
        ShiftGraph1.DisplayInfringementDailyDriving = chkHighlightDailyDriving.Checked
        ChartGraph1.DisplayInfringementDailyDriving = chkHighlightDailyDriving.Checked
        ShiftGraph1.DisplayInfringementSecurityBreak = chkHighlightSecurityBreak.Checked
        ChartGraph1.DisplayInfringementSecurityBreak = chkHighlightSecurityBreak.Checked
        ShiftGraph1.DisplayInfringementDailyRest = chkHighlightDailyRest.Checked
        ChartGraph1.DisplayInfringementDailyRest = chkHighlightDailyRest.Checked
    End Sub

    Private Sub chkShowHelp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowHelp.CheckedChanged
        ' The setting is stored per user under sAppName, section "Options", where LoadSelectedItems
        ' reads it, as the text of the Boolean.
        SaveSetting(sAppName, RegKey_ApplicationOptions, "ShowHelp", chkShowHelp.Checked)
        ' Active switches every tooltip owned by ToolTip1 at once. List items have their own
        ' tooltip switch, set on the next line.
        ToolTip1.Active = chkShowHelp.Checked
        lstReports.ShowItemToolTips = chkShowHelp.Checked
    End Sub

    Private Sub optPeriodMonthVehicles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPeriodMonthVehicles.CheckedChanged
        ' Only a newly checked option is copied. Unchecking is ignored because the sibling option
        ' that becomes checked carries the change. The copy runs one way: from the vehicle
        ' controls to the driver controls.
        If optPeriodMonthVehicles.Checked Then optPeriodMonth.Checked = optPeriodMonthVehicles.Checked
    End Sub

    Private Sub optPeriodIndividualVehicles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPeriodIndividualVehicles.CheckedChanged
        If optPeriodIndividualVehicles.Checked Then optPeriodIndividual.Checked = optPeriodIndividualVehicles.Checked
    End Sub

    Private Sub optPeriodLastDaysVehicles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPeriodLastDaysVehicles.CheckedChanged
        If optPeriodLastDaysVehicles.Checked Then optPeriodLastDays.Checked = optPeriodLastDaysVehicles.Checked
    End Sub

    Private Sub chkUTCVehicles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUTCVehicles.CheckedChanged
        ' Paired with chkUTC_CheckedChanged, this keeps the two UTC boxes in step. The echo stops
        ' because setting Checked to its current value raises no CheckedChanged.
        chkUTC.Checked = chkUTCVehicles.Checked
    End Sub

    Private Sub udPeriodMonthVehicles_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udPeriodMonthVehicles.ValueChanged
        ' NumericUpDown throws ArgumentOutOfRangeException outside Minimum to Maximum, so both
        ' spinners need compatible ranges.
        udPeriodMonth.Value = udPeriodMonthVehicles.Value
    End Sub

    Private Sub dtpPeriodIndividualFromVehicles_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPeriodIndividualFromVehicles.ValueChanged
        ' DateTimePicker rejects values outside MinDate to MaxDate, so both pickers need
        ' compatible limits.
        dtpPeriodIndividualFrom.Value = dtpPeriodIndividualFromVehicles.Value
    End Sub

    Private Sub dtpPeriodIndividualToVehicles_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPeriodIndividualToVehicles.ValueChanged
        dtpPeriodIndividualTo.Value = dtpPeriodIndividualToVehicles.Value
    End Sub

    Private Sub udPeriodLastDaysVehicles_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udPeriodLastDaysVehicles.ValueChanged
        udPeriodLastDays.Value = udPeriodLastDaysVehicles.Value
    End Sub

    Private Sub chkUTC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUTC.CheckedChanged
        chkUTCVehicles.Checked = chkUTC.Checked
    End Sub

    Private Sub cmbPeriodType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPeriodType.Click
    End Sub

    Private Sub cmbPeriodTypeVehicles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPeriodTypeVehicles.Click
        ' Copies the index on click. The SelectedIndexChanged handler below also covers keyboard
        ' and wheel changes.
        cmbPeriodType.SelectedIndex = cmbPeriodTypeVehicles.SelectedIndex
    End Sub

    Private Sub cmbPeriodTypeVehicles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPeriodTypeVehicles.SelectedIndexChanged
        ' The driver combo follows every change, by keyboard or wheel too, not only the clicks.
        cmbPeriodType.SelectedIndex = cmbPeriodTypeVehicles.SelectedIndex
        ' The individual-date and last-days controls are usable only when the period type is index
        ' 0.
        optPeriodIndividualVehicles.Enabled = cmbPeriodType.SelectedIndex = 0
        dtpPeriodIndividualFromVehicles.Enabled = cmbPeriodType.SelectedIndex = 0
        dtpPeriodIndividualToVehicles.Enabled = cmbPeriodType.SelectedIndex = 0
        optPeriodLastDaysVehicles.Enabled = cmbPeriodType.SelectedIndex = 0
        udPeriodLastDaysVehicles.Enabled = cmbPeriodType.SelectedIndex = 0

        ' Period type 1 forces the month option.
        If cmbPeriodType.SelectedIndex = 1 Then
            optPeriodMonthVehicles.Checked = True
            ' Column 5 of both lists is compared with translated text. Checked drivers stay
            ' checked only if that column reads the translated "Conductor", and checked vehicles
            ' only if it reads the translated "Vehicle". All others are unchecked.
            Dim tDriverReferenceIndex As Integer = 5
            For Each tDriver As ListViewItem In lstDrivers.CheckedItems
                tDriver.Checked = tDriver.SubItems(tDriverReferenceIndex).Text = Translate("Conductor", "")
            Next tDriver
            For Each tVehicle As ListViewItem In lstVehicles.CheckedItems
                tVehicle.Checked = tVehicle.SubItems(tDriverReferenceIndex).Text = Translate("Vehicle", "")
            Next tVehicle

        End If
    End Sub

    Private Sub optPeriodLastDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPeriodLastDays.CheckedChanged
    End Sub

    Private Sub udPeriodYearVehicles_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udPeriodYearVehicles.ValueChanged
        ' This is the same one-way copy as the month spinner, and it is subject to the same range
        ' limits.
        udPeriodYear.Value = udPeriodYearVehicles.Value
    End Sub

    Private Sub lstActivitiesAll_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstActivitiesAll.MouseDoubleClick
        If GetSelectedListIndex(lstActivitiesAll) = -1 Then

        Else
            ' List position i maps to driver activity i + 1, counting across all shifts.
            If SelectedDriver.Activities(GetSelectedListIndex(lstActivitiesAll) + 1).Infringements.Count > 0 Then
                Dim NewInfringements As New frmLegislation
                NewInfringements.Show(Me)
                NewInfringements.lstInfringements.Items(SelectedDriver.Activities(GetSelectedListIndex(lstActivitiesAll) + 1).Infringements(1).Type).Selected = True
            End If
        End If
    End Sub

    Private Sub lstActivitiesAll_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstActivitiesAll.SelectedIndexChanged
        If GetSelectedListIndex(lstActivitiesAll) > -1 Then
            ' Only activities with infringements move udShift, to the shift numbered by their
            ' ShiftNumber. Selecting any other activity leaves the shift unchanged.
            If SelectedDriver.Activities(GetSelectedListIndex(lstActivitiesAll) + 1).Infringements.Count > 0 Then udShift.Value = SelectedDriver.Activities(GetSelectedListIndex(lstActivitiesAll) + 1).ShiftNumber
        End If
    End Sub

    Private Sub lstActivities_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstActivities.MouseDoubleClick
        If GetSelectedListIndex(lstActivities) = -1 Then

        Else
            ' The activity is looked up within the shift currently in udShift, by the row's Tag
            ' rather than its position. This matches how MouseOverActivity finds rows.
            If SelectedDriver.Shifts(udShift.Value).Activities(lstActivities.Items(GetSelectedListIndex(lstActivities)).Tag).Infringements.Count > 0 Then
                Dim NewInfringements As New frmLegislation
                NewInfringements.Show(Me)
                NewInfringements.lstInfringements.Items(SelectedDriver.Shifts(udShift.Value).Activities(lstActivities.Items(GetSelectedListIndex(lstActivities)).Tag).Infringements(1).Type).Selected = True
            End If
        End If
    End Sub

    Private Sub lstActivities_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstActivities.SelectedIndexChanged
    End Sub

    Private Sub btnCompanies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompanies.Click
        ' Unlike frmLegislation, which is created with New and shown with this form as owner, this
        ' form is shown directly with no owner.
        frmCompanies.Show()
    End Sub
End Class
