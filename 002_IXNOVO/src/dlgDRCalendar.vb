' Declares one part of a DevExpress dialog form: the designer-created controls it lays out, and
' fields typed with the calendar and report classes. The layout-view fields, layout groups and
' panels make up the form's visual structure. The typed fields at the end hold per-form state that
' any part of the partial class can read and write.
Imports System.ComponentModel
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraLayout
Imports DevExpress.XtraSpellChecker.Parser

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgDRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so any Handles clause on these fields follows whichever instance is
    ''' assigned, and replacing one in code moves its handlers to the new object.
    ''' </summary>
    Friend WithEvents layoutViewField_LayoutViewColumn1_25 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_LayoutViewColumn1_26 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_LayoutViewColumn1_27 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_LayoutViewColumn1_28 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents LayoutViewCard1 As DevExpress.XtraGrid.Views.Layout.LayoutViewCard
    ''' <summary>
    ''' Layout groups and empty space items only arrange and pad other layout items and hold no
    ''' data.
    ''' </summary>
    Friend WithEvents Group2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents Group4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents Group1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents item1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents item2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents item3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents item4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents Group3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents item5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents item6 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents item7 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents item8 As DevExpress.XtraLayout.EmptySpaceItem
    ''' <summary>
    ''' TablePanel arranges child controls in table cells, and StackPanel arranges them in a single
    ''' row or column.
    ''' </summary>
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents rbtgroupFilter As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant

    ''' <summary>
    ''' Public, so code outside the form can assign these strings directly.
    ''' </summary>
    Public flgVesselItemStamp As String
    Public ConnectionString As String
    ''' <summary>
    ''' Private to the form but shared by every Partial part of dlgDRCalendar, and each is Nothing
    ''' until assigned.
    ''' </summary>
    Private DRCalendar As clsDRCalendar
    Private SelectedRow As clsDRCalendarItem
    Private OperatingReport As clsOperatingReport
    Private EngineeringReport As clsEngineeringReport
    Private FuelsReports As clsDRFuelsTotals
    Private OilsReports As clsDROilsTotals
    Private FuelsDeliveries As clsDRFuelsDeliveries
    Private FuelsSurveys As clsDRFuelsSurveys
    Private OilsDeliveries As clsDROilsDeliveries
    Private OilsSurveys As clsDROilsSurveys
    Private Stoppages As clsDRStoppages
End Class
