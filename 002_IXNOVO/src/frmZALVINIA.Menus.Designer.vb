Partial Class frmZALVINIA
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents TSSmenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuGeneral As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCommonManagers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVessels As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUsers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPositions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAccessDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuLogout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDailyReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sbarStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents itmUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuTasks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuForum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTasksManagers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTasksLayoutsManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTasksGroupsManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPorts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmTestMode As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents itmInternetConnection As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents timInternetConnection As System.Windows.Forms.Timer
    Friend WithEvents mnuDocuments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSynchronization As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmDBSystem As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ftpFTP As Evvotra.EvvotraFTP
    Friend WithEvents mnuHelpIndex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConfigurationManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultLookAndFeelZALVINIA As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents EventControl As DevExpress.XtraBars.Alerter.AlertControl
    Friend WithEvents imlButtons As System.Windows.Forms.ImageList
    Friend WithEvents mnuNewEvents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmNewEvents As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuTasksScenariosManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMaintenanceInventoryManagers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptimizer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGeneralDepartmentsManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConsumablesManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConsumablesGroupsManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCurrencyRatesManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuComponents As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents DocumentsManagersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumentsGroupsManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumentsLocations As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SharedDictionaryStorageZALVINIA As DevExpress.XtraSpellChecker.SharedDictionaryStorage
    Friend WithEvents mnuComponentsTypesManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDevicesManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StyleControllerZALVINIA As DevExpress.XtraEditors.StyleController
End Class
