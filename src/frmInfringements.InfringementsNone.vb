' Handles checking the none option by unchecking the profile option and passing lstInfringements
' to ListSelectNone.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmInfringements
	Inherits System.Windows.Forms.Form

    Private Sub optInfringementsNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optInfringementsNone.CheckedChanged
        ' CheckedChanged also fires on unchecking, so only the checked change does anything.
        If optInfringementsNone.Checked Then
            optInfringementsProfile.Checked = False
            blnFilledData = False
            ListSelectNone(Me.lstInfringements)
            ' blnFilledData is False only during the ListSelectNone call.
            blnFilledData = True
        End If
    End Sub
End Class
