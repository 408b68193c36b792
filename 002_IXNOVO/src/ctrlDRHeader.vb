' Holds the designer-managed half of a Windows Forms user control: its disposal override, the
' child controls, grid columns, dialogs and image collections it keeps as fields, and a few
' private state fields. Disposal releases the designer's component container before handing off to
' the base control. The control fields mix standard Windows Forms types with DevExpress editors,
' buttons, image collections and an Excel data source.
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ctrlDRHeader
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' Only dispose managed components on an explicit Dispose call. When disposing is False
            ' the call comes from finalization, and the container may also be Nothing if no
            ' component was ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base UserControl disposal releases the control's own resources, including its
            ' window handle, after the components are gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these fields, and Friend access
    ''' lets other code in the same assembly reach each control directly.
    ''' </summary>
    Friend WithEvents lblDailyDistance As Label
    Friend WithEvents lblFinalLon As Label
    Friend WithEvents lblFinalLat As Label
    Friend WithEvents lblInitialLon As Label
    Friend WithEvents lblInitialLat As Label
    Friend WithEvents dbgFuelTotal As DataGridView
    Friend WithEvents flpanFuels As FlowLayoutPanel
    Friend WithEvents flpanOils As FlowLayoutPanel
    Friend WithEvents dbgOilTotal As DataGridView
    Friend WithEvents lblDRDateEndCaption As Label
    Friend WithEvents dtpDRDateEnd As DateTimePicker
    Friend WithEvents lblDRDateEnd As Label
    ''' <summary>
    ''' Grid columns are kept as named fields, so code can refer to a column object directly instead
    ''' of looking it up by index or name.
    ''' </summary>
    Friend WithEvents OilName As DataGridViewTextBoxColumn
    Friend WithEvents TotalOil As DataGridViewTextBoxColumn
    Friend WithEvents GroupOil As DataGridViewTextBoxColumn
    Friend WithEvents DescriptionOil As DataGridViewTextBoxColumn
    Friend WithEvents FuelName As DataGridViewTextBoxColumn
    Friend WithEvents TotalFuel As DataGridViewTextBoxColumn
    Friend WithEvents MainEnginesFuel As DataGridViewTextBoxColumn
    Friend WithEvents AuxEnginesFuel As DataGridViewTextBoxColumn
    Friend WithEvents BoilerFuel As DataGridViewTextBoxColumn
    Friend WithEvents IncineratorFuel As DataGridViewTextBoxColumn
    Friend WithEvents OtherFuel As DataGridViewTextBoxColumn
    Friend WithEvents dbgGeneralOverview As DataGridView
    Friend WithEvents DRItemItemStamp As DataGridViewTextBoxColumn
    Friend WithEvents DRCount As DataGridViewTextBoxColumn
    Friend WithEvents DRItemType As DataGridViewLinkColumn
    Friend WithEvents DateFrom As DataGridViewTextBoxColumn
    Friend WithEvents DateTo As DataGridViewTextBoxColumn
    Friend WithEvents Remarks As DataGridViewTextBoxColumn
    Friend WithEvents provMessage As ErrorProvider
    Friend WithEvents provInformation As ErrorProvider
    Friend WithEvents cmbOnHireOffHire As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbChartererVoyageNo As ComboBox
    Friend WithEvents dlgLoadEconomizerCSV As OpenFileDialog
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents EconomizerExcelDataSource As DevExpress.DataAccess.Excel.ExcelDataSource
    Friend WithEvents imlStatusDX As DevExpress.Utils.ImageCollection
    Friend WithEvents tlpanpicDRStatusPicture As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents tlpanpicDREnablePicture As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents cbtNewOwnerVoyageNo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlExpandsDX As DevExpress.Utils.ImageCollection
    Friend WithEvents cbtNewChartererVoyageNo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCalculateDistance As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtExpandFuels As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtExpandOils As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtImportEconomizer As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEnginesReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOperateReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtTakeFromLastDR As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' These two flags are private and start as False; nothing in this part of the class sets them.
    ''' </summary>
    Private _DRIsSelected As Boolean
    Private _DRIsEdited As Boolean

    ''' <summary>
    ''' These references start as Nothing and stay that way until other code assigns them, so any
    ''' use must expect Nothing.
    ''' </summary>
    Private EconomizerDataMatrix As clsECODataMatrixItemList
    Private EconomizerDataColection As clsECODataColection
    Private MyVessel As frmVessel

End Class
