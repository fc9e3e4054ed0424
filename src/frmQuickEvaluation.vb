' Lets the user pick drivers and vehicles that are not yet tied to a company, assign them all to
' one company, and then start report generation on the main infringements form. On load the
' companies lookup XML is read into dsCom. Its first table holds companies, its second holds
' driver links keyed by DRV_ID, and its third holds vehicle links keyed by reg_number. The driver
' and vehicle lists are filled after that load so they can leave out anything already linked.
' Creating reports rewrites those links, saves the XML, checks matching items on the main form and
' then calls its report handler.
Imports System.IO

Public Class frmQuickEvaluation
    ''' <summary>
    ''' Starts as an empty dataset, so if the lookup file is missing the fill methods find no links
    ''' and list every driver and vehicle.
    ''' </summary>
    Dim dsCom As New dsCompanies
    Private Sub frmQuickEvaluation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mFile As String = modInfringements.TDCImportFolder & "\companies_lookup.xml"
        If My.Computer.FileSystem.FileExists(mFile) Then
            Me.dsCom = New dsCompanies
            Me.dsCom.ReadXml(mFile)
            ' An empty filter returns every company row, sorted by name. The combo holds only
            ' names, so the company ID is looked up again by name when reports are created.
            Dim foundCom() As System.Data.DataRow = dsCom.Tables(0).Select("", "company ASC")
            Dim erow As DataRow
            For Each erow In foundCom
                Me.cmbAssignDriversCompanies.Items.Add(erow("company").ToString)
            Next
        End If
        ' Order matters here: dsCom must already be loaded, because FillDrivers and FillVehicles
        ' filter against its link tables.
        Me.FillDrivers()
        Me.FillVehicles()
        Me.FillEvaluatedBy()
        ' Starts with the evaluator chosen on the main form, and btnCreateReports copies the
        ' choice back there.
        Me.cmbEvaluatedBy.Text = frmInfringementsTDCS.cmbEvaluatedBy.Text
    End Sub
    ''' <summary>
    ''' Lists drivers from driversRAW.xml, sorted by priezvisko then meno, that have no row in the
    ''' driver link table, each one pre-checked. If the folder or the file is missing, the list is
    ''' still cleared and stays empty.
    ''' </summary>
    Public Sub FillDrivers()
        Me.lstDrivers.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        If My.Computer.FileSystem.DirectoryExists(modInfringements.TDCImportFolder) Then
            If My.Computer.FileSystem.FileExists(modInfringements.TDCImportFolder & "\driversRAW.xml") Then
                Dim dtSorted As New zoznamDRV.driversDataTable
                dtSorted.ReadXml(modInfringements.TDCImportFolder & "\driversRAW.xml")
                Dim foundSDrivers() As System.Data.DataRow = dtSorted.Select("", "priezvisko, meno ASC")
                Dim erow As DataRow
                For Each erow In foundSDrivers
                    Dim nie_je As Boolean = False
                    Dim comp As String = ""
                    ' The lookup uses profileID, the same value that is later saved as DRV_ID, so
                    ' a driver who has been assigned drops out of this list the next time it is
                    ' filled.
                    Dim foundCompRows() As System.Data.DataRow = dsCom.Tables(1).Select("DRV_ID = " & erow("profileID"))
                    nie_je = foundCompRows.Length = 0
                    If nie_je = True Then
                        Dim iLvItem As New ListViewItem(erow("priezvisko").ToString & " " & erow("meno").ToString)
                        ' Tag is "profileID&&&ID", and only the first part is read back.
                        iLvItem.Tag = erow("profileID") & "&&&" & erow("ID")
                        iLvItem.Checked = True
                        Me.lstDrivers.Items.Add(iLvItem)
                    End If
                Next
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Works like FillDrivers, but for vehiclesRAW.xml sorted by reg_number, leaving out any
    ''' reg_number already present in the vehicle link table.
    ''' </summary>
    Public Sub FillVehicles()
        Me.lstVehicles.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        If My.Computer.FileSystem.DirectoryExists(modInfringements.TDCImportFolder) Then
            If My.Computer.FileSystem.FileExists(modInfringements.TDCImportFolder & "\vehiclesRAW.xml") Then
                Dim dtSorted As New zoznamVEH.vehiclesDataTable
                dtSorted.ReadXml(modInfringements.TDCImportFolder & "\vehiclesRAW.xml")
                Dim foundSDrivers() As System.Data.DataRow = dtSorted.Select("", "reg_number ASC")
                Dim erow As DataRow
                For Each erow In foundSDrivers
                    Dim nie_je As Boolean = False
                    Dim comp As String = ""
                    Dim foundCompRows() As System.Data.DataRow = dsCom.Tables(2).Select("[reg_number] = '" & erow("reg_number") & "'")
                    nie_je = foundCompRows.Length = 0
                    If nie_je = True Then
                        Dim iLvItem As New ListViewItem(erow("reg_number").ToString)
                        ' Tag is "profileID&&&reg_number", split the same way as the driver tag.
                        iLvItem.Tag = erow("profileID") & "&&&" & erow("reg_number")
                        iLvItem.Checked = True
                        Me.lstVehicles.Items.Add(iLvItem)
                    End If
                Next
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCreateReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateReports.Click
        ' Either list may have nothing checked, but not both.
        If (Me.lstDrivers.CheckedItems.Count = 0 And Me.lstVehicles.CheckedItems.Count = 0) Then
            MsgBox(Translate("Please select the driver's/vehicle's to evaluate", ""), 48)
            Me.lstDrivers.Focus()
            Exit Sub
        End If
        If Me.cmbAssignDriversCompanies.Text.Length = 0 Then
            MsgBox(Translate("Please select the driver's/vehicle's company to evaluate", ""), 48)
            Me.cmbAssignDriversCompanies.Focus()
            Exit Sub
        End If
        frmInfringementsTDCS.cmbEvaluatedBy.Text = Me.cmbEvaluatedBy.Text
        ' With default settings the report choice follows the lists. The three driver reports are
        ' checked only if some driver is checked, brCarsCity only if some vehicle is, and every
        ' other report is cleared. The period becomes the last 28 days, the first legislation type
        ' is selected, the listed infringement tags are checked and all events and faults are
        ' selected.
        If Me.chkDefaultSettings.Checked = True Then
            For Each lrep As ListViewItem In frmInfringementsTDCS.lstReports.Items
                If lrep.Tag = "brCityPolice" Or lrep.Tag = "brSummary" Or lrep.Tag = "brDetail" Then
                    lrep.Checked = Me.lstDrivers.CheckedItems.Count > 0
                ElseIf lrep.Tag = "brCarsCity" Then
                    lrep.Checked = Me.lstVehicles.CheckedItems.Count > 0
                Else
                    lrep.Checked = False
                End If
            Next
            frmInfringementsTDCS.optPeriodLastDays.Checked = True
            frmInfringementsTDCS.udPeriodLastDays.Value = 28
            frmInfringementsTDCS.cmbLegislationType.SelectedIndex = 0
            For Each lrep As ListViewItem In frmInfringementsTDCS.lstInfringements.Items
                If lrep.Tag = "SL" Or lrep.Tag = "ZA" Or lrep.Tag = "ZL-Malus" _
                Or lrep.Tag = "ZL-Between" Or lrep.Tag = "ZL-Unknown" _
                Or lrep.Tag = "ZL" Then
                    lrep.Checked = True
                Else
                    lrep.Checked = False
                End If
            Next
            ListSelectAll(frmInfringementsTDCS.lstEventsFaults)
        End If

        Dim companyID As Integer = 0
        ' Apostrophes are doubled so that a name such as A'B forms the valid filter literal
        ' 'A''B'.
        Dim foundCompRows() As System.Data.DataRow = dsCom.Tables(0).Select("company = '" & Replace(Me.cmbAssignDriversCompanies.Text, "'", "''") & "'")
        If foundCompRows.Length = 0 Then
            ' 4+32 gives Yes/No buttons with a question icon, and answering No leaves without
            ' saving anything.
            If MsgBox(Translate("This company have been not inserted into the companies list. Do you want create a new one?", ""), 4 + 32, Me.cmbAssignDriversCompanies.Text) = MsgBoxResult.No Then
                Exit Sub
            Else
                Dim N As DataRow = dsCom.Tables(0).NewRow
                N("company") = Me.cmbAssignDriversCompanies.Text
                dsCom.Tables(0).Rows.Add(N)
                ' The table is queried again to read the ID the new row received. Unless exactly
                ' one row matches, companyID stays 0.
                foundCompRows = dsCom.Tables(0).Select("company = '" & Replace(Me.cmbAssignDriversCompanies.Text, "'", "''") & "'")
                If foundCompRows.Length = 1 Then
                    companyID = foundCompRows(0)("ID")
                End If
            End If
        Else
            companyID = foundCompRows(0)("ID")
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Each checked driver ends up with exactly one link row, because the old rows for that
        ' DRV_ID are removed before one is added. For example, driver 17 linked to company 3 and
        ' now assigned to company 5 loses (17,3) and gains (17,5).
        For Each item As ListViewItem In Me.lstDrivers.CheckedItems
            Dim splited() As String = Split(item.Tag, "&&&")
            ' The first tag part, the profileID, is converted to Integer here.
            Dim driverID As Integer = splited(0)
            Dim foundDrRows() As System.Data.DataRow = dsCom.Tables(1).Select("DRV_ID = " & driverID)
            For Each erow As DataRow In foundDrRows
                dsCom.Tables(1).Rows.Remove(erow)
            Next
            Dim N As DataRow = dsCom.Tables(1).NewRow
            N("DRV_ID") = driverID
            N("company") = companyID
            dsCom.Tables(1).Rows.Add(N)
        Next

        ' Vehicles get the same remove-then-add treatment, keyed by reg_number taken from the
        ' second tag part.
        For Each item As ListViewItem In Me.lstVehicles.CheckedItems
            Dim splited() As String = Split(item.Tag, "&&&")
            Dim SPZ As String = splited(1)
            Dim foundVehRows() As System.Data.DataRow = dsCom.Tables(2).Select("reg_number = '" & SPZ & "'")
            For Each erow As DataRow In foundVehRows
                dsCom.Tables(2).Rows.Remove(erow)
            Next
            Dim N As DataRow = dsCom.Tables(2).NewRow
            N("reg_number") = SPZ
            N("company") = companyID
            dsCom.Tables(2).Rows.Add(N)
        Next
        ' The whole dataset, including any newly created company, is written back to the file it
        ' was read from.
        dsCom.WriteXml(modInfringements.TDCImportFolder & "\companies_lookup.xml")
        frmInfringementsTDCS.FillSites()
        frmInfringementsTDCS.tabWizard.SelectedTab = frmInfringementsTDCS.tabSites
        ' Each site Tag is compared with companyID. Only the first matching site is checked, and
        ' all other sites keep their current check state.
        For Each site As ListViewItem In frmInfringementsTDCS.lstSites.Items
            If site.Tag = companyID Then
                site.Checked = True
                Exit For
            End If
        Next
        ' Main-form driver items are matched on the first part of their tag against this list's
        ' profileID.
        For Each driver As ListViewItem In Me.lstDrivers.CheckedItems
            Dim drSPlited() As String = Split(driver.Tag, "&&&")
            Dim drID As Integer = drSPlited(0)

            For Each ldrv As ListViewItem In frmInfringementsTDCS.lstDrivers.Items
                Dim splitedR() As String = Split(ldrv.Tag, "&&&")
                Dim drIDR As Integer = splitedR(0)
                If drID = drIDR Then
                    ldrv.Checked = True
                    Exit For
                End If
            Next
        Next
        ' Vehicles are matched on the first tag part of both this item and the main-form item.
        For Each vehicle As ListViewItem In Me.lstVehicles.CheckedItems
            Dim vehSPlited() As String = Split(vehicle.Tag, "&&&")
            Dim vehSPZ As String = vehSPlited(0)

            For Each lveh As ListViewItem In frmInfringementsTDCS.lstVehicles.Items
                Dim splitedR() As String = Split(lveh.Tag, "&&&")
                Dim vehSPZR As String = splitedR(0)
                If vehSPZ = vehSPZR Then
                    lveh.Checked = True
                    Exit For
                End If
            Next
        Next

        ' Runs the main form's report generation with all the settings above in place, then closes
        ' this form.
        frmInfringementsTDCS.btnCreateReports_Click(sender, e)
        Me.Close()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reloads evaluator names from EvaluatedBy.xml in the application folder. The typed text is
    ''' saved before Items.Clear and restored afterwards so the refill does not lose it. If the file
    ''' is missing, nothing changes.
    ''' </summary>
    Public Sub FillEvaluatedBy()
        If File.Exists(modInfringements.AppPath & "\EvaluatedBy.xml") Then
            dsEvaluatedBy.Clear()
            dsEvaluatedBy.ReadXml(modInfringements.AppPath & "\EvaluatedBy.xml")
            Dim txt As String = Me.cmbEvaluatedBy.Text
            Me.cmbEvaluatedBy.Items.Clear()
            For Each row As DataRow In dsEvaluatedBy.Tables("EvaluatedBy").Rows
                Me.cmbEvaluatedBy.Items.Add(row("ComboText"))
            Next
            Me.cmbEvaluatedBy.Text = txt
        End If
    End Sub
End Class
