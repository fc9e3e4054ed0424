''' <summary>
''' Dialog for marking each shift of a driver as AETR (checked) or Regulations (unchecked). On load
''' it lists every driver of every site and, for a TISOffice data source, loads the stored AETR
''' flags into the Shift objects. Selecting a driver refills the shift list from that driver's
''' shifts, guessing the type from the start and end locations, or taking it from the database for
''' TISOffice. Checking or unchecking a row sets the matching Shift's Legislation and, for
''' TISOffice, writes the change to the database. The two flags keep bulk selection and list filling
''' from switching the option group to "Selected" or writing rows.
''' </summary>
Public Class frmLegislationTypeShifts

#Region "Variables"
    Private SelectedDriver As Driver     ' Conducteur selectionné
    ''' <summary>
    ''' False only while an option button applies a bulk selection, so lstShifts_ItemChecked does
    ''' not switch the option group to "Selected" while it runs.
    ''' </summary>
    Private blnFilledData As Boolean = True
    ' True while lstDrivers_SelectedIndexChanged adds the rows of the selected driver
    Private blnLoadingShifts As Boolean = False
    ' Vrai quand la liste sites est pleine de données
#End Region

    Private Sub optShiftsAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShiftsAll.CheckedChanged
        blnFilledData = False
        ' blnFilledData is cleared around the call so ItemChecked events it raises leave
        ' optShiftsAll selected.
        If optShiftsAll.Checked Then ListSelectAll(lstShifts)
        blnFilledData = True
    End Sub

    Private Sub optShiftsSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShiftsSelected.CheckedChanged
        ' The flags are not changed here, since choosing individual selection already matches what
        ' lstShifts_ItemChecked would set.
        If optShiftsSelected.Checked Then ListSelectIndividual(lstShifts)
    End Sub

    Private Sub optShiftsNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShiftsNone.CheckedChanged
        blnFilledData = False
        ' Guarded the same way as optShiftsAll, so optShiftsNone stays selected during the bulk
        ' change.
        If optShiftsNone.Checked Then ListSelectNone(lstShifts)
        blnFilledData = True
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        ' When the form is shown with ShowDialog, setting DialogResult closes it and returns OK to
        ' the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmLegislationTypeShifts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cette procedure est appelée lorsque le formulaire est chargé.
        ' Elle remplie la liste conducteurs.

        ' Traduit le formulaire
        TranslateForm(Me, ToolTip1)
        ToolTip1.ToolTipTitle = Translate(ToolTip1.ToolTipTitle, "")

        Dim objLstDriver As ListViewItem  ' Objet de la liste conducteur
        Dim strAETR() As String = {"con", "bai", "cou", "div", "out", "default", "cha", "tio", "flat"}
        Dim strNonAETR() As String = {"rég", "org", "ver", "put", "cha", "net", "ent", "mai", "cha", "for", "ent", "com", "mix"}

        Dim intSiteLoop As Integer                    ' Compteur de boucle de loop dans le recordset de la societe.
        Dim intDriverLoop As Integer                  ' Compteur de boucle pour lire tous les conducteurs
        Dim objDriver As Driver                 ' Conducteur
        Dim objShift As Shift                   ' Parcours

        Dim cmdDatabase As SqlClient.SqlCommand
        Dim drDatabase As SqlClient.SqlDataReader

        ' The loop below may run one query per shift, so a wait cursor is shown until it finishes.
        Me.Cursor = Cursors.WaitCursor

        '#################################Remplissage Listview Driver################################
        ' Loop through all sites (societe).
        For intSiteLoop = 1 To Sites.Count
            ' Loop through all driver for current site.
            For intDriverLoop = 1 To Sites(intSiteLoop).Drivers.Count
                ' Refer this driver.
                objDriver = Sites(intSiteLoop).Drivers(intDriverLoop)
                ' Add the Items
                objLstDriver = New ListViewItem(objDriver.Name)

                ' Store the site number and the driver number in the Tag of the listview
                objLstDriver.Tag = intSiteLoop & ":" & intDriverLoop

                ' Add the site to the listview drivers items (second column of the listview drivers).
                objLstDriver.SubItems.Add(Sites(intSiteLoop).Name)
                ' Third column is the number of shifts held for the driver.
                objLstDriver.SubItems.Add(objDriver.Shifts.Count)
                lstDrivers.Items.Add(objLstDriver)

                ' For TISOffice only, each Shift's Legislation is set from the database before any
                ' driver is selected.
                If DataSource = DataSourceType.TISOffice Then
                    For Each objShift In Sites(intSiteLoop).Drivers(intDriverLoop).Shifts()
                        cmdDatabase = New SqlClient.SqlCommand("SELECT Distinct AETR FROM Shift" _
                            & " WHERE Driver = @Driver" _
                            & " And StartDate = " & FormatSQLServerDate(objShift.StartDate) _
                            & " And StartTime = @StartTime", cnDB)
                        cmdDatabase.Parameters.AddWithValue("@Driver", Sites(intSiteLoop).Drivers(intDriverLoop).ID)
                        cmdDatabase.Parameters.AddWithValue("@StartTime", objShift.StartTime)
                        drDatabase = cmdDatabase.ExecuteReader

                        Do While drDatabase.Read
                            ' Any matching row with AETR = 1 makes the shift AETR; otherwise
                            ' Legislation keeps the value it already had.
                            If drDatabase("AETR") = 1 Then
                                objShift.Legislation = Shift.LegislationType.AETR
                            End If
                        Loop
                        drDatabase.Close()
                    Next objShift
                End If
            Next intDriverLoop
        Next intSiteLoop

        Me.Cursor = Cursors.Default

        If DataSource = DataSourceType.TDCS Then
            ' The tooltip on/off state is copied from the infringements form that matches the data
            ' source.
            ToolTip1.Active = My.Forms.frmInfringementsTDCS.ToolTip1.Active
        Else
            ToolTip1.Active = My.Forms.frmInfringements.ToolTip1.Active
        End If


    End Sub

    Private Sub lstDrivers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDrivers.SelectedIndexChanged
        ' Cette procedure est appelée lorsque l'index de la collection conducteur est changée.
        ' l'info pour le conducteur commance par être récolté et les données sont envoyer vers la listview.

        Dim strSelectedDriver() As String
        ' Lowercased start and end locations are looked up in these lists to choose a default type
        ' for each shift row.
        Dim strAETR() As String = {"con", "bai", "cou", "div", "out", "default", "cha", "tio", "flat"}
        Dim strNonAETR() As String = {"rég", "org", "ver", "put", "cha", "net", "ent", "mai", "cha", "for", "ent", "com", "mix"}
        Dim blnAETR As Boolean = True
        Dim strStartLocation, strEndLocation As String

        Dim objChart As Chart
        Dim objLstShift As ListViewItem
        Dim objShift As Shift
        Dim strType As String

        Dim intStartActivity, intEndActivity As Integer
        Dim cmdDatabase As SqlClient.SqlCommand
        Dim drDatabase As SqlClient.SqlDataReader
        Dim defaultItemChecked As Boolean

        ' Nothing is refilled when no driver is selected, so lstShifts keeps its previous rows.
        If GetSelectedListIndex(lstDrivers) = -1 Then
            Exit Sub
        End If

        ' Refer the selected driver and remember.
        strSelectedDriver = Split(lstDrivers.Items(GetSelectedListIndex(lstDrivers)).Tag, ":")

        If strSelectedDriver.Length > 0 Then
            Me.Cursor = Cursors.WaitCursor

            lstShifts.Items.Clear()
            ' The Tag holds "site:driver" from the load loop, e.g. "2:3" gives
            ' Sites(2).Drivers(3); this driver is kept for lstShifts_ItemChecked.
            SelectedDriver = Sites(strSelectedDriver(0)).Drivers(CInt(strSelectedDriver(1)))

            '##############################################
            ' Fill the listview
            '##############################################

            For Each objShift In SelectedDriver.Shifts
                ' Reset per shift so a shift with no charts shows empty locations and "Non".
                strStartLocation = "" : strEndLocation = "" : defaultItemChecked = False

                ' Get the start and end locations of the shift by inspecting the activities.
                If objShift.Charts.Count > 0 Then
                    objChart = objShift.Charts(1)
                    ' The first chart's DTCO flag fills the last column as yes or no.
                    defaultItemChecked = objChart.DTCO

                    ' Scans forward through the first chart, skipping Rest activities; the chart's
                    ' start location is used only if an activity starting exactly at the shift's
                    ' start is reached before any non-Rest activity.
                    For intStartActivity = 1 To objChart.Activities.Count
                        If objChart.Activities(intStartActivity).StartDate = objShift.StartDate And objChart.Activities(intStartActivity).Start = objShift.StartTime Then
                            strStartLocation = objChart.StartLocation
                            Exit For
                        ElseIf objChart.Activities(intStartActivity).Act <> Activity.ActivityType.Rest Then
                            Exit For
                        End If
                    Next intStartActivity

                    ' The end location comes from the last chart, scanned backward under the same
                    ' rule against the shift's end date and time.
                    objChart = objShift.Charts(objShift.Charts.Count)

                    For intEndActivity = objChart.Activities.Count To 1 Step -1
                        If objChart.Activities(intEndActivity).EndDate = objShift.EndDate And objChart.Activities(intEndActivity).End = objShift.EndTime Then
                            strEndLocation = objChart.FinalLocation
                            Exit For
                        ElseIf objChart.Activities(intEndActivity).Act <> Activity.ActivityType.Rest Then
                            Exit For
                        End If
                    Next intEndActivity
                End If

                ' Add the Items
                objLstShift = New ListViewItem("")
                ' Default type when neither location matches a list.
                strType = Translate("Regulations", "")

                If Not IsNothing(strStartLocation) And Not IsNothing(strEndLocation) Then
                    ' A location in the first list makes the row AETR and checks it.
                    If Array.IndexOf(strAETR, strStartLocation.ToLower) > -1 Or Array.IndexOf(strAETR, strEndLocation.ToLower) > -1 Then
                        strType = Translate("AETR", "")
                        objLstShift.Checked = True
                    End If
                    ' Tested after the AETR case, so a match here wins: start in the first list
                    ' and end in the second gives Regulations, unchecked.
                    If Array.IndexOf(strNonAETR, strStartLocation.ToLower) > -1 Or Array.IndexOf(strNonAETR, strEndLocation.ToLower) > -1 Then
                        strType = Translate("Regulations", "")
                        objLstShift.Checked = False
                    End If
                End If

                ' Start column reads as date, time, "@", location; the location part is empty when
                ' none was found.
                objLstShift.SubItems.Add(objShift.StartDate.ToShortDateString & " " & GetTimeString(objShift.StartTime) & " @ " & strStartLocation)
                objLstShift.SubItems.Add(objShift.EndDate.ToShortDateString & " " & GetTimeString(objShift.EndTime) & " @ " & strEndLocation)
                objLstShift.SubItems.Add(strType)

                If defaultItemChecked = True Then
                    objLstShift.SubItems.Add(Translate("oui", ""))
                Else
                    objLstShift.SubItems.Add(Translate("Non", ""))
                End If

                ' For TISOffice the stored AETR value replaces the location-based check; if
                ' several rows match, the last one read decides.
                If DataSource = DataSourceType.TISOffice Then
                    cmdDatabase = New SqlClient.SqlCommand("Select AETR from Shift where driver = @Driver and startdate = " & FormatSQLServerDate(objShift.StartDate) & " and starttime = @StartTime", cnDB)
                    cmdDatabase.Parameters.AddWithValue("@Driver", SelectedDriver.ID)
                    cmdDatabase.Parameters.AddWithValue("@StartTime", objShift.StartTime)
                    drDatabase = cmdDatabase.ExecuteReader
                    Do While drDatabase.Read
                        objLstShift.Checked = (drDatabase("AETR") = 1)
                    Loop
                    drDatabase.Close()
                End If

                ' blnLoadingShifts is set around Add so an ItemChecked raised for a checked row
                ' only updates the Shift object, without writing to the database or changing the
                ' option buttons.
                blnLoadingShifts = True
                lstShifts.Items.Add(objLstShift)
                blnLoadingShifts = False
            Next objShift

            Me.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub lstShifts_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstShifts.ItemChecked

        ' Update the shift in the shift collection of the driver.
        Dim objShift As Shift
        Dim cmdDatabase As SqlClient.SqlCommand

        ' A manual check change switches the option group to "Selected" unless a bulk selection or
        ' the list fill is running.
        If blnFilledData = True And Not blnLoadingShifts Then optShiftsSelected.Checked = True

        ' Row index is zero-based and Shifts is one-based: row 0 is Shifts(1). This relies on
        ' lstShifts holding the selected driver's shifts in collection order, as
        ' lstDrivers_SelectedIndexChanged adds them.
        objShift = SelectedDriver.Shifts(e.Item.Index + 1)

        ' Checked means AETR and unchecked means Regulations, matching the rule used when the list
        ' is filled.
        If e.Item.Checked = True Then
            objShift.Legislation = Shift.LegislationType.AETR
        Else
            objShift.Legislation = Shift.LegislationType.Regulations
        End If

        If DataSource = DataSourceType.TISOffice And Not blnLoadingShifts Then
            ' For TISOffice every check change outside the list fill is written at once: AETR is
            ' set on the Shift row, then a TypeShifts row is inserted with 1 if checked or 0 if
            ' not. Each toggle inserts another row.
            cmdDatabase = New SqlClient.SqlCommand("UPDATE Shift SET AETR = " & IIf(e.Item.Checked = True, "1", "0") & " WHERE Driver = @Driver AND StartDate = " & FormatSQLServerDate(objShift.StartDate) & " AND StartTime = @StartTime", cnDB)
            cmdDatabase.Parameters.AddWithValue("@Driver", SelectedDriver.ID)
            cmdDatabase.Parameters.AddWithValue("@StartTime", objShift.StartTime)
            cmdDatabase.ExecuteNonQuery()

            ' The same 1 or 0 is written to the UPDATE above and to this INSERT, so both tables
            ' receive the same value for the shift.
            cmdDatabase = New SqlClient.SqlCommand("INSERT INTO TypeShifts (Driver, StartDate, StartTime, AETR) VALUES (@Driver," & FormatSQLServerDate(objShift.StartDate) & ",@StartTime," & IIf(e.Item.Checked = True, "1", "0") & ")", cnDB)
            cmdDatabase.Parameters.AddWithValue("@Driver", SelectedDriver.ID)
            cmdDatabase.Parameters.AddWithValue("@StartTime", objShift.StartTime)
            cmdDatabase.ExecuteNonQuery()
        End If
    End Sub

    Private Sub lstShifts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstShifts.SelectedIndexChanged

    End Sub

End Class
