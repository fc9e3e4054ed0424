' Renders one shift as a 24-hour bar chart in a picture box and reports which activity bar the
' mouse is over. SetShift, the infringement display setters and every resize call DrawGraph.
' DrawGraph paints a fresh bitmap from the shift's activities, its daily rest and the chosen
' infringement overlays, then swaps that bitmap into picMain. It also records each activity's
' rectangle in drawing order, so the mouse-move handler can map a pointer position back to a
' 1-based activity number. The axis starts at the first activity's hour and spans 1440 minutes, so
' anything on a later date is placed after that day's midnight.
Option Explicit On 

Imports System.Drawing.Drawing2D

Public Class ShiftGraph

    ''' <summary>
    ''' Minutes between labelled axis ticks; DrawGraph divides 1440 by it to get the tick count, so
    ''' it must be positive.
    ''' </summary>
    Private intDisplayBlockOfMinutes As Integer = 60
    ''' <summary>
    ''' Minute of day at the left edge of the axis, reset by each DrawGraph to the first activity's
    ''' start rounded down to the hour.
    ''' </summary>
    Private intDisplayMinutesFrom As Integer = 0
    ''' <summary>
    ''' Date of the first activity; items that start on a later date are positioned after this day's
    ''' midnight.
    ''' </summary>
    Private datDisplayFrom As Date
    Private blnDisplayInfringementDailyDriving As Boolean = False
    Private blnDisplayInfringementSecurityBreak As Boolean = False
    Private blnDisplayInfringementDailyRest As Boolean = False
    Private strText As String
    Private DrawShift As Shift

    ''' <summary>
    ''' One Rectangle per activity in the order of DrawShift.Activities, so 1-based index i here
    ''' identifies activity i for the mouse-move handler.
    ''' </summary>
    Private colActivityRectangles As Collection = New Collection
    ''' <summary>
    ''' Last index raised through MouseOverActivity, or -1 before any, so the event fires only when
    ''' the pointer reaches a different bar.
    ''' </summary>
    Private intLastMouseOverActivity As Integer = -1

    Public Event MouseOverActivity(ByVal ActivityNumber As Integer)

    Public Sub DrawGraph()

        If IsNothing(DrawShift) Then
            Exit Sub
        End If

        ' A Bitmap needs positive dimensions, and very small sizes are skipped entirely.
        If picMain.Width < 5 Or picMain.Height < 5 Then
            Exit Sub
        End If

        Dim bmp As New Bitmap(picMain.Width, picMain.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim fntCaption As New Font(Me.Font.FontFamily, Me.Font.Size + 2, FontStyle.Bold, GraphicsUnit.Point)

        Dim sizeF As SizeF = g.MeasureString(strText, fntCaption)
        Dim intLen2 As Integer = CInt(sizeF.Width)

        g.DrawString(strText, fntCaption, Brushes.Black, CSng((Me.Width / 2) - (intLen2 / 2)), 2)
        fntCaption.Dispose()

        ' Needs at least one activity, because the first one anchors both the date and the hour of
        ' the axis.
        datDisplayFrom = CDate(DrawShift.Activities(1).StartDate)
        intDisplayMinutesFrom = RoundToHour(DrawShift.Activities(1).StartTime)

        ' Spreads 1440 minutes over the width minus a 10-pixel margin on each side; for example, a
        ' width of 1460 gives 1.0 pixel per minute.
        Dim dblPixelsPerMinute As Double = (Me.Width - 20) / 1440

        Dim colorColor As Color
        Dim colorBStroke As Color
        Dim brsBrush As Brush
        Dim intY As Integer

        Dim blnJustBeforeMidnight As Boolean = False

        colActivityRectangles = New Collection

        For Each a As Activity In DrawShift.Activities

            ' Bar height encodes the type: rest is 5% of the height, availability 20%, work 35%,
            ' and driving and unknown 50%. Every bar grows upward from the axis line.
            Select Case a.Type
                Case Activity.ActivityType.DailyRest
                    intY = CInt(Me.Height / 2 * 0.1)
                Case Activity.ActivityType.Availability
                    intY = CInt(Me.Height / 2 * 0.4)
                Case Activity.ActivityType.Work
                    intY = CInt(Me.Height / 2 * 0.7)
                Case Activity.ActivityType.Driving
                    intY = CInt(Me.Height / 2)
                Case Activity.ActivityType.Unknown
                    intY = CInt(Me.Height / 2)
            End Select

            colorColor = Activity.ActivityColor(a.Type)

            If a.Type <> Activity.ActivityType.Unknown Then
                brsBrush = New SolidBrush(colorColor)
            Else
                brsBrush = New System.Drawing.Drawing2D.HatchBrush(HatchStyle.WideDownwardDiagonal, colorColor, Color.White)
            End If

            ' Example at 1 pixel per minute with the axis from minute 480: a start at minute 500
            ' gives x = 10 + 20 = 30, and minute 30 on the next date gives 10 + 960 + 30 = 1000.
            Dim intFrom As Integer = CInt(10 + ((a.StartTime - intDisplayMinutesFrom) * dblPixelsPerMinute))
            If a.StartDate > datDisplayFrom Then
                intFrom = CInt(10 + ((1440 - intDisplayMinutesFrom) * dblPixelsPerMinute) + (a.StartTime * dblPixelsPerMinute))
            End If

            g.FillRectangle(brsBrush, intFrom, Me.Height - Me.FontHeight - 4 - intY, CInt(a.Duration * dblPixelsPerMinute), intY)
            brsBrush.Dispose()

            ' Stores the same rectangle that was filled, so hit-testing matches what is shown,
            ' including Unknown bars.
            colActivityRectangles.Add(New Rectangle(intFrom, Me.Height - Me.FontHeight - 4 - intY, CInt(a.Duration * dblPixelsPerMinute), intY))

            ' After a displayed Daily Driving infringement has been seen, every later Driving
            ' activity in this loop gets a black hatch over its whole bar, because the flag is not
            ' reset during the call.
            If blnJustBeforeMidnight And a.Type = Activity.ActivityType.Driving Then
                colorBStroke = Color.Black
                Using hbDriving As New System.Drawing.Drawing2D.HatchBrush(HatchStyle.BackwardDiagonal, colorBStroke, colorColor)
                    g.FillRectangle(hbDriving, intFrom, Me.Height - Me.FontHeight - 4 - intY, CInt(a.Duration * dblPixelsPerMinute), intY)
                End Using
            End If

            For Each i As Infringement In a.Infringements

                Dim blnDisplayInfringement As Boolean = False
                ' Type is compared with the index of the list item found by that text in
                ' frmInfringements; if the Security Break test below also matches, its white
                ' stroke replaces the black one.
                If blnDisplayInfringementDailyDriving And i.Type = modInfringements.ListViewItemIndex(frmInfringements.lstInfringements, "Daily Driving") Then
                    colorBStroke = Color.Black
                    blnDisplayInfringement = True
                    blnJustBeforeMidnight = True
                End If
                If blnDisplayInfringementSecurityBreak And i.Type = modInfringements.ListViewItemIndex(frmInfringements.lstInfringements, "Security Break") Then
                    colorBStroke = Color.White
                    blnDisplayInfringement = True
                End If

                If blnDisplayInfringement Then

                    Dim intFromI As Integer = CInt(10 + ((i.StartTime - intDisplayMinutesFrom) * dblPixelsPerMinute))
                    If i.StartDate > datDisplayFrom Then
                        intFromI = CInt(10 + ((1440 - intDisplayMinutesFrom) * dblPixelsPerMinute) + (i.StartTime * dblPixelsPerMinute))
                    End If

                    ' The overlay runs from the infringement's start to the end of its activity,
                    ' not across the whole bar.
                    Dim intLenI As Integer = CInt((a.EndTime - i.StartTime) * dblPixelsPerMinute)

                    Using hbInfringement As New System.Drawing.Drawing2D.HatchBrush(HatchStyle.BackwardDiagonal, colorBStroke, colorColor)
                        g.FillRectangle(hbInfringement, intFromI, Me.Height - Me.FontHeight - 4 - intY, intLenI, intY)
                    End Using
                End If

            Next i

        Next a

        ' The daily rest is drawn after all activities, in light green at rest height, so it
        ' covers any activity bar in the same span.
        If Not IsNothing(DrawShift.DailyRest) Then

            colorColor = Color.LightGreen
            intY = CInt(Me.Height / 2 * 0.1)
            brsBrush = New SolidBrush(colorColor)

            Dim intFrom As Integer = CInt(10 + ((DrawShift.DailyRest.StartTime - intDisplayMinutesFrom) * dblPixelsPerMinute))
            If DrawShift.DailyRest.StartDate > datDisplayFrom Then
                intFrom = CInt(10 + ((1440 - intDisplayMinutesFrom) * dblPixelsPerMinute) + (DrawShift.DailyRest.StartTime * dblPixelsPerMinute))
            End If

            g.FillRectangle(brsBrush, intFrom, Me.Height - Me.FontHeight - 4 - intY, CInt(DrawShift.DailyRest.Duration * dblPixelsPerMinute), intY)
            brsBrush.Dispose()

            If blnDisplayInfringementDailyRest = True Then

                For Each i As Infringement In DrawShift.DailyRest.Infringements

                    ' Only infringements whose Type is 5 are hatched, starting at the infringement
                    ' and lasting the rest's full duration.
                    If i.Type = 5 Then
                        colorBStroke = Color.Black

                        Dim intFromI As Integer = CInt(10 + ((i.StartTime - intDisplayMinutesFrom) * dblPixelsPerMinute))
                        If i.StartDate > datDisplayFrom Then
                            intFromI = CInt(10 + ((1440 - intDisplayMinutesFrom) * dblPixelsPerMinute) + (i.StartTime * dblPixelsPerMinute))
                        End If

                        Using hbRest As New System.Drawing.Drawing2D.HatchBrush(HatchStyle.BackwardDiagonal, colorBStroke, colorColor)
                            g.FillRectangle(hbRest, intFromI, Me.Height - Me.FontHeight - 4 - intY, CInt(DrawShift.DailyRest.Duration * dblPixelsPerMinute), intY)
                        End Using

                    End If
                Next i
            End If
        End If

        ' Axis baseline: the bars stand directly on it and the time labels sit below it.
        g.DrawLine(Pens.Black, 10, Me.Height - Me.FontHeight - 4, Me.Width - 10, Me.Height - Me.FontHeight - 4)

        ' Example: blocks of 60 give 24 ticks, and at width 1460 the spacing is CInt(1440 / 24) =
        ' 60 pixels.
        Dim intMajorTicks As Integer = CInt(1440 / intDisplayBlockOfMinutes)
        Dim sngMinorTick As Single = CInt(((Me.Width - 20) / intMajorTicks))

        Dim dblPixel As Double = 10

        ' Both bounds are inclusive, so one more tick than intMajorTicks is drawn (25 for hourly
        ' blocks), and the last tick lands at the right margin.
        For intMinute As Integer = intDisplayMinutesFrom To intDisplayMinutesFrom + 1440 Step intDisplayBlockOfMinutes

            g.DrawLine(Pens.Black, CInt(dblPixel), Me.Height - Me.FontHeight - 4, CInt(dblPixel), Me.Height - Me.FontHeight - 8)

            ' Minutes past 1440 are wound back a day for the label; for example, starting from
            ' 480, minute 1500 is labelled as 60.
            sizeF = g.MeasureString(GetTimeString(CInt(IIf(intMinute <= 1440, intMinute, intMinute - 1440))), Me.Font)
            intLen2 = CInt(sizeF.Width)

            Dim lngLeft As Integer = CInt(dblPixel - (intLen2 / 2))
            ' The first and last labels are shifted inward instead of being centred on their
            ' ticks, so they stay inside the control.
            If intMinute = intDisplayMinutesFrom Then lngLeft = CInt(dblPixel - 5)
            If intMinute = intDisplayMinutesFrom + 1440 Then lngLeft = CInt(dblPixel - intLen2 + 5)

            g.DrawString(GetTimeString(CInt(IIf(intMinute <= 1440, intMinute, intMinute - 1440))), Me.Font, Brushes.Black, lngLeft, Me.Height - Me.FontHeight - 2)

            dblPixel += sngMinorTick
            ' Spacing is rounded, so the running position can drift past the right margin; the
            ' clamp holds the final tick at the edge.
            If dblPixel > Me.Width - 10 Then dblPixel = Me.Width - 10

        Next intMinute

        g.Dispose()
        ' The new bitmap is assigned before the old one is disposed, so the picture box never
        ' holds a disposed image.
        Dim imgOld As Image = picMain.Image
        picMain.Image = bmp
        If Not IsNothing(imgOld) Then imgOld.Dispose()

    End Sub

    '#########################################################################################################################################

    Private Function RoundToHour(ByVal Time As Integer) As Integer

        ' Steps down one minute at a time to a multiple of 60, so 485 becomes 480; any time below
        ' 60 returns 0.
        Dim intReturn As Integer = 0

        If Time >= 60 Then
            Do While Time Mod 60 <> 0
                Time -= 1
            Loop
            intReturn = Time
        End If

        Return intReturn

    End Function

    '#########################################################################################################################################

    Public Property DisplayBlockOfMinutes() As Integer
        Get
            Return intDisplayBlockOfMinutes
        End Get
        Set(ByVal Value As Integer)
            ' No redraw happens here, unlike the infringement setters, so the new spacing appears
            ' on the next DrawGraph.
            intDisplayBlockOfMinutes = Value
        End Set
    End Property

    Public Property Caption() As String
        Get
            Return strText
        End Get
        Set(ByVal value As String)
            strText = value
        End Set
    End Property

    Public Property DisplayInfringementDailyDriving() As Boolean
        Get
            Return blnDisplayInfringementDailyDriving
        End Get
        Set(ByVal Value As Boolean)
            blnDisplayInfringementDailyDriving = Value
            ' Each display flag setter redraws immediately so the overlay appears or disappears at
            ' once.
            Me.DrawGraph()
        End Set
    End Property

    Public Property DisplayInfringementSecurityBreak() As Boolean
        Get
            Return blnDisplayInfringementSecurityBreak
        End Get
        Set(ByVal Value As Boolean)
            blnDisplayInfringementSecurityBreak = Value
            DrawGraph()
        End Set
    End Property

    Public Property DisplayInfringementDailyRest() As Boolean
        Get
            Return blnDisplayInfringementDailyRest
        End Get
        Set(ByVal Value As Boolean)
            blnDisplayInfringementDailyRest = Value
            DrawGraph()
        End Set
    End Property


    '#########################################################################################################################################

    Public Sub SetShift(ByVal S As Shift)
        DrawShift = S
        ' Redraws at once; passing Nothing makes DrawGraph return early, so the previous image
        ' stays visible.
        DrawGraph()

    End Sub

    Private Sub ShiftGraph_Resize(ByVal Sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        DrawGraph()
    End Sub

    '#########################################################################################################################################

    Public Sub Clear()
        ' Paints only the visible surface and leaves picMain.Image in place, so the next repaint
        ' shows the last graph again.
        Dim g As Graphics = picMain.CreateGraphics
        g.Clear(Color.White)
        g.Dispose()

    End Sub

    Private Sub picMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMain.MouseMove
        ' The first containing rectangle wins. A pointer outside every bar leaves the last index
        ' unchanged, so moving back onto that same bar raises nothing.
        For i As Integer = 1 To colActivityRectangles.Count
            If colActivityRectangles.Item(i).Contains(e.X, e.Y) Then
                If intLastMouseOverActivity <> i Then
                    RaiseEvent MouseOverActivity(i)
                End If
                intLastMouseOverActivity = i
                Exit Sub
            End If
        Next i

    End Sub
End Class
