' Designer-side part of a Windows Forms form: the constructor builds its controls, Dispose
' releases the designer's component container, and the class also holds a list view column sorter
' and the selected driver.
Imports System.Drawing.Printing
Imports System.Data.OleDb

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEvaluationDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run here, before any control field is used, or those fields remain
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on explicit disposal, and only if one exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form disposes in every case.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblChartSpeed As System.Windows.Forms.Label
    Friend WithEvents btnChartSpeedPrint As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblUTC As System.Windows.Forms.Label
    Friend WithEvents colActivitiesOneDriver As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' Each form instance gets its own sorter.
    ''' </summary>
    Private lvwColumnSorter As ListViewColumnSorter = New ListViewColumnSorter

    Public SelectedDriver As Driver
End Class
