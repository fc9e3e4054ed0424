' Button handlers on the infringements form link checked drivers or vehicles to a company that is
' picked or typed in a combo box, and create that company in tblCompanies if the name is not there
' yet. Each assign handler checks its input, resolves a CompanyID, replaces each selected item's
' company link, then calls FillSites and checks the lstSites entry whose Tag equals that ID. The
' other handlers open protocol and evaluation forms, switch the wizard tab, and enable the
' immediate-speed controls in step with their check boxes.
Option Explicit On 

Imports System.Data.Common

Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each driver item's Tag is a semicolon-separated string whose first field is read as the
    ''' integer DriverID.
    ''' </summary>
    Private Sub btnAssignDrivers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignDrivers.Click
        Dim dbComm As DbCommand
        Dim nCompID As Integer
        Dim dbRead As DbDataReader
        Dim itmDriver As ListViewItem
        Dim nDriverID As Integer
        Dim arTemp As String()

        ' Both checks return before any database work, so nothing is written when no driver is
        ' checked or no company name is given.
        If lstDrivers.CheckedItems.Count = 0 Then
            MsgBox(Translate("Prosím zaškrtnite zoznam vodičov, ku ktorým sa má Firma priradiť", ""), MsgBoxStyle.Exclamation)
            lstDrivers.Focus()
            Return
        End If

        If cmbAssignDriversCompanies.Text.Length = 0 Then
            MsgBox(Translate("Prosím zvoľte Firmu, ku ktorej sa majú vodiči priradiť", ""), MsgBoxStyle.Exclamation)
            cmbAssignDriversCompanies.Focus()
            Return
        End If

        ' Starting at zero means that when tblCompanies is empty, MAX returns NULL, nCompID stays
        ' 0 and the new company gets ID 1.
        nCompID = 0

        ' Single quotes are doubled so a name such as O'Neil stays one SQL literal; every later
        ' query on this name escapes it the same way.
        dbComm = GetCommand("SELECT Count(*) FROM tblCompanies WHERE Company = '" & Replace(cmbAssignDriversCompanies.Text, "'", "''") & "'", cnDB)

        If dbComm.ExecuteScalar = 0 Then
            ' The company name is passed as the message box title, and answering No returns before
            ' anything is written.
            If MsgBox(Translate("Firma [1] neextistuje a bude Vám vytvorená, chcete akciu vykonať?", ""), MsgBoxStyle.Question + MsgBoxStyle.YesNo, cmbAssignDriversCompanies.Text) = MsgBoxResult.No Then
                Return
            End If

            ' The new ID is the highest existing ID plus one: with IDs 3, 7 and 12 present, the
            ' new company gets 13 and is stored with Parent 0.
            dbComm = GetCommand("SELECT MAX(CompanyID) FROM tblCompanies", cnDB)
            dbRead = dbComm.ExecuteReader

            While dbRead.Read
                If Not IsDBNull(dbRead(0)) Then
                    nCompID = CInt(dbRead(0))
                End If
            End While

            ' The reader is closed before the INSERT runs on the same connection cnDB, because
            ' many providers refuse a second command while a reader is open.
            dbRead.Close()
            nCompID += 1

            dbComm = GetCommand("INSERT INTO tblCompanies (CompanyID, Parent, Company) VALUES (" & nCompID & ", 0, '" & Replace(cmbAssignDriversCompanies.Text, "'", "''") & "')", cnDB)

            dbComm.ExecuteNonQuery()
        Else
            ' If several rows share this name, ExecuteScalar returns the CompanyID of the first
            ' row.
            dbComm = GetCommand("SELECT CompanyID FROM tblCompanies WHERE Company = '" & Replace(cmbAssignDriversCompanies.Text, "'", "''") & "'", cnDB)
            nCompID = CInt(dbComm.ExecuteScalar())
        End If

        ' Because the DELETE runs before the INSERT, each checked driver ends up with exactly one
        ' company link, so reassigning moves the driver instead of adding a second link.
        For Each itmDriver In lstDrivers.CheckedItems
            arTemp = Split(CStr(itmDriver.Tag), ";")
            nDriverID = CInt(arTemp(0))

            'Change Driver->Company Link
            dbComm = GetCommand("DELETE FROM tblCompanies2Drivers WHERE DriverID = " & nDriverID, cnDB)
            dbComm.ExecuteNonQuery()

            dbComm = GetCommand("INSERT INTO tblCompanies2Drivers (CompanyID, DriverID) VALUES (" & nCompID & ", " & nDriverID & ")", cnDB)
            dbComm.ExecuteNonQuery()
        Next

        ' FillSites reloads lstSites so a newly created company appears, and the loop then checks
        ' only the first item whose Tag equals nCompID.
        FillSites()

        Dim itmDriver2 As ListViewItem

        For Each itmDriver2 In lstSites.Items
            If itmDriver2.Tag = nCompID Then
                itmDriver2.Checked = True
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Follows the same flow as the driver handler, but the VehicleID is kept as the raw first Tag
    ''' field, so it is quoted and escaped in the link queries.
    ''' </summary>
    Private Sub btnAssignVehicles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignVehicles.Click
        Dim dbComm As DbCommand
        Dim nCompID As Integer
        Dim dbRead As DbDataReader
        Dim itmVehicle As ListViewItem
        Dim arTemp As String()
        Dim nVehicleID As String

        If lstVehicles.CheckedItems.Count = 0 Then
            MsgBox(Translate("Prosím zaškrtnite zoznam vozidiel, ku ktorým sa má Firma priradiť", ""), MsgBoxStyle.Exclamation)
            lstVehicles.Focus()
            Return
        End If

        If cmbAssignVehiclesCompanies.Text.Length = 0 Then
            MsgBox(Translate("Prosím zvoľte Firmu, ku ktorej sa majú vozidlá priradiť", ""), MsgBoxStyle.Exclamation)
            cmbAssignVehiclesCompanies.Focus()
            Return
        End If

        nCompID = 0

        dbComm = GetCommand("SELECT Count(*) FROM tblCompanies WHERE Company = '" & Replace(cmbAssignVehiclesCompanies.Text, "'", "''") & "'", cnDB)

        If dbComm.ExecuteScalar = 0 Then
            If MsgBox(Translate("Firma [1] neextistuje a bude Vám vytvorená, chcete akciu vykonať?", ""), MsgBoxStyle.Question + MsgBoxStyle.YesNo, cmbAssignVehiclesCompanies.Text) = MsgBoxResult.No Then
                Return
            End If

            dbComm = GetCommand("SELECT MAX(CompanyID) FROM tblCompanies", cnDB)
            dbRead = dbComm.ExecuteReader

            While dbRead.Read
                If Not IsDBNull(dbRead(0)) Then
                    nCompID = CInt(dbRead(0))
                End If
            End While

            dbRead.Close()
            nCompID += 1

            dbComm = GetCommand("INSERT INTO tblCompanies (CompanyID, Parent, Company) VALUES (" & nCompID & ", 0, '" & Replace(cmbAssignVehiclesCompanies.Text, "'", "''") & "')", cnDB)

            dbComm.ExecuteNonQuery()
        Else
            dbComm = GetCommand("SELECT CompanyID FROM tblCompanies WHERE Company = '" & Replace(cmbAssignVehiclesCompanies.Text, "'", "''") & "'", cnDB)
            nCompID = CInt(dbComm.ExecuteScalar())
        End If

        For Each itmVehicle In lstVehicles.CheckedItems
            arTemp = Split(CStr(itmVehicle.Tag), ";")
            nVehicleID = arTemp(0)

            'Change Vehicle->Company Link
            dbComm = GetCommand("DELETE FROM tblCompanies2Vehicles WHERE VehicleID = '" & Replace(nVehicleID, "'", "''") & "'", cnDB)
            dbComm.ExecuteNonQuery()

            dbComm = GetCommand("INSERT INTO tblCompanies2Vehicles (CompanyID, VehicleID) VALUES (" & nCompID & ", '" & Replace(nVehicleID, "'", "''") & "')", cnDB)
            dbComm.ExecuteNonQuery()
        Next

        FillSites()

        Dim itmVehicle2 As ListViewItem

        For Each itmVehicle2 In lstSites.Items
            If itmVehicle2.Tag = nCompID Then
                itmVehicle2.Checked = True
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the single-protocol form.
    ''' </summary>
    Private Sub btnProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtocol.Click
        My.Forms.frmProtocolControllerSlovak.Show()
    End Sub

    ''' <summary>
    ''' Shows the database-backed protocol form.
    ''' </summary>
    Private Sub btnProtocols_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtocols.Click
        My.Forms.frmProtocolControllerSlovakDB.Show()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is wired to an event somewhere
    ''' else.
    ''' </summary>
    Private Sub btnQuickEvaluation_Click(sender As Object, e As EventArgs)
        My.Forms.frmQuickEvaluation.Show()
    End Sub

    ''' <summary>
    ''' Keeps the immediate-speed inputs enabled only while the box is checked.
    ''' </summary>
    Private Sub chkImmediateSpeed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImmediateSpeed.CheckedChanged
        ChangeImmediateSpeed()
    End Sub


    ''' <summary>
    ''' The speed, time and minutes/hours options all follow one check box, so they can be edited
    ''' only together.
    ''' </summary>
    Private Sub ChangeImmediateSpeed()
        udImmediateSpeed.Enabled = chkImmediateSpeed.Checked
        udImmediateSpeedTime.Enabled = chkImmediateSpeed.Checked
        optImmediateSpeedMinutes.Enabled = chkImmediateSpeed.Checked
        optImmediateSpeedHours.Enabled = chkImmediateSpeed.Checked
    End Sub

    ''' <summary>
    ''' Does the same for the Quick set of controls, driven by chkImmediateSpeedQuick.
    ''' </summary>
    Private Sub ChangeImmediateSpeedQuick()
        udImmediateSpeedQuick.Enabled = chkImmediateSpeedQuick.Checked
        udImmediateSpeedTimeQuick.Enabled = chkImmediateSpeedQuick.Checked
        optImmediateSpeedMinutesQuick.Enabled = chkImmediateSpeedQuick.Checked
        optImmediateSpeedHoursQuick.Enabled = chkImmediateSpeedQuick.Checked
    End Sub

    ''' <summary>
    ''' Moves the wizard to the reports tab.
    ''' </summary>
    Private Sub btnWizard_Click(sender As Object, e As EventArgs) Handles btnWizard.Click
        tabWizard.SelectedTab = tabReports
    End Sub
End Class
