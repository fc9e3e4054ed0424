Partial Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents lblChart As System.Windows.Forms.Label
    Friend WithEvents udChart As System.Windows.Forms.NumericUpDown
    Friend WithEvents gpbShifts As System.Windows.Forms.GroupBox
    Friend WithEvents tabActivitiesShifts As System.Windows.Forms.TabControl
    Friend WithEvents tabShifts As System.Windows.Forms.TabPage
    Friend WithEvents cmbShiftsFilter As System.Windows.Forms.ComboBox
    Friend WithEvents lstActivities As System.Windows.Forms.ListView
    Friend WithEvents colActivitiesNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents colActivitiesName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colActivitiesStartDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colActivitiesStartTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents colActivitiesEndTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents colActivitiesDuration As System.Windows.Forms.ColumnHeader
    Friend WithEvents colActivitiesOneDriver As System.Windows.Forms.ColumnHeader
    Friend WithEvents colActivitiesInfringements As System.Windows.Forms.ColumnHeader
    Friend WithEvents colActivitiesParts As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblShift As System.Windows.Forms.Label
    Friend WithEvents udShift As System.Windows.Forms.NumericUpDown
    Friend WithEvents tabShiftsTotal As System.Windows.Forms.TabPage
    Friend WithEvents lstShiftsTotal As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tabActivities As System.Windows.Forms.TabPage
    Friend WithEvents lstActivitiesAll As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tabKmCheck As System.Windows.Forms.TabPage
#End Region

End Class
