' Declares the fields and controls of a Windows Forms window, along with its constructor and
' disposal. The constructor runs InitializeComponent, which gives the WithEvents control fields
' their instances. Until then those fields are Nothing, so any code that touches them must run
' after construction. The private fields start with fixed defaults: Boolean flags, zeroed IDs, and
' an empty DataSet and Collection. The rest of the class shares these as state.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
Imports System.Globalization.CultureInfo
Imports Microsoft.Win32
Imports System.Security.Principal
Imports System.ComponentModel
Imports Infringements.Enums

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInfringements
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers run before the constructor body calls InitializeComponent, so a sorter
    ''' instance already exists when any list view is wired to it.
    ''' </summary>
    Private lvwColumnSorter As ListViewColumnSorter = New ListViewColumnSorter
    ''' <summary>
    ''' The wait-cancel flag starts False while the filled-data flag below starts True, so code that
    ''' reads them before any assignment sees those opposite defaults.
    ''' </summary>
    Private blnfWaitCancel As Boolean = False
    Private blnFilledData As Boolean = True
    ''' <summary>
    ''' Starts as a DataSet with no tables, so readers must not assume any table exists until
    ''' something fills it.
    ''' </summary>
    Private dsEventsFaults As New DataSet
    Private ShowTDCSInfringements As Boolean = True
    ''' <summary>
    ''' Created empty at construction; as a VB Collection its indexes are 1-based.
    ''' </summary>
    Private ShowTDCSReports As New Collection
    ''' <summary>
    ''' This is the only Public field among these, so code outside the class can switch it; it
    ''' defaults to True.
    ''' </summary>
    Public ShowDailyRest As Boolean = True

    ''' <summary>
    ''' A new typed dataset is created per form instance, so two open windows never share its rows.
    ''' </summary>
    Private dsReps As New dsReports
    ''' <summary>
    ''' Both IDs start at zero, and the two report dates hold the default Date value until assigned,
    ''' so a range check made before assignment compares against that default.
    ''' </summary>
    Dim intReportID As Integer = 0
    Dim intDriverGroupID As Integer = 0
    Dim datReportFrom As Date
    Dim datReportTo As Date

    ''' <summary>
    ''' InitializeComponent must run before anything uses the controls; without it every WithEvents
    ''' field stays Nothing and no Handles-bound event procedure is attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so managed objects are released only
        ' then; components stays Nothing when the designer adds nothing that needs the container,
        ' hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the base form always gets its own cleanup.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these visible across the assembly, and WithEvents means assigning a new control
    ''' to a field moves its Handles-clause wiring to that instance; sites, drivers, reports and
    ''' vehicles each pair a list view with All, Selected and None radio buttons.
    ''' </summary>
    Friend WithEvents gpbSites As System.Windows.Forms.GroupBox
    Friend WithEvents lstSites As System.Windows.Forms.ListView
    Friend WithEvents optSitesNone As System.Windows.Forms.RadioButton
    Friend WithEvents optSitesSelected As System.Windows.Forms.RadioButton
    Friend WithEvents optSitesAll As System.Windows.Forms.RadioButton
    Friend WithEvents optDriversNone As System.Windows.Forms.RadioButton
    Friend WithEvents optDriversSelected As System.Windows.Forms.RadioButton
    Friend WithEvents optDriversAll As System.Windows.Forms.RadioButton
    Friend WithEvents lstDrivers As System.Windows.Forms.ListView
    Friend WithEvents gpbInfringements As System.Windows.Forms.GroupBox
    Friend WithEvents gpbPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents optPeriodMonth As System.Windows.Forms.RadioButton
    Friend WithEvents dtpPeriodIndividualTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpPeriodIndividualFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPeriodIndividualTo As System.Windows.Forms.Label
    Friend WithEvents lblPeriodIndividualFrom As System.Windows.Forms.Label
    Friend WithEvents optPeriodIndividual As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents colSitesName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversSite As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversHasActivity As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents gpbReports As System.Windows.Forms.GroupBox
    Friend WithEvents optReportsNone As System.Windows.Forms.RadioButton
    Friend WithEvents optReportsSelected As System.Windows.Forms.RadioButton
    Friend WithEvents optReportsAll As System.Windows.Forms.RadioButton
    Friend WithEvents lstReports As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnInfringementsSaveToProfile As System.Windows.Forms.Button
    Friend WithEvents optInfringementsProfile As System.Windows.Forms.RadioButton
    Friend WithEvents cmbInfringementsProfile As System.Windows.Forms.ComboBox
    Friend WithEvents btnEvaluationDetails As System.Windows.Forms.Button
    Friend WithEvents tabDriversVehicles As System.Windows.Forms.TabControl
    Friend WithEvents tabDrivers As System.Windows.Forms.TabPage
    Friend WithEvents tabVehicles As System.Windows.Forms.TabPage
    Friend WithEvents chkInternationalCarriageOfPassengers As System.Windows.Forms.CheckBox
    Friend WithEvents optVehiclesAll As System.Windows.Forms.RadioButton
    Friend WithEvents lstVehicles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents colVehicleLastDownload As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents optVehiclesSelected As System.Windows.Forms.RadioButton
    Friend WithEvents optVehiclesNone As System.Windows.Forms.RadioButton
    Friend WithEvents gpbDriversVehicles As System.Windows.Forms.GroupBox
    Friend WithEvents cmbLegislationType As System.Windows.Forms.ComboBox
    Friend WithEvents lblLegislationType As System.Windows.Forms.Label
    Friend WithEvents chkDontCountPoints As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisplayAETRSelection As System.Windows.Forms.CheckBox
    Friend WithEvents btnControllerSlovakProtocol As System.Windows.Forms.Button
    Friend WithEvents btnControllerSlovakProtocolDB As System.Windows.Forms.Button
    Friend WithEvents btnDeleteDriver As System.Windows.Forms.Button
    Friend WithEvents btnAddDriver As System.Windows.Forms.Button
    Friend WithEvents btnRefreshDrivers As System.Windows.Forms.Button
    Friend WithEvents picTISCompact As System.Windows.Forms.PictureBox
    Friend WithEvents btnInfringementsPlus As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents picTDCS As System.Windows.Forms.PictureBox
    Friend WithEvents btnInfringementsDrivers As System.Windows.Forms.Button
    Friend WithEvents optDriversClose As System.Windows.Forms.RadioButton
    Friend WithEvents btnReportsDB As System.Windows.Forms.Button
    Friend WithEvents udPeriodYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents udPeriodMonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents optDriversStandard As System.Windows.Forms.RadioButton
    Friend WithEvents chkUTC As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetailedList As System.Windows.Forms.CheckBox

End Class
