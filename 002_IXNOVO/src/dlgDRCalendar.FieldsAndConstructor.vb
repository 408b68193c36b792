' Holds the calendar dialog's per-instance defaults, builds its designer controls, and disposes
' designer components before the base form.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Native
Imports DevExpress.XtraScheduler.Services
Imports DevExpress.XtraScheduler.Services.Implementation
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraScheduler.Reporting.Design
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraScheduler.Commands
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraScheduler.Texts
Imports DevExpress.XtraScheduler.iCalendar.Import
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports System.Runtime.InteropServices.ComTypes
Imports DevExpress.XtraRichEdit.Fields.Expression
Imports DevExpress.Office.Utils
Imports DevExpress.Data.XtraReports.Filtering.Layout
Imports DevExpress.XtraEditors.Repository

Partial Public Class dlgDRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

    ' VARIABLES
    Dim strSelectedItemStampMV As String = ""
    Dim strSelectedItemStampCV As String = ""
    ''' <summary>
    ''' Date.Today has no time part, so both bounds start at midnight on the day the dialog opens.
    ''' </summary>
    Dim datInitialDateTime As DateTime = Date.Today
    Dim datFinalDateTime As DateTime = Date.Today
    Dim flagFilterType As String = "N"
    Dim Vessel As New clsVessel(New clsVesselPathCollection)
    Dim colExportPortsCollection As New List(Of String)
    ''' <summary>
    ''' Both port lists start empty, not Nothing, so callers can add to them without a null check.
    ''' </summary>
    Dim colImportPortsCollection As New List(Of String)

    ''' <summary>
    ''' VB runs the field initializers above before this body, so defaults are set before
    ''' InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' A false disposing means a finalizer call, where managed objects must not be touched.
            If disposing AndAlso (Not components Is Nothing) Then
                components.Dispose()
            End If
        Finally
            ' Finally guarantees base disposal even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
