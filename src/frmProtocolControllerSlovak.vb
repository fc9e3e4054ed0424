' Declares part of a Windows Forms class: a database path taken from a setting read for all users,
' an OleDb connection, a Hashtable of drivers, and public flags, dates and a count, plus the
' constructor and the designer's Dispose override.
#Region "Imports"

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Data.OleDb


#End Region 'Imports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProtocolControllerSlovak
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Read once per instance while the fields initialize, before the constructor body runs; CType
    ''' converts the returned setting to String.
    ''' </summary>
    Private DBProtocols As String = CType(GetSettingAllUsers("SettingsSlovak", "Settings", "DBProtocols"), String)
    Private cnDBProtocols As OleDbConnection

    Private Drivers As New Hashtable
    Private SelectedDriver As Driver

    Public blnNovy As Boolean = True
    Public blnUlozeny As Boolean = False

    Public datObdobieOd As Date
    Public datObdobieDo As Date
    Public intPocetZmien As Integer

#End Region ' Declarations

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if disposing the component container
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents optSk As System.Windows.Forms.RadioButton

End Class
