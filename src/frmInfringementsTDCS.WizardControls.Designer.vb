Partial Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabWizard As System.Windows.Forms.TabControl
    Friend WithEvents tabSites As System.Windows.Forms.TabPage
    Friend WithEvents tabDrivers As System.Windows.Forms.TabPage
    Friend WithEvents lblSitesFind As System.Windows.Forms.Label
    Friend WithEvents txtSitesFind As System.Windows.Forms.TextBox
    Friend WithEvents lstSites As System.Windows.Forms.ListView
    Friend WithEvents colSitesName As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstDrivers As System.Windows.Forms.ListView
    Friend WithEvents colDriversName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversSite As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversFirstActivity As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversLastActivity As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversHasActivity As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversClose As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversCompDR As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversCompWR As System.Windows.Forms.ColumnHeader
    Friend WithEvents tabVehicles As System.Windows.Forms.TabPage
    Friend WithEvents tabReports As System.Windows.Forms.TabPage
    Friend WithEvents tabInfringements As System.Windows.Forms.TabPage
    Friend WithEvents tabEvents As System.Windows.Forms.TabPage
    Friend WithEvents lstReports As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstVehicles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstInfringements As System.Windows.Forms.ListView
    Friend WithEvents colInfringementsDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents colInfringementsAbbr As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstEventsFaults As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents btnReportsSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReportsSelectNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip3 As System.Windows.Forms.MenuStrip
    Friend WithEvents btnSitesSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSitesSelectNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSitesDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip4 As System.Windows.Forms.MenuStrip

End Class
