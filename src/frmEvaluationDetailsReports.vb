''' <summary>
''' Choice of drivers and reports, opened from frmEvaluationDetails (btnGenerateReport_Click).
''' The caller checks the selected driver by name in lstDrivers and the report of its selected
''' tab by index in lstReports, right after Show, so both lists are filled in Load.
''' </summary>
Public Class frmEvaluationDetailsReports

    Private Sub frmEvaluationDetailsReports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TranslateForm(Me, Nothing)

        ' One item per driver of every site; the text is the driver's name.
        lstDrivers.Items.Clear()
        If Not IsNothing(Sites) Then
            For s As Integer = 1 To Sites.Count
                Dim sit As Site = Sites(s)
                For d As Integer = 1 To sit.Drivers.Count
                    Dim drv As Driver = sit.Drivers(d)
                    Dim lvi As New ListViewItem(drv.Name)
                    ' Same tag as in frmEvaluationDetails: 1-based site and driver index.
                    lvi.Tag = s & "_" & d
                    lvi.SubItems.Add(sit.Name)
                    lstDrivers.Items.Add(lvi)
                Next
            Next
        End If

        ' The owner hides some tabs depending on the data source, and the caller picks a report
        ' by the index of the selected tab, so the list is rebuilt from the tabs the owner shows.
        ' Their texts are already translated.
        If Not IsNothing(Owner) Then
            Dim found() As Control = Owner.Controls.Find("tabActivitiesShifts", True)
            If found.Length > 0 AndAlso TypeOf found(0) Is TabControl Then
                lstReports.Items.Clear()
                For Each tab As TabPage In CType(found(0), TabControl).TabPages
                    Dim lvi As New ListViewItem(tab.Text)
                    lvi.Tag = tab.Name
                    lstReports.Items.Add(lvi)
                Next
            End If
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
