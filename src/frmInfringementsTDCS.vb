' Declares the window's form-level state, builds its controls when constructed, and releases its
' component container when disposed.
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports NPlot
Imports Infringements.PublicFunctions

Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Dim blnFilledData As Boolean = True
    Dim dsEventsFaults As New DataSet
    Dim blnfWaitCancel As Boolean = False

    Public ShowDailyRest As Boolean = True
    Dim dsReps As New dsReports
    Private intReportID As Integer = 0
    Private intDriverGroupID As Integer = 0
    Dim datReportFrom As Date
    Dim datReportTo As Date

    ''' <summary>
    ''' Created once per form instance, before the constructor body runs.
    ''' </summary>
    Private lvwColumnSorter As ListViewColumnSorter = New ListViewColumnSorter()

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose passes True, and components may be Nothing, so both are checked
        ' before disposing it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always runs, so the base form is released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub
End Class
