Imports System.Windows.Forms
Imports Xunit

''' <summary>Requisition and work orders, stored and changed as their dialogs store and change them, a partly received
''' item split into another order, a work order's picture shown, a rescheduled work order's dialog listing its job
''' sources once, a work order's popup listing its department's requisition orders newest first and keeping its required
''' parts box as stored when clicked, a work order filed by its report logged as filed, and the work orders manager's
''' context menu offering Delete for the order selected.</summary>
<Collection("System")>
Public Class OrderTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
    End Sub

    ''' <summary>A consumable line as the consumable item dialog fills it.</summary>
    Private Function Line(order As clsRORequisitionOrderHeader, title As String, quantity As Integer) As clsRORequisitionOrderItem
        Dim item As New clsRORequisitionOrderItem(order.RequisitionOrderNumber, 0, "Consumable", "", Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselsConnectionString)
        item.ComponentTitle = title
        item.UnitTitle = "pcs"
        item.QuantityOrdered = quantity
        item.QuantityExpected = quantity
        item.SetOrderItemStatus("")
        Return item
    End Function

    <Fact>
    Public Sub RequisitionOrderIsSavedAndLoadedBackWithItsItems()
        Dim order As New clsRORequisitionOrderHeader(Db.Vessel, "Consumables", "English") With {.RequisitionOrderTitle = "Deck stores"}
        Assert.Equal(1, order.OrderItem(Line(order, "Rope", 20)))
        Assert.Equal(1, order.OrderItem(Line(order, "Shackle", 4)))
        ' The same line twice is refused.
        Assert.False(order.CanAddOrderItem(Line(order, "Rope", 20)))
        Assert.Equal(1, order.UpdateNew())
        Assert.Equal(-1, order.UpdateNew())

        Dim loaded As New clsRORequisitionOrderHeader(Db.Vessel, order.ItemStamp, True, False)
        Assert.False(loaded.IsNew)
        Assert.Equal({order.RequisitionOrderNumber, "Deck stores", "Active"}, {loaded.RequisitionOrderNumber, loaded.RequisitionOrderTitle, loaded.OrderStatus})
        Assert.Equal({"Rope", "Shackle"}, loaded.RequisitionOrderItems.Cast(Of clsRORequisitionOrderItem).Select(Function(i) i.ComponentTitle))
        Assert.Equal({1, 2}, loaded.RequisitionOrderItems.Cast(Of clsRORequisitionOrderItem).Select(Function(i) i.Count))
        Assert.Equal(20, loaded.RequisitionOrderItems(0).QuantityOrdered)
        ' The next order of the year takes the next number.
        Assert.Equal(order.Count + 1, New clsRORequisitionOrderHeader(Db.Vessel, "Consumables", "English").Count)
    End Sub

    <Fact>
    Public Sub PartlyReceivedItemSplitIntoAnotherOrderIsCompletedAtWhatArrived()
        Dim source As New clsRORequisitionOrderHeader(Db.Vessel, "Consumables", "English") With {.RequisitionOrderTitle = "Engine stores"}
        Assert.Equal(1, source.OrderItem(Line(source, "Gasket", 10)))
        Assert.Equal(1, source.UpdateNew())
        Dim target As New clsRORequisitionOrderHeader(Db.Vessel, "Consumables", "English") With {.RequisitionOrderTitle = "Engine stores 2"}
        Assert.Equal(1, target.OrderItem(Line(target, "Filter", 2)))
        Assert.Equal(1, target.UpdateNew())
        ' 4 of the 10 arrive (Receive item), then the item is split into the other order (Split item, OK).
        Dim loaded As New clsRORequisitionOrderHeader(Db.Vessel, source.ItemStamp, True, False)
        Dim item As clsRORequisitionOrderItem = loaded.RequisitionOrderItems(0)
        Assert.Equal(1, item.ReceiveItem(4, "Chandler", "INV-1", "Port", "", Date.Today))
        Assert.Equal("SplitPartlyReceived", item.SplitPurchaseOrderItem(loaded, target.RequisitionOrderNumber, False, Db.Vessel))

        ' The 6 still missing are expected in the other order only.
        Dim stored As New clsRORequisitionOrderItem(item.ItemStamp, Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselsConnectionString)
        Assert.Equal({4, 4}, {stored.QuantityExpected, stored.QuantityReceived})
        Assert.Equal("Completed", stored.OrderItemStatus)
        Dim added As clsRORequisitionOrderItem = New clsRORequisitionOrderHeader(Db.Vessel, target.ItemStamp, True, False).RequisitionOrderItems.Cast(Of clsRORequisitionOrderItem).Single(Function(i) i.ComponentTitle = "Gasket")
        Assert.Equal(6, added.QuantityExpected)
    End Sub

    <Fact>
    Public Sub ApproveCheckApprovesTheSentWorkOrder()
        ' Logged in as the master (level 9), as the login dialog leaves the system.
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim order As New clsWOWorkOrderHeader(Db.Vessel, "4.2.1", "English") With {.WorkOrderTitle = "Purifier overhaul"}
        Assert.Equal(1, order.UpdateNew())
        Assert.Equal(1, order.SendWorkOrder())

        ' Opened as the "Work order to approve" alert opens it.
        Assert.True(Db.System.ManageFrame("Open", "WODLG" & Db.Vessel.ItemStamp, 1, "Edit"))
        Using dialog As New dlgWorkOrderNewEdit(New clsWOWorkOrderHeader(Db.Vessel, order.ItemStamp, True, False), Db.Vessel, "Edit", "AlertControl")
            dialog.Show()
            Dim approve As DevExpress.XtraEditors.CheckEdit = dialog.Controls.Find("chkApproveOrder", True).Single()
            Assert.True(approve.Enabled)
            approve.Checked = True
            Dim stored As New clsWOWorkOrderHeader(Db.Vessel, order.ItemStamp, True, False)
            Assert.True(stored.IsApproved)
            Assert.Equal(Db.System.User.UserSignature, stored.ApprovedBySignature)
            approve.Checked = False
            Assert.False(New clsWOWorkOrderHeader(Db.Vessel, order.ItemStamp, True, False).IsApproved)
        End Using
    End Sub

    <Fact>
    Public Sub RescheduledWorkOrderListsItsJobSourcesOnce()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim order As New clsWOWorkOrderHeader(Db.Vessel, "4.2.1", "English") With {.WorkOrderTitle = "Boiler inspection", .WorkOrderJobSource = "J-101#J-102#"}
        Assert.Equal(1, order.UpdateNew())
        Db.System.ManageFrame("Open", "WODLG" & Db.Vessel.ItemStamp, 1, "Edit")
        Dim edited As New clsWOWorkOrderHeader(Db.Vessel, order.ItemStamp, True, False)
        Using dialog As New dlgWorkOrderNewEdit(edited, Db.Vessel, "Edit", "AlertControl")
            dialog.Show()
            ' Reschedule, OK: the rescheduling dialog stores the order and refreshes the order's dialog, its owner.
            Using rescheduling As New dlgWorkOrderRescheduling(edited, Db.Vessel) With {.Owner = dialog}
                rescheduling.Show()
                CType(rescheduling.Controls.Find("cbtOK", True).Single(), DevExpress.XtraEditors.SimpleButton).PerformClick()
            End Using
            Dim sources As DevExpress.XtraEditors.CheckedComboBoxEdit = dialog.Controls.Find("cmbWorkOrderSource", True).Single()
            Assert.Equal({"J-101", "J-102"}, sources.Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.CheckedListBoxItem).Select(Function(i) CStr(i.Value)))
            Assert.All(sources.Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.CheckedListBoxItem), Sub(i) Assert.Equal(CheckState.Checked, i.CheckState))
            ' Closed, which gives the work order dialog's window back.
            dialog.Close()
        End Using
    End Sub

    <Fact>
    Public Sub WorkOrderPopupListsRequisitionOrdersNewestFirstAndKeepsItsRequiredPartsBoxAsStored()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim department As String = "Stores " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim numbers As New List(Of String)
        For Each title As String In {"Paint", "Brushes"}
            Dim requisition As New clsRORequisitionOrderHeader(Db.Vessel, "Consumables", "English") With {.RequisitionOrderTitle = title, .GeneralDepartment = department}
            Assert.Equal(1, requisition.OrderItem(Line(requisition, title, 5)))
            Assert.Equal(1, requisition.UpdateNew())
            numbers.Add(requisition.RequisitionOrderNumber)
        Next
        Dim order As New clsWOWorkOrderHeader(Db.Vessel, "4.2.1", "English") With {.WorkOrderTitle = "Hatch painting", .GeneralDepartment = department}
        Assert.Equal(1, order.UpdateNew())
        ' Opened as the work orders manager opens it over a work order's row.
        Using popup As New popWO(New clsWOWorkOrderHeader(Db.Vessel, order.ItemStamp, True, False), Db.Vessel, "View", "WOMAN" & Db.Vessel.ItemStamp, 0, 0)
            popup.Show()
            Dim requisitions As DevExpress.XtraEditors.CheckedComboBoxEdit = popup.Controls.Find("cmbchkRequisitionOrders", True).Single()
            Assert.Equal({numbers(1), numbers(0)}, requisitions.Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.CheckedListBoxItem).Select(Function(i) CStr(i.Value)))
            Dim enclosed As DevExpress.XtraEditors.CheckEdit = popup.Controls.Find("chkRequisitionOrdersEnclosed", True).Single()
            Assert.False(enclosed.Checked)
            ' The user clicks the box of the popup, which only shows the order.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(enclosed.Controls.OfType(Of CheckBox).Single(), {EventArgs.Empty})
            Assert.False(enclosed.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub WorkOrderReportedCompleteIsLoggedAsFiled()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim order As New clsWOWorkOrderHeader(Db.Vessel, "4.2.1", "English") With {.WorkOrderTitle = "Cooler cleaning"}
        Assert.Equal(1, order.UpdateNew())
        ' As the job report dialog files the work order that a report completes.
        Dim reported As New clsWOWorkOrderHeader(Db.Vessel, order.ItemStamp, True, False) With {.PercentCompleted = 100, .StatusCompletion = "Completed", .StatusGeneral = "Filed"}
        Assert.Equal(1, reported.UpdateEdit(False, ""))
        Dim logged = New clsMALogItemItemList(order.ItemStamp, Db.Vessel.DatabaseConnectionString).Select(Function(i) i.ValueType)
        Assert.Contains("Order filed", logged)
        Assert.DoesNotContain("Order canceled", logged)
    End Sub

    <Fact>
    Public Sub WorkOrderPictureClickedIsShown()
        ' A new work order of component 41 with a picture added (Add picture copies it to the vessel's temporary folder).
        Dim order As New clsWOWorkOrderHeader(Db.Vessel, "41", "English")
        Dim name As String = "PIC_" & Guid.NewGuid().ToString() & ".png"
        Using picture As New Drawing.Bitmap(40, 30)
            picture.Save(IO.Path.Combine(Db.Vessel.VesselPaths.VesselPathCollection(5).Path, name), Drawing.Imaging.ImageFormat.Png)
        End Using
        order.DrawingsList.Add(name)
        ' Opened as the work order dialog's Enclosed drawings opens it; the user clicks the picture in the list.
        Using dialog As New dlgPictiresWORO(order, Db.Vessel, "New")
            dialog.Show()
            Dim pictures As DevExpress.XtraEditors.ImageListBoxControl = dialog.Controls.Find("lstimgPictures", True).Single()
            pictures.SelectedIndex = 0
            Assert.Equal(name, pictures.SelectedValue)
            Assert.NotNull(CType(dialog.Controls.Find("picPicturePreview", True).Single(), DevExpress.XtraEditors.PictureEdit).Image)
        End Using
    End Sub

    <Fact>
    Public Sub WorkOrdersManagerMenuOffersDeleteForTheSelectedOrder()
        ' Logged in as the master (level 9), who may delete work orders.
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim order As New clsWOWorkOrderHeader(Db.Vessel, "4.2.1", "English") With {.WorkOrderTitle = "Bilge pump overhaul"}
        Assert.Equal(1, order.UpdateNew())
        ' Work orders, as the components manager's menu opens it; the order focused.
        Dim frame As String = "WOMAN" & Db.Vessel.ItemStamp
        Db.System.ManageFrame("Open", frame, 1, "View")
        Db.System.Frames(frame).ItemSelectedKeys("gridWorkOrders") = New clsItemSelectedKey("gridWorkOrders", "", False)
        Using manager As New frmWorkOrdersManager(Db.Vessel)
            manager.Show()
            manager.RemoteSelectWorkOrder(order.ItemStamp)
            ' Its context menu offers Delete beside Edit and View.
            Dim menu As ContextMenuStrip = GetType(frmWorkOrdersManager).GetProperty("popmnuWorkOrders", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(manager)
            Assert.True(menu.Items("EditWorkOrder").Enabled)
            Assert.True(menu.Items("DeleteWorkOrder").Available)
            manager.Close()
        End Using
    End Sub
End Class
