''' <summary>
''' Registry names and text constants shared by the forms.
''' </summary>
Module GlobalVar
    ' Per-user settings: GetSetting / SaveSetting(application, section, ...)
    Public Const REGISTRY_COMPANY_NAME As String = "Infringements"
    Public Const APPLICATION_NAME As String = "Settings"
    Public Const gc_strAppRegistryKey As String = "Infringements"
    Public Const gc_strAppRegistrySection As String = "Settings"
    Public Const REG_KEY As String = "Infringements"
    Public Const REG_PROGRAM As String = "Settings"
    Public Const regAppTitle As String = "Infringements"
    Public Const AppName As String = "Infringements"
    Public Const sAppName As String = "Infringements"

    ' TIS Compact 3.0 driver activity files
    Public Const AppCompactTIS30Reg As String = "Application Products\TISCompact"
    Public Const AppCompactTIS30SubKeyDriversActivity As String = "DriversActivity"
    Public Const AppCompactTIS30DriversActivity As String = "\DriversActivity"
    Public Const AppCompactTIS30DriverActivitySFX As String = ".txt"

    ' Daily rest decisions (dsDR, written by frmDailyRests)
    Public Const TABLEID_DRIVER_DAILYRESTS As String = "DR"
    Public Const DBID_DAILYRESTACTIVITY_UDRSYSTEMNO_COLUMN As String = "[Driver ID]"
    Public Const DBID_DAILYRESTACTIVITY_STARTDATE_COLUMN As String = "[Start Date]"
    Public Const DBID_DAILYRESTACTIVITY_STARTTIME_COLUMN As String = "[Start Time]"
    Public Const DBID_DAILYRESTACTIVITY_ISDAILYREST_COLUMN As String = "Daily Rest"

    ' Tags of lstInfringements items
    Public Const InfringementDailyDriving As String = "Daily Driving"
    Public Const InfringementSecurityBreak As String = "Security Break"
    Public Const InfringementDailyRest As String = "Daily Rest"

    ' Separator of the "KeyNo : DriverID" style list tags
    Public Const chrTagSeparator As String = " : "

    ' Boolean literals for SQL Server bit columns
    Public Const TrueCharacter As String = "1"
    Public Const FalseCharacter As String = "0"
End Module
