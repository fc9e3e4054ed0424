''' <summary>
''' Registry names of frmInfringementsTDCS' options and saved choices.
''' </summary>
Module CustomFunctions
    ''' <summary>
    ''' Same text as the literal application and section names that OverlappingActivities passes to
    ''' GetSetting for ActivityOverlapTolerance. That call does not use these constants, so changing
    ''' either value here would not move that setting along with the others.
    ''' </summary>
    Public Const ApplicationName As String = "Infringements"
    Public Const RegKey_ApplicationOptions As String = "Options"
    Public Const RegKey_ApplicationOptions_DefaultWizard As String = "DefaultWizard"
    Public Const RegKey_ApplicationOptions_DefaultReport As String = "DefaultReport"
    Public Const RegKey_ApplicationOptions_DefaultStats As String = "DefaultStats"
    Public Const RegKey_ApplicationOptions_DefaultDrivers As String = "DefaultDrivers"
    Public Const RegKey_ApplicationOptions_DefaultLegislation As String = "DefaultLegislation"
    ''' <summary>
    ''' Several constants hold key text that differs from their own names, as here and on the next
    ''' line. The stored text is what gets written and read, so editing a value leaves settings
    ''' saved under the old key unread.
    ''' </summary>
    Public Const RegKey_ApplicationOptions_UTC As String = "TimeZoneUTC"
    Public Const RegKey_ApplicationOptions_ShowAETR As String = "DisplayAETRSelection"
    Public Const RegKey_ApplicationOptions_DontCountPoints As String = "DontCountPoints"
    Public Const RegKey_ApplicationOptions_ShowHelp As String = "ShowHelp"
    Public Const RegKey_ApplicationOptions_MinimumOverspeed As String = "MinimumOverspeed"
    Public Const RegKey_ApplicationOptions_ImmediateSpeed As String = "ImmediateSpeed"
    Public Const RegKey_ApplicationOptions_ImmediateSpeedAmount As String = "ImmediateSpeedAmount"
    Public Const RegKey_ApplicationOptions_ImmediateSpeedTime As String = "ImmediateSpeedTime"
    Public Const RegKey_ApplicationOptions_ImmediateSpeedTimeMinutes As String = "ImmediateSpeedTimeMinutes"
    Public Const RegKey_UserSettings As String = "UserSettings"
    Public Const RegKey_LastSelectedItems As String = "LastSelectedItems"
    Public Const RegKey_CurrentCourtSummons As String = "CurrentCourtSummons"
    Public Const RegKey_WindowState As String = "FormState"
    Public Const Registry_EvaluationUser As String = "EvaluationUser"
    Public Const strRegistryLastPeriod As String = "LastPeriod"
    Public Const strRegistryLastIndFrom As String = "LastIndividualFrom"
    Public Const strRegistryLastIndTo As String = "LastIndividualTo"
End Module
