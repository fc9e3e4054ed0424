' Saves a protocol from the form's controls into the Infringements table over an OleDb connection,
' and keeps some input fields tidy. The save handler builds a protocol title from three numeric
' fields, asks before replacing rows that already carry that title, collects column/value pairs in
' a Hashtable and joins them into one INSERT, all inside one transaction. Three combo boxes are
' trimmed to the text inside parentheses when they lose focus. The fine label shows an approximate
' amount in the other currency whenever the amount or the currency option changes.
Imports System.Data.OleDb

Partial Public Class frmProtocolControllerSlovak
	Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region


	Private Sub btnUlozit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUlozit.Click

		' The title joins the zero-padded number, the ID and the last two digits of the year, e.g.
		' 7, 12, 2008 gives "07-12-08".
		Dim strNazovVZ As String = _
		  Format(udCisloPorC.Value, "00") & "-" & udCisloID.Value & "-" & udCisloRok.Value.ToString.Substring(2)

		' The connection is opened outside Try, but the Finally block closes it on every later
		' exit, including the early Exit Sub.
		cnDBProtocols.Open()
		Try
		Dim trn As OleDbTransaction = cnDBProtocols.BeginTransaction()

		' Each command on this connection is given trn before it runs, as OleDb requires while a
		' transaction is pending.
		Dim cmd As New OleDb.OleDbCommand("SELECT COUNT(*) FROM Infringements WHERE ProtocolTitle = '" & strNazovVZ & "'", _
																			cnDBProtocols)

		cmd.Transaction = trn
		If cmd.ExecuteScalar > 0 Then

			' Yes deletes the existing rows inside the same transaction, so they are removed only
			' if the later insert is committed.
			If MsgBox(My.strAlreadyHasProtocol, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

				cmd = New OleDb.OleDbCommand("DELETE * FROM Infringements WHERE ProtocolTitle = '" & strNazovVZ & "'", _
																						cnDBProtocols)
				cmd.Transaction = trn
				cmd.ExecuteNonQuery()

			Else

				' On No nothing is committed, the saved protocol number is not advanced and the
				' form stays open.
				cnDBProtocols.Close()
				MsgBox(My.strProtocolNotSaved, MsgBoxStyle.Exclamation)
				Exit Sub

			End If

		End If

		'""""""""""""Create SQL command""" "" "

		Dim dicColnames_Values As New Hashtable

		' Values are stored as ready SQL literals: text quoted and escaped with SqlText, dates via
		' FormatSQLDate, numbers and Booleans raw, so the loop below can join them as strings.
		dicColnames_Values.Add("ProtocolTitle", "'" & strNazovVZ & "'")
		dicColnames_Values.Add("KontrolaDatum", FormatSQLDate(dtpKontrolaDatum.Value.ToShortDateString))
		dicColnames_Values.Add("KontrolaCas", "'" & dtpKontrolaCas.Value.ToShortTimeString & "'")
		dicColnames_Values.Add("obdobieNIP", chkNIP.Checked)
		dicColnames_Values.Add("MiestoKontroly", "'" & SqlText(txtMiestoKontroly.Text) & "'")
		dicColnames_Values.Add("MenoVodica", "'" & SqlText(cmbMenoVodica.Text) & "'")
		dicColnames_Values.Add("datNarodenie", "'" & SqlText(txtNarodenie.Text) & "'")
		dicColnames_Values.Add("Adresa", "'" & SqlText(txtAdresa.Text) & "'")
		dicColnames_Values.Add("Prislusnost", "'" & SqlText(cmbPrislusnost.Text) & "'")
		dicColnames_Values.Add("COP", "'" & SqlText(txtCOP.Text) & "'")
		dicColnames_Values.Add("CVP", "'" & SqlText(txtCVP.Text) & "'")
		dicColnames_Values.Add("AdresaDopravcu", "'" & SqlText(txtAdresaDopravcu.Text) & "'")
		dicColnames_Values.Add("ICO", "'" & SqlText(txtICO.Text) & "'")
		dicColnames_Values.Add("ECV", "'" & SqlText(txtECV.Text) & "'")
		dicColnames_Values.Add("stat", "'" & SqlText(cmbStat.Text) & "'")
		dicColnames_Values.Add("OEV", "'" & SqlText(txtOEV.Text) & "'")
		dicColnames_Values.Add("ECVN", "'" & SqlText(txtECVN.Text) & "'")
		dicColnames_Values.Add("statN", "'" & SqlText(cmbStatN.Text) & "'")
		dicColnames_Values.Add("OEVN", "'" & SqlText(txtOEVN.Text) & "'")
		dicColnames_Values.Add("Hmotnost", "'" & SqlText(txtHmotnost.Text) & "'")

		dicColnames_Values.Add("PrepravaOsob", chkPrepravaOsob.Checked)
		dicColnames_Values.Add("PrepravaTovaru", chkPrepravaTovaru.Checked)
		dicColnames_Values.Add("InaPreprava", chkInaPreprava.Checked)

		dicColnames_Values.Add("Vnutrostatna", chkVnutrostatna.Checked)
		dicColnames_Values.Add("Medzinarodna", chkMedzinarodna.Checked)

		dicColnames_Values.Add("Vlastna", chkVlastna.Checked)
		dicColnames_Values.Add("Cudzia", chkCudzia.Checked)

		dicColnames_Values.Add("JazdaEU", chkJazdaEU.Checked)
		dicColnames_Values.Add("JazdaAETR", chkJazdaAETR.Checked)

		dicColnames_Values.Add("DigitalnyTachograf", chkDigitalnyTachograf.Checked)
		dicColnames_Values.Add("AnalogovyTachograf", chkAnalogovyTachograf.Checked)

		dicColnames_Values.Add("Porusenie1", udPorusenie1.Value)
		dicColnames_Values.Add("Porusenie2", udPorusenie2.Value)
		dicColnames_Values.Add("Porusenie3", udPorusenie3.Value)
		dicColnames_Values.Add("Porusenie4", udPorusenie4.Value)
		dicColnames_Values.Add("Porusenie5", udPorusenie5.Value)
		dicColnames_Values.Add("Porusenie6", udPorusenie6.Value)
		dicColnames_Values.Add("Porusenie7", udPorusenie7.Value)
		dicColnames_Values.Add("Porusenie8", udPorusenie8.Value)
		dicColnames_Values.Add("Porusenie9", udPorusenie9.Value)
		dicColnames_Values.Add("Porusenie10", udPorusenie10.Value)
		dicColnames_Values.Add("Porusenie11", udPorusenie11.Value)
		dicColnames_Values.Add("Porusenie12", udPorusenie12.Value)
		' Total infringement count is the sum of the twelve counters, e.g. 2, 1 and ten zeros give
		' 3.
		dicColnames_Values.Add("pocetporusenii", _
						udPorusenie1.Value + udPorusenie2.Value + udPorusenie3.Value + udPorusenie4.Value _
						+ udPorusenie5.Value + udPorusenie6.Value + udPorusenie7.Value + udPorusenie8.Value _
						+ udPorusenie9.Value + udPorusenie10.Value + udPorusenie11.Value + udPorusenie12.Value)


		'if driver is selected:
		If Not IsNothing(SelectedDriver) And blnNovy Then

			' For a new protocol the period runs from the first to the last chart date; with no
			' charts both period columns are left out of the insert.
			If SelectedDriver.Charts.Count > 0 Then
				dicColnames_Values.Add("obdobieOd", FormatSQLDate(SelectedDriver.Charts(1).Date))
				dicColnames_Values.Add("obdobieDo", FormatSQLDate(SelectedDriver.Charts(SelectedDriver.Charts.Count).Date))
			End If
			dicColnames_Values.Add("PocetZmien", SelectedDriver.Shifts.Count)

		ElseIf Not blnNovy Then

			' An existing protocol reuses its stored period and shift count; a new one without a
			' selected driver gets none of these three columns.
			dicColnames_Values.Add("obdobieOd", FormatSQLDate(datObdobieOd))
			dicColnames_Values.Add("obdobieDo", FormatSQLDate(datObdobieDo))
			dicColnames_Values.Add("PocetZmien", intPocetZmien)

		End If

		dicColnames_Values.Add("PocetKruzkov", udPocetKruzkov.Value)
		dicColnames_Values.Add("pokutadruh", 1)
		dicColnames_Values.Add("pokuta", udPokuta.Value)
		dicColnames_Values.Add("pokutaMenaSK", optSk.Checked)
		dicColnames_Values.Add("blok", chkBlok.Checked)
		dicColnames_Values.Add("cisloBloku", "'" & SqlText(txtBlok.Text) & "'")
		dicColnames_Values.Add("StanoviskoVodica", "'" & SqlText(txtStanoviskoVodica.Text) & "'")
		dicColnames_Values.Add("StanoviskoPolicajta", "'" & SqlText(txtStanoviskoPolicajta.Text) & "'")
		' Notes longer than 255 characters are split: 300 characters give 255 in Poznamky and 45
		' in Poznamky2, which is omitted otherwise.
		If Len(txtPoznamky.Text) > 255 Then
			dicColnames_Values.Add("Poznamky", "'" & SqlText(txtPoznamky.Text.Substring(0, 255)) & "'")
			dicColnames_Values.Add("Poznamky2", "'" & SqlText(txtPoznamky.Text.Substring(255)) & "'")
		Else
			dicColnames_Values.Add("Poznamky", "'" & SqlText(txtPoznamky.Text) & "'")
		End If
		' Working time is stored in minutes, e.g. 2:30 gives 150.
		dicColnames_Values.Add("CasPrace", dtpCasPrace.Value.Minute + dtpCasPrace.Value.Hour * 60)

		Dim sqlCommand As String = "INSERT INTO Infringements ("
		Dim Values As String = ""

		' The array has one spare slot, since its upper bound is Count; only indexes 0 to Count-1
		' are read. Hashtable order is unspecified, but each value is looked up by its own key, so
		' columns and values stay paired.
		Dim arrColumns(dicColnames_Values.Count) As Object
		dicColnames_Values.Keys.CopyTo(arrColumns, 0)

		'Columns names (keys of hashtable)
		For i As Integer = 0 To dicColnames_Values.Count - 1

			sqlCommand = sqlCommand & CStr(arrColumns(i))
			Values = Values & dicColnames_Values.Item(CStr(arrColumns(i)))

			' A comma goes between items but not after the last one.
			If i < dicColnames_Values.Count - 1 Then
				sqlCommand = sqlCommand & ","
				Values = Values & ","
			End If

		Next

		'assemble command
		sqlCommand = sqlCommand & ") VALUES (" & Values & ")"

		'save
		cmd = New OleDb.OleDbCommand(sqlCommand, cnDBProtocols)
		cmd.Transaction = trn
		cmd.ExecuteNonQuery()
		' Commit happens only after the insert succeeds; an exception skips it and also the
		' settings update below.
		trn.Commit()
		Finally
		cnDBProtocols.Close()
		End Try

		' After a successful save the next protocol number is stored as the current one plus one.
		modInfringements.SaveSettingAllUsers("Reports", "ProtocolNumber", udCisloPorC.Value + 1)

		blnUlozeny = True
		Me.Close()

	End Sub

	Private Function SqlText(ByVal s As String) As String
		' Doubling single quotes lets text sit inside a quoted SQL literal, e.g. it's becomes
		' it''s.
		Return Replace(s, "'", "''")
	End Function

	Private Sub cmbPrislusnost_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrislusnost.LostFocus
		PriradPrislusnost(cmbPrislusnost)
	End Sub

	''' <summary>
	''' InStr is 1-based, so Substring(pos1, pos2 - pos1 - 1) takes exactly the text between the
	''' parentheses: "Abc (XY)" gives pos1 5, pos2 8 and "XY". Text without a matching pair is left
	''' unchanged.
	''' </summary>
	Private Sub PriradPrislusnost(ByVal cmb As ComboBox)
		Dim pos1, pos2 As Integer
		pos1 = InStr(cmb.Text, "(")
		pos2 = InStr(cmb.Text, ")")

		If pos1 > 0 And pos2 > pos1 Then cmb.Text = cmb.Text.Substring(pos1, pos2 - pos1 - 1)

	End Sub

	Private Sub cmbStat_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStat.LostFocus

		PriradPrislusnost(cmbStat)

	End Sub

	Private Sub cmbStatN_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStatN.LostFocus

		PriradPrislusnost(cmbStatN)

	End Sub

	Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
		' Brings up the default instance of the reports form maximized.
		My.Forms.frmReports.WindowState = FormWindowState.Maximized
	End Sub

	Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click

	End Sub

	Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click

	End Sub

	Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

	End Sub

	Private Sub ZobrazDruhuMenu()
		If optSk.Checked Then
			' The fixed factor 30.126 converts between the two currencies: 301.26 SK shows about
			' 10 EUR, and 10 EUR about 301.26 SK.
			lblDruhaMena.Text = "(~ " & Math.Round(CDbl(udPokuta.Value) / 30.126, 2) & " EUR)"
		Else
			lblDruhaMena.Text = "(~ " & Math.Round(CDbl(udPokuta.Value) * 30.126, 2) & " SK)"
		End If
	End Sub

	''' <summary>
	''' Keeps the converted label in step with the fine amount.
	''' </summary>
	Private Sub udPokuta_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udPokuta.ValueChanged
		ZobrazDruhuMenu()
	End Sub

	''' <summary>
	''' Switching the currency reverses the direction of the conversion shown.
	''' </summary>
	Private Sub optSk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSk.CheckedChanged
		ZobrazDruhuMenu()

	End Sub

End Class
