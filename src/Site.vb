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

    Public Sub New(ByVal SiteID As Integer, ByVal SiteName As String)

        ID = SiteID
        Name = SiteName

    End Sub
End Class
