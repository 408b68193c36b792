' Declares the fields of the document manager form, built on DevExpress controls: filter combo
' boxes, check boxes, a banded grid band and a group control. It also holds the form's shared
' state, which includes loading and filter flags, the caller flags, a vessel object, a dataset and
' two date ranges. The constructor runs InitializeComponent, and Dispose releases the component
' container before disposing the base form.
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraExport.Helpers
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraScheduler.Commands
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Data
Imports IXNOVO.PrivilegesManager
Imports IXNOVO.clsPrivileges
Imports IXNOVO.DocsManager
Imports System.Drawing.Imaging
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDocumentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the components throws. The
        ' container is only disposed when disposing is True, meaning an explicit Dispose call and
        ' not finalization.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents gridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkIsExpiryDate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIsActiveOnly As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbDocName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDocRefNo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDocDescription As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDocKeywords As DevExpress.XtraEditors.ComboBoxEdit

    Public flgVesselItemStamp As String
    Public flagLoadingData As Boolean
    Dim flagLastFilter As String
    ''' <summary>
    ''' Public fields keep their defaults unless a caller sets them: flagOpenFrom is "Voyager" and
    ''' flagIsRemoteSelect is False.
    ''' </summary>
    Public flagOpenFrom As String = "Voyager"
    Public flagIsRemoteSelect As Boolean = False
    ''' <summary>
    ''' Each form instance builds its own vessel, wrapping a new empty path collection.
    ''' </summary>
    Public Vessel As New clsVessel(New clsVesselPathCollection)

    ''' <summary>
    ''' Each form instance starts with an empty dataset of its own.
    ''' </summary>
    Dim dsDocs As New DataSet
    ''' <summary>
    ''' All four DateTime fields are set when the instance is created. The general and expiry ranges
    ''' therefore start with equal ends until they are changed.
    ''' </summary>
    Dim datInitialDateTime As DateTime = DateTime.Now
    Dim datFinalDateTime As DateTime = DateTime.Now
    Dim datInitialExpiryDateTime As DateTime = DateTime.Now
    Dim datFinalExpiryDateTime As DateTime = DateTime.Now

End Class
