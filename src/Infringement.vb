''' <summary>
''' Holds one detected infringement: its kind as an index into an infringements list, its start as a
''' date plus a minute of the day, its length in minutes, and the activity and legislation it
''' belongs to. The end date and time are derived by rolling the start minute plus the duration over
''' 1440-minute days. The kind index becomes a legislation code through the Tag of the matching list
''' item, and that code drives the abbreviation, the sign and the regulation lookup. Regulation text
''' is read from an XML file in the startup folder on each lookup call.
''' </summary>
Class Infringement
    ''' <summary>
    ''' The type of infringement
    ''' </summary>
    Public Type As Integer
    Public StartDate As Date
    ''' <summary>
    ''' Minutes after midnight, in the range 0 to 1439, since the end properties wrap at 1440.
    ''' </summary>
    Public StartTime As Integer
    Public Duration As Integer
    Public Duration2 As Integer
    Public Comment As String
    Public Description As String = "" ' the description of the infringement
    Public Activity As Activity
    Public LegislationType As Shift.LegislationType

    ''' <summary>
    ''' Returns the enddate
    ''' </summary>
    Public ReadOnly Property EndDate() As Date
        Get
            Dim tmpEndDate As Date = Me.StartDate
            ' Example: StartTime 1380 (23:00) plus Duration 120 gives 1500, so the loop adds one
            ' day and leaves 60; longer durations add one day per pass.
            Dim tmpEndTime As Integer = Me.StartTime + Me.Duration
            While tmpEndTime >= 1440
                tmpEndDate = tmpEndDate.AddDays(1)
                tmpEndTime -= 1440
            End While
            Return tmpEndDate
        End Get
    End Property

    ''' <summary>
    ''' Returns the end time
    ''' </summary>
    Public ReadOnly Property EndTime() As Integer
        Get
            ' Same wrap as EndDate without moving the date, so 1500 gives 60; this keeps EndTime
            ' and EndDate in step.
            Dim tmpEndTime As Integer = Me.StartTime + Me.Duration
            While tmpEndTime >= 1440
                tmpEndTime -= 1440
            End While
            Return tmpEndTime
        End Get
    End Property

    ''' <summary>
    ''' The code (Tag) of this infringement's rule in the TDCS infringements list.
    ''' </summary>
    Public ReadOnly Property Group() As String
        Get
            ' Reads the Tag from the TDCS form's list, so Type must be a valid index there; an
            ' out-of-range index throws.
            Return CStr(frmInfringementsTDCS.lstInfringements.Items.Item(Me.Type).Tag)
        End Get
    End Property

    ''' <summary>
    ''' No return type is declared, so the value comes back as Object; a Tag not listed below, such
    ''' as "2.13" or "3.2", gives an empty string.
    ''' </summary>
    Public ReadOnly Property TextAbbr()
        Get
            'get the abbreviated text
            Dim strToReturn As String = ""
            ' convert index of infringement to part of legislation
            Select Case frmInfringements.lstInfringements.Items.Item(Me.Type).Tag
                Case "2.1"
                    strToReturn = Translate("DR", "")
                Case "2.2"
                    strToReturn = Translate("DI", "")
                Case "2.3"
                    strToReturn = Translate("ED", "")
                Case "2.4"
                    strToReturn = Translate("WTW", "")
                Case "2.5"
                    strToReturn = Translate("DE", "")
                Case "2.6"
                    strToReturn = Translate("CD", "")
                Case "2.7"
                    strToReturn = Translate("BR", "")
                Case "2.8"
                    strToReturn = Translate("TCR", "")
                Case "2.9"
                    strToReturn = Translate("AB", "")
                Case "2.10"
                    strToReturn = Translate("11-Hour", "")
                Case "2.11"
                    strToReturn = Translate("14-Hour", "")
                Case "2.12"
                    strToReturn = Translate("Fatigue", "")
                Case "2.14"
                    strToReturn = Translate("BDR", "")
                Case "2.15"
                    strToReturn = Translate("BI", "")
                Case "3.1"
                    strToReturn = Translate("AR", "")
            End Select
            Return strToReturn
        End Get
    End Property

    ''' <summary>
    ''' gets the sign that represents this infringement
    ''' </summary>
    Public ReadOnly Property Sign() As String
        Get
            ' Delegates to the shared function so the sign can also be found from a bare index
            ' without an instance.
            Return Me.InfringementSign(Me.Type)
        End Get
    End Property

    ''' <summary>
    ''' Codes 2.1 to 2.9 map to "&lt;" and 2.14, 2.15, 3.1 and 3.2 map to "&gt;"; any other code
    ''' gives an empty string.
    ''' </summary>
    Public Shared Function InfringementSign(ByVal InfringementIndex As Integer) As String
        Dim strToReturn As String = ""
        Select Case CStr(frmInfringements.lstInfringements.Items.Item(InfringementIndex).Tag)
            Case "2.1", "2.2", "2.3", "2.4", "2.5", "2.6", "2.7", "2.8", "2.9"
                strToReturn = "<"
            Case "2.14", "2.15", "3.1", "3.2"
                strToReturn = ">"
        End Select
        Return strToReturn
    End Function

    ''' <summary>
    ''' Builds a regulation key from the legislation type and the code's position, then returns that
    ''' row's text in the given Language column.
    ''' </summary>
    Public Shared Function InfringementRegulationAbbr(ByVal InfringementNumber As Integer, ByVal Language As String, Optional ByVal LegislationType As Integer = 0, Optional ByVal bln561 As Boolean = False) As Object
        'add explanations
        Dim Explanation As String = ""
        Dim ds As New DataSet
        ' When the XML file is absent, the lookup is skipped and the explanation stays empty.
        If System.IO.File.Exists(Application.StartupPath & "\Regulations.XML") Then
            ds.ReadXml(Application.StartupPath & "\Regulations.XML", XmlReadMode.ReadSchema)
            Dim abbr As String = ""
            ' In the basic version, ORD is handled as ORDDerivation, so the "ART. 44" key form is
            ' built.
            If BasicVersion = True And LegislationType = Shift.LegislationType.ORD Then LegislationType = Shift.LegislationType.ORDDerivation
            ' Replaces the list index with the code's zero-based position; for example, Tag "2.4"
            ' gives 3, so under AETR the key is "ARTICLE 7 (3)"; codes not listed keep the
            ' original index.
            Select Case frmInfringements.lstInfringements.Items.Item(InfringementNumber).Tag
                Case "2.1"
                    InfringementNumber = 0
                Case "2.2"
                    InfringementNumber = 1
                Case "2.3"
                    InfringementNumber = 2
                Case "2.4"
                    InfringementNumber = 3
                Case "2.5"
                    InfringementNumber = 4
                Case "2.6"
                    InfringementNumber = 5
                Case "2.7"
                    InfringementNumber = 6
                Case "2.8"
                    InfringementNumber = 7
                Case "2.9"
                    InfringementNumber = 8
                Case "2.10"
                    InfringementNumber = 9
                Case "2.11"
                    InfringementNumber = 10
                Case "2.12"
                    InfringementNumber = 11
                Case "2.14"
                    InfringementNumber = 12
                Case "2.15"
                    InfringementNumber = 13
                Case "3.1"
                    InfringementNumber = 14
            End Select
            ' Any other legislation type leaves abbr empty, so the filter below looks for Abbr=''.
            Select Case LegislationType
                Case Shift.LegislationType.AETR, Shift.LegislationType.ORD
                    If bln561 = True Then
                        abbr = "ARTICLE 6 (" & InfringementNumber & ")"
                    Else
                        abbr = "ARTICLE 7 (" & InfringementNumber & ")"
                    End If
                Case Shift.LegislationType.ORDDerivation
                    abbr = "ART. 44(" & InfringementNumber & ")"
            End Select
            ' DataTable.Select filters the Infringement table, and only the first matching row is
            ' used.
            Dim drInfringements() As DataRow = ds.Tables("Infringement").Select("Abbr='" & abbr & "'")
            If drInfringements.Length > 0 Then
                ' Language must name a column of that table; a DBNull cell leaves the explanation
                ' empty.
                If Not IsDBNull(drInfringements(0).Item(Language)) Then Explanation = drInfringements(0).Item(Language) 'get description
            End If
        End If
        ' At this point InfringementNumber holds the remapped position, and the Count check keeps
        ' the list lookup within range.
        If bln462 = True And Explanation <> "" Then
            Explanation = "PAR. 1 "
            If InfringementNumber < frmInfringements.lstInfringements.Items.Count Then
                Select Case frmInfringements.lstInfringements.Items.Item(InfringementNumber).Tag
                    Case "2.1"
                        Explanation = "(e) abbr"
                    Case "2.2"
                        Explanation = "(f) abbr"
                    Case "2.4"
                        Explanation = "(g) abbr"
                End Select
            End If
        End If
        Return Explanation
    End Function

End Class
