' Designer-side half of a DevExpress form: it declares the form's buttons, menu items, layout
' panels, separators, banded grid columns and bands, and releases the designer's component
' container on disposal. Three private fields at the end hold a vessel object, a job list object
' and a colour for use elsewhere in the class.
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAutomationReport
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' components stays Nothing when no container-owned components exist; when disposing is
            ' False, managed members are left alone.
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
    ''' WithEvents lets other parts of this partial class attach handlers through Handles clauses.
    ''' </summary>
    Friend WithEvents ReportsForSelectedJob As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbtEditJob As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtViewJob As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ViewAutomationComponent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colCriticalEquipmentNumber As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents SeparatorControl2 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents colComponentTitleEng As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents colComponentRemarks As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gridBand2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents RepositoryItemRichTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemRichTextEdit

    Dim Vessel As clsVessel
    Dim JobsList As clsMAJobList
    ''' <summary>
    ''' Being a Color structure, this is Color.Empty until assigned.
    ''' </summary>
    Dim cellProgBarColor As Drawing.Color
End Class
