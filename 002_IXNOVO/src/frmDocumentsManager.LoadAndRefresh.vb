' Manages the documents form's lifecycle and its full data refresh. On load, when the screen's
' horizontal DPI is not 96, it shrinks the fonts of the menu, group boxes, buttons, filters, grid
' and grid columns. It then calls GetFormSize, reloads all data through procRefreshData, and
' enables buttons from the selection stored in frmZALVINIA's frame entry keyed "DOMAN" &
' Vessel.ItemStamp. On close it saves the form size and closes that same frame entry.
' procRefreshData clears the search fields, reloads the lookup lists and grid, and resets the
' remaining filters to their defaults.
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.Utils

Imports DevExpress.XtraEditors

Imports DevExpress.XtraPdfViewer
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting.Shape
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.Skins
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraRichEdit
Imports System.Deployment.Internal.CodeSigning
Imports DevExpress.XtraSpellChecker.Forms
Imports DevExpress.Map

Partial Public Class frmDocumentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Whenever focus leaves this form, frmZALVINIA is asked to refresh.
    ''' </summary>
    Private Sub frmDocumentsManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmDocumentsManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The size is saved before the frame entry is closed. The frame key built on the next line
        ' must match the one read in frmDocumentsManager_Load, or the close would target a
        ' different entry.
        Call modCom.SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "DOMAN" & Vessel.ItemStamp, 1, "View")
    End Sub
    Private Sub frmDocumentsManager_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' This Graphics object is used only to read DpiX and is disposed after the scaling block.
        Dim ZALVINIAGraph As Graphics = Me.CreateGraphics()

        ' Only the horizontal DPI is tested. At exactly 96 the whole block is skipped and designer
        ' fonts are kept as they are.
        If ZALVINIAGraph.DpiX <> 96 Then

            ' The popup menu alone scales by 96/DpiX. At 120 DPI a 9pt menu font becomes 9*96/120
            ' = 7.2pt.
            popmnuDocuments.Font = New Drawing.Font(popmnuDocuments.Font.FontFamily, (popmnuDocuments.Font.Size * 96.0! / ZALVINIAGraph.DpiX))

            ' The other controls scale by 100/DpiX. At 120 DPI a 9pt font becomes 9*100/120 =
            ' 7.5pt, and at 144 DPI it becomes 6.25pt.
            gboxCommands.AppearanceCaption.Font = New Drawing.Font(gboxCommands.AppearanceCaption.Font.FontFamily, (gboxCommands.AppearanceCaption.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            gboxSearch.AppearanceCaption.Font = New Drawing.Font(gboxSearch.AppearanceCaption.Font.FontFamily, (gboxSearch.AppearanceCaption.Font.Size * 100.0! / ZALVINIAGraph.DpiX))

            ' Font(FontFamily, Single) creates a Regular style font, so any bold or italic set in
            ' the designer on these controls is replaced.
            gboxX.Font = New Drawing.Font(gboxX.Font.FontFamily, (gboxX.Font.Size * 100.0! / ZALVINIAGraph.DpiX))

            cbtNewDocument.Font = New Drawing.Font(cbtNewDocument.Font.FontFamily, (cbtNewDocument.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            cbtEditDocument.Font = New Drawing.Font(cbtEditDocument.Font.FontFamily, (cbtEditDocument.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            cbtDeleteDocument.Font = New Drawing.Font(cbtDeleteDocument.Font.FontFamily, (cbtDeleteDocument.Font.Size * 100.0! / ZALVINIAGraph.DpiX))

            cbtSearchByDate.Font = New Drawing.Font(cbtSearchByDate.Font.FontFamily, (cbtSearchByDate.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            cbtSearchByExpiry.Font = New Drawing.Font(cbtSearchByExpiry.Font.FontFamily, (cbtSearchByExpiry.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            cbtSearchByActive.Font = New Drawing.Font(cbtSearchByActive.Font.FontFamily, (cbtSearchByActive.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            cbtClearAllDocuments.Font = New Drawing.Font(cbtClearAllDocuments.Font.FontFamily, (cbtClearAllDocuments.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            cbtShowAll.Font = New Drawing.Font(cbtShowAll.Font.FontFamily, (cbtShowAll.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            cbtSearchByAll.Font = New Drawing.Font(cbtSearchByAll.Font.FontFamily, (cbtSearchByAll.Font.Size * 100.0! / ZALVINIAGraph.DpiX))

            cmbDocGroups.Font = New Drawing.Font(cmbDocGroups.Font.FontFamily, (cmbDocGroups.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            cmbUrgencyStatus.Font = New Drawing.Font(cmbUrgencyStatus.Font.FontFamily, (cmbUrgencyStatus.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            cmbDocIncharged.Font = New Drawing.Font(cmbDocIncharged.Font.FontFamily, (cmbDocIncharged.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            cmbDocDescription.Font = New Drawing.Font(cmbDocDescription.Font.FontFamily, (cmbDocDescription.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            cmbDocKeywords.Font = New Drawing.Font(cmbDocKeywords.Font.FontFamily, (cmbDocKeywords.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            cmbDocName.Font = New Drawing.Font(cmbDocName.Font.FontFamily, (cmbDocName.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            cmbDocRefNo.Font = New Drawing.Font(cmbDocRefNo.Font.FontFamily, (cmbDocRefNo.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            dtpActiveOnlyDate.Font = New Drawing.Font(dtpActiveOnlyDate.Font.FontFamily, (dtpActiveOnlyDate.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            dtpExpiryDate.Font = New Drawing.Font(dtpExpiryDate.Font.FontFamily, (dtpExpiryDate.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            dtpFromDate.Font = New Drawing.Font(dtpFromDate.Font.FontFamily, (dtpFromDate.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            dtpToDate.Font = New Drawing.Font(dtpToDate.Font.FontFamily, (dtpToDate.Font.Size * 100.0! / ZALVINIAGraph.DpiX))

            chkIsActiveOnly.Font = New Drawing.Font(chkIsActiveOnly.Font.FontFamily, (chkIsActiveOnly.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            chkIsExpiryDate.Font = New Drawing.Font(chkIsExpiryDate.Font.FontFamily, (chkIsExpiryDate.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            LabelControl5.Font = New Drawing.Font(LabelControl5.Font.FontFamily, (LabelControl5.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            LabelControl6.Font = New Drawing.Font(LabelControl6.Font.FontFamily, (LabelControl6.Font.Size * 100.0! / ZALVINIAGraph.DpiX))

            dbgDocuments.Font = New Drawing.Font(dbgDocuments.Font.FontFamily, (dbgDocuments.Font.Size * 100.0! / ZALVINIAGraph.DpiX))

            ' Group rows are rebuilt with an explicit Bold style, so they stay bold after scaling.
            advgridvMainView.Appearance.GroupRow.Font = New Drawing.Font(advgridvMainView.Appearance.GroupRow.Font.FontFamily, (advgridvMainView.Appearance.GroupRow.Font.Size * 100.0! / ZALVINIAGraph.DpiX), FontStyle.Bold)

            colMyUrgent.AppearanceHeader.Font = New Drawing.Font(colMyUrgent.AppearanceHeader.Font.FontFamily, (colMyUrgent.AppearanceHeader.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            colMyUrgent.AppearanceCell.Font = New Drawing.Font(colMyUrgent.AppearanceCell.Font.FontFamily, (colMyUrgent.AppearanceCell.Font.Size * 100.0! / ZALVINIAGraph.DpiX))

            colReferenceNumber.AppearanceHeader.Font = New Drawing.Font(colReferenceNumber.AppearanceHeader.Font.FontFamily, (colReferenceNumber.AppearanceHeader.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            colReferenceNumber.AppearanceCell.Font = New Drawing.Font(colReferenceNumber.AppearanceCell.Font.FontFamily, (colReferenceNumber.AppearanceCell.Font.Size * 100.0! / ZALVINIAGraph.DpiX))

            colDocumentName.AppearanceHeader.Font = New Drawing.Font(colDocumentName.AppearanceHeader.Font.FontFamily, (colDocumentName.AppearanceHeader.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            ' Document name cells are rebuilt with an explicit Underline style, unlike the other
            ' column cells, which become Regular.
            colDocumentName.AppearanceCell.Font = New Drawing.Font(colDocumentName.AppearanceCell.Font.FontFamily, (colDocumentName.AppearanceCell.Font.Size * 100.0! / ZALVINIAGraph.DpiX), FontStyle.Underline)

            colVersionNumber.AppearanceHeader.Font = New Drawing.Font(colVersionNumber.AppearanceHeader.Font.FontFamily, (colVersionNumber.AppearanceHeader.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            colVersionNumber.AppearanceCell.Font = New Drawing.Font(colVersionNumber.AppearanceCell.Font.FontFamily, (colVersionNumber.AppearanceCell.Font.Size * 100.0! / ZALVINIAGraph.DpiX))

            colVersionDate.AppearanceHeader.Font = New Drawing.Font(colVersionDate.AppearanceHeader.Font.FontFamily, (colVersionDate.AppearanceHeader.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            colVersionDate.AppearanceCell.Font = New Drawing.Font(colVersionDate.AppearanceCell.Font.FontFamily, (colVersionDate.AppearanceCell.Font.Size * 100.0! / ZALVINIAGraph.DpiX))

            colMYExpiryDate.AppearanceHeader.Font = New Drawing.Font(colMYExpiryDate.AppearanceHeader.Font.FontFamily, (colMYExpiryDate.AppearanceHeader.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            colMYExpiryDate.AppearanceCell.Font = New Drawing.Font(colMYExpiryDate.AppearanceCell.Font.FontFamily, (colMYExpiryDate.AppearanceCell.Font.Size * 100.0! / ZALVINIAGraph.DpiX))

            colDocumentGroup.AppearanceHeader.Font = New Drawing.Font(colDocumentGroup.AppearanceHeader.Font.FontFamily, (colDocumentGroup.AppearanceHeader.Font.Size * 100.0! / ZALVINIAGraph.DpiX))
            colDocumentGroup.AppearanceCell.Font = New Drawing.Font(colDocumentGroup.AppearanceCell.Font.FontFamily, (colDocumentGroup.AppearanceCell.Font.Size * 100.0! / ZALVINIAGraph.DpiX))

        End If

        ZALVINIAGraph.Dispose()

        ' GetFormSize runs after the fonts are scaled and before any data is loaded.
        Call modCom.GetFormSize(Me, False)

        ' Passing True makes procRefreshGrid run in display mode. The grid is loaded before the
        ' buttons are set up from the stored selection.
        Me.procRefreshData(True)

        ' The ItemKey stored under "dbgDocuments" in this vessel's frame entry decides which
        ' buttons SetUpButtons enables. The entry is found with the same "DOMAN" &
        ' Vessel.ItemStamp key that FormClosed uses to close it.
        Call Me.SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)

    End Sub

    ''' <summary>
    ''' Display is used only as the argument passed on to procRefreshGrid. Every other step runs the
    ''' same way on each call, from Load or from elsewhere.
    ''' </summary>
    Public Sub procRefreshData(ByVal Display As Boolean)
        ' The four free-text search fields are emptied first, before the lookup lists and the grid
        ' are reloaded.
        Me.cmbDocName.Text = ""
        Me.cmbDocRefNo.Text = ""
        Me.cmbDocDescription.Text = ""
        Me.cmbDocKeywords.Text = ""


        ' The groups list, the person-in-charge list and the version date are refreshed in this
        ' order, before the grid.
        Call Me.procRefreshCmbGroups()

        Call Me.procRefreshCmbIncharged()

        Call Me.procRefreshDtpVersionDate()


        ' The grid reload comes after the lookups and before the checkbox and urgency resets
        ' below.
        Call Me.procRefreshGrid(Display)

        ' The expiry and active-only filters are unchecked after the grid has loaded, so the form
        ' returns to its unfiltered state.
        Me.chkIsExpiryDate.Checked = False

        Me.chkIsActiveOnly.Checked = False

        ' The urgency filter is reset to "All" by setting its text.
        Me.cmbUrgencyStatus.Text = "All"

        ' Recording "Refresh" in flagLastFilter marks the current view as coming from a full
        ' refresh, not from one of the search buttons.
        Me.flagLastFilter = "Refresh"
    End Sub

End Class
