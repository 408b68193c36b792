' Declares the designer-managed buttons, labels and image collections of the ctrlDRItem user
' control, plus the private fields that hold its state. It holds declarations only and runs no
' logic of its own. Every field starts at its type's default value until some code assigns it.
Imports DevExpress.XtraSpellChecker.Parser
Imports DevExpress.XtraEditors.Repository
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting.Native.ExportOptionsPropertiesNames
Imports System.Data.Common
Imports DevExpress.XtraBars.Helpers
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils.DirectXPaint.Svg
Imports DevExpress.Utils.DirectXPaint
Imports DevExpress.Utils.Helpers
Imports System.Globalization.NumberStyles

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these buttons WithEvents lets Handles clauses bind to their Click events.
    ''' </summary>
    Friend WithEvents cbtFuelOnArrival As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtFuelOnDeparture As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDWTCarriedCheck As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Image collections and labels are Friend, so other code in the same assembly can reach them
    ''' as well as this control.
    ''' </summary>
    Friend WithEvents imlWeatherGeneralDX As DevExpress.Utils.ImageCollection
    Friend WithEvents lblMAWeatherGeneral As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDRItemCaption As DevExpress.XtraEditors.LabelControl
    Friend WithEvents imlItemPicturesDX As DevExpress.Utils.ImageCollection
    Friend WithEvents imlWindDirectionDX As DevExpress.Utils.ImageCollection
    Friend WithEvents lblMAWindDirection As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMAHullDirection As DevExpress.XtraEditors.LabelControl
    Friend WithEvents imlHullDirectionDX As DevExpress.Utils.ImageCollection

#Region "Private"

#End Region

#Region "Public"

#End Region

#Region "Properties"

    ''' <summary>
    ''' String fields start as Nothing and the Integer as 0 until assigned.
    ''' </summary>
    Private _DRItemItemStamp As String
    Private _DRItemQueue As Integer
    Private _DRIType As String
    Private _DRItemStatusView As String

    ''' <summary>
    ''' Every Boolean flag here starts as False, so a fresh control reports none of these states
    ''' until code sets them.
    ''' </summary>
    Private _DRItemIsSelected As Boolean
    Private _DRIsLoadingData As Boolean

    Private _DRItemIsEdited As Boolean
    Private _DRItemIsNew As Boolean

    ''' <summary>
    ''' These flags sit beside the overall edited and completed flags, and nothing in this class
    ''' keeps them in step.
    ''' </summary>
    Private _DRMAItemIsEdited As Boolean
    Private _DRCEItemIsEdited As Boolean
    Private _DRCOItemIsEdited As Boolean

    Private _DRItemIsCompleted As Boolean

    Private _DRItemMAIsCompleted As Boolean
    Private _DRItemCEIsCompleted As Boolean
    Private _DRItemCOIsCompleted As Boolean

    Private _DRItemLocation As String

    Private _DRDatabaseConnectionString As String
    Private _DRVesselIMONo As String


    ''' <summary>
    ''' These object references start as Nothing, so using them before assignment raises a
    ''' NullReferenceException.
    ''' </summary>
    Private MyVessel As frmVessel

    Private MyOwnerForm As System.Windows.Forms.Form

    Private PortsLocalList As clsPortLocalList

#End Region
End Class
