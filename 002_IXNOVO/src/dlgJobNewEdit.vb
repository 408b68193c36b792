' Partial form class whose Dispose releases the designer component container. Its constructor
' takes a job, its vessel, an open mode and a caller tag, and stores them in fields. It then
' builds a ghost job from the vessel's two connection strings and sets the spell checker culture
' from the vessel's database language.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Internal
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Scrolling
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraReports.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class dlgJobNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel3 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents chkIsActiveJob As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtNotes As DevExpress.XtraEditors.MemoEdit

    Private flagLoadingData As Boolean

    Public flagCanClose As Boolean
    Public flagOpenMode As String
    Public flagOpenFrom As String
    Public flagComponentChanged As Boolean
    Private Vessel As clsVessel
    Public JobEdited As clsMAJob
    Private JobEditedGhost As clsMAJob
    Public WorkOrderHeaderNew As clsWOWorkOrderHeader
    Public WorkOrderItemNew As clsWOWorkOrderItem

    Public Sub New(ByRef relJobEdited As clsMAJob, ByVal relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String)
        ' Set True before the designer controls are built and not cleared anywhere in this
        ' constructor, so it is still True when construction ends.
        flagLoadingData = True
        InitializeComponent()
        flagCanClose = False
        ' relVessel must not be Nothing, because every branch below reads its connection strings
        ' or status.
        Vessel = relVessel
        JobEdited = relJobEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
        ' As in RefreshData: in Edit mode the ghost is a second copy of the job, otherwise an empty job.
        If flagOpenMode = "Edit" Then
            ' The Edit ghost is loaded by the edited job's ItemStamp, so JobEdited must not be
            ' Nothing here or this line throws.
            JobEditedGhost = New clsMAJob(JobEdited.ItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
        Else
            JobEditedGhost = New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
        End If
        ' Only "Polish" and "English" are matched; any other language leaves the culture of
        ' SpellCheckerPOL unchanged.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                SpellCheckerPOL.Culture = New Globalization.CultureInfo("pl-PL")
            Case "English"
                SpellCheckerPOL.Culture = New Globalization.CultureInfo("en-US")
        End Select
    End Sub

End Class
