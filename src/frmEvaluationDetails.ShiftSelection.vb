' When the shift spinner changes, the activity list is rebuilt for the selected driver's shift,
' filtered by the shifts filter combo box. The shift graph then gets its caption and shift. The
' chart spinner is reset to that shift's activity range, and the chart handler is called directly
' so the chart follows. With no driver, or shift 0, both graphs are cleared and the list stays
' empty.
Partial Public Class frmEvaluationDetails
    Inherits System.Windows.Forms.Form

    Private Sub udShift_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udShift.ValueChanged

        lstActivities.Items.Clear()

        ' Shift 0 means no shift, so nothing is indexed.
        If IsNothing(SelectedDriver) Or udShift.Value = 0 Then
            ShiftGraph1.Clear()
            ChartGraph1.Clear()
            Exit Sub
        End If

        With SelectedDriver.Shifts(udShift.Value)
            For i As Integer = 1 To .Activities.Count
                Dim toAdd As Boolean = False
                ' Index 0 shows all activities, 1 only driving ones, and 2 driving ones or any
                ' with at least one SecurityBreak part; any other index adds no rows.
                Select Case cmbShiftsFilter.SelectedIndex
                    Case 0
                        toAdd = True
                    Case 1
                        If .Activity(i).ActivityType = Activity.ActivityType.Driving Then toAdd = True
                    Case 2
                        If .Activity(i).ActivityType = Activity.ActivityType.Driving Or .Activity(i).PartCount(Activity.ActivityPartType.SecurityBreak) > 0 Then toAdd = True
                End Select
                If toAdd Then
                    Dim lst As New ListViewItem(i)
                    ' Tag keeps the 1-based activity index, so a row maps back to its activity
                    ' even when filtered rows are skipped.
                    lst.Tag = i

                    lst.SubItems.Add(.Activity(i).StartTime)
                    lst.SubItems.Add(.Activity(i).EndTime)
                    lst.SubItems.Add(modInfringements.GetTimeString(.Activity(i).Duration))

                    lst.SubItems.Add(modInfringements.GetTimeString(.Activity(i).StoppedTime))
                    lst.SubItems.Add(modInfringements.GetTimeString(.Activity(i).DistanceMoved))

                    If .Activity(i).HasSecurityBreak Then

                        ' With a security break, the marker depends on whether the activity is
                        ' Driving.
                        lst.SubItems.Add(IIf(.Activity(i).Driving, Translate("Иск?", ""), Translate("Иск!", "")))

                    Else
                        lst.SubItems.Add(Translate("Ис?", ""))
                    End If

                    Dim tmp As String = ""
                    ' Parts are joined as start-and-duration pairs, so two parts give "s1 d1 s2 d2
                    ' ".
                    For p As Integer = 1 To .Activity(i).Parts.Count
                        tmp &= .Activity(i).Part(p).Start_Time & " " & modInfringements.GetTimeString(.Activity(i).Part(p).Duration) & " "
                    Next
                    lst.SubItems.Add(tmp)


                    ' With no parts this column is not added, so such rows have one fewer subitem.
                    If .Activity(i).Parts.Count > 0 Then
                        Dim tmp2 As String = ""
                        For p As Integer = 1 To .Activity(i).Parts.Count
                            tmp2 &= .Activity(i).Part(p).StoppedTime & " " & modInfringements.GetTimeString(.Activity(i).Part(p).StoppedDuration) & " "
                        Next
                        lst.SubItems.Add(tmp2)
                    End If

                    lst.BackColor = Activity.ActivityColor(.Activity(i).ActivityType)

                    lstActivities.Items.Add(lst)
                End If
            Next
        End With

        ' A single time is shown when start equals end, otherwise a "start - end" range.
        If SelectedDriver.Shifts(udShift.Value).ActivityEndTime = SelectedDriver.Shifts(udShift.Value).ActivityStartTime Then
            ShiftGraph1.Caption = SelectedDriver.Name & " " & SelectedDriver.Shifts(udShift.Value).ActivityStartTime
        Else
            ShiftGraph1.Caption = SelectedDriver.Name & " " & SelectedDriver.Shifts(udShift.Value).ActivityStartTime & " - " & SelectedDriver.Shifts(udShift.Value).ActivityEndTime
        End If


        ShiftGraph1.SetShift(CType(SelectedDriver.Shifts(udShift.Value), Shift))

        ' Five activities give range 1 to 5, starting at 1; none gives 0 to 0.
        If SelectedDriver.Shifts(udShift.Value).Activities.Count > 0 Then
            udChart.Minimum = 1
        Else
            udChart.Minimum = 0
        End If
        udChart.Maximum = SelectedDriver.Shifts(udShift.Value).Activities.Count
        udChart.Value = udChart.Minimum
        lblChart.Text = Translate("Деят", "") & ":" & SelectedDriver.Shifts(udShift.Value).Activities.Count


        ' Called explicitly because setting Value to its current value raises no ValueChanged, and
        ' the chart must still refresh.
        udChart_ValueChanged(sender, e)
    End Sub


End Class
