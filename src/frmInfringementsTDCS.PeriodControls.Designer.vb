Partial Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents chkUTC As System.Windows.Forms.CheckBox
    Friend WithEvents gpbPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents udPeriodYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents udPeriodMonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPeriodLastDays As System.Windows.Forms.Label
    Friend WithEvents udPeriodLastDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents optPeriodLastDays As System.Windows.Forms.RadioButton
    Friend WithEvents dtpPeriodIndividualTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpPeriodIndividualFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPeriodIndividualTo As System.Windows.Forms.Label
    Friend WithEvents lblPeriodIndividualFrom As System.Windows.Forms.Label
    Friend WithEvents optPeriodIndividual As System.Windows.Forms.RadioButton
    Friend WithEvents optPeriodMonth As System.Windows.Forms.RadioButton
    Friend WithEvents cmbPeriodType As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents chkUTCVehicles As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents udPeriodYearVehicles As System.Windows.Forms.NumericUpDown
    Friend WithEvents udPeriodMonthVehicles As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents udPeriodLastDaysVehicles As System.Windows.Forms.NumericUpDown
    Friend WithEvents optPeriodLastDaysVehicles As System.Windows.Forms.RadioButton
    Friend WithEvents dtpPeriodIndividualToVehicles As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpPeriodIndividualFromVehicles As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optPeriodIndividualVehicles As System.Windows.Forms.RadioButton
    Friend WithEvents optPeriodMonthVehicles As System.Windows.Forms.RadioButton
    Friend WithEvents cmbPeriodTypeVehicles As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lblNoDriverReport As System.Windows.Forms.Label
    Friend WithEvents lblNoVehicleReport As System.Windows.Forms.Label
    Friend WithEvents btnCompanies As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnProtocol As System.Windows.Forms.ToolStripMenuItem
End Class
