Partial Class frmInfringements
    Inherits System.Windows.Forms.Form

    Friend WithEvents gpbEvaluatedBy As System.Windows.Forms.GroupBox
    Friend WithEvents cmbEvaluatedBy As System.Windows.Forms.ComboBox
    Friend WithEvents dsEvaluatedBy As System.Data.DataSet
    Friend WithEvents EvaluatedBy As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents colDriversClose As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversCompDR As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversCompWR As System.Windows.Forms.ColumnHeader
    Friend WithEvents optPeriodLastDays As System.Windows.Forms.RadioButton
    Friend WithEvents lblPeriodLastDays As System.Windows.Forms.Label
    Friend WithEvents udPeriodLastDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents colDriversFirstActivity As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversLastActivity As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversLastDownload As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkReportsAdditionalLanguage As System.Windows.Forms.CheckBox
    Friend WithEvents cmbReportsAdditionalLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents tabInfringementsEventsFaults As System.Windows.Forms.TabControl
    Friend WithEvents tabInfringements As System.Windows.Forms.TabPage
    Friend WithEvents tabEventsFaults As System.Windows.Forms.TabPage
    Friend WithEvents btnLegislation As System.Windows.Forms.Button
    Friend WithEvents optInfringementsNone As System.Windows.Forms.RadioButton
    Friend WithEvents optInfringementsSelected As System.Windows.Forms.RadioButton
    Friend WithEvents optInfringementsAll As System.Windows.Forms.RadioButton
    Friend WithEvents lstInfringements As System.Windows.Forms.ListView
    Friend WithEvents colInfringementsDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents colInfringementsAbbr As System.Windows.Forms.ColumnHeader
    Friend WithEvents optEventsFaultsNone As System.Windows.Forms.RadioButton
    Friend WithEvents optEventsFaultsSelected As System.Windows.Forms.RadioButton
    Friend WithEvents optEventsFaultsAll As System.Windows.Forms.RadioButton
    Friend WithEvents lstEventsFaults As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkShowHelp As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnCompanyDB As System.Windows.Forms.Button
    Friend WithEvents lblSitesFind As System.Windows.Forms.Label
    Friend WithEvents txtSitesFind As System.Windows.Forms.TextBox
    Friend WithEvents btnAssignDrivers As System.Windows.Forms.Button
    Friend WithEvents cmbAssignDriversCompanies As System.Windows.Forms.ComboBox
    Friend WithEvents chkAssignDrivers As System.Windows.Forms.CheckBox
    Friend WithEvents btnArchive As System.Windows.Forms.Button

End Class
