' Prints an inspection protocol from the values entered on the form. The protocol number comes
' from three numeric controls. When blnNovy is set, the number is first looked up in the OleDb
' table, and an existing row is deleted only if the user agrees. One row of the typed dataset is
' then filled from the form's controls. That dataset is bound to two report classes, each shown in
' its own non-modal frmReport window.
Imports System.Data.OleDb

Partial Public Class frmProtocolControllerSlovak
    Inherits System.Windows.Forms.Form

#Region "Deklarácie"
#End Region

    Private Sub btnTlacit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTlacit.Click
        'Ochrana - ak uz je dane císlo v databaze, vyskoci na to upozornenie
        Dim strProtocolNumber As String = Format(udCisloPorC.Value, "000") & "/" & CStr(udCisloID.Value) & "/" & udCisloRok.Value.ToString.Substring(2)
        ' The duplicate check and delete run only when blnNovy is True; otherwise the number goes
        ' to the reports unchecked.
        If blnNovy Then
            cnDBProtocols.Open()
            Dim blnExists As Boolean
            ' OleDb binds "?" placeholders by position, so the "@ProtocolNumber" name given below
            ' serves only as a label.
            Dim cmdCheck As New OleDbCommand("SELECT COUNT(*) FROM tblProtocolControllerSlovak WHERE ProtocolNumber=?", cnDBProtocols)
            cmdCheck.Parameters.AddWithValue("@ProtocolNumber", strProtocolNumber)
            ' ExecuteScalar returns an Object, which is converted here through late binding before
            ' it is compared with 0.
            blnExists = (cmdCheck.ExecuteScalar() > 0)
            If blnExists Then
                Dim strOdpovedat As Boolean = MsgBox("Protokol s týmto číslom už existuje v databáze. Chcete existujúci záznam prepísať?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes
                If strOdpovedat Then
                    ' Every row with this number is removed. The new row built below goes only
                    ' into the in-memory dataset for the reports; this method does not write it
                    ' back to the table.
                    Dim cmdDeletExisting As New OleDbCommand("DELETE FROM tblProtocolControllerSlovak WHERE ProtocolNumber=?", cnDBProtocols)
                    cmdDeletExisting.Parameters.AddWithValue("@ProtocolNumber", strProtocolNumber)
                    cmdDeletExisting.ExecuteNonQuery()
                Else
                    ' The connection is closed before the message box and Exit Sub so that
                    ' declining does not leave it open.
                    cnDBProtocols.Close()
                    MsgBox("Ak nechcete prepísať záznam v databáze, zmente číselnú identifikáciu protokola a skúste znova.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
            ' Both the "not found" path and the "overwrite" path reach this Close before the
            ' report is built.
            cnDBProtocols.Close()
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim dsProtocols As New dsProtocolControllerSlovak
        Dim drNew As DataRow = dsProtocols.Tables("tblProtocolControllerSlovak").NewRow

        drNew("ProtocolHeader") = txtHlavicka.Text
        ' The stored column gets a label prefix, unlike the bare number used in the SQL lookups
        ' above.
        drNew("ProtocolNumber") = "Protokol č.: " & strProtocolNumber
        drNew("InspectionDate") = dtpKontrolaDatum.Value.ToShortDateString
        drNew("InspectionTime") = dtpKontrolaCas.Value.ToShortTimeString
        ' Unchecked chkNIP yields "OIP"; the column always receives one of the two codes.
        If chkNIP.Checked Then
            drNew("InspectionPlace") = "NIP"
        Else
            drNew("InspectionPlace") = "OIP"
        End If
        drNew("PlaceOfInspection") = txtMiestoKontroly.Text
        drNew("DriverName") = cmbMenoVodica.Text
        drNew("DriverBorn") = txtNarodenie.Text
        drNew("DriverAddress") = txtAdresa.Text
        drNew("NationalityOfDriver") = cmbPrislusnost.Text
        drNew("CoP") = txtCOP.Text
        drNew("CvP") = txtCVP.Text
        drNew("CompanyAddress") = txtAdresaDopravcu.Text
        drNew("CompanyID") = txtICO.Text
        drNew("VtECV") = txtECV.Text
        drNew("VtState") = cmbStat.Text
        drNew("VtEV") = txtOEV.Text
        drNew("TnECV") = txtECVN.Text
        drNew("TnState") = cmbStatN.Text
        drNew("TnEV") = txtOEVN.Text
        drNew("vehicleMass") = txtHmotnost.Text
        ' Each option becomes either its label text or an empty string, so the report prints only
        ' the checked items.
        drNew("PersonTransport") = IIf(chkPrepravaOsob.Checked, "Preprava osôb", "")
        drNew("ItemTransport") = IIf(chkPrepravaTovaru.Checked, "Preprava tovaru", "")
        drNew("OtherTypeTransport") = IIf(chkInaPreprava.Checked, "Iná doprava", "")
        drNew("DomesticTransport") = IIf(chkVnutrostatna.Checked, "Vnútroštátna", "")
        drNew("InternationalTransport") = IIf(chkMedzinarodna.Checked, "Medzinárodná", "")
        drNew("OwnTransport") = IIf(chkVlastna.Checked, "Vlastná", "")
        drNew("ForeignTransport") = IIf(chkCudzia.Checked, "Cudzia", "")
        drNew("EuTraffic") = IIf(chkJazdaEU.Checked, "Jazda na území EÚ", "")
        drNew("AetrTraffic") = IIf(chkJazdaAETR.Checked, "Jazda na území AETR", "")
        drNew("DigitalTahograph") = IIf(chkDigitalnyTachograf.Checked, "Digitálny tachograf", "")
        drNew("AnalogDiskTahograph") = IIf(chkAnalogovyTachograf.Checked, "Analógový disk tachografu", "")
        ' Each violation column joins the count and its description; a count of 2 gives "2
        ' Porušenie doby odpočinku…".
        drNew("PorNumber306_06") = CStr(udPorusenie1.Value) & " Porušenie doby odpočinku podľa článku 8 bodu 2 a 3"
        drNew("PorNumber306_07") = CStr(udPorusenie2.Value) & " Vedenie vozidla bez manuálneho, poloautomatického alebo automatického zamestnaneckého preukazu"
        drNew("PorNumber306_08") = CStr(udPorusenie3.Value) & " Porušenie povinnosti používať tachograf"
        drNew("PorNumber306_14") = CStr(udPorusenie4.Value) & " Nesprávne zaliečkovanie"
        drNew("PorNumber306_15") = CStr(udPorusenie5.Value) & " Chýbajúce vyhotovenie"
        drNew("PorNumber306_16") = CStr(udPorusenie6.Value) & " Nerešpektovanie typu vozidla"
        drNew("PorNumber306_17") = CStr(udPorusenie7.Value) & " Používanie poškodeného diskového lístka"
        drNew("PorNumber306_18") = CStr(udPorusenie8.Value) & " Nedôsledné plnenie povinností"
        drNew("PorNumber306_23") = CStr(udPorusenie9.Value) & " Vyhľadávacie zariadenie"
        drNew("PorNumber306_28") = CStr(udPorusenie10.Value) & " Prekročenie dennej doby jazdy"
        drNew("PorNumber306_34") = CStr(udPorusenie11.Value) & " Zriaďovanie prekážok pri tachogr. kontrole"
        drNew("PorNumber701_10") = CStr(udPorusenie12.Value) & " Nerešpektovanie pracovnej doby zamestnanca"
        ' TotalSum is the numeric sum of the twelve counts; for example, counts of 2, 1 and ten
        ' zeros give 3.
        drNew("TotalSum") = udPorusenie1.Value + udPorusenie2.Value + udPorusenie3.Value + udPorusenie4.Value + udPorusenie5.Value + udPorusenie6.Value + udPorusenie7.Value + udPorusenie8.Value + udPorusenie9.Value + udPorusenie10.Value + udPorusenie11.Value + udPorusenie12.Value

        ' Chart data is taken only for a new protocol with a selected driver. An existing protocol
        ' stores the period dates instead, and a new protocol without a driver gets neither.
        If Not IsNothing(SelectedDriver) And blnNovy Then
            If SelectedDriver.Charts.Count > 0 Then
                ' The chart list is read at indexes 1 and Count, so the first chart's number goes
                ' to the first column and the last chart's number to the second.
                drNew("DriverCardChiefInspector") = SelectedDriver.Charts.Item(1).Numbers.Item
                drNew("DriverCardSupervisor") = SelectedDriver.Charts.Item(SelectedDriver.Charts.Count).Numbers.Item
            End If
            drNew("DriverNumberOfCharts") = SelectedDriver.Charts.Count
        ElseIf Not blnNovy Then
            drNew("DriverCardPeriodFrom") = datObdobieOd.ToShortDateString
            drNew("DriverCardPeriodTo") = datObdobieDo.ToShortDateString
        End If
        drNew("Occurences") = udPocetKruzkov.Value
        ' A checked chkBlok stores the payment block number; otherwise a fine text is built.
        If chkBlok.Checked = True Then
            drNew("VinkuleraAmount") = "Číslo platobného bloku: " & txtBlok.Text
        Else
            drNew("VinkuleraAmount") = "Pokuta v hodnote: "
            ' With udPokuta 50 and optSk checked, this gives "Pokuta v hodnote:  50 EUR" followed
            ' directly by lblDruhaMena.Text. A value of 0 leaves the amount blank but keeps the
            ' currency.
            drNew("VinkuleraAmount") &= " " & IIf(udPokuta.Value > 0, udPokuta.Value, "") & " " & IIf(optSk.Checked, "EUR", "CZK") & lblDruhaMena.Text
        End If
        drNew("Comment") = txtPoznamky.Text
        drNew("DriverPosition") = txtStanoviskoVodica.Text
        drNew("ControlPosition") = txtStanoviskoPolicajta.Text
        ' The fee texts are fixed, and their amounts are dotted lines; no fee is computed here.
        drNew("FeeText1") = "Kontrola chodu vozidla výpisom z HDD v hodnote"
        drNew("FeeText2") = "Odbavovanie vodiča v hodnote"
        drNew("FeeText3") = "za týmto účelom vylepšená pokuta na splatnosť vo výške"
        drNew("FeeText4") = "Náhradné oddychové miesto rez: v hodnote"
        drNew("FeeText5") = "Poštovné za zaslaný kontrolný protokol vodiča v hodnote"
        drNew("FeeText6") = "SPOLU"
        drNew("FeeAmount1") = ".............................."
        drNew("FeeAmount2") = ".............................."
        drNew("FeeAmount3") = ".............................."
        drNew("FeeAmount4") = ".............................."
        drNew("FeeAmount5") = ".............................."
        drNew("FeeAmount6") = ".............................."

        ' The flags become True if any of the selected driver's shifts has the matching
        ' legislation type, and stay False when no driver is selected.
        Dim blnAETR, blnInpactClaw As Boolean
        blnAETR = False
        blnInpactClaw = False
        If Not IsNothing(SelectedDriver) Then
            For Each shifta As Shift In SelectedDriver.Shifts
                If shifta.Legislation = Shift.LegislationType.AETR Then blnAETR = True
                If shifta.Legislation = Shift.LegislationType.Regulations Then blnInpactClaw = True
            Next
        End If
        ' The row must be in the table before SetDataSource, so that both reports see it.
        dsProtocols.Tables("tblProtocolControllerSlovak").Rows.Add(drNew)

        'First report
        Dim rptNew1 As New rptProtocolControllerSlovak2
        ' Both reports share dsProtocols, so the two windows show the same single row in two
        ' report layouts.
        rptNew1.SetDataSource(dsProtocols)
        Dim frmNew1 As New frmReport
        'Link the report to the report viewer
        frmNew1.Type = frmReport.ReportType.ControllerSlovak
        frmNew1.CrystalReportViewer1.ReportSource = rptNew1
        ' The evaluation button and group tree are hidden in each viewer.
        frmNew1.btnEvaluationDetails.Visible = False
        frmNew1.CrystalReportViewer1.ShowGroupTreeButton = False
        frmNew1.CrystalReportViewer1.DisplayGroupTree = False
        'Display the report
        frmNew1.Show()

        'Second report
        Dim rptNew As New rptProtocolControllerSlovak
        rptNew.SetDataSource(dsProtocols)
        Dim frmNew2 As New frmReport
        'Link the report to the report viewer
        frmNew2.Type = frmReport.ReportType.ControllerSlovak
        ' The second viewer is configured the same way as the first but with the other report
        ' class.
        frmNew2.CrystalReportViewer1.ReportSource = rptNew
        frmNew2.btnEvaluationDetails.Visible = False
        frmNew2.CrystalReportViewer1.ShowGroupTreeButton = False
        frmNew2.CrystalReportViewer1.DisplayGroupTree = False
        'Display the report
        frmNew2.Show()

        ' Show does not block, so the wait cursor ends as soon as both windows are opened.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkBlok_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBlok.CheckedChanged
        ' txtBlok can be edited only while chkBlok is checked, which is the same condition that
        ' selects the block number when printing.
        txtBlok.Enabled = chkBlok.Checked
    End Sub

End Class
