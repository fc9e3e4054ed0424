' Rebuilds the activity list and the shift display when the shift selector changes, using the
' driver held in SelectedDriver. Each activity of the chosen shift passes the filter chosen in
' cmbShiftsFilter before it becomes a coloured row of formatted times and texts. The shift graph
' is then captioned and loaded, and the chart selector is reset to the shift's activity count.
' Finally the chart handler is called directly so the chart follows the new shift. A shift value
' of zero, or no selected driver, clears both graphs instead.
Partial Public Class frmInfringementsTDCS
    Inherits Form

    Private Sub udShift_ValueChanged(sender As Object, e As EventArgs) _
    Handles udShift.ValueChanged

        ' Remove all activities from the list view.
        lstActivities.Items.Clear()

        ' Display information about the newly selected shift.
        If IsNothing(SelectedDriver) Or udShift.Value = 0 Then
            ' A value of zero stands for no shift; the list is already empty, so both graphs are
            ' cleared to match it.
            ShiftGraph1.Clear()
            ChartGraph1.Clear()
        Else
            ' The selector value is used directly as the index into the driver's shifts, so it
            ' must stay within that collection's range.
            With SelectedDriver.Shifts(udShift.Value)
                ' Add the shift activities to the list view.
                For shiftIndex As Integer = 1 To .kwFileShift.nActivities

                    ' Add the activity to the listview if applicable,
                    ' according to filter.
                    Dim tAdd As Boolean = False

                    ' Make sure that the activity must be included.
                    Select Case cmbShiftsFilter.SelectedIndex
                        ' Filter 0 lists every activity; a selected index other than 0, 1 or 2
                        ' leaves tAdd False, so no row is listed.
                        Case 0
                            ' We can add any activity.
                            tAdd = True
                        Case 1
                            ' We are looking for driving.
                            If _
                                .kwFileShift( _
                                    shiftIndex).oActivities = Activity.ActivityType.Driving Then

                                tAdd = True
                            End If
                        ' Filter 2 also keeps non-driving activities that have a security-break
                        ' part with a value above zero.
                        Case 2
                            ' We are looking for driving or breaks.
                            If _
                                .kwFileShift( _
                                    shiftIndex).oActivities = Activity.ActivityType.Driving _
                                Or _
                                .kwFileShift( _
                                    shiftIndex).oPartofActivity( _
                                    Activity.ActivityPartType.SecurityBreak) > 0 Then
                                tAdd = True
                            End If
                    End Select

                    ' Add this activity to the list if must be seen.
                    If tAdd = True Then

                        ' Add this activity.
                        Dim tItem As New ListViewItem(shiftIndex)
                        ' The Tag keeps the activity's 1-based position in the shift, even when
                        ' the filter skips earlier activities.
                        tItem.Tag = shiftIndex
                        ' Duration goes in as raw minutes, while the later time columns are
                        ' formatted by GetTimeString.
                        tItem.SubItems.Add(.kwFileShift(shiftIndex).nMinsActivity)
                        tItem.SubItems.Add(.kwFileShift(shiftIndex).sComments)
                        tItem.SubItems.Add( _
                            GetTimeString(.kwFileShift(shiftIndex).nMinsStartTime))
                        tItem.SubItems.Add( _
                            GetTimeString(.kwFileShift(shiftIndex).nMinsBeforeDriving))
                        tItem.SubItems.Add( _
                            GetTimeString(.kwFileShift(shiftIndex).nMinsAfterDriving))

                        ' Find the secondary activities occurrences.
                        If .kwFileShift(shiftIndex).bSecondaryActivity Then
                            ' IIf evaluates both Translate calls before it picks one.
                            tItem.SubItems.Add( _
                                IIf(.kwFileShift(shiftIndex).bWorkInHours, _
                                Translate("In hours number: ", ""), _
                                Translate("Not In hours number: ", "")))
                        Else
                            tItem.SubItems.Add(Translate("Driving is the primary activity", ""))
                        End If

                        ' Concatenate all secondary activities times.
                        Dim sActivities As String = ""
                        For j As Integer = 1 To _
                        .kwFileShift(shiftIndex).oActivitiesTimes.Count

                            ' Each entry becomes "description: time " with a trailing space, for
                            ' example "Loading: 0:30 Waiting: 0:15 ". An empty collection still
                            ' adds an empty column, which keeps the column positions fixed.
                            sActivities &= _
                            .kwFileShift(shiftIndex).oActivitiesTimes(j).sDescription & ": " & _
                            GetTimeString( _
                            .kwFileShift(shiftIndex).oActivitiesTimes(j).nDuration) & " "
                        Next

                        tItem.SubItems.Add(sActivities)

                        ' Concatenate all sub-activities times.
                        If .kwFileShift(shiftIndex).oPartsofActivity.Count > 0 Then
                            Dim sSubActivities As String = ""
                            For j As Integer = 1 To _
                            .kwFileShift(shiftIndex).oPartsofActivity.Count

                                sSubActivities &= _
                                .kwFileShift(shiftIndex).oPartsofActivity(j).sDescription & ": " & _
                                GetTimeString( _
                                .kwFileShift(shiftIndex).oPartsofActivity(j).nDuration) & " "
                            Next

                            tItem.SubItems.Add(sSubActivities)
                        End If

                        ' The row background is taken from the activity's type.
                        tItem.BackColor = Activity.ActivityColor( _
                            .kwFileShift(shiftIndex).oActivities)
                        lstActivities.Items.Add(tItem)
                    End If
                Next
            End With

            ' Set the caption of the shift graph.
            If SelectedDriver.Shifts(udShift.Value).sShiftName = _
                SelectedDriver.Shifts(udShift.Value).sShiftComment Then
                ' When the name and the comment are equal, the comment is left out so the same
                ' text is not shown twice.
                ShiftGraph1.Caption = SelectedDriver.Name & " " & _
                SelectedDriver.Shifts(udShift.Value).sShiftName
            Else
                ShiftGraph1.Caption = SelectedDriver.Name & " " & _
                SelectedDriver.Shifts(udShift.Value).sShiftName & " - " & _
                SelectedDriver.Shifts(udShift.Value).sShiftComment
            End If

            ' Display the chart for this shift.
            ShiftGraph1.SetShift(CType(SelectedDriver.Shifts(udShift.Value), Shift))

            ' An empty shift uses a range of 0 to 0. For example, 5 activities give a range of 1
            ' to 5, and the selector starts at 1.
            If SelectedDriver.Shifts(udShift.Value).kwFileShift.nActivities > 0 Then
                udChart.Minimum = 1
            Else
                udChart.Minimum = 0
            End If
            udChart.Maximum = SelectedDriver.Shifts(udShift.Value).kwFileShift.nActivities
            udChart.Value = udChart.Minimum
            lblChart.Text = Translate("Chart of the shift", "") & " " & _
            SelectedDriver.Shifts(udShift.Value).kwFileShift.nActivities

            ' Setting udChart.Value to a value it already holds raises no ValueChanged, so the
            ' handler is called here to make sure the chart is redrawn for the new shift.
            udChart_ValueChanged(sender, e)
        End If

    End Sub

End Class
