' FillDrivers rebuilds lstDrivers from one of three sources chosen by DataSource: a SQL query on
' cnDB for TISOffice, per-driver folders of activity files for TISCompact, or a DRV.xml driver
' export for TDCS. The sites checked in lstSites filter the TISOffice and TDCS lists. The item Tag
' set here (IDDriver for TISOffice, "DriverID#IdSubject" for TDCS) is what SelectDriver matches
' later, so FillDrivers must run first. TISCompact items get no Tag. After filling, the method
' calls ListDriverHasActivity with lstSites as the sender.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class frmInfringements
    Inherits System.Windows.Forms.Form

    Sub FillDrivers()
        Dim i As Integer
        Dim strSites As String = ""
        ' Each checked site becomes a named parameter, so the IN list holds only parameter names.
        ' For example, two checked sites give "@Site0, @Site1, ", which is trimmed to "@Site0,
        ' @Site1".
        Dim siteParams As New List(Of SqlParameter)
        Cursor = Cursors.WaitCursor

        lstDrivers.Items.Clear()

        For Each li As ListViewItem In lstSites.CheckedItems
            Dim paramName As String = "@Site" & siteParams.Count
            strSites &= paramName & ", "
            siteParams.Add(New SqlParameter(paramName, li.Tag))
        Next
        ' The trailing ", " is removed only when something was added, because Remove on the empty
        ' string would get a negative start index.
        If lstSites.CheckedItems.Count > 0 Then strSites = strSites.Remove(strSites.Length - 2, 2)

        If DataSource = DataSourceType.TISOffice Then
            ' If the connection is not open, the list stays cleared and nothing is added.
            If cnDB.State = ConnectionState.Open Then
                Dim myCMD As SqlCommand
                Dim strDriversRegister As String
                Dim strJoinPoints As String
                Dim strWhere As String

                ' SitesTISOffice picks the table and the meaning of the site IDs: ProjectID
                ' through SitesCameras, or PointID directly. With no checked site there is no
                ' WHERE clause, so every driver is returned.
                If SitesTISOffice Then
                    strDriversRegister = "driversRegister dr"
                    strJoinPoints = "INNER JOIN SitesCameras sc ON dr.SecondPhotoSiteID = sc.ID "
                    If lstSites.CheckedItems.Count > 0 Then
                        strWhere = "WHERE sc.ProjectID IN (" & strSites & ")"
                    Else
                        strWhere = ""
                    End If
                Else
                    strDriversRegister = "driversRegisterPoints dr"
                    strJoinPoints = ""
                    If lstSites.CheckedItems.Count > 0 Then
                        strWhere = "WHERE dr.PointID IN (" & strSites & ")"
                    Else
                        strWhere = ""
                    End If
                End If

                myCMD = New SqlCommand("SELECT IDDriver, Vodic, RegTagNumber FROM " & strDriversRegister & " " & strJoinPoints & strWhere & " ORDER BY Vodic", cnDB)
                ' The site parameters are attached even when the WHERE clause is empty, in which
                ' case they go unused.
                myCMD.Parameters.AddRange(siteParams.ToArray)
                Dim drExecuted As SqlDataReader = myCMD.ExecuteReader

                While drExecuted.Read
                    Dim li As New ListViewItem(drExecuted("Vodic").ToString & ", " & drExecuted("RegTagNumber").ToString)

                    ' The driver ID kept in Tag feeds both the per-driver sum query below and
                    ' SelectDriver.
                    li.Tag = drExecuted("IDDriver")
                    li.SubItems.Add(drExecuted("Vodic").ToString)
                    If optDriversAll.Checked Then li.Checked = True
                    ' Turning this off lets each subitem carry its own style instead of the
                    ' item's.
                    li.UseItemStyleForSubItems = False
                    ' Seven blank subitems pad the short list. In detailed mode the same seven
                    ' slots later get three sums and four labels, so every row has nine subitems,
                    ' which matches columns 2 to 8.
                    If Not chkDetailedList.Checked Then
                        li.SubItems.Add("")
                        li.SubItems.Add("")
                        li.SubItems.Add("")
                        li.SubItems.Add("")
                        li.SubItems.Add("")
                        li.SubItems.Add("")
                        li.SubItems.Add("")
                    End If

                    lstDrivers.Items.Add(li)
                End While

                ' The reader is closed before the per-driver queries reuse cnDB, since a
                ' SqlConnection without MARS allows only one open reader at a time.
                drExecuted.Close()

                If chkDetailedList.Checked Then
                    For Each li As ListViewItem In lstDrivers.Items
                        ' One query runs per listed driver and sums penalty, speed and photo
                        ' counts over PhotoCheck rows linked through Points. A driver with no
                        ' points gets no row back from GROUP BY, which the Else branch handles.
                        myCMD = New SqlCommand("SELECT SUM(pc.Pokuta) as Pokuta, SUM(pc.fRychlost) as fRychlost, SUM(pc.PhotoNo) as PhotoNo " & _
                                                "FROM PhotoCheck pc INNER JOIN Points p ON pc.pPointID = p.PointID " & _
                                                "WHERE p.DriverID = @DriverID GROUP BY p.DriverID;", cnDB)
                        myCMD.Parameters.AddWithValue("@DriverID", li.Tag)
                        drExecuted = myCMD.ExecuteReader
                        If drExecuted.Read Then
                            ' A NULL sum, such as one where every summed value is NULL, shows as
                            ' an empty cell.
                            If Not IsDBNull(drExecuted("Pokuta")) Then li.SubItems.Add(drExecuted("Pokuta").ToString) Else li.SubItems.Add("")
                            If Not IsDBNull(drExecuted("fRychlost")) Then li.SubItems.Add(drExecuted("fRychlost").ToString) Else li.SubItems.Add("")
                            If Not IsDBNull(drExecuted("PhotoNo")) Then li.SubItems.Add(drExecuted("PhotoNo").ToString) Else li.SubItems.Add("")
                        Else
                            li.SubItems.Add("")
                            li.SubItems.Add("")
                            li.SubItems.Add("")
                        End If
                        li.SubItems.Add(Translate("Počet Prekročení", ""))
                        li.SubItems.Add(Translate("Pokuta", ""))
                        li.SubItems.Add(Translate("Rýchlosť", ""))
                        li.SubItems.Add(Translate("Prebytok", ""))
                        drExecuted.Close()
                    Next
                End If

                ' Columns 2 to 8 are 70 wide in detailed mode and hidden at width 0 otherwise, so
                ' lstDrivers needs at least nine columns.
                For i = 2 To 8
                    lstDrivers.Columns(i).Width = IIf(chkDetailedList.Checked, 70, 0)
                Next
            End If
        ElseIf DataSource = DataSourceType.TISCompact Then
            Dim DirDrivers As Object
            Dim DirDriver As String
            Dim strFolderName As String
            Dim LiDriver As ListViewItem
            Dim dtFrom, dtTo As Date
            Dim tmpStr As String
            Dim InfoArray(), InfoLineArray() As String
            Dim i2 As Integer

            ' The activity root comes from a stored setting, with a default under AppPath. Each
            ' subfolder is treated as one driver and named after the folder.
            DirDrivers = GetSettingAllUsers(AppCompactTIS30Reg, AppCompactTIS30SubKeyDriversActivity, AppPath & AppCompactTIS30DriversActivity)

            If IO.Directory.Exists(DirDrivers) Then
                For Each DirDriver In IO.Directory.GetDirectories(DirDrivers)
                    strFolderName = My.Computer.FileSystem.GetDirectoryInfo(DirDriver).Name
                    LiDriver = New ListViewItem(strFolderName)
                    ' The start and end dates begin as far-apart placeholders. Each activity file
                    ' that parses widens them to the earliest start and latest end.
                    dtFrom = DateSerial(2900, 1, 1)
                    dtTo = DateSerial(1900, 1, 1)

                    For Each strFile In IO.Directory.GetFiles(DirDriver, "*" & AppCompactTIS30DriverActivitySFX)
                        ' In each activity file, the start date is field 1 of the second line
                        ' split on ";". The end date is field 1 of the last line that contains a
                        ' ":".
                        InfoArray = Split(My.Computer.FileSystem.ReadAllText(strFile, System.Text.Encoding.Default), vbNewLine)

                        If InfoArray.Length > 1 Then
                            InfoLineArray = Split(InfoArray(1), ";")
                            If InfoLineArray.Length > 1 Then
                                If IsDate(InfoLineArray(1)) AndAlso MyCDate(InfoLineArray(1)) < dtFrom Then dtFrom = MyCDate(InfoLineArray(1))
                            End If
                            For i2 = InfoArray.Length - 1 To 1 Step -1
                                InfoLineArray = Split(InfoArray(i2), ":")
                                If InfoLineArray.Length > 1 Then Exit For
                            Next
                            If InfoLineArray.Length > 1 Then
                                If IsDate(InfoLineArray(1)) AndAlso MyCDate(InfoLineArray(1)) > dtTo Then dtTo = MyCDate(InfoLineArray(1))
                            End If
                        End If
                    Next

                    ' The swap also covers unparsed placeholders. With no files, the values swap
                    ' to 1900 and 2900. With only a start parsed, dtFrom becomes 1900 and dtTo the
                    ' real start. Either way the check below fails.
                    If dtFrom > dtTo Then
                        Dim dtTmp As Date

                        dtTmp = dtFrom
                        dtFrom = dtTo
                        dtTo = dtTmp
                    End If

                    ' Dates are shown only when both a start and an end were parsed, the start is
                    ' earlier, and both lie strictly inside the placeholder range.
                    If dtFrom < dtTo AndAlso dtFrom > DateSerial(1900, 1, 1) AndAlso dtTo < DateSerial(2900, 1, 1) Then
                        LiDriver.SubItems.Add(dtFrom.ToShortDateString)
                        LiDriver.SubItems.Add(dtTo.ToShortDateString)
                    Else
                        LiDriver.SubItems.Add("")
                        LiDriver.SubItems.Add("")
                    End If

                    ' Four translated labels follow the two date cells.
                    LiDriver.SubItems.Add(Translate("Počet Prekročení", ""))
                    LiDriver.SubItems.Add(Translate("Pokuta", ""))
                    LiDriver.SubItems.Add(Translate("Rýchlosť", ""))
                    LiDriver.SubItems.Add(Translate("Prebytok", ""))
                    LiDriver.UseItemStyleForSubItems = False

                    ' These items get no Tag, so SelectDriver cannot match them.
                    If optDriversAll.Checked Then LiDriver.Checked = True
                    lstDrivers.Items.Add(LiDriver)
                Next
            End If
        ElseIf DataSource = DataSourceType.TDCS Then
            If My.Computer.FileSystem.DirectoryExists(TDCImportFolder) Then
                ' TDCImportFolder is joined directly to the file name, so it must already end with
                ' a path separator.
                If My.Computer.FileSystem.FileExists(TDCImportFolder & "DRV.xml") Then
                    Dim ds As New zoznamDRV.driversDataTable
                    ds.ReadXml(TDCImportFolder & "DRV.xml")
                    ' An empty filter selects all rows, sorted by driver name.
                    Dim dRows() As DataRow = ds.Select("", "VODIC ASC")
                    For Each drRow In dRows
                        Dim SiteIDOK As Boolean = False
                        Dim SiteName As String = ""
                        ' A row is kept only when its ID equals the Tag of a checked site. Unlike
                        ' TISOffice, no checked sites means an empty list here.
                        For Each liSite As ListViewItem In lstSites.CheckedItems
                            If liSite.Tag = drRow("ID") Then
                                SiteIDOK = True
                                SiteName = liSite.Text
                                Exit For
                            End If
                        Next

                        If SiteIDOK Then
                            Dim li As New ListViewItem(drRow("VODIC").ToString & ", " & drRow("RZ").ToString)

                            ' The composite Tag is split on "#" by SelectDriver, which compares
                            ' only the DriverID part.
                            li.Tag = drRow("DriverID") & "#" & drRow("IdSubject")
                            li.SubItems.Add(SiteName)
                            If Not IsDBNull(drRow("Address")) Then li.SubItems.Add(drRow("Address")) Else li.SubItems.Add("")
                            If Not IsDBNull(drRow("ulica")) Then li.SubItems.Add(drRow("ulica")) Else li.SubItems.Add("")
                            ' Five blanks bring the row to the same nine subitems as the TISOffice
                            ' rows.
                            li.SubItems.Add("")
                            li.SubItems.Add("")
                            li.SubItems.Add("")
                            li.SubItems.Add("")
                            li.SubItems.Add("")
                            li.UseItemStyleForSubItems = False
                            If optDriversAll.Checked Then li.Checked = True

                            lstDrivers.Items.Add(li)
                        End If
                    Next
                End If
            End If
        End If
        Cursor = Cursors.Default

        ListDriverHasActivity(lstSites, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Only the first item whose ID matches is checked before the loop stops. Items from other
    ''' sources are never matched.
    ''' </summary>
    Sub SelectDriver(ByVal DriverID As Integer)
        For Each li As ListViewItem In lstDrivers.Items
            If DataSource = DataSourceType.TISOffice Then
                ' The Object Tag is compared with an Integer through late binding, so values that
                ' convert to the same number count as equal.
                If li.Tag = DriverID Then
                    li.Checked = True
                    Exit For
                End If
            ElseIf DataSource = DataSourceType.TDCS Then
                Dim TagItems() As String = Split(li.Tag, "#")
                ' The string part is converted for comparison with the Integer DriverID.
                If TagItems(0) = DriverID Then
                    li.Checked = True
                    Exit For
                End If
            End If
        Next
    End Sub

End Class
