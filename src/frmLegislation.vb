''' <summary>
''' Shows the stored legislation text for a chosen infringement and lists language documents the
''' user can open. On load it reads Legislation.xml from the Language folder into dsLegislation, or
''' creates and saves it. It then copies the legislation types, the infringement items, the selected
''' type and the tooltip state from whichever infringements form DataSource selects. Picking an
''' infringement maps its Tag to a Type number and shows that row's text from the column named by
''' strLanguage. Picking a language lists the files in that language's subfolder, and opening one
''' launches each selected file with its associated program.
''' </summary>
Public Class frmLegislation
    Dim dsLegislation As New DataSet

    Private Sub frmLegislation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TranslateForm(Me, ToolTip1)
        ToolTip1.ToolTipTitle = Translate(ToolTip1.ToolTipTitle, "")

        ' When the file is missing, a new dsLanguages dataset replaces the empty one and is saved
        ' with its schema, so the next load reads it back through the first branch.
        If System.IO.File.Exists(Application.StartupPath & "\Language\Legislation.xml") Then
            dsLegislation.ReadXml(Application.StartupPath & "\Language\Legislation.xml", XmlReadMode.ReadSchema)
        Else
            dsLegislation = New dsLanguages
            dsLegislation.WriteXml(Application.StartupPath & "\Language\Legislation.xml", XmlWriteMode.WriteSchema)
        End If

        Dim tmpCombo As Object
        Dim tmpSource As Windows.Forms.ListView
        If DataSource = DataSourceType.TDCS Then
            tmpCombo = frmInfringementsTDCS.cmbLegislationType
            tmpSource = frmInfringementsTDCS.lstInfringements
        Else
            tmpCombo = frmInfringements.cmbLegislationType
            tmpSource = frmInfringements.lstInfringements
        End If

        'cmbLegislationType aufbauen
        Dim s As String
        ' Items are copied in the source order, so the SelectedIndex copied further down points at
        ' the same entry.
        For Each s In tmpCombo.Items
            Me.cmbLegislationType.Items.Add(s)
        Next

        'Infringements lesen
        Me.lstInfringements.Items.Clear()
        Dim Item As ListViewItem
        For Each Item In tmpSource.Items
            ' Each item is cloned because a ListViewItem can belong to only one ListView at a
            ' time, and the source form keeps its own items.
            Me.lstInfringements.Items.Add(Item.Clone)
        Next

        'Index aktuell wählen
        If DataSource = DataSourceType.TDCS Then
            ' Setting the index raises cmbLegislationType_SelectedIndexChanged, which runs the
            ' description lookup once.
            Me.cmbLegislationType.SelectedIndex = frmInfringementsTDCS.cmbLegislationType.SelectedIndex
        Else
            Me.cmbLegislationType.SelectedIndex = frmInfringements.cmbLegislationType.SelectedIndex
        End If

        'Sprachen
        If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\Language") Then
            Dim d As String
            ' Each subfolder name becomes a language entry, and the one equal to strLanguage is
            ' shown as current.
            For Each d In My.Computer.FileSystem.GetDirectories(Application.StartupPath & "\Language")
                Me.cmbLanguage.Items.Add(My.Computer.FileSystem.GetDirectoryInfo(d).Name)
                If strLanguage = My.Computer.FileSystem.GetDirectoryInfo(d).Name Then
                    Me.cmbLanguage.Text = strLanguage
                End If
            Next

            ' With no match, the first language is chosen, and that selection fills lstDocuments
            ' through cmbLanguage_SelectedIndexChanged.
            If Me.cmbLanguage.Items.Count > 0 And Me.cmbLanguage.SelectedIndex = -1 Then Me.cmbLanguage.SelectedIndex = 0
        End If

        If DataSource = DataSourceType.TDCS Then
            Me.ToolTip1.Active = frmInfringementsTDCS.ToolTip1.Active
        Else
            Me.ToolTip1.Active = frmInfringements.ToolTip1.Active
        End If

    End Sub
    Private Sub lstInfringements_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstInfringements.SelectedIndexChanged
        Me.txtDescription.Text = ""
        ' With no infringement selected, the description stays blank.
        If GetSelectedListIndex(Me.lstInfringements) = -1 Then Exit Sub
        Dim x As Integer = GetSelectedListIndex(Me.lstInfringements)
        Dim num As Integer = -1

        ' "13" or an empty tag leave num at -1, so the filter asks for Type=-1. Any other tag (the
        ' TDCS rules) uses the item's list position, which is also its Infringement.Type.
        Select Case Me.lstInfringements.Items(x).Tag
            ' For example, tag "2" gives num 4, and tags "3" through "8" all give 3.
            Case "S" : num = 1
            Case "S" : num = 1
            Case "S" : num = 1
            Case "1" : num = 2 '1
            Case "2" : num = 4 '2
            Case "3" : num = 3 '3
            Case "4" : num = 3 '4
            Case "5" : num = 3 '5
            Case "6" : num = 3 '6
            Case "7" : num = 3 '7
            Case "8" : num = 3 '8
            Case "11" : num = 5 '11
            Case "12" : num = 5 '12
            Case "13"
            Case ""
            ' Any other tag uses the list position. A tag "X" at position 7 therefore gives the
            ' filter "Type=7".
            Case Else : num = x
        End Select

        ' The filter string is "Type=" followed by num, for example "Type=4".
        Dim foundRows() As DataRow = dsLegislation.Tables("Legislation").Select("Type=" & num & _
        IIf(Me.cmbLegislationType.Text = Translate("StVO", ""), "", "") & "")

        If foundRows.Length > 0 Then
            ' Only the first matching row is used, and a DBNull value in the current language
            ' column leaves the box empty.
            If Not IsDBNull(foundRows(0).Item(strLanguage)) Then Me.txtDescription.Text = foundRows(0).Item(strLanguage)
        End If

    End Sub

    Private Sub cmbLegislationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLegislationType.SelectedIndexChanged
        ' Changing the type reruns the lookup, so the description matches the current combination.
        Call lstInfringements_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub cmbLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLanguage.SelectedIndexChanged
        ' The list is cleared first, so switching languages never mixes in files from the previous
        ' folder.
        Me.lstDocuments.Items.Clear()
        If Me.cmbLanguage.SelectedIndex > -1 Then
            If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\Language\" & Me.cmbLanguage.Text) Then
                Dim lvitem As ListViewItem
                Dim File As String
                For Each File In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Language\" & Me.cmbLanguage.Text)
                    ' "Guide.pdf" is stored as "Guide" with subitem ".pdf". The open handler joins
                    ' the two to rebuild the path.
                    lvitem = New ListViewItem(System.IO.Path.GetFileNameWithoutExtension(File))
                    lvitem.SubItems.Add(System.IO.Path.GetExtension(File))

                    Me.lstDocuments.Items.Add(lvitem)
                Next
            End If
        End If
    End Sub

    Private Sub lstDocuments_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstDocuments.MouseDoubleClick
        ' A double-click opens every selected document, not only the one clicked.
        Call btnOpenDocument_Click(sender, e)
    End Sub

    Private Sub lstDocuments_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDocuments.SelectedIndexChanged

    End Sub

    Private Sub btnOpenDocument_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenDocument.Click
        Me.Cursor = Cursors.WaitCursor

        Dim item As ListViewItem
        For Each item In Me.lstDocuments.SelectedItems
            ' Files deleted since the list was filled are skipped without a message.
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Language\" & Me.cmbLanguage.Text & "\" & item.Text & item.SubItems(1).Text) Then
                Try
                    Process.Start(Application.StartupPath & "\Language\" & Me.cmbLanguage.Text & "\" & item.Text & item.SubItems(1).Text)
                Catch ex As Exception
                    ' A launch failure is shown with the file name as the title, and the loop goes
                    ' on with the next selected file.
                    MsgBox(ex.Message, MsgBoxStyle.Critical, item.Text & item.SubItems(1).Text)
                End Try
            End If
        Next

        ' The cursor is reset after the loop, because each launch error is caught inside it.
        Me.Cursor = Cursors.Default
    End Sub
End Class
