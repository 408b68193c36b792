''' <summary>
''' Operating (cargo loading and discharging) report over a set of export ports and a set of
''' import ports. One clsOperatingReportItem is built per port, keyed by port name. Operation "L"
''' or "D" is used for both sets; "A" reports loading in the export ports and discharging in the
''' import ports. Within each set every item's CargosCollection is given the same cargo keys, and
''' a cargo whose quantities add up to zero over the set is flagged IsZeroQuantitySum in every
''' item, so that the report tables can line up the columns by position.
''' </summary>
Public Class clsOperatingReport
    Implements IDisposable

    Public Property Operation As String
    Public Property DateBegin As Date
    Public Property DateEnd As Date

    Public OperatingReportItemsExport As New SortedList(Of String, clsOperatingReportItem)
    Public OperatingReportItemsImport As New SortedList(Of String, clsOperatingReportItem)

    Public Sub New(ExportPorts As List(Of String), ImportPorts As List(Of String), DateBegin As Date, DateEnd As Date, Operation As String, DRNumberFrom As String, DRNumberTo As String, OVNumberFrom As String, OVNumberTo As String, CVNumberFrom As String, CVNumberTo As String, UseHoursMinutes As Boolean, ConnectionString As String)
        _Operation = Operation
        _DateBegin = DateBegin
        _DateEnd = DateEnd

        Dim ExportOperation As String = Operation
        Dim ImportOperation As String = Operation
        If Operation = "A" Then
            ExportOperation = "L"
            ImportOperation = "D"
        End If

        procFillItems(OperatingReportItemsExport, ExportPorts, ExportOperation, DRNumberFrom, DRNumberTo, OVNumberFrom, OVNumberTo, CVNumberFrom, CVNumberTo, UseHoursMinutes, ConnectionString)
        procFillItems(OperatingReportItemsImport, ImportPorts, ImportOperation, DRNumberFrom, DRNumberTo, OVNumberFrom, OVNumberTo, CVNumberFrom, CVNumberTo, UseHoursMinutes, ConnectionString)
    End Sub

    Private Sub procFillItems(Items As SortedList(Of String, clsOperatingReportItem), Ports As List(Of String), Operation As String, DRNumberFrom As String, DRNumberTo As String, OVNumberFrom As String, OVNumberTo As String, CVNumberFrom As String, CVNumberTo As String, UseHoursMinutes As Boolean, ConnectionString As String)
        Items.Clear()
        For Each PortName As String In Ports
            If Not Items.ContainsKey(PortName) Then
                Items.Add(PortName, New clsOperatingReportItem(PortName, Operation, _DateBegin, _DateEnd, DRNumberFrom, DRNumberTo, OVNumberFrom, OVNumberTo, CVNumberFrom, CVNumberTo, UseHoursMinutes, ConnectionString))
            End If
        Next

        ' Every cargo of the set, with the first unit found for it.
        Dim Cargos As New SortedList(Of String, String)
        For Each Item As clsOperatingReportItem In Items.Values
            For Each Cargo As KeyValuePair(Of String, clsDRCargoUnitQuantity) In Item.CargosCollection
                If Not Cargos.ContainsKey(Cargo.Key) Then
                    Cargos.Add(Cargo.Key, Cargo.Value.Unit)
                ElseIf Cargos(Cargo.Key) = "" Then
                    Cargos(Cargo.Key) = Cargo.Value.Unit
                End If
            Next
        Next

        For Each Cargo As KeyValuePair(Of String, String) In Cargos
            Dim QuantitySum As Double = 0
            For Each Item As clsOperatingReportItem In Items.Values
                If Not Item.CargosCollection.ContainsKey(Cargo.Key) Then
                    Item.CargosCollection.Add(Cargo.Key, New clsDRCargoUnitQuantity(0, Cargo.Value))
                ElseIf Item.CargosCollection(Cargo.Key).Unit = "" Then
                    Item.CargosCollection(Cargo.Key).Unit = Cargo.Value
                End If
                QuantitySum += Item.CargosCollection(Cargo.Key).Quantity
            Next
            For Each Item As clsOperatingReportItem In Items.Values
                Item.CargosCollection(Cargo.Key).IsZeroQuantitySum = (QuantitySum = 0)
            Next
        Next
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                For Each Item As clsOperatingReportItem In OperatingReportItemsExport.Values
                    Item.Dispose()
                Next
                For Each Item As clsOperatingReportItem In OperatingReportItemsImport.Values
                    Item.Dispose()
                Next
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
