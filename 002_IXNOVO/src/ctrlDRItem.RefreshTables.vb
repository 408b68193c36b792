' Fills the control's grids from a clsDRItem: oil consumption, cargoes discharged and loaded,
' enclosed documents, stoppages, and a combined deliveries-and-surveys grid. Each routine clears
' its grid and adds one unbound row per entry, passing the cell values in the grid's column order.
' The three quantity tables branch on DRItem.IsNew: a new item gets a zero-quantity row for every
' matrix entry flagged Refers, while an existing item shows its recorded operations, and these
' three raise DRIsLoadingData while they work. The other three call Load on one of the item's
' sub-collections with ItemStamp and ConnectionString before reading it, so each of those
' refreshes goes back to the data source.
Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Rebuilds the oil consumption grid with four cells per row: oil name, quantity with one
    ''' decimal, description and comments.
    ''' </summary>
    Private Sub procRefreshTableOilConsumption(DRItem As clsDRItem)
        ' The flag stays True through Clear, every Rows.Add and the Sort, and is reset only at the
        ' end, so anything that reads DRIsLoadingData while this grid changes sees True.
        DRIsLoadingData = True
        Me.dbgItemOilConsumption.Rows.Clear()
        Dim c As Integer
        Select Case DRItem.IsNew
            Case True
                ' For a new item the rows come from the oils matrix rather than recorded
                ' operations; only oils whose Refers is True get a row, with quantity
                ' FormatNumber(0, 1), e.g. "0.0" where the decimal separator is a period, and an
                ' empty comment.
                With DRItem.OilsMatrix
                    For c = 0 To .OilsCollection.Count - 1
                        If .OilsCollection.ElementAt(c).Value.Refers Then
                            Me.dbgItemOilConsumption.Rows.Add(.OilsCollection.ElementAt(c).Value.OilName,
                                     FormatNumber(0, 1),
                                     .OilsCollection.ElementAt(c).Value.OilDescription,
                                     "")
                        End If
                    Next
                End With
                ' Sorting after all rows are added puts them in OilName order whatever order the
                ' collection had; the column name must exist in dbgItemOilConsumption.
                Me.dbgItemOilConsumption.Sort(Me.dbgItemOilConsumption.Columns("OilName"), System.ComponentModel.ListSortDirection.Ascending)
            Case Else
                ' For an existing item every recorded oil operation gets a row with no Refers
                ' filter, and its own comments; a Quantity of 12 shows as "12.0" under the current
                ' culture.
                With DRItem.OilsOperations
                    For c = 0 To .OilsOperations.Count - 1

                        Me.dbgItemOilConsumption.Rows.Add(.OilsOperations.ElementAt(c).Value.OilName,
                                 FormatNumber(.OilsOperations.ElementAt(c).Value.Quantity, 1).ToString,
                                                           .OilsOperations.ElementAt(c).Value.OilDescription,
                                                           .OilsOperations.ElementAt(c).Value.Comments)

                    Next
                End With
                Me.dbgItemOilConsumption.Sort(Me.dbgItemOilConsumption.Columns("OilName"), System.ComponentModel.ListSortDirection.Ascending)
        End Select
        DRIsLoadingData = False
    End Sub
    ''' <summary>
    ''' Same pattern for the discharged grid: cargo name, unit, quantity with three decimals and
    ''' comments. Unlike the oil table, a new item's zero row (FormatNumber(0, 3), e.g. "0.000")
    ''' still carries the cargo's own Comments.
    ''' </summary>
    Private Sub procRefreshTableDischarged(DRItem As clsDRItem)
        DRIsLoadingData = True
        Me.dbgCargoesDischarged.Rows.Clear()
        Dim c As Integer

        Select Case DRItem.IsNew
            Case True
                With DRItem.CargoesMatrix
                    For c = 0 To .CargoesCollection.Count - 1
                        If .CargoesCollection.ElementAt(c).Value.Refers Then
                            Me.dbgCargoesDischarged.Rows.Add(.CargoesCollection.ElementAt(c).Value.CargoName,
                                                      .CargoesCollection.ElementAt(c).Value.CargoUnit,
                                                      FormatNumber(0, 3),
                                                      .CargoesCollection.ElementAt(c).Value.Comments)
                        End If
                    Next
                End With
                ' Both branches sort by the DischargedName column, which must exist in
                ' dbgCargoesDischarged.
                Me.dbgCargoesDischarged.Sort(Me.dbgCargoesDischarged.Columns("DischargedName"), System.ComponentModel.ListSortDirection.Ascending)
            Case Else
                ' Existing items read CargoDischargingOperation; e.g. a Quantity of 1.5 shows as
                ' "1.500".
                With DRItem.CargoDischargingOperation
                    For c = 0 To .CargosOperations.Count - 1
                        Me.dbgCargoesDischarged.Rows.Add(.CargosOperations.ElementAt(c).Value.CargoName,
                                                         .CargosOperations.ElementAt(c).Value.CargoUnit,
                                                         FormatNumber(.CargosOperations.ElementAt(c).Value.Quantity, 3).ToString,
                                                         .CargosOperations.ElementAt(c).Value.Comments)

                    Next
                End With
                Me.dbgCargoesDischarged.Sort(Me.dbgCargoesDischarged.Columns("DischargedName"), System.ComponentModel.ListSortDirection.Ascending)
        End Select

        DRIsLoadingData = False
    End Sub
    ''' <summary>
    ''' Counterpart of procRefreshTableDischarged for loaded cargoes: same matrix and Refers filter
    ''' for new items, but existing items read CargoLoadingOperation and the grid sorts on
    ''' LoadedName.
    ''' </summary>
    Private Sub procRefreshTableLoaded(DRItem As clsDRItem)
        DRIsLoadingData = True
        Me.dbgCargoesLoaded.Rows.Clear()
        Dim c As Integer

        Select Case DRItem.IsNew
            Case True
                ' The cargoes matrix also feeds the discharged table, so a new item shows the same
                ' Refers-flagged cargo list in both grids.
                With DRItem.CargoesMatrix
                    For c = 0 To .CargoesCollection.Count - 1
                        If .CargoesCollection.ElementAt(c).Value.Refers Then

                            Me.dbgCargoesLoaded.Rows.Add(.CargoesCollection.ElementAt(c).Value.CargoName,
                                                             .CargoesCollection.ElementAt(c).Value.CargoUnit,
                                                             FormatNumber(0, 3),
                                                             .CargoesCollection.ElementAt(c).Value.Comments)
                        End If
                    Next
                End With
                Me.dbgCargoesLoaded.Sort(Me.dbgCargoesLoaded.Columns("LoadedName"), System.ComponentModel.ListSortDirection.Ascending)
            Case Else
                With DRItem.CargoLoadingOperation
                    For c = 0 To .CargosOperations.Count - 1

                        Me.dbgCargoesLoaded.Rows.Add(.CargosOperations.ElementAt(c).Value.CargoName,
                                                     .CargosOperations.ElementAt(c).Value.CargoUnit,
                                                     FormatNumber(.CargosOperations.ElementAt(c).Value.Quantity, 3).ToString,
                                                     .CargosOperations.ElementAt(c).Value.Comments)

                    Next
                End With
                Me.dbgCargoesLoaded.Sort(Me.dbgCargoesLoaded.Columns("LoadedName"), System.ComponentModel.ListSortDirection.Ascending)
        End Select

        DRIsLoadingData = False
    End Sub
    ''' <summary>
    ''' Lists enclosed documents as document ItemStamp, collection key, name and description. It
    ''' neither sets DRIsLoadingData nor sorts, so rows follow the SortedList's key order.
    ''' </summary>
    Private Sub procRefreshTableDocuments(DRItem As clsDRItem)
        Me.dbgDocuments.Rows.Clear()
        Dim c As Integer
        ' The reference is taken before Load runs, so the grid shows the loaded data only as long
        ' as Load fills this same list instance rather than assigning a new one.
        Dim MyDRDocumentsCollection As SortedList(Of String, clsDRDocument) = DRItem.DocumentsEnclosed.DRDocumentsCollection
        DRItem.DocumentsEnclosed.Load(DRItem.ItemStamp, DRItem.ConnectionString)
        ' With an empty collection the grid is simply left cleared.
        If MyDRDocumentsCollection.Count <> 0 Then
            For c = 0 To MyDRDocumentsCollection.Count - 1
                Me.dbgDocuments.Rows.Add(MyDRDocumentsCollection.ElementAt(c).Value.Document.ItemStamp,
                                                MyDRDocumentsCollection.ElementAt(c).Key,
                                         MyDRDocumentsCollection.ElementAt(c).Value.Document.DocumentName,
                                         MyDRDocumentsCollection.ElementAt(c).Value.Document.DocumentDescription)
            Next
        End If
        ' Clears only the local reference; the collection stays with DRItem.DocumentsEnclosed.
        MyDRDocumentsCollection = Nothing
    End Sub
    ''' <summary>
    ''' Lists stoppages as ItemStamp, kind, hour from, hour to and comments, reloaded from the data
    ''' source on each refresh.
    ''' </summary>
    Private Sub procRefreshTableStoppages(DRItem As clsDRItem)
        Me.dbgStoppages.Rows.Clear()
        Dim c As Integer
        ' Same rule as the documents list: this reference is read after Load, which must refill
        ' the list in place for the rows to be current.
        Dim MyDRStoppagesSortedList As SortedList(Of String, clsDRStoppage) = DRItem.Stoppages.DRStoppages
        DRItem.Stoppages.Load(DRItem.ItemStamp, DRItem.ConnectionString, False)
        ' Besides skipping the loop, this guard also skips the Sort when there are no stoppages.
        If MyDRStoppagesSortedList.Count <> 0 Then
            For c = 0 To MyDRStoppagesSortedList.Count - 1
                Me.dbgStoppages.Rows.Add(MyDRStoppagesSortedList.ElementAt(c).Value.ItemStamp,
                                         MyDRStoppagesSortedList.ElementAt(c).Value.StoppageKind,
                                         MyDRStoppagesSortedList.ElementAt(c).Value.HourFrom,
                                         MyDRStoppagesSortedList.ElementAt(c).Value.HourTo,
                                         MyDRStoppagesSortedList.ElementAt(c).Value.Comments)
            Next
            ' Display order is by the StoppageHourFrom column, not the SortedList's key order; the
            ' sort compares the cell values as stored, so its result depends on the type HourFrom
            ' holds.
            Me.dbgStoppages.Sort(Me.dbgStoppages.Columns("StoppageHourFrom"), System.ComponentModel.ListSortDirection.Ascending)
        End If
        MyDRStoppagesSortedList = Nothing
    End Sub
    ''' <summary>
    ''' Fills one grid from four sources in turn: fuel deliveries, oil deliveries, fuel surveys, oil
    ''' surveys. Each row gets ItemStamp, a "Delivery" or "Survey" tag, a "Fuel" or "Oil" tag,
    ''' product name, quantity with one decimal, place, deliverer and comments, so the two text tags
    ''' are what tell the rows apart. No sort is applied, so rows keep block order and every fuel
    ''' delivery comes before any oil delivery.
    ''' </summary>
    Private Sub procRefreshTableDeliveries(DRItem As clsDRItem)
        Me.dbgDeliveries.Rows.Clear()
        Dim c As Integer
        'FUELs delivered
        Dim MyClsDRFuelsDeliveries As clsDRFuelsDeliveries = DRItem.FuelsDeliveries
        ' Load runs on the object and the list is read afterwards through its property, so the
        ' rows reflect the freshly loaded contents.
        MyClsDRFuelsDeliveries.Load(DRItem.ItemStamp, DRItem.ConnectionString)
        If MyClsDRFuelsDeliveries.FuelsDeliveries.Count <> 0 Then
            For c = 0 To MyClsDRFuelsDeliveries.FuelsDeliveries.Count - 1
                ' Eight values in grid column order; e.g. a Quantity of 350 becomes "350.0".
                Me.dbgDeliveries.Rows.Add(MyClsDRFuelsDeliveries.FuelsDeliveries.ElementAt(c).Value.ItemStamp,
                                          "Delivery",
                                          "Fuel",
                                          MyClsDRFuelsDeliveries.FuelsDeliveries.ElementAt(c).Value.FuelName,
                                          FormatNumber(MyClsDRFuelsDeliveries.FuelsDeliveries.ElementAt(c).Value.Quantity, 1).ToString,
                                          MyClsDRFuelsDeliveries.FuelsDeliveries.ElementAt(c).Value.DeliveryPlace,
                                          MyClsDRFuelsDeliveries.FuelsDeliveries.ElementAt(c).Value.DelivererName,
                                          MyClsDRFuelsDeliveries.FuelsDeliveries.ElementAt(c).Value.Comments)

            Next
        End If
        ' Drops only the local reference; DRItem.FuelsDeliveries keeps the loaded data.
        MyClsDRFuelsDeliveries = Nothing
        'OILs delivered
        Dim MyClsDROilsDeliveries As clsDROilsDeliveries = DRItem.OilsDeliveries
        MyClsDROilsDeliveries.Load(DRItem.ItemStamp, DRItem.ConnectionString)
        If MyClsDROilsDeliveries.OilsDeliveries.Count <> 0 Then
            For c = 0 To MyClsDROilsDeliveries.OilsDeliveries.Count - 1
                Me.dbgDeliveries.Rows.Add(MyClsDROilsDeliveries.OilsDeliveries.ElementAt(c).Value.ItemStamp,
                                          "Delivery",
                                          "Oil",
                                          MyClsDROilsDeliveries.OilsDeliveries.ElementAt(c).Value.OilName,
                                          FormatNumber(MyClsDROilsDeliveries.OilsDeliveries.ElementAt(c).Value.Quantity, 1).ToString,
                                          MyClsDROilsDeliveries.OilsDeliveries.ElementAt(c).Value.DeliveryPlace,
                                          MyClsDROilsDeliveries.OilsDeliveries.ElementAt(c).Value.DelivererName,
                                          MyClsDROilsDeliveries.OilsDeliveries.ElementAt(c).Value.Comments)


            Next
        End If
        MyClsDROilsDeliveries = Nothing
        'FUELs Surveyed
        Dim MyClsDRFuelsSurveys As clsDRFuelsSurveys = DRItem.FuelsSurveys
        ' Surveys reuse the eight-cell delivery layout, including DeliveryPlace and DelivererName,
        ' and differ only in the "Survey" tag.
        MyClsDRFuelsSurveys.Load(DRItem.ItemStamp, DRItem.ConnectionString)
        If MyClsDRFuelsSurveys.FuelsSurveys.Count <> 0 Then
            For c = 0 To MyClsDRFuelsSurveys.FuelsSurveys.Count - 1
                Me.dbgDeliveries.Rows.Add(MyClsDRFuelsSurveys.FuelsSurveys.ElementAt(c).Value.ItemStamp,
                                          "Survey",
                                          "Fuel",
                                          MyClsDRFuelsSurveys.FuelsSurveys.ElementAt(c).Value.FuelName,
                                          FormatNumber(MyClsDRFuelsSurveys.FuelsSurveys.ElementAt(c).Value.Quantity, 1).ToString,
                                          MyClsDRFuelsSurveys.FuelsSurveys.ElementAt(c).Value.DeliveryPlace,
                                          MyClsDRFuelsSurveys.FuelsSurveys.ElementAt(c).Value.DelivererName,
                                          MyClsDRFuelsSurveys.FuelsSurveys.ElementAt(c).Value.Comments)

            Next
        End If
        MyClsDRFuelsSurveys = Nothing
        'OILs Surveyed
        Dim MyClsDROilsSurveys As clsDROilsSurveys = DRItem.OilsSurveys
        ' Oil surveys are appended last, after all other rows.
        MyClsDROilsSurveys.Load(DRItem.ItemStamp, DRItem.ConnectionString)
        If MyClsDROilsSurveys.OilsSurveys.Count <> 0 Then
            For c = 0 To MyClsDROilsSurveys.OilsSurveys.Count - 1
                Me.dbgDeliveries.Rows.Add(MyClsDROilsSurveys.OilsSurveys.ElementAt(c).Value.ItemStamp,
                                          "Survey",
                                          "Oil",
                                          MyClsDROilsSurveys.OilsSurveys.ElementAt(c).Value.OilName,
                                          FormatNumber(MyClsDROilsSurveys.OilsSurveys.ElementAt(c).Value.Quantity, 1).ToString,
                                          MyClsDROilsSurveys.OilsSurveys.ElementAt(c).Value.DeliveryPlace,
                                          MyClsDROilsSurveys.OilsSurveys.ElementAt(c).Value.DelivererName,
                                          MyClsDROilsSurveys.OilsSurveys.ElementAt(c).Value.Comments)

            Next
        End If
        MyClsDROilsSurveys = Nothing
    End Sub
End Class
