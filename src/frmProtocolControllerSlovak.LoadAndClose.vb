' Runs the protocol form's load and close for a Slovak controller protocol, backed by an OLE DB
' protocol database and driver data already held in memory. On load, the database file is opened,
' missing columns are added, a place-of-inspection value is read for today, and for a new protocol
' the driver list and saved counters are filled in. Picking a driver fills the form first from
' in-memory chart and infringement data and then from the database's stored driver record. On
' close, settings are saved and the user is asked whether to save an unsaved protocol.
Imports Infringements.Driver.RegulationInfringements
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frmProtocolControllerSlovak
    Inherits System.Windows.Forms.Form

    Private Sub frmProtocolControllerSlovak_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' These settings are written before the save prompt, so they are stored even when the user
        ' then cancels closing.
        SaveSettingAllUsers("CzechControllerProtocol", "Header", txtHlavicka.Text)
        SaveSettingAllUsers("CzechControllerProtocol", "No", udCisloID.Value)
        SaveSettingAllUsers("CzechControllerProtocol", "Year", udCisloRok.Value)
        SaveSettingAllUsers("CzechControllerProtocol", "SK", optSk.Checked)
        If Not blnUlozeny Then
            Select Case MsgBox(My.Resources.mrefrUlozitProtokol, _
                               MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel)
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                    Exit Sub
                ' Closing is held back only if the save handler leaves blnUlozeny False; any other
                ' answer besides Cancel lets the form close unsaved.
                Case MsgBoxResult.Yes
                    Call btnUlozit_Click(sender, e)
                    e.Cancel = Not blnUlozeny
            End Select
        End If
        ' Reached on every path except a Cancel answer, including when a failed save keeps this
        ' form open.
        frmReports.Close()
    End Sub

    Private Sub frmProtocolControllerSlovak_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If My.Computer.FileSystem.FileExists(DBProtocols) Then
            ' The connection stays in cnDBProtocols and is reopened later by the driver selection
            ' handler; when the file is missing, this field is not assigned here.
            cnDBProtocols = New OleDbConnection(My.Resources.ConnectionString & DBProtocols & ";")
            Cursor = Cursors.WaitCursor
            Try
            cnDBProtocols.Open()
            ' Needs the connection opened just above; an exception from a schema change leaves
            ' this Try unhandled, but Finally still closes the connection.
            SkontrolujStrukturuDB()
            Cursor = Cursors.Default

            Dim cmd As OleDbCommand
            ' The query text is the resource followed by today's date in SQL form, so the scalar
            ' is looked up for the current day.
            cmd = New OleDbCommand(My.Resources.mrefrProtocolYOGOSLAVIA & FormatSQLDate(Today) & ";", cnDBProtocols)
            txtMiestoKontroly.Text = cmd.ExecuteScalar
            Finally
                Cursor = Cursors.Default
                cnDBProtocols.Close()
            End Try
        Else
            MsgBox(My.Resources.msgDBProtocolFileNotFound, MsgBoxStyle.Critical, DBProtocols)
        End If

        If blnNovy Then
            If Not IsNothing(Sites) Then
                For Each oSite As Site In Sites
                    For Each oDriver As Driver In oSite.Drivers
                        cmbMenoVodica.Items.Add(oDriver.Name)
                        Drivers.Add(oDriver.Name, oDriver)
                    Next
                Next
            End If
            ' Setting SelectedIndex raises cmbMenoVodica_SelectedIndexChanged, which reopens the
            ' connection closed above to read the driver's record.
            If cmbMenoVodica.Items.Count = 1 Then cmbMenoVodica.SelectedIndex = 0

            udCisloPorC.Value = GetSettingAllUsers("CzechControllerProtocol", "Page", 1)
            udCisloID.Value = GetSettingAllUsers("CzechControllerProtocol", "No", 1)
            udCisloRok.Value = GetSettingAllUsers("CzechControllerProtocol", "Year", Today.Year)
            optSk.Checked = GetSettingAllUsers("CzechControllerProtocol", "SK", True)
            ' The two currency options are kept mutually exclusive; a first run defaults to SK.
            optEUR.Checked = Not optSk.Checked
        End If
        txtHlavicka.Text = GetSettingAllUsers("CzechControllerProtocol", "Header", "")
    End Sub

    Private Sub SkontrolujStrukturuDB()
        Dim cmd As OleDbCommand

        ' Rows are fetched only so the DataTable gets the table's columns, which drive every check
        ' below.
        Dim Adapter As New OleDbDataAdapter(My.Resources.mrefrSelectTop10FromProtocol, cnDBProtocols)
        Dim Table As New DataTable
        Adapter.Fill(Table)

        ' Columns Porusenie_0 to Porusenie_6 each come with a text column, and both are added
        ' together when the first is absent.
        For i As Integer = 0 To 6
            If Not Table.Columns.Contains("Porusenie_" & i) Then
                cmd = New OleDbCommand(My.Resources.mrefrAddPoruseniePorusenie & i & My.Resources.mrefrNumber, cnDBProtocols)
                cmd.ExecuteNonQuery()
                cmd = New OleDbCommand(My.Resources.mrefrAddPoruseniePoznamka & i & My.Resources.mrefrText255 & i, cnDBProtocols)
                cmd.ExecuteNonQuery()
            End If
        Next

        ' Each block uses one column as a marker and runs only when it is missing, so an upgraded
        ' database passes through unchanged. Before this larger change the file is copied next to
        ' the program, overwriting an earlier copy.
        If Not Table.Columns.Contains("Iny_Vodic") Then
            My.Computer.FileSystem.CopyFile(DBProtocols, Application.StartupPath & My.Resources.mrefrKopirovacsBackupccc & Path.GetFileName(DBProtocols) & My.Resources.mrefrKopirovacsBcccccc, True)
            cmd = New OleDbCommand(My.Resources.mrefrAlterTableProtocolAdd, cnDBProtocols)
            cmd.ExecuteNonQuery()
            cmd = New OleDbCommand(My.Resources.mrefrAlterTableProtocolAddD, cnDBProtocols)
            cmd.ExecuteNonQuery()
            cmd = New OleDbCommand(My.Resources.mrefrAlterTableProtocolAddDX2, cnDBProtocols)
            cmd.ExecuteNonQuery()
            cmd = New OleDbCommand(My.Resources.mrefrAlterTableProtocolAddE, cnDBProtocols)
            cmd.ExecuteNonQuery()
            cmd = New OleDbCommand(My.Resources.mrefrAlterTableProtocolAddSk, cnDBProtocols)
            cmd.ExecuteNonQuery()
            cmd = New OleDbCommand(My.Resources.mrefrAlterTableProtocolAddF, cnDBProtocols)
            cmd.ExecuteNonQuery()
        End If

        ' All checks read the Table snapshot taken at the start, so columns added during this
        ' method are not seen again.
        If Not Table.Columns.Contains("HodnotaHmotnosti") Then
            cmd = New OleDbCommand(My.Resources.mrefrAlterPoruseniePDoneZZZZZZo, cnDBProtocols)
            cmd.ExecuteNonQuery()
        End If
        If Not Table.Columns.Contains("ECV_Naviazaneho_Vozidla") Then
            cmd = New OleDbCommand(My.Resources.mrefrAlterPoruseniePDoneoZJzzz, cnDBProtocols)
            cmd.ExecuteNonQuery()
        End If
        If Not Table.Columns.Contains("Rychlost_Naviazaneho_Vozidla") Then
            cmd = New OleDbCommand(My.Resources.mrefrAlterPoruseniePDoneooZZZZ, cnDBProtocols)
            cmd.ExecuteNonQuery()
        End If

        If Not Table.Columns.Contains("Vozik") Then
            cmd = New OleDbCommand(My.Resources.mrefraaaaaaafAlze, cnDBProtocols)
            cmd.ExecuteNonQuery()
        End If
        If Not Table.Columns.Contains("VlastneVozidlo") Then
            cmd = New OleDbCommand(My.Resources.mrefrAlterTableProtocolAdhjzzzzzd, cnDBProtocols)
            cmd.ExecuteNonQuery()
        End If
        If Not Table.Columns.Contains("Ina_Preprava") Then
            cmd = New OleDbCommand(My.Resources.mrefrAlterTableProtocolAddZZZZ, cnDBProtocols)
            cmd.ExecuteNonQuery()
            ' The update follows the ALTER so that rows already in the table get a value in the
            ' new column.
            cmd = New OleDbCommand(My.Resources.mrefrUpdateProtocolSetInaPreprava, cnDBProtocols)
            cmd.ExecuteNonQuery()
        End If
    End Sub

    Private Sub cmbMenoVodica_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMenoVodica.SelectedIndexChanged
        SelectedDriver = Nothing
        ' The driver is looked up by the combo's text in the Drivers collection filled during
        ' load.
        SelectedDriver = Drivers.Item(cmbMenoVodica.Text)

        If Not IsNothing(SelectedDriver) Then
            txtAdresaDopravcu.Text = SelectedDriver.Site.Name
            ' Charts is indexed from 1, so Charts(Count) is the last chart and supplies the
            ' vehicle number.
            If SelectedDriver.Charts.Count > 0 Then txtECV.Text = SelectedDriver.Charts(SelectedDriver.Charts.Count).ECT
            udPocetKruzkov.Value = PocetKruzkov()
            udPorusenie5.Value = SelectedDriver.InfringementCount(Annex3Art13Sec3)
            ' Articles 9, 10 and 11 of Annex 1 are summed into one counter, as are articles 13 and
            ' 14 below.
            udPorusenie6.Value = SelectedDriver.InfringementCount(Annex1Art9) + SelectedDriver.InfringementCount(Annex1Art10) + SelectedDriver.InfringementCount(Annex1Art11)
            udPorusenie7.Value = SelectedDriver.OverSpeeds.Count
            udPorusenie2.Value = SelectedDriver.InfringementCount(Annex1Art13) + SelectedDriver.InfringementCount(Annex1Art14)

            Dim blnAETR As Boolean = False
            Dim blnRegulation As Boolean = False

            For Each sh As Shift In SelectedDriver.Shifts
                If sh.Legislation = Shift.LegislationType.AETR Then blnAETR = True
                If sh.Legislation = Shift.LegislationType.Regulations Then blnRegulation = True
            Next

        End If

        If Not IsNothing(cnDBProtocols) Then
            cnDBProtocols.Open()
            ' OLE DB binds the ? placeholder by position, so only the order of the added parameter
            ' matters, not its name.
            Dim cmd As New OleDbCommand("SELECT * FROM Vodici WHERE MenoVodica=?;", cnDBProtocols)
            cmd.Parameters.AddWithValue("MenoVodica", cmbMenoVodica.Text)
            Try
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            ' Each row overwrites the fields, so the last matching row wins, and stored values
            ' replace the address and vehicle number set from chart data above. With no row,
            ' earlier values stay.
            While dr.Read
                txtNarodenie.Text = NaText(dr.Item("Narodenie"))
                txtAdresa.Text = NaText(dr.Item("Adresa"))
                cmbPrislusnost.Text = NaText(dr.Item("Prislusnost"))
                txtCOP.Text = NaText(dr.Item("COP"))
                txtCVP.Text = NaText(dr.Item("CVP"))
                txtAdresaDopravcu.Text = NaText(dr.Item("DICO_Adresa"))
                txtICO.Text = NaText(dr.Item("DICO_ICO"))
                txtECV.Text = NaText(dr.Item("DICO_ECV"))
                cmbStat.Text = NaText(dr.Item("DICO_Stat"))
                txtOEV.Text = NaText(dr.Item("DICO_OEV"))
                txtECVN.Text = NaText(dr.Item("DICO_ECVN"))
                cmbStatN.Text = NaText(dr.Item("DICO_StatN"))
                txtOEVN.Text = NaText(dr.Item("DICO_OEVN"))
                txtHmotnost.Text = NaText(dr.Item("DICO_Hmotnost"))
                chkPrepravaOsob.Checked = NaBool(dr.Item("CinnostDopravca_1"))
                chkPrepravaTovaru.Checked = NaBool(dr.Item("CinnostDopravca_2"))
                chkInaPreprava.Checked = NaBool(dr.Item("CinnostDopravca_3"))
                chkVnutrostatna.Checked = NaBool(dr.Item("Cesty_1"))
                chkMedzinarodna.Checked = NaBool(dr.Item("Cesty_2"))
                chkVlastna.Checked = NaBool(dr.Item("Vozidla_1"))
                chkCudzia.Checked = NaBool(dr.Item("Vozidla_2"))
            End While
            Finally
                cnDBProtocols.Close()
            End Try
        End If

    End Sub

    Private Function NaText(ByVal hodnota As Object) As String
        ' DBNull becomes an empty string so it can be assigned to a text box.
        If IsDBNull(hodnota) Then Return ""
        Return CStr(hodnota)
    End Function

    Private Function NaBool(ByVal hodnota As Object) As Boolean
        ' AndAlso stops before CBool when the value is DBNull, which yields False.
        Return Not IsDBNull(hodnota) AndAlso CBool(hodnota)
    End Function

    ''' <summary>
    ''' Counts charts as one run each unless a chart continues the previous one. The first chart
    ''' always counts. A later chart counts when FirstInventoryChange is False, or when its start
    ''' mileage exceeds the previous end mileage. Example: with chart 2 marked True and starting at
    ''' 1000 where chart 1 ended at 1000, chart 2 is skipped. If chart 3 is also marked True but
    ''' starts at 1200 after chart 2 ended at 1100, it counts, giving 2. No charts give 0.
    ''' </summary>
    Private Function PocetKruzkov() As Integer
        PocetKruzkov = 0
        For i As Integer = 1 To SelectedDriver.Charts.Count
            ' Or evaluates both sides, so Charts.Item(i) is read even for the first chart.
            If i = 1 Or SelectedDriver.Charts.Item(i).FirstInventoryChange = False Then
                PocetKruzkov = PocetKruzkov + 1
            ElseIf SelectedDriver.Charts.Item(i).StartMileage > SelectedDriver.Charts.Item(i - 1).EndMileage Then
                PocetKruzkov = PocetKruzkov + 1
            End If
        Next
    End Function

End Class
