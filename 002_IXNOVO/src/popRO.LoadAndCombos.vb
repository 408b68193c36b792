' Prepares the popRO form when it opens, fills its pickers, and handles its deactivation and
' closing. On load it shrinks control fonts when the screen DPI is not 96, places the form, and
' fills the department, component, manufacturer, technical manager, vendor, delivery place, agent
' and invoicing address pickers. It then loads the order, sets up the buttons and can jump to one
' item. RequisitionOrderHeaderEdited must already be set before Load runs, because the component
' picker reads its ComponentNumber before procGetRequisitionOrderData is called. Vessel supplies
' both connection strings, and the flag fields steer which steps run and how closing behaves.
Imports DevExpress.Data
Imports System
Imports System.Windows.Forms.Cursors
Imports DevExpress.XtraEditors.Controls
Imports EvvotraFTP.net
Imports EvvotraZIP.NET
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.Office.Utils
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.Utils.Filtering.Internal
Imports DevExpress.Utils.Filtering

Partial Public Class popRO
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole opening sequence in a fixed order: scale fonts, position the form, fill the
    ''' pickers, load the order, set up the buttons, optionally select an item, and finally clear
    ''' flagLoadingData.
    ''' </summary>
    Private Sub popRO_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The Graphics object is only used to read the horizontal DPI, and it is disposed once
        ' scaling is done.
        Dim graph As Graphics = Me.CreateGraphics()

        ' At exactly 96 DPI fonts keep their designer sizes and only the border style is set; any
        ' other DPI takes the scaling branch.
        If graph.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Else
            ' Each font is rebuilt at Size * 100 / DpiX, so at 120 DPI a 9 pt font becomes 9 * 100
            ' / 120 = 7.5 pt, and at 144 DPI it becomes 6.25 pt. This constructor takes only the
            ' family and size, so the new font has regular style even if the old one was bold or
            ' italic.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / graph.DpiX)
            Me.tabBase.Appearance.Font = New System.Drawing.Font(Me.tabBase.Appearance.Font.FontFamily, Me.tabBase.Appearance.Font.Size * 100 / graph.DpiX)
            Me.tabBase.Font = New System.Drawing.Font(Me.tabBase.Font.FontFamily, Me.tabBase.Font.Size * 100 / graph.DpiX)
            Me.cmbGeneralDepartment.Font = New System.Drawing.Font(Me.cmbGeneralDepartment.Font.FontFamily, Me.cmbGeneralDepartment.Font.Size * 100 / graph.DpiX)
            Me.dtplblIssueDate.Font = New System.Drawing.Font(Me.dtplblIssueDate.Font.FontFamily, Me.dtplblIssueDate.Font.Size * 100 / graph.DpiX)
            Me.txtlblIssuedBy.Font = New System.Drawing.Font(Me.txtlblIssuedBy.Font.FontFamily, Me.txtlblIssuedBy.Font.Size * 100 / graph.DpiX)
            Me.txtlblOrderedBy.Font = New System.Drawing.Font(Me.txtlblOrderedBy.Font.FontFamily, Me.txtlblOrderedBy.Font.Size * 100 / graph.DpiX)
            Me.memtxtRemarks.Font = New System.Drawing.Font(Me.memtxtRemarks.Font.FontFamily, Me.memtxtRemarks.Font.Size * 100 / graph.DpiX)
            Me.chkIsOrderDate.Font = New System.Drawing.Font(Me.chkIsOrderDate.Font.FontFamily, Me.chkIsOrderDate.Font.Size * 100 / graph.DpiX)
            Me.dtpOrderDate.Font = New System.Drawing.Font(Me.dtpOrderDate.Font.FontFamily, Me.dtpOrderDate.Font.Size * 100 / graph.DpiX)
            Me.dtplblSentDate.Font = New System.Drawing.Font(Me.dtplblSentDate.Font.FontFamily, Me.dtplblSentDate.Font.Size * 100 / graph.DpiX)
            Me.dtplblReceiveDate.Font = New System.Drawing.Font(Me.dtplblReceiveDate.Font.FontFamily, Me.dtplblReceiveDate.Font.Size * 100 / graph.DpiX)
            Me.chkIsDeliveryDate.Font = New System.Drawing.Font(Me.chkIsDeliveryDate.Font.FontFamily, Me.chkIsDeliveryDate.Font.Size * 100 / graph.DpiX)
            Me.dtpDeliveryDate.Font = New System.Drawing.Font(Me.dtpDeliveryDate.Font.FontFamily, Me.dtpDeliveryDate.Font.Size * 100 / graph.DpiX)
            Me.cmbPriority.Font = New System.Drawing.Font(Me.cmbPriority.Font.FontFamily, Me.cmbPriority.Font.Size * 100 / graph.DpiX)
            Me.cmbgridComponentTechnicalDesription.Font = New System.Drawing.Font(Me.cmbgridComponentTechnicalDesription.Font.FontFamily, Me.cmbgridComponentTechnicalDesription.Font.Size * 100 / graph.DpiX)
            Me.cmbgridComponentManufacturer.Font = New System.Drawing.Font(Me.cmbgridComponentManufacturer.Font.FontFamily, Me.cmbgridComponentManufacturer.Font.Size * 100 / graph.DpiX)
            Me.cmbTechnicalManager.Font = New System.Drawing.Font(Me.cmbTechnicalManager.Font.FontFamily, Me.cmbTechnicalManager.Font.Size * 100 / graph.DpiX)
            Me.cmbgridVendorSupplier.Font = New System.Drawing.Font(Me.cmbgridVendorSupplier.Font.FontFamily, Me.cmbgridVendorSupplier.Font.Size * 100 / graph.DpiX)
            Me.cmbgridDeliveryPlace.Font = New System.Drawing.Font(Me.cmbgridDeliveryPlace.Font.FontFamily, Me.cmbgridDeliveryPlace.Font.Size * 100 / graph.DpiX)
            Me.txtDeliveryCondition.Font = New System.Drawing.Font(Me.txtDeliveryCondition.Font.FontFamily, Me.txtDeliveryCondition.Font.Size * 100 / graph.DpiX)
            Me.cmbgridAgent.Font = New System.Drawing.Font(Me.cmbgridAgent.Font.FontFamily, Me.cmbgridAgent.Font.Size * 100 / graph.DpiX)
            Me.cmbgridInvoicingAddress.Font = New System.Drawing.Font(Me.cmbgridInvoicingAddress.Font.FontFamily, Me.cmbgridInvoicingAddress.Font.Size * 100 / graph.DpiX)
            ' The component tree is scaled with the same factor as the header editors above it.
            Me.lstComponentsTree.Font = New System.Drawing.Font(Me.lstComponentsTree.Font.FontFamily, Me.lstComponentsTree.Font.Size * 100 / graph.DpiX)

            ' The numbered labels are scaled one by one, so a label added later keeps its designer
            ' size unless a line is added here.
            Me.LabelControl1.Font = New System.Drawing.Font(Me.LabelControl1.Font.FontFamily, Me.LabelControl1.Font.Size * 100 / graph.DpiX)
            Me.LabelControl2.Font = New System.Drawing.Font(Me.LabelControl2.Font.FontFamily, Me.LabelControl2.Font.Size * 100 / graph.DpiX)
            Me.LabelControl3.Font = New System.Drawing.Font(Me.LabelControl3.Font.FontFamily, Me.LabelControl3.Font.Size * 100 / graph.DpiX)
            Me.LabelControl4.Font = New System.Drawing.Font(Me.LabelControl4.Font.FontFamily, Me.LabelControl4.Font.Size * 100 / graph.DpiX)
            Me.LabelControl5.Font = New System.Drawing.Font(Me.LabelControl5.Font.FontFamily, Me.LabelControl5.Font.Size * 100 / graph.DpiX)
            Me.LabelControl6.Font = New System.Drawing.Font(Me.LabelControl6.Font.FontFamily, Me.LabelControl6.Font.Size * 100 / graph.DpiX)
            Me.LabelControl7.Font = New System.Drawing.Font(Me.LabelControl7.Font.FontFamily, Me.LabelControl7.Font.Size * 100 / graph.DpiX)
            Me.LabelControl8.Font = New System.Drawing.Font(Me.LabelControl8.Font.FontFamily, Me.LabelControl8.Font.Size * 100 / graph.DpiX)
            Me.LabelControl9.Font = New System.Drawing.Font(Me.LabelControl9.Font.FontFamily, Me.LabelControl9.Font.Size * 100 / graph.DpiX)
            Me.LabelControl10.Font = New System.Drawing.Font(Me.LabelControl10.Font.FontFamily, Me.LabelControl10.Font.Size * 100 / graph.DpiX)
            Me.LabelControl11.Font = New System.Drawing.Font(Me.LabelControl11.Font.FontFamily, Me.LabelControl11.Font.Size * 100 / graph.DpiX)
            Me.LabelControl12.Font = New System.Drawing.Font(Me.LabelControl12.Font.FontFamily, Me.LabelControl12.Font.Size * 100 / graph.DpiX)
            Me.LabelControl13.Font = New System.Drawing.Font(Me.LabelControl13.Font.FontFamily, Me.LabelControl13.Font.Size * 100 / graph.DpiX)
            Me.LabelControl14.Font = New System.Drawing.Font(Me.LabelControl14.Font.FontFamily, Me.LabelControl14.Font.Size * 100 / graph.DpiX)
            Me.LabelControl15.Font = New System.Drawing.Font(Me.LabelControl15.Font.FontFamily, Me.LabelControl15.Font.Size * 100 / graph.DpiX)
            Me.LabelControl16.Font = New System.Drawing.Font(Me.LabelControl16.Font.FontFamily, Me.LabelControl16.Font.Size * 100 / graph.DpiX)
            Me.LabelControl17.Font = New System.Drawing.Font(Me.LabelControl17.Font.FontFamily, Me.LabelControl17.Font.Size * 100 / graph.DpiX)
            ' Scaling the grid control does not reach its columns, so each column's header and
            ' cell appearance fonts are rebuilt separately below.
            Me.gridRequisitionOrderItems.Font = New System.Drawing.Font(Me.gridRequisitionOrderItems.Font.FontFamily, Me.gridRequisitionOrderItems.Font.Size * 100 / graph.DpiX)
            Me.colCount.AppearanceHeader.Font = New System.Drawing.Font(Me.colCount.AppearanceHeader.Font.FontFamily, Me.colCount.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.colCount.AppearanceCell.Font = New System.Drawing.Font(Me.colCount.AppearanceCell.Font.FontFamily, Me.colCount.AppearanceCell.Font.Size * 100 / graph.DpiX)
            Me.colComponentNumber.AppearanceHeader.Font = New System.Drawing.Font(Me.colComponentNumber.AppearanceHeader.Font.FontFamily, Me.colComponentNumber.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.colComponentNumber.AppearanceCell.Font = New System.Drawing.Font(Me.colComponentNumber.AppearanceCell.Font.FontFamily, Me.colComponentNumber.AppearanceCell.Font.Size * 100 / graph.DpiX)
            Me.colCodeNumber.AppearanceHeader.Font = New System.Drawing.Font(Me.colCodeNumber.AppearanceHeader.Font.FontFamily, Me.colCodeNumber.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.colCodeNumber.AppearanceCell.Font = New System.Drawing.Font(Me.colCodeNumber.AppearanceCell.Font.FontFamily, Me.colCodeNumber.AppearanceCell.Font.Size * 100 / graph.DpiX)
            Me.colComponentTitle.AppearanceHeader.Font = New System.Drawing.Font(Me.colComponentTitle.AppearanceHeader.Font.FontFamily, Me.colComponentTitle.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.colComponentTitle.AppearanceCell.Font = New System.Drawing.Font(Me.colComponentTitle.AppearanceCell.Font.FontFamily, Me.colComponentTitle.AppearanceCell.Font.Size * 100 / graph.DpiX)
            Me.colRemarks.AppearanceHeader.Font = New System.Drawing.Font(Me.colRemarks.AppearanceHeader.Font.FontFamily, Me.colRemarks.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.colRemarks.AppearanceCell.Font = New System.Drawing.Font(Me.colRemarks.AppearanceCell.Font.FontFamily, Me.colRemarks.AppearanceCell.Font.Size * 100 / graph.DpiX)
            Me.colUnitTitle.AppearanceHeader.Font = New System.Drawing.Font(Me.colUnitTitle.AppearanceHeader.Font.FontFamily, Me.colUnitTitle.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.colUnitTitle.AppearanceCell.Font = New System.Drawing.Font(Me.colUnitTitle.AppearanceCell.Font.FontFamily, Me.colUnitTitle.AppearanceCell.Font.Size * 100 / graph.DpiX)
            Me.colQuantityOrdered.AppearanceHeader.Font = New System.Drawing.Font(Me.colQuantityOrdered.AppearanceHeader.Font.FontFamily, Me.colQuantityOrdered.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.colQuantityOrdered.AppearanceCell.Font = New System.Drawing.Font(Me.colQuantityOrdered.AppearanceCell.Font.FontFamily, Me.colQuantityOrdered.AppearanceCell.Font.Size * 100 / graph.DpiX)
            Me.colQuantityReceived.AppearanceHeader.Font = New System.Drawing.Font(Me.colQuantityReceived.AppearanceHeader.Font.FontFamily, Me.colQuantityReceived.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.colQuantityReceived.AppearanceCell.Font = New System.Drawing.Font(Me.colQuantityReceived.AppearanceCell.Font.FontFamily, Me.colQuantityReceived.AppearanceCell.Font.Size * 100 / graph.DpiX)
            Me.mycolDateReceive.AppearanceHeader.Font = New System.Drawing.Font(Me.mycolDateReceive.AppearanceHeader.Font.FontFamily, Me.mycolDateReceive.AppearanceHeader.Font.Size * 100 / graph.DpiX)
            Me.mycolDateReceive.AppearanceCell.Font = New System.Drawing.Font(Me.mycolDateReceive.AppearanceCell.Font.FontFamily, Me.mycolDateReceive.AppearanceCell.Font.Size * 100 / graph.DpiX)

            ' The same border style is set here as in the 96 DPI branch, so the form ends up with
            ' a tool window border either way.
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow

        End If
        graph.Dispose()
        ' Places the form using the X and Y values held by this form, after the fonts are final.
        SetFormLocation(Me, X, Y)

        ' Only departments for the "Ship" company department are listed, read through the vessels
        ' connection string.
        procRefreshCmbGeneralDepartments("Ship")

        ' For consumable orders the technical description picker is not filled, and its data
        ' source stays as it was before Load.
        If Not flagIsConsumable Then
            procRefreshCmbComponentTechnicalDescription()
        End If
        ' Each address-based picker below gets its own list, selected by a category string and
        ' read through the vessel database connection string.
        procRefreshCmbManufacturer()
        procRefreshCmbTechnicalManager()

        procRefreshCmbVendorSupplier()
        procRefreshCmbDeliveryPlace()
        procRefreshCmbAgent()
        procRefreshCmbInvoicingAddress()

        ' All pickers are filled before the order data is loaded into the form.
        procGetRequisitionOrderData()

        ' Buttons are set up only after the order data is in place.
        SetUpButtons()

        ' When a part number was passed in, the items are searched in order and only the first
        ' item with a matching ComponentNumber is selected. If none matches, no item is selected
        ' and the tab stays where it is.
        If flagPartNumber <> "" Then
            Dim intI As Integer
            For intI = 0 To RequisitionOrderHeaderEdited.RequisitionOrderItems.Count - 1
                If RequisitionOrderHeaderEdited.RequisitionOrderItems(intI).ComponentNumber = flagPartNumber Then
                    ' The item is selected by its ItemStamp, not by its index in the list, before
                    ' the items tab is brought to the front.
                    RemoteSelectRequisitionOrderItem(RequisitionOrderHeaderEdited.RequisitionOrderItems(intI).ItemStamp)
                    tabBase.SelectedTabPage = tabBaseItems
                    Exit For
                End If
            Next
        End If

        ' Cleared only after every step above, including the optional item selection. If any
        ' earlier step throws, the flag stays True.
        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Each time popRO loses activation, the main frmZALVINIA form is redrawn.
    ''' </summary>
    Private Sub popRO_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        My.Forms.frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' In View mode the handler returns at once and leaves e.Cancel unchanged. Otherwise the close
    ''' is always allowed, and the only difference between the two paths below is whether the splash
    ''' dialog is shown.
    ''' </summary>
    Private Sub popRO_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagOpenMode = "View" Then Exit Sub

        ' While flagCanClose is False, the close goes ahead without the splash. The flag is set to
        ' True first, so a later close of this instance shows the dialog.
        If Not flagCanClose Then
            flagCanClose = True
            e.Cancel = False
            Exit Sub
        End If

        ' SplashUpdated is shown modally with this form as owner, so the close does not finish
        ' until that dialog is dismissed.
        My.Forms.SplashUpdated.ShowDialog(Me)
        e.Cancel = False

    End Sub

    ''' <summary>
    ''' Fills the plain department combo with titles only, so the selection is held as text. The
    ''' list is cleared first, so calling this again does not duplicate entries.
    ''' </summary>
    Private Sub procRefreshCmbGeneralDepartments(ByVal CompanyDepartment As String)
        Dim objGDs As New clsMAGeneralDepartmentList(CompanyDepartment, Vessel.VesselsConnectionString)
        Me.cmbGeneralDepartment.Properties.Items.Clear()
        Dim intI As Integer
        For intI = 0 To objGDs.Count - 1
            Me.cmbGeneralDepartment.Properties.Items.Add(objGDs.Item(intI).GeneralDepartmentTitle)
        Next
    End Sub
    ''' <summary>
    ''' Binds the lookup to a component list built from the edited header's ComponentNumber, the
    ''' vessel's database language and both connection strings. The data source is replaced on each
    ''' call rather than appended to.
    ''' </summary>
    Private Sub procRefreshCmbComponentTechnicalDescription()
        Dim objComps As New clsMAComponentList(Me.RequisitionOrderHeaderEdited.ComponentNumber, True, Me.Vessel.VesselStatus.DBLanguage, Me.Vessel.DatabaseConnectionString, Me.Vessel.VesselsConnectionString)
        Me.cmbgridComponentTechnicalDesription.Properties.DataSource = objComps
        Me.cmbgridComponentTechnicalDesription.Refresh()
    End Sub
    ''' <summary>
    ''' Binds the manufacturer lookup to the "Manufacturer" address category and replaces any
    ''' earlier data source. Refresh then redraws the editor with the new list.
    ''' </summary>
    Private Sub procRefreshCmbManufacturer()
        Dim objManufacturers As New clsMAAddressList("Manufacturer", Me.Vessel.DatabaseConnectionString)

        Me.cmbgridComponentManufacturer.Properties.DataSource = objManufacturers
        Me.cmbgridComponentManufacturer.Refresh()

    End Sub
    ''' <summary>
    ''' Unlike the lookups, this plain combo holds only each technical manager's ContactPerson text.
    ''' It is cleared first, so repeated calls leave one entry per address.
    ''' </summary>
    Private Sub procRefreshCmbTechnicalManager()
        Dim objList As New clsMAAddressList("TechnicalManager", Me.Vessel.DatabaseConnectionString)
        Me.cmbTechnicalManager.Properties.Items.Clear()
        Dim intI As Integer
        For intI = 0 To objList.Count - 1
            Me.cmbTechnicalManager.Properties.Items.Add(objList.Item(intI).ContactPerson)
        Next
    End Sub
    ''' <summary>
    ''' The vendor lookup is bound to the "Vendor" address category.
    ''' </summary>
    Private Sub procRefreshCmbVendorSupplier()
        Dim objVendorSuppliers As New clsMAAddressList("Vendor", Me.Vessel.DatabaseConnectionString)

        Me.cmbgridVendorSupplier.Properties.DataSource = objVendorSuppliers
        Me.cmbgridVendorSupplier.Refresh()

    End Sub
    ''' <summary>
    ''' The delivery place lookup is bound to the "DeliveryAddress" address category, in the same
    ''' way as the other address lookups.
    ''' </summary>
    Private Sub procRefreshCmbDeliveryPlace()
        Dim objList As New clsMAAddressList("DeliveryAddress", Me.Vessel.DatabaseConnectionString)

        Me.cmbgridDeliveryPlace.Properties.DataSource = objList
        Me.cmbgridDeliveryPlace.Refresh()

    End Sub
    ''' <summary>
    ''' The agent lookup is bound to the "Agent" address category, and its old data source is
    ''' replaced on each call.
    ''' </summary>
    Private Sub procRefreshCmbAgent()
        Dim objList As New clsMAAddressList("Agent", Me.Vessel.DatabaseConnectionString)
        Me.cmbgridAgent.Properties.DataSource = objList
        Me.cmbgridAgent.Refresh()
    End Sub
    ''' <summary>
    ''' The invoicing address lookup is bound to the "InvoicingAddress" category. It is the last
    ''' picker filled before the order data loads.
    ''' </summary>
    Private Sub procRefreshCmbInvoicingAddress()
        Dim objList As New clsMAAddressList("InvoicingAddress", Me.Vessel.DatabaseConnectionString)

        Me.cmbgridInvoicingAddress.Properties.DataSource = objList
        Me.cmbgridInvoicingAddress.Refresh()
    End Sub

End Class
