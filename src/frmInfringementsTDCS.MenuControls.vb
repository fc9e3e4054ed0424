' Declares the controls and components used by the frmInfringementsTDCS form. They include
' select-all and select-none menu items for the driver, vehicle, infringement and fault lists,
' toolbar combo boxes for report, wizard, driver and legislation types, and a status strip with a
' progress bar and timer. Also declared are evaluation options, image lists and legend labels.
' Every field is declared WithEvents, so a Handles clause elsewhere in the class binds to whatever
' instance the field currently holds.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports NPlot
Imports System.Xml.XPath


Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Select-all and select-none items come in pairs, one pair each for drivers, vehicles,
    ''' infringements and faults.
    ''' </summary>
    Friend WithEvents btnDriversSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDriversSelectNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip5 As System.Windows.Forms.MenuStrip
    Friend WithEvents btnVehiclesSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnVehiclesSelectNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip6 As System.Windows.Forms.MenuStrip
    Friend WithEvents btnInfringementsSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnInfringementsSelectNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip7 As System.Windows.Forms.MenuStrip
    Friend WithEvents btnFaultsSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFaultsSelectNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReportsDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnLegislation As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These type selectors are ToolStripComboBox items, so they live inside a strip rather than
    ''' directly on the form.
    ''' </summary>
    Friend WithEvents cmbReportsType As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cmbWizardType As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cmbDriversType As System.Windows.Forms.ToolStripComboBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so tmrStatus handlers can update the
    ''' status label and progress bar without marshalling.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tmrStatus As System.Windows.Forms.Timer
    Friend WithEvents cmbLegislationType As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents chkDisplayAETRSelection As System.Windows.Forms.CheckBox
    Friend WithEvents chkDontCountPoints As System.Windows.Forms.CheckBox
    Friend WithEvents cmbEvaluatedBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkReportsAdditionalLanguage As System.Windows.Forms.CheckBox
    Friend WithEvents cmbReportsAdditionalLanguage As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Being WithEvents, the EvaluatedBy table's events such as RowChanged can also be handled
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents dsEvaluatedBy As System.Data.DataSet
    Friend WithEvents EvaluatedBy As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents tabEvaluation As System.Windows.Forms.TabPage
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblUTC As System.Windows.Forms.Label
    ''' <summary>
    ''' There are five legend labels, one each for unknown, break, passive, active and driving.
    ''' </summary>
    Friend WithEvents lblLegendUnknown As System.Windows.Forms.Label
    Friend WithEvents lblLegendBreak As System.Windows.Forms.Label
    Friend WithEvents lblLegendPassive As System.Windows.Forms.Label
    Friend WithEvents lblLegendActive As System.Windows.Forms.Label
    Friend WithEvents lblLegendDriving As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning a new PictureBox to one of these fields detaches its Handles-bound handlers from
    ''' the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox

End Class
