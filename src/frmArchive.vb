' Lists archived scan documents for the drivers and vehicles checked on the main infringements
' form and exports the chosen ones to a folder as files. On load, the date range and the checked
' drivers and vehicles on frmInfringements drive one query per item against the shared database
' connection cnDB. Each list row keeps the DocumentID in its Tag, which the export handler later
' uses to fetch that document's bytes. The three option buttons and the item check handler share
' the blnFilledData flag to keep the option buttons in step with manual checking. The export
' folder is remembered through the registry settings between sessions.
Imports System.IO
Imports System.Data.SqlClient

Public Class frmArchive
    'Set the Column Sorter
    Private lvwColumnSorter As New ListViewColumnSorter()
    ''' <summary>
    ''' While False, checking items does not switch the option to Selected. It starts False and only
    ''' becomes True after the All or None option handler has run once.
    ''' </summary>
    Private blnFilledData As Boolean

#Region "Form Closing"
    ''' <summary>
    ''' Writes the folder text to the same key that frmArchive_Load reads, so the next load shows
    ''' this folder instead of the default.
    ''' </summary>
    Private Sub frmArchive_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Save the export folder for next time
        SaveSetting(My.Application.Info.ProductName, "Databases", "Archive Scans", txtAddress.Text)
    End Sub
#End Region

#Region "Load Form"
    Private Sub frmArchive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'If frmInfringements then set ToolTip1 to frmInfringements.ToolTip1.Active
        'so that enabled and disable tooltips work throughout the whole program.
        TranslateForm(Me, ToolTip1)

        'toolTipTitle property of the tooltip is not under the designer
        ToolTip1.ToolTipTitle = Translate(ToolTip1.ToolTipTitle, "")

        ' The form being mirrored depends on the data source, so the tooltip on/off state matches
        ' whichever main form is in use.
        If DataSource = DataSourceType.TDCS Then
            ToolTip1.Active = frmInfringementsTDCS.ToolTip1.Active
        Else
            ToolTip1.Active = frmInfringements.ToolTip1.Active
        End If

        Cursor = Cursors.WaitCursor

        'Create Archive Scans Directory if it doesn't exist
        If Directory.Exists(AppPath & "\Archive Scans") = False Then
            ' The default folder is created here so the default path passed to GetSetting below
            ' exists for the export check.
            Directory.CreateDirectory(AppPath & "\Archive Scans")
        End If

        'Retrieve the default export folder
        txtAddress.Text = GetSetting(My.Application.Info.ProductName, _
                                     "Databases", _
                                     "Archive Scans", _
                                     AppPath & "\Archive Scans")

        lstArchive.ListViewItemSorter = lvwColumnSorter

        Dim dtStart As DateTime
        Dim dtEnd As DateTime
        ' dtStart and dtEnd are passed to GetSelectedDate and then used as the date bounds in both
        ' queries below.
        Call frmInfringements.GetSelectedDate(dtStart, dtEnd)

        'Add 1 day to the end date so BETWEEN will include this date.
        dtEnd = dtEnd.AddDays(1)

        'Check the individual Organisation Databases
        For Each dbOrg As ListViewItem In frmInfringements.lstDrivers.CheckedItems
            ' The checked driver item's Tag holds the DBID used to find that organisation's
            ' DocumentID mapping.
            Dim cmd As New SqlCommand("SELECT [DocumentID] FROM [DocumentDatabases] WHERE [DBID]=@DBID", cnDB)
            cmd.Parameters.AddWithValue("@DBID", dbOrg.Tag)
            Dim dtr As SqlDataReader = cmd.ExecuteReader

            Dim sql As String = ""
            Dim dbName As Object = Nothing
            While dtr.Read
                ' The first character of DocumentID prefixes the column name, so a DocumentID of
                ' "X12" gives "XDocuments.[DBName]=@DBName". If several rows come back, the last
                ' row read decides both sql and dbName.
                sql = dtr("DocumentID").ToString.Substring(0, 1) & "Documents.[DBName]=@DBName"
                dbName = dtr("DocumentID")
            End While
            dtr.Close()

            ' An organisation with no DocumentDatabases row is skipped, because the WHERE clause
            ' would otherwise start with "AND".
            If sql = "" Then Continue For

            ' Returns at most 10 rows per organisation, joining the archive to SharedDocuments on
            ' the album and keeping type 'D' documents printed inside the range.
            cmd = New SqlCommand("SELECT top 10 DocumentID, " & _
                                 "FileSize, " & _
                                 "NumPages, " & _
                                 "PrintDate " & _
                                 "FROM  AlbumsArchive, SharedDocuments " & _
                                 "WHERE " & sql & " " & _
                                 "AND " & _
                                 "SharedDocuments.DocID=AlbumsArchive.Album " & _
                                 "AND " & _
                                 "[Document Type]='D' " & _
                                 "AND PrintDate " & _
                                 "BETWEEN " & FormatSQLServerDate(dtStart) & " " & _
                                 "AND " & FormatSQLServerDate(dtEnd), cnDB)
            ' Sends DBNull when no DocumentID was stored, so the parameter is never Nothing.
            cmd.Parameters.AddWithValue("@DBName", If(dbName, DBNull.Value))

            dtr = cmd.ExecuteReader

            While dtr.Read
                ' The row shows the organisation name, and its Tag carries the DocumentID that
                ' btnExport_Click passes as @DocID.
                Dim lvi As New ListViewItem(dbOrg.Text)
                lvi.Tag = dtr("DocumentID")
                lvi.SubItems.Add(dtr("PrintDate"))
                lvi.SubItems.Add(dtr("FileSize"))
                lvi.SubItems.Add(dtr("NumPages"))

                lstArchive.Items.Add(lvi)
            End While
            dtr.Close()
        Next

        'Check the individual Vehicle Databases
        Dim strVehicle As String = ""

        ' Each checked vehicle's text is used as the EAN filter, with at most 25 rows per vehicle.
        For Each ean As ListViewItem In frmInfringements.lstVehicles.CheckedItems
            strVehicle = ean.Text

            Dim cmd As New SqlCommand("SELECT top 25 DocumentID, " & _
                                      "FileSize, " & _
                                      "NumPages, " & _
                                      "PrintDate " & _
                                      "FROM AlbumsArchive, SharedDocuments " & _
                                      "WHERE AlbumsArchive.Album=SharedDocuments.DocID " & _
                                      "AND [Document Type]='D' " & _
                                      "AND EAN=@EAN " & _
                                      "AND [PrintDate] " & _
                                      "BETWEEN " & FormatSQLServerDate(dtStart) & " " & _
                                      "AND " & FormatSQLServerDate(dtEnd), cnDB)
            cmd.Parameters.AddWithValue("@EAN", strVehicle)
            Dim dtr As SqlDataReader = cmd.ExecuteReader
            While dtr.Read
                Dim lvi As New ListViewItem(strVehicle)
                lvi.Tag = dtr("DocumentID")
                lvi.SubItems.Add(dtr("PrintDate"))
                lvi.SubItems.Add(dtr("FileSize"))
                lvi.SubItems.Add(dtr("NumPages"))

                lstArchive.Items.Add(lvi)
            End While
            dtr.Close()
        Next

        Cursor = Cursors.Default
    End Sub
#End Region

#Region "Browse For Folder"
    ''' <summary>
    ''' The folder is only replaced when the dialog returns OK. Cancelling keeps the current text.
    ''' </summary>
    Private Sub btnExportFolderChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportFolderChange.Click
        Dim fb As New FolderBrowserDialog

        If fb.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtAddress.Text = fb.SelectedPath
        End If
    End Sub
#End Region

#Region "Select All Archives Option"
    Private Sub optArchiveAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optArchiveAll.CheckedChanged
        ' The flag is cleared around the bulk change so ItemChecked events raised meanwhile do not
        ' flip the option to Selected.
        blnFilledData = False

        If optArchiveAll.Checked Then
            Call ListSelectAll(lstArchive)
        End If

        blnFilledData = True
    End Sub
#End Region

#Region "Select Individual Archive Option"
    ''' <summary>
    ''' No flag change is needed here, because this option is the one ItemChecked would set anyway.
    ''' </summary>
    Private Sub optArchiveSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optArchiveSelected.CheckedChanged
        If optArchiveSelected.Checked Then
            Call ListSelectIndividual(lstArchive)
        End If
    End Sub
#End Region

#Region "Select None Option"
    Private Sub optArchiveNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optArchiveNone.CheckedChanged
        blnFilledData = False

        If optArchiveNone.Checked Then
            Call ListSelectNone(lstArchive)
        End If

        blnFilledData = True
    End Sub

#End Region

#Region "Archive Export"
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' Both guards return before any database or file work, putting focus on the control that
        ' needs fixing.
        If lstArchive.CheckedItems.Count = 0 Then
            MsgBox(Translate("You have not selected any archives to export.", ""), MsgBoxStyle.Exclamation)
            lstArchive.Focus()
            Exit Sub
        End If

        If Directory.Exists(txtAddress.Text) = False Then
            MsgBox(Translate("The scan archive folder selected does not exist.", ""), MsgBoxStyle.Exclamation)
            txtAddress.Focus()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Dim intScanExportNumber As Integer = 0

        'Export each checked archive
        For Each lvw As ListViewItem In lstArchive.CheckedItems
            ' The row's Tag from the load queries identifies the SharedDocuments record holding
            ' the file bytes.
            Dim cmd As New SqlCommand("SELECT * FROM [SharedDocuments] WHERE [DocID]=@DocID", cnDB)
            cmd.Parameters.AddWithValue("@DocID", lvw.Tag)
            Dim dtr As SqlDataReader = cmd.ExecuteReader
            While dtr.Read
                Try
                    ' The file is named from the document's Name column inside the chosen folder.
                    ' Opening with FileMode.Create replaces an existing file of that name.
                    Dim fi As New FileInfo(Trim(txtAddress.Text) & "\" & dtr("Name"))
                    Dim b(dtr("FileSize")) As Byte
                    b = dtr("Document")
                    Dim fs As FileStream
                    fs = fi.Open(FileMode.Create)
                    ' Exactly FileSize bytes of the Document column are written.
                    fs.Write(b, 0, dtr("FileSize"))
                    fs.Close()

                    ' Only rows written without an exception are counted. A row that throws is
                    ' reported and skipped.
                    intScanExportNumber += 1
                Catch ex As Exception
                    ' A failure shows the document name with the error and then moves on to the
                    ' next row, so one bad file does not stop the export.
                    MsgBox(dtr("Name").ToString & ": " & ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End While
            dtr.Close()
        Next

        Cursor = Cursors.Default

        ' The count reflects only files written without error, so it can be lower than the number
        ' of checked items.
        MsgBox(intScanExportNumber & " scan(s) exported successfully to the folder " & Translate("selected.", ""), MsgBoxStyle.Information)
    End Sub
#End Region

#Region "Column Click"
    ''' <summary>
    ''' Clicking the same column twice sorts it ascending and then descending. Clicking a different
    ''' column always restarts at ascending.
    ''' </summary>
    Private Sub lstArchive_ColumnClick(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstArchive.ColumnClick
        ' Determine whether the column is the same as the last column clicked.
        If e.Column = lvwColumnSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending Then
                lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Descending
            Else
                lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        Me.lstArchive.Sort()
    End Sub

#End Region

#Region "Check Item"
    ''' <summary>
    ''' After an All or None option has run, checking or unchecking any item by hand moves the
    ''' option to Selected.
    ''' </summary>
    Private Sub lstArchive_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstArchive.ItemChecked
        If blnFilledData Then
            optArchiveSelected.Checked = True
        End If
    End Sub
#End Region

#Region "Archive List Selection"
    Private Sub lstArchive_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstArchive.SelectedIndexChanged

    End Sub
#End Region

End Class
