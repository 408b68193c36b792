' Partial of a DevExpress form that disposes of its designer component container and declares the
' form's layout items, a location radio group, the option check boxes and three fields for a
' vessel, a parts list and a loading flag.
Imports DevExpress.ClipboardSource.SpreadsheetML
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrintoutParts
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' The container is only released on an explicit dispose, when disposing is True, and
            ' only if it was ever created.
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
    ''' WithEvents lets Handles clauses follow whichever control instance is assigned to each field.
    ''' </summary>
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TablePanel4 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents rbtgroupLocations As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents chkIsExpiryDate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNonZeroInStockOnly As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDescriptionShow As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkComponentTypeShow As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDeviceShow As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkComponentShow As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkInStockEnclose As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkLocationsEnclose As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkExpiryDatesEnclose As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant

    ''' <summary>
    ''' Class-level Dim is Private and stays Nothing until assigned.
    ''' </summary>
    Dim Vessel As clsVessel

    ''' <summary>
    ''' Public, so code outside the form can read or set it; it starts as False.
    ''' </summary>
    Public flagLoadingData As Boolean

    Dim PartsList As clsMAComponentList

End Class
