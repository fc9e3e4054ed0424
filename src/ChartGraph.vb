' Renders a Chart as a 24-hour circular dial: each activity becomes an arc on a ring chosen by its
' type, and selected infringements are laid over that ring as hatched arcs. The labels are then
' filled with the chart's driver, vehicle, dates, locations, odometer and distance. SetChart
' stores the chart and redraws it, and each DisplayInfringement setter also redraws, so a flag
' change shows at once. DrawGraph does nothing until a chart has been set. Clear resets the
' picture and labels but keeps the stored chart and flags.
Option Strict On

Public Class ChartGraph
    

#Region "Variables"
    ''' <summary>
    ''' These flags pick which infringement kinds DrawGraph overlays; setting them through the
    ''' properties below triggers a redraw.
    ''' </summary>
    Private blnDisplayInfringementDailyDriving As Boolean = False
    Private blnDisplayInfringementSecurityBreak As Boolean = False
    Private blnDisplayInfringementDailyRest As Boolean = False
    ''' <summary>
    ''' Set only by SetChart; while Nothing, DrawGraph exits at once.
    ''' </summary>
    Private DrawChart As Chart
#End Region

#Region "Draw Graph functions"
    Public Sub DrawGraph()
        If IsNothing(DrawChart) Then
            Exit Sub
        End If
        If picMain.Width < 5 Or picMain.Height < 5 Then Exit Sub
        ' Each redraw paints on a fresh copy of InitialImage, so arcs from earlier draws never
        ' pile up.
        Dim bmElementOriginal As New Bitmap(CType(picMain.InitialImage, Bitmap))
        Dim Graf As Graphics = Graphics.FromImage(bmElementOriginal)
        Graf.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        Dim intSize As Integer
        Dim rectGraph As Rectangle

        ' Becomes True once a daily-driving infringement is met and stays so for the rest of the
        ' loop, so only Driving activities processed after it get the full-length black hatch.
        Dim blnHayInfDriving As Boolean = False

        Dim clrPincel As Color
        Dim forma As Brush

        ' Each type gets its own ring: a smaller inset and a wider pen move it outward. Both sides
        ' of the rectangle use Width, so the ring is a circle. On a 400-pixel picture, Rest is
        ' 29,29,342,342 with a 2-pixel pen and Driving is 23,23,354,354 with a 14-pixel pen.
        ' Unknown shares the Driving ring.
        For Each objActivity As Activity In DrawChart.Activities
            Select Case objActivity.Type
                Case Activity.ActivityType.Rest
                    intSize = 2
                    rectGraph = New Rectangle(29, 29, picMain.Width - 58, picMain.Width - 58)
                Case Activity.ActivityType.Availability
                    intSize = 6
                    rectGraph = New Rectangle(27, 27, picMain.Width - 54, picMain.Width - 54)
                Case Activity.ActivityType.Work
                    intSize = 10
                    rectGraph = New Rectangle(25, 25, picMain.Width - 50, picMain.Width - 50)
                Case Activity.ActivityType.Driving
                    intSize = 14
                    rectGraph = New Rectangle(23, 23, picMain.Width - 46, picMain.Width - 46)
                Case Activity.ActivityType.Unknown
                    intSize = 14
                    rectGraph = New Rectangle(23, 23, picMain.Width - 46, picMain.Width - 46)
            End Select

            clrPincel = Activity.ActivityColor(objActivity.Type)
            ' Unknown activities are hatched with white so they stand apart from solid Driving
            ' arcs on the same ring.
            If Not objActivity.Type = Activity.ActivityType.Unknown Then
                forma = New SolidBrush(clrPincel)
            Else
                forma = New System.Drawing.Drawing2D.HatchBrush(Drawing2D.HatchStyle.WideDownwardDiagonal, clrPincel, Color.White)
            End If
            Dim pincel As New Pen(forma, intSize)
            ' An arc that passes 1440 minutes is split at midnight. For example, start 1380 with
            ' duration 120 draws 60 minutes to the end of the dial, then a second arc from minute
            ' 0 up to EndTime.
            If objActivity.StartTime + objActivity.OriginalDuration <= 1440 Then
                Graf.DrawArc(pincel, rectGraph, _
                  GetAngle(objActivity.StartTime), GetSweepAngle(objActivity.OriginalDuration))
                If blnHayInfDriving And objActivity.Type = Activity.ActivityType.Driving Then
                    Dim clrInfringement As Color = Color.Black
                    Dim pincelInfringement As New Pen(New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, clrInfringement, clrPincel), intSize)
                    Graf.DrawArc(pincelInfringement, rectGraph, _
                        GetAngle(objActivity.StartTime), GetSweepAngle(objActivity.OriginalDuration))
                End If
            Else
                Graf.DrawArc(pincel, rectGraph, GetAngle(objActivity.StartTime), GetSweepAngle(1440 - objActivity.StartTime))
                Graf.DrawArc(pincel, rectGraph, GetAngle(0), GetSweepAngle(objActivity.EndTime))
                If blnHayInfDriving And objActivity.Type = Activity.ActivityType.Driving Then
                    Dim clrInfringement As Color = Color.Black
                    Dim pincelInfringement As New Pen(New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, clrInfringement, clrPincel), intSize)
                    Graf.DrawArc(pincelInfringement, rectGraph, GetAngle(objActivity.StartTime), GetSweepAngle(1440 - objActivity.StartTime))
                    Graf.DrawArc(pincelInfringement, rectGraph, GetAngle(0), GetSweepAngle(objActivity.EndTime))
                End If
            End If
            For Each objInfringement As Infringement In objActivity.Infringements
                Dim blnInfringementFound As Boolean = False
                Dim clrInfringement As Color
                Dim intDuration As Integer = 0
                ' When the activity ends after the infringement starts, the overlay runs to the
                ' activity's end. Otherwise it wraps midnight using the infringement's own end:
                ' start 1400 and end 30 give 1440 - 1400 + 30 = 70 minutes.
                If objActivity.EndTime > objInfringement.StartTime Then
                    intDuration = objActivity.EndTime - objInfringement.StartTime
                Else
                    intDuration = 1440 - objInfringement.StartTime + objInfringement.EndTime
                End If
                ' Type is compared with the position of each infringement name in
                ' frmInfringements.lstInfringements. Only the first enabled, matching branch
                ' applies, so each infringement gets at most one overlay.
                If blnDisplayInfringementDailyDriving And objInfringement.Type = modInfringements.ListViewItemIndex(frmInfringements.lstInfringements, InfringementDailyDriving) Then
                    clrInfringement = Color.Black
                    blnInfringementFound = True
                    blnHayInfDriving = True
                ElseIf blnDisplayInfringementSecurityBreak And objInfringement.Type = modInfringements.ListViewItemIndex(frmInfringements.lstInfringements, InfringementSecurityBreak) Then
                    clrInfringement = Color.White
                    blnInfringementFound = True
                ElseIf blnDisplayInfringementDailyRest And objInfringement.Type = modInfringements.ListViewItemIndex(frmInfringements.lstInfringements, InfringementDailyRest) Then
                    clrInfringement = Color.Black
                    blnInfringementFound = True
                    ' A daily-rest overlay covers the whole original length of the activity
                    ' instead of the computed span.
                    intDuration = objActivity.OriginalDuration
                End If
                If blnInfringementFound Then
                    ' The hatch uses the infringement colour over the activity colour, at the
                    ' ring's pen width, so it replaces the ring's look along that stretch.
                    Dim pincelInfringement As New Pen(New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, clrInfringement, clrPincel), intSize)
                    If objInfringement.StartTime + intDuration <= 1440 Then
                        Graf.DrawArc(pincelInfringement, rectGraph, _
                        GetAngle(objInfringement.StartTime), GetSweepAngle(intDuration))
                    Else
                        Graf.DrawArc(pincelInfringement, rectGraph, _
                        GetAngle(objInfringement.StartTime), GetSweepAngle(1440 - objInfringement.StartTime))
                        Graf.DrawArc(pincelInfringement, rectGraph, GetAngle(0), GetSweepAngle(objInfringement.EndTime))
                    End If

                End If
            Next
        Next

        ' The label updates below run only when drawing reached this point.
        picMain.Image = bmElementOriginal

        lblDriver.Text = DrawChart.DriverName
        lblLocationStart.Text = DrawChart.StartLocation
        lblLocationFinal.Text = DrawChart.FinalLocation
        lblStartDate.Text = DrawChart.StartDate.ToShortDateString
        lblEndDate.Text = DrawChart.EndDate(True).ToShortDateString
        lblVehicle.Text = DrawChart.Vehicle
        lblOdoStart.Text = DrawChart.StartOdo
        lblOdoFinal.Text = DrawChart.FinalOdo
        lblDistance.Text = DrawChart.Distance

        ' DTCO chooses between the translated digital and analogue captions.
        If DrawChart.DTCO Then
            lblDigitalAnalogue.Text = Translate("labelDigital")
        Else
            lblDigitalAnalogue.Text = Translate("labelAnalogue")
        End If

    End Sub

    ''' <summary>
    ''' GDI+ measures angles clockwise from the positive x axis, so adding 180 puts midnight at the
    ''' left. Minute 360 gives 270, the top of the dial, and minute 720 gives 360, the right.
    ''' </summary>
    Private Function GetAngle(ByVal intMinutes As Integer) As Single
        Return 180 + GetSweepAngle(intMinutes)
    End Function
    ''' <summary>
    ''' 1440 minutes times 0.25 is exactly 360 degrees, one full turn per day.
    ''' </summary>
    Private Function GetSweepAngle(ByVal intMinutes As Integer) As Single
        ' Each degree represents 4 minutes.
        Return CType(intMinutes * 0.25, Single)
    End Function
#End Region

#Region "Properties"

    ''' <summary>
    ''' The setter redraws at once, so changing the flag updates the picture immediately.
    ''' </summary>
    Public Property DisplayInfringementDailyDriving() As Boolean
        Get
            Return blnDisplayInfringementDailyDriving
        End Get
        Set(ByVal value As Boolean)
            blnDisplayInfringementDailyDriving = value
            DrawGraph()
        End Set
    End Property

    Public Property DisplayInfringementSecurityBreak() As Boolean
        Get
            Return blnDisplayInfringementSecurityBreak
        End Get
        Set(ByVal value As Boolean)
            blnDisplayInfringementSecurityBreak = value
            DrawGraph()
        End Set
    End Property

    Public Property DisplayInfringementDailyRest() As Boolean
        Get
            Return blnDisplayInfringementDailyRest
        End Get
        Set(ByVal value As Boolean)
            blnDisplayInfringementDailyRest = value
            DrawGraph()
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Storing the chart and redrawing in one call keeps the picture and labels matched to the
    ''' current chart.
    ''' </summary>
    Public Sub SetChart(ByVal Ch As Chart)
        DrawChart = Ch
        DrawGraph()
    End Sub

    ''' <summary>
    ''' DrawChart and the display flags are left unchanged here, so a later property change redraws
    ''' the previous chart.
    ''' </summary>
    Public Sub Clear()
        picMain.Image = picMain.InitialImage
        lblDigitalAnalogue.Text = ""
        lblDriver.Text = ""
        lblLocationStart.Text = ""
        lblLocationFinal.Text = ""
        lblStartDate.Text = ""
        lblEndDate.Text = ""
        lblVehicle.Text = ""
        lblOdoStart.Text = ""
        lblOdoFinal.Text = ""
        lblDistance.Text = ""
    End Sub
End Class
