' Declares part of a DevExpress dialog for a graph report: editor controls for a date range, a
' data source choice and a last-year button, plus the private state the dialog keeps. The date
' fields all start at today and the three result flags at "-none-", so they hold defined values
' until other code of the class changes them. Disposal releases the component container before the
' base form.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.Utils.Extensions
Imports EvvotraFTP.Protocol


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgDRGraphReport

    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dtpFinalDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpInitialDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents radgroupDataSource As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents cbtLastYear As DevExpress.XtraEditors.SimpleButton


    'CLASS MEMBERS
    Public flgVesselItemStamp As String
    ''' <summary>
    ''' Both date pairs start at today, so before any change the initial and final values are equal.
    ''' </summary>
    Private datInitialDateTime As Date = Date.Today
    Private datFinalDateTime As Date = Date.Today
    Private datDateBegin As Date = Date.Today
    Private datDateEnd As Date = Date.Today
    Private flagDataSource As String = ""
    Private flagGroupingResult As String = "-none-"
    Private flagSubrangeResult As String = "-none-"
    Private flagCompareResult As String = "-none-"
    Private strSubrangeFrom As String = ""
    Private strSubrangeTo As String = ""
    ''' <summary>
    ''' The lists are created at declaration, so they start empty rather than Nothing.
    ''' </summary>
    Private colFuelsCollection As List(Of String) = New List(Of String)
    Private colOilsCollection As List(Of String) = New List(Of String)
    Private colCargosCollection As List(Of String) = New List(Of String)
    Private colPortsCollection As List(Of String) = New List(Of String)
    Private colMastersCollection As List(Of String) = New List(Of String)
    Private Vessel As clsVessel = New clsVessel(New clsVesselPathCollection())
    Private tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager()

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The check skips disposal when no container was ever assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form dispose even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
