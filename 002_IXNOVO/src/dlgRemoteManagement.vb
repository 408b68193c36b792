' Declares the controls and data fields of a DevExpress dialog form and releases its component
' container when the form is disposed. It holds check boxes, load and save file dialogs, layout
' panels, labels and a separator, plus a public command field and a private vessel list.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports MySql.Data.MySqlClient
Imports System.IO.Compression
Imports EvvotraFTP

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class dlgRemoteManagement
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if releasing the component
        ' container throws.
        Try
            ' Components are released only on an explicit dispose, when disposing is True, not
            ' from a finalizer, and only when a container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any handler declared with a Handles clause on these controls receive their
    ''' events, and it rebinds if the field is replaced.
    ''' </summary>
    Friend WithEvents chkConfigureSystemCommon As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkConfigureSystemServers As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkConfigureSystemSynchronization As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkConfigureVesselEngines As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkConfigureVesselMiscellaneous As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkUpdateConfigurationOnAllStation As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dlgLoadRemoteCommand As OpenFileDialog
    Friend WithEvents dlgSaveRemoteCommand As SaveFileDialog
    Friend WithEvents dlgLoadHelpFile As OpenFileDialog
    Friend WithEvents chkSynchronizeArchiveExportData As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl

    ''' <summary>
    ''' This field is public so callers can set or read the command object directly. It is Nothing
    ''' until assigned.
    ''' </summary>
    Public RemoteCommand As clsRCRemoteCommand

    ''' <summary>
    ''' The field is private and starts as Nothing, because this declaration gives it no value.
    ''' </summary>
    Private VesselsList As clsVesselList

End Class
