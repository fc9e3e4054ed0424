Option Strict On
Option Explicit On 

''' <summary>
''' Holds a site's ID and name; Drivers and Vehicles start empty.
''' </summary>
Public Class Site
    Public ID As Integer
    Public Name As String
    Public Drivers As New Collection
    Public Vehicles As New Collection
    ' Evaluated pages whose warnings frmReport flags; nothing adds pages yet.
    Public Pages As New Collection

    ' The site's drivers whose daily rests frmDailyRests asks about
    Public Activities As New Collection

    Public Sub New(ByVal SiteID As Integer, ByVal SiteName As String)

        ID = SiteID
        Name = SiteName

    End Sub

    Public ReadOnly Property NumberOfDrivers() As Integer
        Get
            Return Drivers.Count
        End Get
    End Property

    ''' <summary>
    ''' Driver Index (1-based) of this site.
    ''' </summary>
    Public ReadOnly Property Driver(ByVal Index As Integer) As Driver
        Get
            Return CType(Drivers(Index), Driver)
        End Get
    End Property

    ''' <summary>
    ''' Where the drivers' activities were read from.
    ''' </summary>
    Public ReadOnly Property ActivityDataSource() As String
        Get
            Return DataSource.ToString
        End Get
    End Property

    ''' <summary>
    ''' True when an activity of driver Index is out of scope.
    ''' </summary>
    Public Function IsDriverOutOfScope(ByVal Index As Integer) As Boolean
        For Each A As Activity In Driver(Index).Activities
            If A.OutOfScope Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' True when driver Index has a weekday without activities in the period.
    ''' </summary>
    Public Function IsDriverAbsent(ByVal Index As Integer) As Boolean
        Return Driver(Index).HaveFreeDays()
    End Function
End Class
