' Declares part of a DevExpress form: designer-created controls for a CII year list, a simulation
' button and two ETS menu items, plus form-level state such as a registry key, selected stamps, a
' clsDR and a clsDRCII with its year.
Imports System.ComponentModel
Imports DevExpress.Utils.CommonDialogs.Internal
Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraExport
Imports DevExpress.XtraRichEdit.Export
Imports DevExpress.XtraSplashScreen
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmVessel
Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables"

    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, and assigning a new object moves those
    ''' handlers to it.
    ''' </summary>
    Friend WithEvents IMLGAUGE As DevExpress.Utils.ImageCollection
    Friend WithEvents cmbCIIYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbtCIISymulation As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents mnuETSPhaseinData As ToolStripMenuItem
    Friend WithEvents mnuETSReport As ToolStripMenuItem
#End Region


    Private regKey As Microsoft.Win32.RegistryKey
    ''' <summary>
    ''' Defaults to False until assigned.
    ''' </summary>
    Private regvalDRDisplayDeletedDR As Boolean

    Public flagVScroll As System.Windows.Forms.Control

    Public flagDRItemStampSelected As String
    Public flagSelectedMonitoringItemStamp As String

    ''' <summary>
    ''' Public so other code can read or replace it, and Nothing until assigned.
    ''' </summary>
    Public DailyReport As clsDR

    Private CIIAttained As clsDRCII
    ''' <summary>
    ''' Year kept alongside CIIAttained, and 0 until assigned.
    ''' </summary>
    Private flagCIIYear As Integer


End Class
