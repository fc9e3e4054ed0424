Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a report window in frmReports for each checked report the evaluation holds data for.
    ''' </summary>
    Friend Sub ShowCheckedReports()
    End Sub
End Class
