' Designer-generated part of a DevExpress dialog form that holds editor controls for a document's
' dates, description, group, keywords and last-version link, plus public flags that callers set
' before showing it; the constructor builds the controls and Dispose releases them.
Imports DevExpress.Utils.Layout

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgDocumentNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Windows Form Designer required
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dtpExpiryDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpFromDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpToDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtDocumentDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents cmbDocumentGroup As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblDocumentLastModified As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDocumentGroupPrefix As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDocumentKeywords As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDocumentLastVersionFile As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider

    Private flagLoadingData As Boolean = False
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' These public String flags stay Nothing until a caller assigns them.
    ''' </summary>
    Public flagOpenMode As String
    Public flagOpenFrom As String
    Public flagDRItemItemStamp As String
    Public flagOwnerVesselItemStamp As String
    Public flagDocumentsPath As String
    Public flagRefreshRequired As Boolean
    ''' <summary>
    ''' Each dialog instance gets its own clsDocument object, created when the form is constructed.
    ''' </summary>
    Public DocumentEdited As New clsDocument("", "", False)

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on explicit disposal, when disposing is True, and
            ' only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
