' Designer-side declarations for a DevExpress XtraForm: a Dispose override that releases the
' designer component container, Gantt tree-list columns with a binding source, private registry
' and list-item fields, and public flag fields.
Imports System.Collections.Generic
Imports Microsoft.Win32

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTasksManager
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures MyBase.Dispose still runs if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose call and only if it was
            ' created.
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
    ''' WithEvents lets handlers attach to these columns through a Handles clause.
    ''' </summary>
    Friend WithEvents colIsUrgentGantt As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colIsPrivateGantt As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colStatusGantt As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colDurationGantt As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colProgressGantt As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colDescriptionGantt As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents ClsTAListItemBindingSourceGantt As System.Windows.Forms.BindingSource
    Friend WithEvents colIsOverdue As DevExpress.XtraTreeList.Columns.TreeListColumn

    ''' <summary>
    ''' Class-level Dim makes these fields Private to the form.
    ''' </summary>
    Dim regKey As RegistryKey
    Dim regvalTADisplayDeletedTA As Boolean

    ''' <summary>
    ''' These fields are Public, so code outside the form can read and set them directly.
    ''' </summary>
    Public flagLastFilter As String
    Public flagLoadingData As Boolean
    Public flagEditSerieSent As Boolean

    Dim TAListItem As clsTAListItem

End Class
