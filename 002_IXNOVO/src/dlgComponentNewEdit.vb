' Declares the designer-side half of a DevExpress dialog form: its editors, layout panels,
' buttons, lookup, binding source and error provider. It also holds the form's working state: an
' open-mode string, a vessel, and three clsMAComponent references. Its Dispose override releases
' the designer's component container before the base form's own cleanup.
Imports System.Data.SqlClient
Imports DevExpress.Office.Utils
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class dlgComponentNewEdit

    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any Handles clauses on these controls attach automatically whenever a
    ''' control instance is assigned to the field.
    ''' </summary>
    Friend WithEvents memoCatalogueDetails As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents panDrawing As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cbtTransactionsHistory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents cbtChangePartNumber As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkIsRunHours As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents cmbDrawing As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ClsMADrawingListBindingSource As BindingSource
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TablePanel3 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl

#Region "Private Properties"

    ''' <summary>
    ''' This is the only public field, so callers can set it before showing the dialog; nothing here
    ''' restricts its value.
    ''' </summary>
    Public flagOpenMode As String

    Private Vessel As clsVessel
    Private ComponentEdited As clsMAComponent
    Private OwnerComponent As clsMAComponent
    Private ComponentEditedGhost As clsMAComponent

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, where managed objects must
            ' not be touched; components stays Nothing if the designer created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
