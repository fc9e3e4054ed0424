Option Strict Off
Option Explicit On
Imports Infringements.clsReports
Imports Infringements.GlobalVar
Imports CrystalDecisions.Shared
Imports System.Security.Permissions

Partial Public Class frmInfringements
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
	
	
	
#End Region

End Class
