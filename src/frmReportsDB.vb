' Lets the user browse, open, print and delete saved infringement reports held in a dataset loaded
' from rep.xml under AppPath. Load reads that file, fills the report-name combo and restores
' options, after which every filter control's handler calls FillReports to rebuild lstReports from
' a DataTable.Select expression. Selecting rows in lstReports fills the two driver lists from the
' details table, and Print turns those lists into a Crystal report. Open and Delete act on the
' checked rows instead, each row's Tag holding its report's intID; Delete also rewrites rep.xml
' from the in-memory dataset.
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine


Public Class frmReportsDB

    ''' <summary>
    ''' Shared by every handler: both report tables are read into it at load, queried by FillReports
    ''' and the driver lists, and written back whole to rep.xml after a delete.
    ''' </summary>
    Private ds As New dsReports
    ''' <summary>
    ''' True in normal use; the All and None handlers clear it while they bulk-check items, so
    ''' lstReports_ItemChecked does not switch the option group to Selected during that change.
    ''' </summary>
    Private blnFilledData As Boolean = True

   
    Private Sub optReportsAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optReportsAll.CheckedChanged

        ' Restored to True afterwards so later manual checks again move the option group to
        ' Selected.
        blnFilledData = False
        If optReportsAll.Checked Then
            ListSelectAll(Me.lstReports)
        End If
        blnFilledData = True

    End Sub

    Private Sub optReportsSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optReportsSelected.CheckedChanged

        If optReportsSelected.Checked Then
            ListSelectIndividual(Me.lstReports)
        End If

    End Sub

    Private Sub optReportsNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optReportsNone.CheckedChanged

        blnFilledData = False
        If optReportsNone.Checked Then
            ListSelectNone(Me.lstReports)
        End If
        blnFilledData = True

    End Sub

    Private Sub lstReports_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstReports.ItemChecked

        ' A check made by the user marks the choice as Selected, which raises
        ' optReportsSelected_CheckedChanged.
        If blnFilledData Then
            optReportsSelected.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Shows the drivers of the highlighted (not checked) reports, split by intDriverNo, and is the
    ''' only code that fills the lists btnPrint_Click reads.
    ''' </summary>
    Private Sub lstReports_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstReports.SelectedIndexChanged

        ' fill drivers and no drivers list with those drivers from selected report
        Me.Cursor = Cursors.WaitCursor
        Me.lstDrivers.Items.Clear()
        Me.lstNoDrivers.Items.Clear()

        Dim r() As DataRow
        Dim r2() As DataRow
        Dim row As DataRow
        Dim driverRow As DataRow
        Dim noDriverRow As DataRow

        Dim DriverItem As ListViewItem
        Dim noDriverItem As ListViewItem

        Dim item As ListViewItem
        ' With several reports highlighted, their drivers are appended one report after another
        ' into the same two lists.
        For Each item In Me.lstReports.SelectedItems

            r = ds.Tables("tblInfringementsReports").Select("intID=" & item.Tag)
            For Each row In r
                ' Details with intDriverNo above zero go to lstDrivers and those equal to zero to
                ' lstNoDrivers; each query is sorted by ptrDriver, so order is by driver only
                ' within one report.
                r2 = ds.Tables("tblInfringementsReportsDetails").Select("intDriverNo>0 AND intReport=" & row("intID"), "ptrDriver")
                For Each driverRow In r2
                    DriverItem = New ListViewItem(driverRow("ptrDriver").ToString)
                    Me.lstDrivers.Items.Add(DriverItem)
                Next
                r2 = ds.Tables("tblInfringementsReportsDetails").Select("intDriverNo=0 AND intReport=" & row("intID"), "ptrDriver")
                For Each noDriverRow In r2
                    noDriverItem = New ListViewItem(noDriverRow("ptrDriver").ToString)
                    Me.lstNoDrivers.Items.Add(noDriverItem)
                Next
            Next
        Next
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Applies translation and the tooltip state of whichever infringements form matches
    ''' DataSource, then loads saved reports and restores option values.
    ''' </summary>
    Private Sub frmReportsDB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TranslateForm(Me, ToolTip1)
        ToolTip1.ToolTipTitle = Translate(ToolTip1.ToolTipTitle, "")
        If DataSource = DataSourceType.TDCS Then
            ToolTip1.Active = frmInfringementsTDCS.ToolTip1.Active
        Else
            ToolTip1.Active = frmInfringements.ToolTip1.Active
        End If

        ' Without rep.xml nothing is read, and the combo and report list stay empty.
        If My.Computer.FileSystem.FileExists(AppPath & "\rep.xml") Then
            Me.ds.ReadXml(AppPath & "\rep.xml")
            Dim row As DataRow
            Dim itemExists As Boolean
            Dim item As String
            For Each row In ds.Tables("tblInfringementsReports").Rows
                ' True means the name is not yet in the combo, so each report name is added once
                ' even when several reports share it.
                itemExists = True
                For Each item In Me.cmbReports.Items
                    If item = row("strReportName") Then
                        itemExists = False
                        Exit For
                    End If
                Next
                If itemExists Then
                    Me.cmbReports.Items.Add(row("strReportName"))
                End If
            Next
            ' Setting index 0 raises cmbReports_SelectedIndexChanged, which refreshes the list
            ' only if chkReport is checked.
            If Me.cmbReports.Items.Count > 0 Then
                Me.cmbReports.SelectedIndex = 0
            End If
        End If

        ' The stored strings are "True" or "False", with True used when nothing is stored; the
        ' paired option gets the opposite value, and any change raises CheckedChanged and so
        ' FillReports.
        optDriversClose.Checked = CBool(GetSetting("Infringements", "optDriversClose", "value", CStr(True)))
        optDriversStandard.Checked = Not optDriversClose.Checked
        chkSaveReports.Checked = CBool(GetSetting("Infringements", "chkSaveReports", "value", CStr(True)))
        ' Starts the month filter at the current month; these assignments refresh the list only
        ' when chkMonth is already checked.
        udPeriodMonth.Value = CDec(Now.Month)
        udPeriodYear.Value = CDec(Now.Year)

    End Sub

    ''' <summary>
    ''' Rebuilds lstReports from tblInfringementsReports, joining every active filter with AND and
    ''' sorting by strReportName.
    ''' </summary>
    Private Sub FillReports()

        Me.Cursor = Cursors.WaitCursor
        lstReports.Items.Clear()

        Const sqlSort As String = "strReportName"
        Dim sqlFilter As String = ""

        If chkMonth.Checked Then
            ' The range is the whole chosen month: month 2 of a leap year gives DaysInMonth 29, so
            ' the filter runs from day 1 to day 29 inclusive.
            Dim dtmStartDate As Date = DateSerial(Convert.ToInt32(udPeriodYear.Value), Convert.ToInt32(udPeriodMonth.Value), 1)
            Dim dtmEndDate As Date = DateSerial(Convert.ToInt32(udPeriodYear.Value), Convert.ToInt32(udPeriodMonth.Value), Date.DaysInMonth(CInt(udPeriodYear.Value), CInt(udPeriodMonth.Value)))

            ' Each active filter is prefixed with AND only when something precedes it, so clauses
            ' are never joined by a leading AND.
            If sqlFilter.Length > 0 Then
                sqlFilter &= " AND "
            End If
            sqlFilter &= "dtmStartDate>='" & dtmStartDate.ToShortDateString & "' AND dtmStartDate<='" & dtmEndDate.ToShortDateString & "'"
        End If

        If chkPeriod.Checked Then
            If sqlFilter.Length > 0 Then
                sqlFilter &= " AND "
            End If
            sqlFilter &= "((dtmStartDate>='" & dtpPeriodFrom.Value.ToShortDateString & "' AND dtmStartDate<='" & dtpPeriodFrom.Value.ToShortDateString & "' AND " & _
                          "dtmEndDate>='" & dtpPeriodTo.Value.ToShortDateString & "'   AND dtmEndDate<='" & dtpPeriodTo.Value.ToShortDateString & "') OR "
            sqlFilter &= "(dtmStartDate<='" & dtpPeriodFrom.Value.ToShortDateString & "' AND " & _
                          "dtmEndDate>='" & dtpPeriodTo.Value.ToShortDateString & "') OR "
            sqlFilter &= "(dtmEndDate>='" & dtpPeriodFrom.Value.ToShortDateString & "' AND " & _
                          "dtmEndDate<='" & dtpPeriodTo.Value.ToShortDateString & "'))"
        End If
        If chkCreatedDate.Checked Then
            If sqlFilter.Length > 0 Then
                sqlFilter &= " AND "
            End If
            sqlFilter &= "dtmCreatedDate<='" & dtpCreatedDateTo.Value.ToShortDateString & "' AND dtmCreatedDate>='" & dtpCreatedDateFrom.Value.ToShortDateString & "'"
        End If
        If chkReport.Checked Then
            If sqlFilter.Length > 0 Then
                sqlFilter &= " AND "
            End If
            ' Single quotes are doubled for the Select literal, so a name typed as ab'c is matched
            ' as 'ab''c'.
            sqlFilter &= "strReportName='" & cmbReports.Text.Replace("'", "''") & "'"
        End If


        ' The driver-type clause is always added, so the filter is never empty and only reports
        ' whose boolDrivers equals "True" (close option) or "False" (standard option) are listed.
        If sqlFilter.Length > 0 Then
            sqlFilter &= " AND "
        End If
        sqlFilter &= "boolDrivers='" & CStr(optDriversClose.Checked) & "'"

        Dim rows() As DataRow = ds.Tables("tblInfringementsReports").Select(sqlFilter, sqlSort)
        For Each row As DataRow In rows
            Dim item As New ListViewItem(row("strReportName").ToString)
            ' The intID kept in Tag is what the other handlers use to find the report's rows and
            ' its rep<intID> files.
            item.Tag = row("intID")
            item.SubItems.Add(row("dtmStartDate").ToShortDateString)
            item.SubItems.Add(row("dtmEndDate").ToShortDateString)
            item.SubItems.Add(row("strNPU").Trim & " - " & row("strNPUName").Trim)
            ' The expiry column is added only when present, so an item has four or five subitems;
            ' btnPrint_Click checks that count before reading index 4.
            If Not IsDBNull(row("dtmExpiryDate")) Then
                item.SubItems.Add(row("dtmExpiryDate"))
            End If 

            lstReports.Items.Add(item)
        Next

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Works on the checked items, requires at least one, and asks for confirmation before removing
    ''' anything.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If lstReports.CheckedItems.Count = 0 Then
            MsgBox(Translate("Nici un raport selectat!", ""), MsgBoxStyle.Exclamation)
            lstReports.Focus()
            Exit Sub
        End If

        If MsgBox(Translate("Confirmati ştergerea raportelor selectate din lista de rapoarte?", ""), MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Dim r() As DataRow
            Dim row As DataRow
            For Each item As ListViewItem In lstReports.CheckedItems
                ' Rows are removed outright rather than marked deleted, so the WriteXml below
                ' leaves them out of the saved file.
                r = ds.Tables("tblInfringementsReports").Select("intID=" & item.Tag)
                For Each row In r
                    ds.Tables("tblInfringementsReports").Rows.Remove(row)
                Next
                ' Each report's filter file is named rep<intID>_flt.xml and is deleted with its
                ' row when present.
                If My.Computer.FileSystem.FileExists(AppPath & "\rep" & item.Tag & "_flt.xml") Then
                    My.Computer.FileSystem.DeleteFile(AppPath & "\rep" & item.Tag & "_flt.xml")
                End If
            Next
            ' The whole dataset is saved before FillReports rebuilds the list from it.
            Me.ds.WriteXml(AppPath & "\rep.xml")

            FillReports()
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Opens each checked report's rep&lt;intID&gt;.rpt file in its own viewer window inside
    ''' frmReports.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click

        If lstReports.CheckedItems.Count = 0 Then
            MsgBox(Translate("Nici un raport selectat.", ""), MsgBoxStyle.Exclamation)
            lstReports.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        For Each item As ListViewItem In lstReports.CheckedItems
            ' A missing file only shows a message for that report; the remaining checked reports
            ' are still opened.
            If My.Computer.FileSystem.FileExists(AppPath & "\rep" & item.Tag & ".rpt") Then
                Dim crRep As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
                crRep.Load(AppPath & "\rep" & item.Tag & ".rpt")

                Dim frm As frmReport = New frmReport
                frm.CrystalReportViewer1.ReportSource = crRep
                ' Viewer windows are MDI children of frmReports, which is shown after the loop
                ' even when no file was found.
                frm.MdiParent = frmReports
                frm.Text = item.Text
                frm.btnEvaluationDetails.Visible = False
                frm.Show()
            Else
                ' The full missing path is passed as the message box title.
                MsgBox(Translate("Raportul impus nu este disponibil.", ""), MsgBoxStyle.Critical, AppPath & "\rep" & item.Tag & ".rpt")
            End If

        Next

        frmReports.Show()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Month and period filters exclude each other: checking one unchecks and disables the other,
    ''' and the unchecking raises that box's own handler, so the list can be rebuilt twice.
    ''' </summary>
    Private Sub chkPeriod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPeriod.CheckedChanged

        Me.chkMonth.Enabled = Not chkPeriod.Checked
        If chkPeriod.Checked Then
            chkMonth.Checked = False
        End If
        FillReports()

    End Sub

    Private Sub chkCreatedDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreatedDate.CheckedChanged

        FillReports()

    End Sub

    Private Sub chkReport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReport.CheckedChanged

        FillReports()

    End Sub

    ''' <summary>
    ''' The list is refreshed before the end date is clamped; if the clamp changes dtpPeriodTo it
    ''' raises that control's ValueChanged, which refreshes again with the corrected range.
    ''' </summary>
    Private Sub dtpPeriodFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPeriodFrom.ValueChanged

        If chkPeriod.Checked Then
            FillReports()
        End If

        If dtpPeriodTo.Value < dtpPeriodFrom.Value Then
            dtpPeriodTo.Value = dtpPeriodFrom.Value
        End If

    End Sub

    Private Sub dtpPeriodTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPeriodTo.ValueChanged

        If chkPeriod.Checked Then
            FillReports()
        End If

        If dtpPeriodTo.Value < dtpPeriodFrom.Value Then
            dtpPeriodTo.Value = dtpPeriodFrom.Value
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the creation-date range: refresh, then keep the To date no earlier than the
    ''' From date.
    ''' </summary>
    Private Sub dtpCreatedDateFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCreatedDateFrom.ValueChanged

        If chkCreatedDate.Checked Then
            FillReports()
        End If

        If dtpCreatedDateTo.Value < dtpCreatedDateFrom.Value Then
            dtpCreatedDateTo.Value = dtpCreatedDateFrom.Value
        End If

    End Sub

    Private Sub dtpCreatedDateTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCreatedDateTo.ValueChanged

        If chkCreatedDate.Checked Then
            FillReports()
        End If

        If dtpCreatedDateTo.Value < dtpCreatedDateFrom.Value Then
            dtpCreatedDateTo.Value = dtpCreatedDateFrom.Value
        End If

    End Sub

    Private Sub cmbReports_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReports.SelectedIndexChanged
        If chkReport.Checked Then
            FillReports()
        End If
    End Sub

    ''' <summary>
    ''' Switching between the two driver options raises CheckedChanged on both buttons, so
    ''' FillReports runs once for each.
    ''' </summary>
    Private Sub optDriversClose_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDriversClose.CheckedChanged
        FillReports()
    End Sub

    Private Sub optDriversStandard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDriversStandard.CheckedChanged
        FillReports()
    End Sub

    Private Sub chkMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonth.CheckedChanged

        Me.chkPeriod.Enabled = Not chkMonth.Checked
        If chkMonth.Checked Then
            chkPeriod.Checked = False
        End If
        FillReports()

    End Sub

    ''' <summary>
    ''' Month and year changes matter only when the month filter is active.
    ''' </summary>
    Private Sub udPeriodMonth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udPeriodMonth.ValueChanged
        If chkMonth.Checked Then
            FillReports()
        End If
    End Sub

    Private Sub udPeriodYear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udPeriodYear.ValueChanged
        If chkMonth.Checked Then
            FillReports()
        End If
    End Sub

    ''' <summary>
    ''' Builds a printable driver report from the highlighted reports and the current contents of
    ''' the two driver lists.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If lstReports.SelectedItems.Count = 0 Then
            MsgBox(Translate("Nici un raport selectat.", ""), MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' create a dataset and fill in the drivers of all selected reports
        Dim dsTemp As New dsReportsDrivers
        For Each item As ListViewItem In lstReports.SelectedItems
            ' Pass 1 reads lstDrivers and pass 2 lstNoDrivers; the Drivers column records which
            ' list the row came from.
            For i As Integer = 1 To 2
                Dim lstSource As ListView
                If i = 1 Then
                    lstSource = lstDrivers
                Else
                    lstSource = lstNoDrivers
                End If
                ' The lists hold the drivers of all highlighted reports together, so every
                ' highlighted report gets one row for each listed driver.
                For Each itemDriver As ListViewItem In lstSource.Items
                    Dim row As DataRow = dsTemp.Tables("tblDrivers").NewRow
                    row("Report") = item.Text
                    row("Start Date") = item.SubItems(1).Text
                    row("End Date") = item.SubItems(2).Text
                    row("Infringement Type") = item.SubItems(3).Text
                    ' Index 4 exists only when FillReports added the expiry subitem for this
                    ' report.
                    If item.SubItems.Count >= 5 Then row("NPU") = item.SubItems(4).Text
                    If i = 1 Then
                        row("Drivers") = Translate("Sunt", "")
                    Else
                        row("Drivers") = Translate("Nu există", "")
                    End If

                    row("Driver") = itemDriver.Text

                    dsTemp.Tables("tblDrivers").Rows.Add(row)
                Next
            Next
        Next

        ' print the dataset
        Dim crRep As New rptReportsDrivers
        ' Translation is applied to the report before its data source is set and it is shown.
        TranslateReport(crRep, "rptReportsDrivers", "")
        crRep.SetDataSource(dsTemp)

        Dim frm As New frmReport
        frm.CrystalReportViewer1.ReportSource = crRep
        frm.btnEvaluationDetails.Visible = False
        frm.CrystalReportViewer1.ShowGroupTreeButton = False
        frm.CrystalReportViewer1.DisplayGroupTree = False
        frm.Show()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The value is written on each change and read back by frmReportsDB_Load the next time the
    ''' form opens.
    ''' </summary>
    Private Sub chkSaveReports_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveReports.CheckedChanged
        SaveSetting("Infringements", "chkSaveReports", "value", CStr(chkSaveReports.Checked))
    End Sub
End Class
