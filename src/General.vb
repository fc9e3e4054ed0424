''' <summary>
''' Registry names of frmInfringements' saved choices.
''' </summary>
Module General
    Public Const strCompanyName As String = "Infringements"
    Public Const strApplicationTitle As String = "Infringements"
    Public Const strCustomPeriodPrefix As String = "CustomPeriod"
End Module
