' Runs the driver evaluation tab of the infringements form and holds helpers that other form code
' calls. FillEvaluation lists one row per driver of each site, and clicking a column header
' re-sorts that list through the shared lvwColumnSorter. Evaluator names persist in
' EvaluatedBy.xml under AppPath: SaveEvaluatedBy adds a new name and rewrites the file, and
' FillEvaluatedBy reloads the file into the combo boxes while keeping the current text. Changing
' the legislation type enables or disables the AETR display option and unchecks certain
' infringements by their tag.
Imports System.Drawing.Printing
Imports System.IO
Imports Infringements.Language
Imports Infringements.Office
Imports Infringements.Utility
Imports System.Windows.Forms
Imports system.Data
Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removed from the tab control by FillEvaluation when the data source is TDCS.
    ''' </summary>
    Friend WithEvents tabSpeedChart As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Holds one item per driver, tagged "site|driver" with both indexes 1-based.
    ''' </summary>
    Friend WithEvents lstDriversEvaluation As System.Windows.Forms.ListView

    ' ---------------------------------------------------------------------------------
    '   Function   : AllSelectedDays
    '   Description: Returns the all selected drivers and days quantity 
    ' ---------------------------------------------------------------------------------
    Private Function AllSelectedDays() As Integer
        Dim i As Integer = 0
        Dim dat1 As Date
        Dim dat2 As Date

        ' Both dates are passed for GetSelectedDate to fill with the chosen range.
        GetSelectedDate(dat1, dat2)
        ' DateDiff counts day boundaries, so the end day is not counted: the 1st to the 4th gives
        ' 3, and an end before the start gives a negative value.
        i = DateDiff(DateInterval.Day, dat1, dat2)

        ' The result is days multiplied by checked drivers, e.g. 3 days with 4 checked drivers
        ' gives 12.
        AllSelectedDays = i * lstDrivers.CheckedItems.Count
    End Function

    ' ---------------------------------------------------------------------------------
    '   Function   : SelectedFault
    '   Description: Returns if the fault is in the list of 'Events/Faults Filter'
    ' ---------------------------------------------------------------------------------
    Private Function SelectedFault(ByVal intFaultID As Integer) As Boolean
        Dim blnFound As Boolean = False
        ' Scans only the checked entries and stops at the first match; with nothing checked the
        ' result stays False.
        For i As Integer = 0 To lstEventsFaults.CheckedItems.Count - 1
            ' Entries whose text is not numeric are skipped, so they never match an ID.
            If IsNumeric(lstEventsFaults.CheckedItems(i).Text) Then
                If CType(lstEventsFaults.CheckedItems(i).Text, Integer) = intFaultID Then
                    blnFound = True
                    Exit For
                End If
            End If
        Next
        SelectedFault = blnFound
    End Function

    ' ---------------------------------------------------------------------------------
    '   Function   : LegendString
    '   Description: Returns the legend string of the infringement abbreviations
    ' ---------------------------------------------------------------------------------
    Private Function LegendString(ByVal intPart As Integer, ByVal intNumber As Integer, ByVal strSecondLanguage As String) As String
        Dim strabbr As String = ""
        Dim intFrom As Integer = 0
        ' Part 1 covers items 0 to 6; any intPart other than 2 falls to this range. Part 2 runs
        ' from item 7 to the last, and it yields an empty string when the list has no more than 7
        ' items.
        Dim intTo As Integer = 6
        If intPart = 2 Then
            intFrom = 7
            intTo = lstInfringements.Items.Count - 1
        End If
        For i As Integer = intFrom To intTo
            ' intNumber 1 writes the texts as they are in the current language; any other value
            ' translates each text from strLanguage into strSecondLanguage.
            If intNumber = 1 Then
                ' Each line reads "subitem-item", and gets "-regulation@" appended only when a
                ' regulation abbreviation exists. Existence is tested with False, but the appended
                ' text uses whether the period starts on or after dat561.
                strabbr = strabbr & lstInfringements.Items(i).SubItems(1).Text & "-" & lstInfringements.Items(i).Text
                If Infringement.InfringementRegulationAbbr(i, strLanguage, cmbLegislationType.SelectedIndex, False).Length > 0 Then _
                strabbr = strabbr & "-" & Infringement.InfringementRegulationAbbr(i, strLanguage, cmbLegislationType.SelectedIndex, dtpPeriodIndividualFrom.Value >= dat561) & "@"
            Else
                strabbr = strabbr & TranslateFromTo(lstInfringements.Items(i).SubItems(1).Text, strLanguage, strSecondLanguage, "") & "-" & TranslateFromTo(lstInfringements.Items(i).Text, strLanguage, strSecondLanguage, "")
                If Infringement.InfringementRegulationAbbr(i, strSecondLanguage, cmbLegislationType.SelectedIndex, False).Length > 0 Then _
                strabbr = strabbr & "-" & Infringement.InfringementRegulationAbbr(i, strSecondLanguage, cmbLegislationType.SelectedIndex, dtpPeriodIndividualFrom.Value >= dat561) & "@"
            End If
            ' Every item ends with CRLF, so the legend has one line per infringement.
            strabbr = strabbr & vbCrLf
        Next
        LegendString = strabbr
    End Function

    ' ---------------------------------------------------------------------------------
    '   Sub        : SaveEvaluatedBy
    '   Description: Write the evaluators into XML
    ' ---------------------------------------------------------------------------------
    Private Sub SaveEvaluatedBy()
        If cmbEvaluatedBy.Text.Length > 0 Then
            ' Single quotes are doubled so that names with apostrophes match literally in the
            ' Select filter. An existing name is not added twice.
            Dim drEvaluatedBy() As DataRow = dsEvaluatedBy.Tables("EvaluatedBy").Select("EvaluatedBy='" & cmbEvaluatedBy.Text.Replace("'", "''") & "'")
            If drEvaluatedBy.Length = 0 Then
                Dim drEvaluatedByRow As DataRow = dsEvaluatedBy.Tables("EvaluatedBy").NewRow
                drEvaluatedByRow.Item("EvaluatedBy") = cmbEvaluatedBy.Text
                dsEvaluatedBy.Tables("EvaluatedBy").Rows.Add(drEvaluatedByRow)
            End If
            ' The whole dataset is rewritten on every call, even when the name already existed.
            dsEvaluatedBy.WriteXml(AppPath & "EvaluatedBy.xml")
        End If
    End Sub

    ' ---------------------------------------------------------------------------------
    '   Sub        : FillEvaluatedBy
    '   Description: Read the evaluators from XML
    ' ---------------------------------------------------------------------------------
    Public Sub FillEvaluatedBy()
        ' When the file is missing, both combo boxes are left untouched.
        If File.Exists(AppPath & "EvaluatedBy.xml") Then
            ' Clearing first stops ReadXml from appending duplicate rows on repeated calls.
            dsEvaluatedBy.Clear()
            dsEvaluatedBy.ReadXml(AppPath & "EvaluatedBy.xml")
            ' The typed text is kept here and restored once the items have been rebuilt.
            Dim tempEvaluatedBy As String = cmbEvaluatedBy.Text
            cmbEvaluatedBy.Items.Clear()
            If Controller Then cmbEvaluatedByQuick.Items.Clear()
            Dim drEvaluatedBY As DataRow
            For Each drEvaluatedBY In dsEvaluatedBy.Tables("EvaluatedBy").Rows
                cmbEvaluatedBy.Items.Add(drEvaluatedBY("EvaluatedBy"))
                ' In Controller mode, the quick combo is filled from the EvaluatedByQuick column
                ' of the same rows.
                If Controller Then cmbEvaluatedByQuick.Items.Add(drEvaluatedBY("EvaluatedByQuick"))
            Next
            cmbEvaluatedBy.Text = tempEvaluatedBy
            ' The quick combo receives the main combo's saved text, not its own previous text.
            If Controller Then cmbEvaluatedByQuick.Text = tempEvaluatedBy
        End If
    End Sub
    Private Sub chkReportsAdditionalLanguage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReportsAdditionalLanguage.CheckedChanged
        ' The second-language choice can be edited only while its checkbox is ticked.
        cmbReportsAdditionalLanguage.Enabled = chkReportsAdditionalLanguage.Checked
    End Sub
    Private Sub cmbLegislationType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLegislationType.Click

    End Sub
    Private Sub cmbLegislationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLegislationType.SelectedIndexChanged
        CheckLegislationType()
    End Sub
    Private Sub CheckLegislationType()
        ' The AETR display option is allowed only for legislation index 0 or 1. When it is
        ' disabled it is also unchecked, so no hidden selection stays active.
        chkDisplayAETRSelection.Enabled = cmbLegislationType.SelectedIndex = 0 Or cmbLegislationType.SelectedIndex = 1
        If Not chkDisplayAETRSelection.Enabled Then chkDisplayAETRSelection.Checked = False

        For Each lviItem As ListViewItem In lstInfringements.Items
            If cmbLegislationType.SelectedIndex = 1 Or cmbLegislationType.SelectedIndex = 2 Then
                ' For index 1 or 2, the items tagged AETR375, AETR385 and AETR395 are unchecked.
                ' Switching back to another type does not re-check them.
                If lviItem.Tag = "AETR375" Or lviItem.Tag = "AETR385" Or lviItem.Tag = "AETR395" Then lviItem.Checked = False
            End If
            ' Items tagged AETR815 are unchecked whatever legislation type is chosen.
            If lviItem.Tag = "AETR815" Then lviItem.Checked = False
        Next
    End Sub
    ' ---------------------------------------------------------------------------------
    '   Sub        : FillEvaluation
    '   Description: Write summary info into list view
    ' ---------------------------------------------------------------------------------
    Private Sub FillEvaluation()

        ' Controller mode relabels the second column, which is filled with each site's
        ' ActivityDataSource.
        If Controller Then lstDriversEvaluation.Columns(1).Text = "Legislation"
        ' TDCS data removes the km check and speed chart tabs from the tab control.
        If DataSource = modInfringements.DataSourceType.TDCS Then
            tabActivitiesShifts.TabPages.Remove(tabKmCheck)
            tabActivitiesShifts.TabPages.Remove(tabSpeedChart)
        End If
        If Not blnUTC Then lblUTC.Text = Translate("Times are now local Windows time.", "")
        Dim lvItem As ListViewItem
        ' The column sorter is attached before the items are added, so rows follow the current
        ' sort settings.
        lstDriversEvaluation.ListViewItemSorter = lvwColumnSorter
        lstDriversEvaluation.Items.Clear()
        Dim drv As Driver
        ' Sites and their drivers are indexed from 1.
        For i As Integer = 1 To Sites.Count
            For j As Integer = 1 To Sites(i).NumberOfDrivers
                drv = Sites(i).Driver(j)
                lvItem = New ListViewItem(drv.Name)
                ' The tag lets other code map a row back to its site and driver, e.g. the third
                ' driver of site 2 is tagged "2|3".
                lvItem.Tag = CType(i, String) & "|" & CType(j, String)

                lvItem.SubItems.Add(Sites(i).ActivityDataSource)
                lvItem.SubItems.Add(CType(drv.Infringements.Count, String))
                ' Image 0 marks drivers who are out of scope or absent.
                If Sites(i).IsDriverOutOfScope(j) Or Sites(i).IsDriverAbsent(j) Then lvItem.ImageIndex = 0
                lstDriversEvaluation.Items.Add(lvItem)
            Next
        Next
        ' Resets the shifts filter to its first entry each time the list is refilled.
        cmbShiftsFilter.SelectedIndex = 0
    End Sub
    Private Sub lstDriversEvaluation_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstDriversEvaluation.ColumnClick
        ' Determine whether the clicked column is already the one that is being sorted.
        If e.Column = lvwColumnSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If lvwColumnSorter.Order <> SortOrder.Ascending Then
                ' Any order other than Ascending (Descending or None) flips to Ascending.
                lvwColumnSorter.Order = SortOrder.Ascending
            Else
                lvwColumnSorter.Order = SortOrder.Descending
            End If
        Else
            ' Set the column number that is to be sorted.
            lvwColumnSorter.SortColumn = e.Column
            ' A newly clicked column always starts in ascending order.
            lvwColumnSorter.Order = SortOrder.Ascending
        End If
        ' Perform the sort with these new sort options.
        lstDriversEvaluation.Sort()
    End Sub

End Class
