' Declares the fields of one part of a partial options dialog that derives from the DevExpress
' XtraForm. Most fields are DevExpress editors, layout panels, group boxes and buttons, each
' declared Friend WithEvents so that code in the same assembly can reach it and methods of the
' class can handle its events with Handles clauses. After the controls come three plain fields:
' two Public ones that outside code can read or set, and a private splash screen manager.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class dlgOptions
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each CheckEdit is declared WithEvents, so assigning a new instance to the field moves any
    ''' Handles-clause handlers onto that new control.
    ''' </summary>
    Friend WithEvents chkNOTJobs As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNOTWO As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNOTRO As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNOTReports As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNOTTasks As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNOTDocuments As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' TablePanel and StackPanel are DevExpress layout containers that only arrange child controls.
    ''' They declare no data of their own.
    ''' </summary>
    Friend WithEvents TablePanel5 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxOrdersRequisition As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtDefaultDeliveryNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefaultDeliveryConditions As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gboxOrdersCommon As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TablePanel6 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxConversionEnforce As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' FormAssistant is a DevExpress component that works with the form's title bar and ribbon. It
    ''' is declared here like the visible controls.
    ''' </summary>
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    ''' <summary>
    ''' The DXErrorProvider shows an error icon beside an editor once an error has been set for that
    ''' editor.
    ''' </summary>
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl33 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' ComboBoxEdit offers a list of items. Whether free text is also accepted depends on its
    ''' settings.
    ''' </summary>
    Friend WithEvents cmbAutosynchronizationMode As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAutosynchronizationStartTime As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' SpinEdit holds a numeric value that can be stepped up or down.
    ''' </summary>
    Friend WithEvents spinAutosynchronizationPeriod As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents gboxEnclosures As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSystemLanguage As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtVesselsDBVersionNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl37 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkNOTTransfers As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' SimpleButton fields raise Click events that Handles clauses in the class can pick up.
    ''' </summary>
    Friend WithEvents cbtLoadConfigurationFromDatabase As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSaveConfigurationToDatabase As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents StackPanel3 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel4 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents gboxConfigurationManagement As DevExpress.XtraEditors.GroupControl
    Friend WithEvents StackPanel5 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtViewSavedConfiguration As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabNavigationPage6 As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents TablePanel7 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxCII As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkCIIExclureOffHire As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents gboxTests As DevExpress.XtraEditors.GroupControl
    Friend WithEvents StackPanel6 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel7 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents chkTestMode As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbtConfigurationTest As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkCIIApplyIceClassCFactor As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents gboxOwnerLogo As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtLoadOwnerLogo As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' PictureEdit holds an image in its EditValue or Image property.
    ''' </summary>
    Friend WithEvents picOwnerLogo As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtOwnerName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl39 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbtClearOwnerLogo As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' OpenFileDialog is the standard Windows Forms file picker, not a DevExpress control.
    ''' </summary>
    Friend WithEvents dlgLoadLogoFile As OpenFileDialog
    Friend WithEvents chkDisplayInactiveJobs As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Both fields are Public, so any code holding the dialog can set them. The Boolean starts as
    ''' False and the String as Nothing until assigned.
    ''' </summary>
    Public flagCanClose As Boolean
    Public flagOpenFrom As String
    ''' <summary>
    ''' Unlike the controls, this field is Private and not WithEvents, so Handles clauses cannot
    ''' attach to it. It stays Nothing until code assigns it.
    ''' </summary>
    Private tempWaitFormManager As DevExpress.XtraSplashScreen.SplashScreenManager

End Class
