' Builds the work order dialog from a header, vessel, open mode and origin supplied by the caller.
' It picks how the work order item is created from the mode, and sets the spell checker's culture
' from the vessel's database language.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports System.Security.AccessControl
Imports System.ComponentModel
Imports System.Linq.Expressions
Imports DevExpress.XtraRichEdit.Import.Html
Imports System.Net.Mime.MediaTypeNames
Imports DevExpress.ClipboardSource.SpreadsheetML
Imports DevExpress.XtraBars.Docking2010.Views
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraRichEdit.Export
Imports DevExpress.XtraCharts.Designer
Imports DevExpress.XtraBars

Partial Public Class dlgWorkOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    Dim flagLoadingData As Boolean = False
    Public flagCanClose As Boolean = True
    Public flagOpenFrom As String = ""

    Public Sub New(ByRef relWorkOrderHeader As clsWOWorkOrderHeader, ByVal relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String)
        ' Set before InitializeComponent, so the flag is already True while designer setup runs;
        ' nothing in this constructor clears it.
        flagLoadingData = True
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = True
        Vessel = relVessel
        'controls data
        WorkOrderHeaderEdited = relWorkOrderHeader
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

        ' Only the exact string "New" takes this branch. Any other mode, including an empty one,
        ' builds the item through the overload that takes the work order number first.
        If flagOpenMode = "New" Then
            WorkOrderItemEdited = New clsWOWorkOrderItem(Vessel, WorkOrderHeaderEdited.WorkOrderNumber, False)
        Else
            WorkOrderItemEdited = New clsWOWorkOrderItem(WorkOrderHeaderEdited.WorkOrderNumber, Vessel, False)
        End If

        ' A language other than "Polish" or "English" matches no case and leaves the spell
        ' checker's culture unchanged.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim culture As New Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = culture
            Case "English"
                Dim culture As New Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = culture
        End Select

    End Sub

End Class
