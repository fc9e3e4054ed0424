' Lists protocol records from an Access/Jet database file whose path comes from a stored setting,
' filtered either by year and month or by a date range. It lets the user open one record in a
' detail form, write the filtered records to a delimited text file (export, or archive with
' optional deletion), and read such a file back. Filter rebuilds the grid and reloads dtComplete,
' whose column list sets the file layout for both writing and reading, so Filter must have run
' with the database present before the other operations. Each operation opens and closes the
' shared cnDBProtocols connection itself. In the file, ChrW(174) ends each record and ChrW(169)
' separates fields.
Imports System.Data.OleDb

Public Class frmProtocolControllerSlovakDB
    Private Sub frmProtocolControllerSlovakDB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The workplace and PC labels are stored in the shared settings so that Load can restore
        ' them on the next start; both labels also go into every exported record and into the file
        ' name.
        SaveSettingAllUsers("Nastavenia", "Office", txtOznaceniePracoviska.Text)
        SaveSettingAllUsers("Nastavenia", "PC", txtOznaceniePC.Text)
    End Sub

    Private Sub frmProtocolControllerSlovakDB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The up-downs are set before the labels, and their ValueChanged handlers only refresh
        ' when chkRokMesiac is checked, so the explicit Filter call below does the first load.
        udRok.Value = Today.Year
        udMesiac.Value = Today.Month
        txtOznaceniePracoviska.Text = GetSettingAllUsers("Nastavenia", "Office", "")
        txtOznaceniePC.Text = GetSettingAllUsers("Nastavenia", "PC", "")
        Filter()
    End Sub

    ''' <summary>
    ''' Read once, when the form instance is built, so a later change to the stored path is not seen
    ''' by an open form.
    ''' </summary>
    Private DBProtocols As String = GetSettingAllUsers("Nastavenia", "ProtocolsDB", "")

    Private cnDBProtocols As OleDbConnection
    Private da As OleDbDataAdapter
    Private dt As New DataTable
    Private dtComplete As New DataTable
    Private cb As OleDbCommandBuilder

    ''' <summary>
    ''' Runs two queries on one opened connection. SELECT * fills dtComplete with every Protocols
    ''' row, and its columns later define the file layout. The joined query fills dt for display. If
    ''' neither check box is checked, the WHERE part is empty and all rows are shown. If both were
    ''' checked, the date-range condition wins because it is assigned last.
    ''' </summary>
    Private Sub Filter()
        If My.Computer.FileSystem.FileExists(DBProtocols) Then
            cnDBProtocols = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & DBProtocols & ";Jet OLEDB:Database Password="""";")
            cnDBProtocols.Open()
            dtComplete = New DataTable
            da = New OleDbDataAdapter("SELECT * FROM Protocols", cnDBProtocols)
            cb = New OleDbCommandBuilder(da)
            da.Fill(dtComplete)
            dt = New DataTable
            Dim strFilter As String = ""
            ' The numbers from the up-downs are concatenated straight into the Jet SQL. For
            ' example, month 5 gives "Month(DatumAktu) = 5".
            If chkRokMesiac.Checked = True Then strFilter = "WHERE Year(DatumAktu) = " & udRok.Value & " and Month(DatumAktu) = " & udMesiac.Value
            If chkZvoleneObdobie.Checked = True Then strFilter = "WHERE DatumAktu >= " & FormatSQLDate(dtpOd.Value) & " and DatumAktu <= " & FormatSQLDate(dtpDo.Value)
            ' The Jet Format call with "hh:nn" turns DatumAktu into an hours:minutes text column.
            ' The column aliases are the names shown as grid headers.
            da = New OleDbDataAdapter("SELECT DatumAktu AS Datum, Format([DatumAktu]," & Chr(34) & "hh:nn" & Chr(34) & ") AS Cas, Protocols.PC AS Pracovisko, PoradoveCislo AS Poradove, UserLogin, Protocols.Pokuta AS PokutaProtokol FROM Users INNER JOIN Protocols ON Users.U_ID = Protocols.U_ID " & strFilter & " ORDER BY Datum DESC", cnDBProtocols)
            cb = New OleDbCommandBuilder(da)
            da.Fill(dt)
            dgProtokoly.DataSource = dt
            ' The connection is closed after filling; the other handlers reopen this same object,
            ' so they depend on Filter having created it.
            cnDBProtocols.Close()
        Else
            MsgBox("Databáza protokolov neexistuje!", MsgBoxStyle.Critical, DBProtocols)
        End If
    End Sub

    Private Sub chkRokMesiac_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRokMesiac.CheckedChanged
        udRok.Enabled = chkRokMesiac.Checked
        udMesiac.Enabled = chkRokMesiac.Checked
        ' Unchecking the other box fires its own CheckedChanged handler, which also calls Filter.
        ' Switching from one mode to the other therefore runs Filter twice: once from the inner
        ' handler, then once here.
        If chkRokMesiac.Checked And chkZvoleneObdobie.Checked Then chkZvoleneObdobie.Checked = False
        Filter()
    End Sub

    Private Sub chkZvoleneObdobie_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZvoleneObdobie.CheckedChanged
        dtpOd.Enabled = chkZvoleneObdobie.Checked
        dtpDo.Enabled = chkZvoleneObdobie.Checked
        If chkRokMesiac.Checked And chkZvoleneObdobie.Checked Then chkRokMesiac.Checked = False
        Filter()
    End Sub

    Private Sub udRok_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udRok.ValueChanged
        ' Only refreshes when the year/month filter is the active one; otherwise the value has no
        ' effect on the query.
        If chkRokMesiac.Checked Then Filter()
    End Sub

    Private Sub udMesiac_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udMesiac.ValueChanged
        If chkRokMesiac.Checked Then Filter()
    End Sub

    Private Sub dtpOd_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpOd.ValueChanged
        If chkZvoleneObdobie.Checked Then Filter()
    End Sub

    Private Sub dtpDo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDo.ValueChanged
        If chkZvoleneObdobie.Checked Then Filter()
    End Sub

    Private Sub btnOtvorit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtvorit.Click
        ' With no current cell there is no row to open.
        If IsNothing(dgProtokoly.CurrentCell) Then Exit Sub
        cnDBProtocols.Open()
        Dim objCommand As New OleDbCommand("SELECT * FROM Protocols, Users WHERE Protocols.[U_ID] = Users.[U_ID] AND Protocols.idProtocols = ?", cnDBProtocols)
        ' OleDb parameters are positional, so the name is only a label for the single "?". The
        ' value is the first grid column of the current row, converted to text.
        objCommand.Parameters.AddWithValue("@idProtocols", CStr(dgProtokoly.Item(0, dgProtokoly.CurrentCell.RowIndex).Value))
        Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
        Dim frm As New frmProtocolControllerSlovak

        frm.blnNovy = False
        While objDataReader.Read()
            Dim strCislo As String = CStr(objDataReader("PoradoveCislo"))
            ' PoradoveCislo is expected as three dash-separated parts. For example, "12-3-24"
            ' gives udCisloPorC 12, udCisloID 3 and udCisloRok 2000+24 = 2024. With fewer than
            ' three parts, or a non-numeric part, the matching controls keep their defaults.
            Dim cisla() As String = Split(strCislo, "-")
            If cisla.Length > 2 Then
                If IsNumeric(cisla(0)) Then frm.udCisloPorC.Value = CDec(cisla(0))
                If IsNumeric(cisla(1)) Then frm.udCisloID.Value = CDec(cisla(1))
                If IsNumeric(cisla(2)) Then frm.udCisloRok.Value = 2000 + CDbl(cisla(2))
            End If

            ' Apart from Pokuta, ObdobieOd, ObdobieDo and PocetZmien, which are checked for
            ' DBNull, these columns are assigned or converted directly, so they must hold values.
            frm.dtpKontrolaDatum.Value = CDate(objDataReader("DatumAktu"))
            frm.dtpKontrolaCas.Value = CDate(objDataReader("CasAktu"))
            frm.chkNIP.Checked = CBool(objDataReader("NIP"))
            frm.txtMiestoKontroly.Text = objDataReader("MiestoKontroly")
            frm.cmbMenoVodica.Text = objDataReader("MenoVodica")
            frm.txtNarodenie.Text = objDataReader("DatumNarodeniaVodica")
            frm.txtAdresa.Text = objDataReader("AdresaVodica")
            frm.cmbPrislusnost.Text = objDataReader("StatPrislusnostVodica")
            frm.txtCOP.Text = objDataReader("COP1")
            frm.txtCVP.Text = objDataReader("CVP")
            frm.txtAdresaDopravcu.Text = objDataReader("AdresaDopravcuPrevadzkovatela")
            frm.txtICO.Text = objDataReader("ICO")
            frm.txtECV.Text = objDataReader("ECV")
            frm.cmbStat.Text = objDataReader("StatECV")
            frm.txtOEV.Text = objDataReader("OEV")
            frm.txtECVN.Text = objDataReader("ECVN")
            frm.cmbStatN.Text = objDataReader("StatECVN")
            frm.txtOEVN.Text = objDataReader("OEVN")
            frm.txtHmotnost.Text = objDataReader("HmotnostSuctNab")
            frm.chkPrepravaOsob.Checked = objDataReader("PrepravaOsob")
            frm.chkPrepravaTovaru.Checked = objDataReader("PrepravaTovaru")
            frm.chkInaPreprava.Checked = objDataReader("InaPreprava")
            frm.chkVnutrostatna.Checked = objDataReader("VnutrostatnaPreprava")
            frm.chkMedzinarodna.Checked = objDataReader("MedzinarodnaPreprava")
            frm.chkVlastna.Checked = objDataReader("VlastnaPreprava")
            frm.chkCudzia.Checked = objDataReader("CudziaPreprava")
            frm.udPorusenie1.Value = CDec(objDataReader("Porusenia1"))
            frm.udPorusenie2.Value = CDec(objDataReader("Porusenia2"))
            frm.udPorusenie3.Value = CDec(objDataReader("Porusenia3"))
            frm.udPorusenie4.Value = CDec(objDataReader("Porusenia4"))
            frm.udPorusenie5.Value = CDec(objDataReader("Porusenia5"))
            frm.udPorusenie6.Value = CDec(objDataReader("Porusenia6"))
            frm.udPorusenie7.Value = CDec(objDataReader("Porusenia7"))
            frm.udPorusenie8.Value = CDec(objDataReader("Porusenia8"))
            frm.udPorusenie9.Value = CDec(objDataReader("Porusenia9"))
            frm.udPorusenie10.Value = CDec(objDataReader("Porusenia10"))
            frm.udPorusenie11.Value = CDec(objDataReader("Porusenia11"))
            frm.udPorusenie12.Value = CDec(objDataReader("Porusenia12"))
            If Not IsDBNull(objDataReader("Pokuta")) Then frm.udPokuta.Value = CDec(objDataReader("Pokuta"))
            frm.optSk.Checked = objDataReader("Sk")
            ' optEUR is always set to the opposite of optSk, so exactly one currency option ends
            ' up checked.
            frm.optEUR.Checked = Not frm.optSk.Checked
            frm.chkBlok.Checked = objDataReader("Blok")
            frm.txtBlok.Text = objDataReader("BlokZaisfreierVerkehr")
            frm.txtStanoviskoVodica.Text = objDataReader("StanoviskoVodica")
            frm.txtStanoviskoPolicajta.Text = objDataReader("StanoviskoPolicajta")
            ' The notes box receives the Poznamky and Protckol fields joined without a separator.
            frm.txtPoznamky.Text = objDataReader("Poznamky") & objDataReader("Protckol")
            frm.dtpCasPrace.Value = MyCDate("00:00:00 " & GetTimeString(objDataReader("Cas")))
            frm.udPocetKruzkov.Value = CDec(objDataReader("PocetKruzkov"))
            If Not IsDBNull(objDataReader("ObdobieOd")) Then frm.datObdobieOd = CDate(objDataReader("ObdobieOd"))
            If Not IsDBNull(objDataReader("ObdobieDo")) Then frm.datObdobieDo = CDate(objDataReader("ObdobieDo"))
            If Not IsDBNull(objDataReader("PocetZmien")) Then frm.intPocetZmien = CInt(objDataReader("PocetZmien"))
        End While
        ' The detail form is shown modeless, so the connection is closed while the user is still
        ' working in it.
        frm.Show()
        cnDBProtocols.Close()
    End Sub

    ''' <summary>
    ''' blnExport True writes to the Export subfolder; False writes to the Archiv subfolder and then
    ''' offers to delete the written rows. The method needs an active period and both labels. It
    ''' builds the whole file in the string zaznamy before writing, and it relies on dtComplete from
    ''' the last Filter for the column list.
    ''' </summary>
    Private Sub UlozDoSuboru(ByVal blnExport As Boolean)

        If Not chkRokMesiac.Checked And Not chkZvoleneObdobie.Checked Then
            MsgBox("Není nastaveno žádné období", MsgBoxStyle.Information)
            chkRokMesiac.Focus()
            Exit Sub
        End If

        If txtOznaceniePracoviska.TextLength = 0 Or txtOznaceniePC.TextLength = 0 Then
            MsgBox("Označenie pracoviska a PC musí byť vyplnené", MsgBoxStyle.Exclamation)
            txtOznaceniePracoviska.Focus()
            Exit Sub
        End If

        ' The Export and Archiv folders are placed beside the database file.
        Dim strCestaProtokoly As String = System.IO.Path.GetDirectoryName(DBProtocols)

        If Not My.Computer.FileSystem.DirectoryExists(strCestaProtokoly) Then
            MsgBox("Zložka pre archivováni neexistuje!", MsgBoxStyle.Critical, strCestaProtokoly)
            Exit Sub
        End If

        If blnExport Then
            strCestaProtokoly = strCestaProtokoly & "\Export\"
        Else
            strCestaProtokoly = strCestaProtokoly & "\Archiv\"
        End If

        If MsgBox("Z programu bude " & IIf(blnExport, "exportovaný šablónovaný", "archivovaný sadzobný") & " súbor. Pokračovať?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        Cursor = Cursors.WaitCursor
        cnDBProtocols.Open()
        Dim objCommand As OleDbCommand
        Dim objDataReader As OleDbDataReader
        Dim zaznamy As String = ""

        'nazvy stlpcov
        zaznamy = "Pracoviste" & ChrW(174)
        ' The header holds one field per column: the three-letter code from TypStlpca followed by
        ' the column name. After the last column come OznacenieAuta, OznacenieTerminala and the
        ' record end. For example, a String idProtocols and a DateTime DatumAktu give
        ' "VR0idProtocols", ChrW(169), "DT0DatumAktu", ChrW(169), "OznacenieAuta", ChrW(169),
        ' "OznacenieTerminala", ChrW(174).
        For i As Integer = 0 To dtComplete.Columns.Count - 1
            Dim col As DataColumn = dtComplete.Columns(i)
            zaznamy = zaznamy & TypStlpca(col.DataType) & col.ColumnName & IIf(i < dtComplete.Columns.Count - 1, ChrW(169), ChrW(169) & "OznacenieAuta" & ChrW(169) & "OznacenieTerminala" & ChrW(174))
        Next

        Dim strFilter As String = ""
        If chkRokMesiac.Checked Then strFilter = "WHERE Year(DatumAktu) = " & udRok.Value & " and Month(DatumAktu) = " & udMesiac.Value
        ' The same condition is built as in Filter and is reused below by the DELETE, so archiving
        ' removes rows by the same period that was written.
        If chkZvoleneObdobie.Checked Then strFilter = "WHERE DatumAktu >= " & FormatSQLDate(dtpOd.Value) & " and DatumAktu <= " & FormatSQLDate(dtpDo.Value)

        Dim strOznPrac As String = txtOznaceniePracoviska.Text
        Dim strOznPC As String = txtOznaceniePC.Text

        ' Rows are read by column name in dtComplete order, so every record has its fields in
        ' header order, plus the two label fields appended.
        objCommand = New OleDbCommand("SELECT * FROM Protocols " & strFilter & " ORDER BY Protocols.DatumAktu, Protocols.CasAktu", cnDBProtocols)
        objDataReader = objCommand.ExecuteReader()
        Dim cisloZaznamu As Integer = 0
        While objDataReader.Read()
            For i As Integer = 0 To dtComplete.Columns.Count - 1
                Dim col As DataColumn = dtComplete.Columns(i)
                ' A null value becomes an empty field. On import, an empty field turns back into
                ' DBNull for every code except VR0, where it stays an empty string.
                If Not IsDBNull(objDataReader(col.ColumnName)) Then
                    ' The value is turned into a String when passed to UpravHodnotu, so numbers
                    ' and dates are written in the current culture's format.
                    zaznamy = zaznamy & UpravHodnotu(objDataReader(col.ColumnName)) & IIf(i < dtComplete.Columns.Count - 1, ChrW(169), ChrW(169) & strOznPrac & ChrW(169) & strOznPC & ChrW(174))
                Else
                    zaznamy = zaznamy & IIf(i < dtComplete.Columns.Count - 1, ChrW(169), ChrW(169) & strOznPrac & ChrW(169) & strOznPC & ChrW(174))
                End If
            Next
            cisloZaznamu = cisloZaznamu + 1
        End While
        objDataReader.Close()

        ' The name is the two labels plus today's year, month and day, each followed by ChrW(169);
        ' a three-digit sequence and ".csv" are added next.
        Dim nazovSuboru As String = strOznPrac & ChrW(169) & strOznPC & ChrW(169) & Today.Year & ChrW(169) & Format(Today.Month, "00") & ChrW(169) & Format(Today.Day, "00") & ChrW(169)

        ' Takes the first free number from 001 to 999, so several files on one day do not
        ' overwrite each other. If all 999 exist, the name keeps no number and no extension.
        For i As Integer = 1 To 999
            If Not System.IO.File.Exists(strCestaProtokoly & nazovSuboru & Format(i, "000") & ".csv") Then
                nazovSuboru = nazovSuboru & Format(i, "000") & ".csv"
                Exit For
            End If
        Next

        Dim saveFile As New FolderBrowserDialog

        ' The subfolder is created only now. When it did not exist, the check above found 001
        ' free.
        If Not System.IO.Directory.Exists(strCestaProtokoly) Then System.IO.Directory.CreateDirectory(strCestaProtokoly)

        ' Append is False, so the target file is written fresh.
        My.Computer.FileSystem.WriteAllText(strCestaProtokoly & nazovSuboru, zaznamy, False)
        MsgBox("Záznamy sa úspešne " & IIf(blnExport, "exportovali", "archivovali") & " do súboru:" & strCestaProtokoly & nazovSuboru & vbNewLine & "Počet " & IIf(blnExport, "exportovaných", "archivovaných") & " záznamov: " & cisloZaznamu)

        If Not blnExport Then
            If MsgBox("Chcete archivované záznamy vymazať z databázy?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' Deletion is offered only for archiving, and it reuses the period filter from the
                ' SELECT above.
                objCommand = New OleDbCommand("DELETE FROM Protocols " & strFilter, cnDBProtocols)
                objCommand.ExecuteNonQuery()
            End If
        End If

        cnDBProtocols.Close()
        ' Refreshes the grid and dtComplete after possible deletions.
        Filter()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Vráti kód dátového typu stĺpca
    ''' </summary>
    ''' <param name="Typ">Typ stĺpca</param>
    ''' <returns>Trojznakový kód typu</returns>
    Private Function TypStlpca(ByVal Typ As Type) As String
        ' On import, only DT0 and VR0 get special handling; every other code, XXX included, is
        ' converted with Convert.ChangeType to the current column type.
        Dim strTyp As String = ""
        Select Case Typ.FullName
            Case "System.Int16"
                strTyp = "I16"
            Case "System.Int32"
                strTyp = "I32"
            Case "System.Double"
                strTyp = "D64"
            Case "System.String"
                strTyp = "VR0"
            Case "System.DateTime"
                strTyp = "DT0"
            Case "System.Boolean"
                strTyp = "BOO"
            Case Else
                strTyp = "XXX"
        End Select
        Return strTyp
    End Function

    Private Sub btnExportovat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportovat.Click
        UlozDoSuboru(True)
    End Sub
    Private Function UpravHodnotu(ByVal strHodnota As String) As String
        ' vbNewLine is replaced first so a CR LF pair becomes one "[NL]" rather than two. Import
        ' turns every "[NL]" back into vbNewLine, so a lone CR or LF comes back as CR LF.
        strHodnota = Replace(strHodnota, vbNewLine, "[NL]",,, CompareMethod.Text)
        strHodnota = Replace(strHodnota, Chr(10), "[NL]",,, CompareMethod.Text)
        strHodnota = Replace(strHodnota, Chr(13), "[NL]",,, CompareMethod.Text)
        Return strHodnota
    End Function
    Private Sub btnArchivovat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArchivovat.Click
        UlozDoSuboru(False)
    End Sub

    ''' <summary>
    ''' Reads a file written by UlozDoSuboru and writes each matching record into Protocols,
    ''' replacing any row with the same idProtocols. The current columns of dtComplete decide
    ''' whether the file fits.
    ''' </summary>
    Private Sub btnNacitatZArchivu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNacitatZArchivu.Click
        Dim nacitaj As New OpenFileDialog
        nacitaj.Filter = "Sadzobný archív zložiek (*.csv)|*.csv"
        Dim strCesta As String = System.IO.Path.GetDirectoryName(DBProtocols) & "\Archiv\"
        If System.IO.Directory.Exists(strCesta) Then nacitaj.InitialDirectory = strCesta
        If nacitaj.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Cursor = Cursors.WaitCursor

        Dim pocetImportZaznamov As Integer = 0

        'Rozdelenie zloztky na radky
        Dim strZalohaDatBytes As String = My.Computer.FileSystem.ReadAllText(nacitaj.FileName, System.Text.Encoding.Default)
        ' Part 0 is the "Pracoviste" marker, part 1 is the header, and parts 2 onward are records.
        ' The trailing ChrW(174) leaves one last, empty part.
        Dim strDatZalohy() As String = Split(strZalohaDatBytes, ChrW(174))

        cnDBProtocols.Open()

        ' At least a marker, a header and one more part are needed; otherwise nothing is imported
        ' and the count shown stays 0.
        If strDatZalohy.Length > 2 Then
            If strDatZalohy(0) = "Pracoviste" Then
                'Zistenie nazvu stlpcov
                Dim strNazvyPolozky() As String = Split(strDatZalohy(1), ChrW(169))
                Dim blnStlpce As Boolean = True
                ' Stops at Length - 3 to skip the two label fields. Any header field shorter than
                ' the type code, or naming a column missing from dtComplete, clears blnStlpce, and
                ' then no row is inserted.
                For c As Integer = 0 To (strNazvyPolozky.Length - 3)
                    If strNazvyPolozky(c).Length < 3 OrElse Not dtComplete.Columns.Contains(strNazvyPolozky(c).Substring(3)) Then blnStlpce = False
                Next
                Dim cislo As Integer
                Dim druhy As Integer = strDatZalohy.Length - 1

                For cislo = 2 To (druhy)
                    Dim strKey As String = ""
                    Dim strPopisky As String = ""
                    Dim strSQLInsert As String = "INSERT INTO Protocols ("
                    Dim objInsert As New OleDbCommand()
                    'Rozdelenie riadku na polozky
                    Dim strRiadokDelene() As String = Split(strDatZalohy(cislo), ChrW(169))
                    Dim strHodnota As String = ""

                    'prejdenie jednotlivych stlpcov
                    If blnStlpce AndAlso strRiadokDelene.Length = strNazvyPolozky.Length Then
                        For c As Integer = 0 To (strNazvyPolozky.Length - 3)
                            Dim col As DataColumn = dtComplete.Columns(strNazvyPolozky(c).Substring(3))
                            strSQLInsert = strSQLInsert & "[" & col.ColumnName & "]" & IIf(c < strNazvyPolozky.Length - 3, ", ", "")
                            ' Restores the line breaks that UpravHodnotu encoded.
                            strHodnota = Replace(strRiadokDelene(c), "[NL]", vbNewLine,,, CompareMethod.Text)
                            Dim objHodnota As Object = strHodnota

                            ' For DT0, a text accepted by IsDate is parsed with MyCDate, and an
                            ' empty text becomes DBNull. For other codes, an empty text becomes
                            ' DBNull and anything else goes through ChangeType in the current
                            ' culture; for example, BOO with "True" gives Boolean True. A text
                            ' ChangeType cannot convert raises an exception and stops the import.
                            Select Case strNazvyPolozky(c).Substring(0, 3)
                                Case "DT0"
                                    If IsDate(strHodnota) Then objHodnota = MyCDate(strHodnota)
                                    If strHodnota.Length = 0 Then objHodnota = DBNull.Value
                                Case "VR0"
                                    objHodnota = strHodnota
                                Case Else
                                    If strHodnota.Length = 0 Then
                                        objHodnota = DBNull.Value
                                    Else
                                        objHodnota = Convert.ChangeType(strHodnota, col.DataType)
                                    End If
                            End Select

                            ' One "?" is added per column in the same order as the column list,
                            ' because OleDb binds parameters by position.
                            strPopisky = strPopisky & "?" & IIf(c < strNazvyPolozky.Length - 3, ", ", "")
                            objInsert.Parameters.AddWithValue("@p" & c, objHodnota)

                            ' The key is taken only when the header entry is exactly
                            ' "VR0idProtocols", that is, a String idProtocols column.
                            If strNazvyPolozky(c) = "VR0idProtocols" Then strKey = strRiadokDelene(c)
                        Next

                        strSQLInsert = strSQLInsert & ") VALUES (" & strPopisky & ")"

                        'Pridanie riadku
                        Dim objCommand As New OleDbCommand("DELETE FROM Protocols WHERE idProtocols = ?", cnDBProtocols)
                        objCommand.Parameters.AddWithValue("@idProtocols", strKey)
                        objCommand.ExecuteNonQuery()
                        objInsert.CommandText = strSQLInsert
                        objInsert.Connection = cnDBProtocols
                        objInsert.ExecuteNonQuery()
                        pocetImportZaznamov = pocetImportZaznamov + 1
                    End If
                Next
            End If
        End If

        ' The grid and dtComplete are refreshed by Filter after the count is shown.
        cnDBProtocols.Close()
        Cursor = Cursors.Default
        MsgBox("Pocet načítaných záznamov: " & pocetImportZaznamov)
        Filter()
    End Sub
End Class
