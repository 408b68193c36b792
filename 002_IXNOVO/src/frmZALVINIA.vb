Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports DevExpress.Charts.Model
Imports DevExpress.LookAndFeel
Imports DevExpress.Pdf.Native.BouncyCastle.Crypto.Engines
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraScheduler
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.IO.File
Imports DevExpress.CodeParser
Imports DevExpress.Office.Utils
Imports DevExpress.Utils.VisualEffects
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraTreeList.Nodes
Imports Evvotra.Tools.Localization
Imports Evvotra.Tools.Localization.Controls

''' <summary>
''' The main frame form
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmZALVINIA
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuAutomationCodesManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZALVINIATabbedMdiManager As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Friend WithEvents mnuLatestVersionOverview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents timNewVersion As System.Windows.Forms.Timer
    Friend WithEvents mnuRemoteManagement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents timRemoteCommands As System.Windows.Forms.Timer
    ''' <summary>
    ''' Form's assistant for localization
    ''' </summary>
    Friend WithEvents FormAssistantZALVINIA As DevExpress.XtraBars.FormAssistant
    ''' <summary>
    ''' Default ToolTip Controller
    ''' </summary>
    Friend WithEvents DefaultToolTipControllerZALVINIA As DevExpress.Utils.DefaultToolTipController
    ''' <summary>
    ''' Connection background worker
    ''' </summary>
    Friend WithEvents backwInternetConnection As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Shows text "Server Connection"
    ''' </summary>
    Friend WithEvents itmServerConnection As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Timer for checking connection with SQL server
    ''' </summary>
    Friend WithEvents timServerConnection As System.Windows.Forms.Timer
    ''' <summary>
    ''' Background worker for connection with SQL server
    ''' </summary>
    Friend WithEvents backwServerConnection As System.ComponentModel.BackgroundWorker
    Friend WithEvents mnuCheckForUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gboxEventsHeader As DevExpress.XtraEditors.GroupControl
    Friend WithEvents stpanEvents As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents timShowEvents As System.Windows.Forms.Timer
    Friend WithEvents sidepanEvents As DevExpress.XtraEditors.SidePanel
    Friend WithEvents memoMonit As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents mnuTransferLocations As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents backwGetEvents As System.ComponentModel.BackgroundWorker
    Friend WithEvents timGetEvents As System.Windows.Forms.Timer
    Friend WithEvents itmServerName As System.Windows.Forms.ToolStripStatusLabel
    Private ConnectionALIVE As System.Data.SqlClient.SqlConnection
    Public JobCopied As clsMAJob
    Public ComponentCopied As clsMAComponent

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only when disposing is True, meaning an explicit
            ' Dispose call. During finalization other managed objects may already be gone. The
            ' Nothing check covers a form that never created a component container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal sits in Finally so the form's own handles and child controls are still
            ' released when disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
