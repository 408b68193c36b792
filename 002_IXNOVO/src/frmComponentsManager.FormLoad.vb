' Prepares the components manager form when it is first shown, all inside one Load handler of this
' partial form class. Control runs straight down. A graphics surface supplies the horizontal DPI,
' and each listed menu, button, editor, label, tree, grid and column gets a new font computed from
' its own current font, after which the surface is released. The handler then sets the shared
' flagCanClose field, reads two column switches from frmZALVINIA.ZALVINIA, restores the parts view
' layout from the registry and calls GetDataJobsOrdersParts. The tree collapse and the split-panel
' choice come last, so they act on the loaded nodes and the restored layout.
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting
Imports Newtonsoft.Json
Imports IXNOVO.BusinessObject

Partial Public Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs once when the form first loads. It rescales fonts for the screen's DPI, applies the
    ''' optional-column settings, restores the saved parts-grid layout, loads the data, then
    ''' collapses the tree and shows only the first split panel. Each new font is computed from
    ''' the control's current font, so running this scaling a second time would shrink the fonts
    ''' again; keep it in a handler that fires only once.
    ''' </summary>
    Private Sub frmComponentsManager_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' The DPI is read from a graphics surface of this form. Only the horizontal value,
        ' DpiX, is used, and it is used for every control below.
        Dim graphics As Graphics = Me.CreateGraphics

        ' At exactly 96 DPI every font keeps its designer size. Any other value, higher or
        ' lower, rescales every font below, so a screen under 96 DPI gets larger fonts.
        If graphics.DpiX <> 96 Then

            ' Menus are divided by DpiX / 96, which keeps their pixel height the same as at 96
            ' DPI. Example: a 9 pt font at 120 DPI becomes 9 * 96 / 120 = 7.2 pt, which is 7.2
            ' * 120 / 72 = 12 pixels, the same as 9 pt at 96 DPI.
            Me.mnuComponentsManager.Font = New Font(mnuComponentsManager.Font.FontFamily, mnuComponentsManager.Font.Size * 96.0F / graphics.DpiX)
            ' The context menus use the same 96 base as the main menu, so a menu item's text
            ' height in pixels is always size * 96 / 72, whatever the DPI. Example: at 144 DPI a 9
            ' pt item becomes 9 * 96 / 144 = 6 pt, and 6 * 144 / 72 = 12 pixels, the same 12
            ' pixels a 9 pt item has at 96 DPI.
            Me.popmnuComponents.Font = New Font(popmnuComponents.Font.FontFamily, popmnuComponents.Font.Size * 96.0F / graphics.DpiX)
            ' Each of these lines reads only the font of the control it assigns, so the lines can
            ' be reordered freely. No line depends on a font set by another line.
            Me.popmnuJobs.Font = New Font(popmnuJobs.Font.FontFamily, popmnuJobs.Font.Size * 96.0F / graphics.DpiX)
            Me.popmnuWorkOrders.Font = New Font(popmnuWorkOrders.Font.FontFamily, popmnuWorkOrders.Font.Size * 96.0F / graphics.DpiX)
            ' Font.Size is read in the old font's own unit, but the two-argument constructor
            ' rebuilds the font in points. This scaling therefore assumes every source font was
            ' designed in points.
            Me.popmnuRequisitionOrders.Font = New Font(popmnuRequisitionOrders.Font.FontFamily, popmnuRequisitionOrders.Font.Size * 96.0F / graphics.DpiX)

            ' From here on the constant is 100, not 96, so these controls come out about 4
            ' percent larger in pixels than the menus. Example: 9 pt at 120 DPI becomes 9 *
            ' 100 / 120 = 7.5 pt, which is 12.5 pixels instead of 12. The two-argument Font
            ' constructor keeps only the family and the size, in points. Any bold, italic or
            ' underline set in the designer is dropped unless a style is passed, as on the few
            ' lines that pass FontStyle.Bold.
            Me.cbtSmallBig.Font = New Font(cbtSmallBig.Font.FontFamily, cbtSmallBig.Font.Size * 100.0F / graphics.DpiX)
            ' With the 100 base the DPI cancels out: the pixel height is size * 100 / 72 at any
            ' DpiX other than 96. A 9 pt button is 12.5 pixels at 72, 120 or 144 DPI alike. At
            ' exactly 96 DPI the block is skipped and the same button stays at 12 pixels.
            Me.cbtRunHoursSet.Font = New Font(cbtRunHoursSet.Font.FontFamily, cbtRunHoursSet.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtExchangeComponent.Font = New Font(cbtExchangeComponent.Font.FontFamily, cbtExchangeComponent.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtAddComponentToRO.Font = New Font(cbtAddComponentToRO.Font.FontFamily, cbtAddComponentToRO.Font.Size * 100.0F / graphics.DpiX)
            ' Because the new size divides by DpiX, a high DPI gives a small point size. Example:
            ' at 192 DPI an 8 pt button becomes 8 * 100 / 192 ≈ 4.17 pt, which is still 8 * 100 /
            ' 72 ≈ 11.1 pixels on screen.
            Me.cbtOutOfStock.Font = New Font(cbtOutOfStock.Font.FontFamily, cbtOutOfStock.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtInventarisationOperation.Font = New Font(cbtInventarisationOperation.Font.FontFamily, cbtInventarisationOperation.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtTransferPart.Font = New Font(cbtTransferPart.Font.FontFamily, cbtTransferPart.Font.Size * 100.0F / graphics.DpiX)

            ' The job, work-order, requisition-order and history buttons use the same
            ' 100-based factor. Each control is listed by name and nothing here walks the
            ' controls collection, so a control added in the designer keeps its designer size
            ' unless it also gets a line here.
            Me.cbtViewJob.Font = New Font(cbtViewJob.Font.FontFamily, cbtViewJob.Font.Size * 100.0F / graphics.DpiX)
            ' The point size is a Single and is not rounded, so fractional sizes such as 7.5 pt or
            ' 4.17 pt go to the Font constructor as they are.
            Me.cbtNewJob.Font = New Font(cbtNewJob.Font.FontFamily, cbtNewJob.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtEditJob.Font = New Font(cbtEditJob.Font.FontFamily, cbtEditJob.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtDeleteJob.Font = New Font(cbtDeleteJob.Font.FontFamily, cbtDeleteJob.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtNewUnexpectedJob.Font = New Font(cbtNewUnexpectedJob.Font.FontFamily, cbtNewUnexpectedJob.Font.Size * 100.0F / graphics.DpiX)

            ' These sizes are computed once, from the DPI at load time. If the form later appears
            ' on a screen with another DPI, nothing here runs again, so the fonts keep the values
            ' set now.
            Me.cbtViewWorkOrder.Font = New Font(cbtViewWorkOrder.Font.FontFamily, cbtViewWorkOrder.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtNewWorkOrder.Font = New Font(cbtNewWorkOrder.Font.FontFamily, cbtNewWorkOrder.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtEditWorkOrder.Font = New Font(cbtEditWorkOrder.Font.FontFamily, cbtEditWorkOrder.Font.Size * 100.0F / graphics.DpiX)

            Me.cbtViewRequisitionOrder.Font = New Font(cbtViewRequisitionOrder.Font.FontFamily, cbtViewRequisitionOrder.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtEditRequisitionOrder.Font = New Font(cbtEditRequisitionOrder.Font.FontFamily, cbtEditRequisitionOrder.Font.Size * 100.0F / graphics.DpiX)

            Me.cbtTransactionsHistory.Font = New Font(cbtTransactionsHistory.Font.FontFamily, cbtTransactionsHistory.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtReportsHistoryComponent.Font = New Font(cbtReportsHistoryComponent.Font.FontFamily, cbtReportsHistoryComponent.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtReportsHistoryTree.Font = New Font(cbtReportsHistoryTree.Font.FontFamily, cbtReportsHistoryTree.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtWorkOrdersHistory.Font = New Font(cbtWorkOrdersHistory.Font.FontFamily, cbtWorkOrdersHistory.Font.Size * 100.0F / graphics.DpiX)
            Me.cbtRequisitionOrdersHistory.Font = New Font(cbtRequisitionOrdersHistory.Font.FontFamily, cbtRequisitionOrdersHistory.Font.Size * 100.0F / graphics.DpiX)

            ' The find combo and its check box also use the 100 base. If they share a designer
            ' size with the buttons, they come out at the same pixel height, for example 12.5
            ' pixels for 9 pt.
            Me.cmbFindComponentJob.Font = New Font(cmbFindComponentJob.Font.FontFamily, cmbFindComponentJob.Font.Size * 100.0F / graphics.DpiX)
            Me.chkFindCriteria.Font = New Font(chkFindCriteria.Font.FontFamily, chkFindCriteria.Font.Size * 100.0F / graphics.DpiX)

            ' Only the font of the language-column check box is replaced. This handler never reads
            ' or sets its checked value.
            Me.chkLanguageColumnVisible.Font = New Font(chkLanguageColumnVisible.Font.FontFamily, chkLanguageColumnVisible.Font.Size * 100.0F / graphics.DpiX)

            ' FontStyle.Bold is passed here because the new font would otherwise be regular.
            ' The same holds for the two title memos and the in-stock box. The style is fixed
            ' to Bold, not copied from the old font.
            Me.txtComponentNumber.Font = New Font(txtComponentNumber.Font.FontFamily, txtComponentNumber.Font.Size * 100.0F / graphics.DpiX, FontStyle.Bold)
            ' From here down to LabelControl8 come the detail editors, check boxes, date picker
            ' and labels. Each line sets only the Font property; no location or size property is
            ' set in this handler.
            Me.txtRunHours.Font = New Font(txtRunHours.Font.FontFamily, txtRunHours.Font.Size * 100.0F / graphics.DpiX)
            Me.txtCodeNumber.Font = New Font(txtCodeNumber.Font.FontFamily, txtCodeNumber.Font.Size * 100.0F / graphics.DpiX)
            Me.txtOwnerNumber.Font = New Font(txtOwnerNumber.Font.FontFamily, txtOwnerNumber.Font.Size * 100.0F / graphics.DpiX)
            ' Both title memos come out bold at any DPI other than 96. At exactly 96 DPI this line
            ' is skipped, so the memos keep whatever style the designer gave them.
            Me.memoComponentTitleUni.Font = New Font(memoComponentTitleUni.Font.FontFamily, memoComponentTitleUni.Font.Size * 100.0F / graphics.DpiX, FontStyle.Bold)
            Me.memoComponentTitleEng.Font = New Font(memoComponentTitleEng.Font.FontFamily, memoComponentTitleEng.Font.Size * 100.0F / graphics.DpiX, FontStyle.Bold)
            Me.txtManufacturer.Font = New Font(txtManufacturer.Font.FontFamily, txtManufacturer.Font.Size * 100.0F / graphics.DpiX)
            Me.txtDevice.Font = New Font(txtDevice.Font.FontFamily, txtDevice.Font.Size * 100.0F / graphics.DpiX)
            Me.txtComponentType.Font = New Font(txtComponentType.Font.FontFamily, txtComponentType.Font.Size * 100.0F / graphics.DpiX)
            ' Like every check box in this handler, these get only a new font; no Checked value is
            ' assigned here, either before or after GetDataJobsOrdersParts.
            Me.chkCriticalEquipment.Font = New Font(chkCriticalEquipment.Font.FontFamily, chkCriticalEquipment.Font.Size * 100.0F / graphics.DpiX)
            Me.chkIsSpareComponent.Font = New Font(chkIsSpareComponent.Font.FontFamily, chkIsSpareComponent.Font.Size * 100.0F / graphics.DpiX)
            ' After scaling, txtInStock is bold, while txtOrdered, txtRequired, txtTransfered,
            ' txtMinInStock and txtMaxInStock take the two-argument form and come out regular.
            Me.txtInStock.Font = New Font(txtInStock.Font.FontFamily, txtInStock.Font.Size * 100.0F / graphics.DpiX, FontStyle.Bold)
            Me.txtOrdered.Font = New Font(txtOrdered.Font.FontFamily, txtOrdered.Font.Size * 100.0F / graphics.DpiX)
            Me.txtRequired.Font = New Font(txtRequired.Font.FontFamily, txtRequired.Font.Size * 100.0F / graphics.DpiX)
            Me.txtTransfered.Font = New Font(txtTransfered.Font.FontFamily, txtTransfered.Font.Size * 100.0F / graphics.DpiX)
            Me.txtMinInStock.Font = New Font(txtMinInStock.Font.FontFamily, txtMinInStock.Font.Size * 100.0F / graphics.DpiX)
            Me.chkExpiry.Font = New Font(chkExpiry.Font.FontFamily, chkExpiry.Font.Size * 100.0F / graphics.DpiX)
            ' The date picker gets only a new font. Its value and any tie to chkExpiry are left
            ' untouched by this handler.
            Me.dtpExpiry.Font = New Font(dtpExpiry.Font.FontFamily, dtpExpiry.Font.Size * 100.0F / graphics.DpiX)
            Me.txtUnit.Font = New Font(txtUnit.Font.FontFamily, txtUnit.Font.Size * 100.0F / graphics.DpiX)
            Me.txtMaxInStock.Font = New Font(txtMaxInStock.Font.FontFamily, txtMaxInStock.Font.Size * 100.0F / graphics.DpiX)
            Me.txtLocation.Font = New Font(txtLocation.Font.FontFamily, txtLocation.Font.Size * 100.0F / graphics.DpiX)
            Me.txtCatalogueNumber.Font = New Font(txtCatalogueNumber.Font.FontFamily, txtCatalogueNumber.Font.Size * 100.0F / graphics.DpiX)
            Me.txtCataloguePrice.Font = New Font(txtCataloguePrice.Font.FontFamily, txtCataloguePrice.Font.Size * 100.0F / graphics.DpiX)
            Me.memoCatalogueDetails.Font = New Font(memoCatalogueDetails.Font.FontFamily, memoCatalogueDetails.Font.Size * 100.0F / graphics.DpiX)
            ' The labels are listed as LabelControl1, 6, 2, 3, 4, 5, 7, 15, 14, 16, 8. The order
            ' has no effect, and only labels named in this list are rescaled.
            Me.LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100.0F / graphics.DpiX)
            Me.LabelControl6.Font = New Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100.0F / graphics.DpiX)
            Me.LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100.0F / graphics.DpiX)
            Me.LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100.0F / graphics.DpiX)
            Me.LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100.0F / graphics.DpiX)
            Me.LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100.0F / graphics.DpiX)
            Me.LabelControl7.Font = New Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100.0F / graphics.DpiX)
            Me.LabelControl15.Font = New Font(LabelControl15.Font.FontFamily, LabelControl15.Font.Size * 100.0F / graphics.DpiX)
            Me.LabelControl14.Font = New Font(LabelControl14.Font.FontFamily, LabelControl14.Font.Size * 100.0F / graphics.DpiX)
            Me.LabelControl16.Font = New Font(LabelControl16.Font.FontFamily, LabelControl16.Font.Size * 100.0F / graphics.DpiX)
            Me.LabelControl8.Font = New Font(LabelControl8.Font.FontFamily, LabelControl8.Font.Size * 100.0F / graphics.DpiX)
            ' The tree's own font is set here. The next six lines set the header and cell fonts of
            ' its three columns, each from that column's own current appearance font, not from
            ' this new tree font.
            Me.treelistComponents.Font = New Font(treelistComponents.Font.FontFamily, treelistComponents.Font.Size * 100.0F / graphics.DpiX)
            ' The header and cell appearance fonts of each tree and grid column are scaled one
            ' by one, separately from the tree or grid font set just before them. A column
            ' added in the designer needs both of its lines here to get the same scaling.
            Me.colTreeComponentNumber.AppearanceHeader.Font = New Font(colTreeComponentNumber.AppearanceHeader.Font.FontFamily, colTreeComponentNumber.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            ' Example at 120 DPI: an 8.25 pt header becomes 8.25 * 100 / 120 = 6.875 pt. That is
            ' 6.875 * 120 / 72 ≈ 11.46 pixels, against the 11 pixels the same header has at 96
            ' DPI.
            Me.colTreeComponentNumber.AppearanceCell.Font = New Font(colTreeComponentNumber.AppearanceCell.Font.FontFamily, colTreeComponentNumber.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colTreeComponentTitleUni.AppearanceHeader.Font = New Font(colTreeComponentTitleUni.AppearanceHeader.Font.FontFamily, colTreeComponentTitleUni.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colTreeComponentTitleUni.AppearanceCell.Font = New Font(colTreeComponentTitleUni.AppearanceCell.Font.FontFamily, colTreeComponentTitleUni.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colTreeComponentTitleEng.AppearanceHeader.Font = New Font(colTreeComponentTitleEng.AppearanceHeader.Font.FontFamily, colTreeComponentTitleEng.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colTreeComponentTitleEng.AppearanceCell.Font = New Font(colTreeComponentTitleEng.AppearanceCell.Font.FontFamily, colTreeComponentTitleEng.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            ' The jobs grid follows the same pattern as the tree: first the grid control's font,
            ' then each column's header and cell appearance fonts.
            Me.gridJobs.Font = New Font(gridJobs.Font.FontFamily, gridJobs.Font.Size * 100.0F / graphics.DpiX)
            ' Columns with the mycol prefix are scaled exactly like the col ones. In this handler
            ' only mycolLastReport and mycolPeriod are treated differently, and only in their
            ' visibility, which is set after this block.
            Me.mycolPercentGone.AppearanceHeader.Font = New Font(mycolPercentGone.AppearanceHeader.Font.FontFamily, mycolPercentGone.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.mycolPercentGone.AppearanceCell.Font = New Font(mycolPercentGone.AppearanceCell.Font.FontFamily, mycolPercentGone.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.mycolIsJobLayout.AppearanceHeader.Font = New Font(mycolIsJobLayout.AppearanceHeader.Font.FontFamily, mycolIsJobLayout.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.mycolIsJobLayout.AppearanceCell.Font = New Font(mycolIsJobLayout.AppearanceCell.Font.FontFamily, mycolIsJobLayout.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            ' A column's header and cell fonts may start at different designer sizes. Both are
            ' multiplied by the same 100 / DpiX, so the ratio between them is kept; a 10 pt header
            ' over an 8 pt cell stays 1.25 times larger.
            Me.colNumberJob.AppearanceHeader.Font = New Font(colNumberJob.AppearanceHeader.Font.FontFamily, colNumberJob.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colNumberJob.AppearanceCell.Font = New Font(colNumberJob.AppearanceCell.Font.FontFamily, colNumberJob.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.mycolDue.AppearanceHeader.Font = New Font(mycolDue.AppearanceHeader.Font.FontFamily, mycolDue.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.mycolDue.AppearanceCell.Font = New Font(mycolDue.AppearanceCell.Font.FontFamily, mycolDue.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colTitleJob.AppearanceHeader.Font = New Font(colTitleJob.AppearanceHeader.Font.FontFamily, colTitleJob.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colTitleJob.AppearanceCell.Font = New Font(colTitleJob.AppearanceCell.Font.FontFamily, colTitleJob.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colIncharged.AppearanceHeader.Font = New Font(colIncharged.AppearanceHeader.Font.FontFamily, colIncharged.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colIncharged.AppearanceCell.Font = New Font(colIncharged.AppearanceCell.Font.FontFamily, colIncharged.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colConfirmPosition.AppearanceHeader.Font = New Font(colConfirmPosition.AppearanceHeader.Font.FontFamily, colConfirmPosition.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colConfirmPosition.AppearanceCell.Font = New Font(colConfirmPosition.AppearanceCell.Font.FontFamily, colConfirmPosition.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            ' mycolLastReport is scaled whether or not it will end up visible. Its visibility is
            ' decided only after this block, from ViewLastReportColumn.
            Me.mycolLastReport.AppearanceHeader.Font = New Font(mycolLastReport.AppearanceHeader.Font.FontFamily, mycolLastReport.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.mycolLastReport.AppearanceCell.Font = New Font(mycolLastReport.AppearanceCell.Font.FontFamily, mycolLastReport.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            ' mycolPeriod likewise gets its fonts before ViewPeriodColumn decides its visibility,
            ' so even a hidden Period column carries scaled fonts.
            Me.mycolPeriod.AppearanceHeader.Font = New Font(mycolPeriod.AppearanceHeader.Font.FontFamily, mycolPeriod.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.mycolPeriod.AppearanceCell.Font = New Font(mycolPeriod.AppearanceCell.Font.FontFamily, mycolPeriod.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            ' These are the parts grid and its columns. The saved layout for this grid's view
            ' is restored further down, after these fonts are set.
            Me.gridParts.Font = New Font(gridParts.Font.FontFamily, gridParts.Font.Size * 100.0F / graphics.DpiX)
            Me.colPartNumber.AppearanceHeader.Font = New Font(colPartNumber.AppearanceHeader.Font.FontFamily, colPartNumber.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colPartNumber.AppearanceCell.Font = New Font(colPartNumber.AppearanceCell.Font.FontFamily, colPartNumber.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colReferenceNumber.AppearanceHeader.Font = New Font(colReferenceNumber.AppearanceHeader.Font.FontFamily, colReferenceNumber.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colReferenceNumber.AppearanceCell.Font = New Font(colReferenceNumber.AppearanceCell.Font.FontFamily, colReferenceNumber.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.mycolPartUnit.AppearanceHeader.Font = New Font(mycolPartUnit.AppearanceHeader.Font.FontFamily, mycolPartUnit.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.mycolPartUnit.AppearanceCell.Font = New Font(mycolPartUnit.AppearanceCell.Font.FontFamily, mycolPartUnit.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colInStock.AppearanceHeader.Font = New Font(colInStock.AppearanceHeader.Font.FontFamily, colInStock.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colInStock.AppearanceCell.Font = New Font(colInStock.AppearanceCell.Font.FontFamily, colInStock.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colPartTitleUni.AppearanceHeader.Font = New Font(colPartTitleUni.AppearanceHeader.Font.FontFamily, colPartTitleUni.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colPartTitleUni.AppearanceCell.Font = New Font(colPartTitleUni.AppearanceCell.Font.FontFamily, colPartTitleUni.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colPartTitleEng.AppearanceHeader.Font = New Font(colPartTitleEng.AppearanceHeader.Font.FontFamily, colPartTitleEng.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colPartTitleEng.AppearanceCell.Font = New Font(colPartTitleEng.AppearanceCell.Font.FontFamily, colPartTitleEng.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            ' The requisition-orders grid and its eight columns get the same treatment, with two
            ' lines per column, header then cell.
            Me.gridRequisitionOrders.Font = New Font(gridRequisitionOrders.Font.FontFamily, gridRequisitionOrders.Font.Size * 100.0F / graphics.DpiX)
            Me.colRequisitionOrderNumberRO.AppearanceHeader.Font = New Font(colRequisitionOrderNumberRO.AppearanceHeader.Font.FontFamily, colRequisitionOrderNumberRO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colRequisitionOrderNumberRO.AppearanceCell.Font = New Font(colRequisitionOrderNumberRO.AppearanceCell.Font.FontFamily, colRequisitionOrderNumberRO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colRequisitionOrderTitleRO.AppearanceHeader.Font = New Font(colRequisitionOrderTitleRO.AppearanceHeader.Font.FontFamily, colRequisitionOrderTitleRO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colRequisitionOrderTitleRO.AppearanceCell.Font = New Font(colRequisitionOrderTitleRO.AppearanceCell.Font.FontFamily, colRequisitionOrderTitleRO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colDateIssueRO.AppearanceHeader.Font = New Font(colDateIssueRO.AppearanceHeader.Font.FontFamily, colDateIssueRO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colDateIssueRO.AppearanceCell.Font = New Font(colDateIssueRO.AppearanceCell.Font.FontFamily, colDateIssueRO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colDateOrderRO.AppearanceHeader.Font = New Font(colDateOrderRO.AppearanceHeader.Font.FontFamily, colDateOrderRO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colDateOrderRO.AppearanceCell.Font = New Font(colDateOrderRO.AppearanceCell.Font.FontFamily, colDateOrderRO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.mycolDateSendingRO.AppearanceHeader.Font = New Font(mycolDateSendingRO.AppearanceHeader.Font.FontFamily, mycolDateSendingRO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.mycolDateSendingRO.AppearanceCell.Font = New Font(mycolDateSendingRO.AppearanceCell.Font.FontFamily, mycolDateSendingRO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colCreatedBySingatureRO.AppearanceHeader.Font = New Font(colCreatedBySingatureRO.AppearanceHeader.Font.FontFamily, colCreatedBySingatureRO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colCreatedBySingatureRO.AppearanceCell.Font = New Font(colCreatedBySingatureRO.AppearanceCell.Font.FontFamily, colCreatedBySingatureRO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colComponentNumberRO.AppearanceHeader.Font = New Font(colComponentNumberRO.AppearanceHeader.Font.FontFamily, colComponentNumberRO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colComponentNumberRO.AppearanceCell.Font = New Font(colComponentNumberRO.AppearanceCell.Font.FontFamily, colComponentNumberRO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colGeneralDepartmentRO.AppearanceHeader.Font = New Font(colGeneralDepartmentRO.AppearanceHeader.Font.FontFamily, colGeneralDepartmentRO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colGeneralDepartmentRO.AppearanceCell.Font = New Font(colGeneralDepartmentRO.AppearanceCell.Font.FontFamily, colGeneralDepartmentRO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            ' The work-orders grid and its ten columns follow, again with a header line and a cell
            ' line for each column.
            Me.gridWorkOrders.Font = New Font(gridWorkOrders.Font.FontFamily, gridWorkOrders.Font.Size * 100.0F / graphics.DpiX)
            Me.colPercentCompletedWO.AppearanceHeader.Font = New Font(colPercentCompletedWO.AppearanceHeader.Font.FontFamily, colPercentCompletedWO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colPercentCompletedWO.AppearanceCell.Font = New Font(colPercentCompletedWO.AppearanceCell.Font.FontFamily, colPercentCompletedWO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colWorkOrderNumberWO.AppearanceHeader.Font = New Font(colWorkOrderNumberWO.AppearanceHeader.Font.FontFamily, colWorkOrderNumberWO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colWorkOrderNumberWO.AppearanceCell.Font = New Font(colWorkOrderNumberWO.AppearanceCell.Font.FontFamily, colWorkOrderNumberWO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colContractorTypeWO.AppearanceHeader.Font = New Font(colContractorTypeWO.AppearanceHeader.Font.FontFamily, colContractorTypeWO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colContractorTypeWO.AppearanceCell.Font = New Font(colContractorTypeWO.AppearanceCell.Font.FontFamily, colContractorTypeWO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colWorkOrderTitleWO.AppearanceHeader.Font = New Font(colWorkOrderTitleWO.AppearanceHeader.Font.FontFamily, colWorkOrderTitleWO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colWorkOrderTitleWO.AppearanceCell.Font = New Font(colWorkOrderTitleWO.AppearanceCell.Font.FontFamily, colWorkOrderTitleWO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colDateDueBeginRescheduledWO.AppearanceHeader.Font = New Font(colDateDueBeginRescheduledWO.AppearanceHeader.Font.FontFamily, colDateDueBeginRescheduledWO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colDateDueBeginRescheduledWO.AppearanceCell.Font = New Font(colDateDueBeginRescheduledWO.AppearanceCell.Font.FontFamily, colDateDueBeginRescheduledWO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colDateDueEndRescheduledWO.AppearanceHeader.Font = New Font(colDateDueEndRescheduledWO.AppearanceHeader.Font.FontFamily, colDateDueEndRescheduledWO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colDateDueEndRescheduledWO.AppearanceCell.Font = New Font(colDateDueEndRescheduledWO.AppearanceCell.Font.FontFamily, colDateDueEndRescheduledWO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.mycolReschedulingWO.AppearanceHeader.Font = New Font(mycolReschedulingWO.AppearanceHeader.Font.FontFamily, mycolReschedulingWO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.mycolReschedulingWO.AppearanceCell.Font = New Font(mycolReschedulingWO.AppearanceCell.Font.FontFamily, mycolReschedulingWO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colInchargedWO.AppearanceHeader.Font = New Font(colInchargedWO.AppearanceHeader.Font.FontFamily, colInchargedWO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colInchargedWO.AppearanceCell.Font = New Font(colInchargedWO.AppearanceCell.Font.FontFamily, colInchargedWO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colComponentNumberWO.AppearanceHeader.Font = New Font(colComponentNumberWO.AppearanceHeader.Font.FontFamily, colComponentNumberWO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            Me.colComponentNumberWO.AppearanceCell.Font = New Font(colComponentNumberWO.AppearanceCell.Font.FontFamily, colComponentNumberWO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)
            Me.colGeneralDepartmentWO.AppearanceHeader.Font = New Font(colGeneralDepartmentWO.AppearanceHeader.Font.FontFamily, colGeneralDepartmentWO.AppearanceHeader.Font.Size * 100.0F / graphics.DpiX)
            ' This is the last font assignment. Past this point no control's font depends on DpiX.
            Me.colGeneralDepartmentWO.AppearanceCell.Font = New Font(colGeneralDepartmentWO.AppearanceCell.Font.FontFamily, colGeneralDepartmentWO.AppearanceCell.Font.Size * 100.0F / graphics.DpiX)

        End If
        ' The surface exists only to supply DpiX. It is released here whether or not the scaling
        ' block ran, and nothing below reads the DPI again.
        graphics.Dispose()

        ' This is set before the data load, so it is already True even if loading raises an
        ' exception.
        flagCanClose = True

        'check Last Report column
        If frmZALVINIA.ZALVINIA.ViewLastReportColumn Then
            ' Both branches assign, so the column's designer default never decides its
            ' visibility. Only the ViewLastReportColumn setting does, and it is read on each
            ' load.
            mycolLastReport.Visible = True
        Else
            ' Hidden when the setting is off. Its fonts were already scaled above, so showing it
            ' later needs no further font work.
            mycolLastReport.Visible = False
        End If

        'check Period column
        If frmZALVINIA.ZALVINIA.ViewPeriodColumn Then
            ' The Period column follows the same rule, driven by ViewPeriodColumn.
            mycolPeriod.Visible = True
        Else
            ' Hidden when ViewPeriodColumn is off. The two switches are read independently, so any
            ' of the four combinations of Last Report and Period visibility can occur.
            mycolPeriod.Visible = False
        End If

        'Ristabilisco il Layout del Browser Parts
        gviewMainViewParts.RestoreLayoutFromRegistry("Software\ZALVINIA\ComponentManagerPartsGridLayout")

        'Get Data
        GetDataJobsOrdersParts(False, True)

        ' This runs after the data load so it applies to the nodes that call has placed in the
        ' tree. The tree opens with every node closed.
        treelistComponents.CollapseAll()

        ' Only Panel1 is shown when the form opens. Panel2 stays hidden until PanelVisibility
        ' is changed elsewhere.
        splitComponentHolder.PanelVisibility = SplitPanelVisibility.Panel1

    End Sub

End Class
