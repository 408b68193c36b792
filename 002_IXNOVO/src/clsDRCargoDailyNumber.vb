' Builds cargo operation totals grouped by port, read from SQL Server. Each
' clsDRCargosTotalsInTime constructor takes one filter: a date range, a DR number, or an owner or
' charterer voyage number. It queries the distinct operation places that match and creates one
' clsDRCargosTotalsInPort per place, passing the same filter and connection string. The DR-number
' and voyage constructors then read DRHeaders into ReportsNumbers. All work happens in the
' constructors, so changing the properties later does not refresh the collection;
' clsDRCargoUnitQuantity pairs a quantity with its unit.
Imports System.Data.SqlClient

Public Class clsDRCargosTotalsInTime
    Implements IDisposable

    ''' <summary>
    ''' Date Initial
    ''' </summary>
    Public Property DateInitial() As Date

    ''' <summary>
    ''' Date Final
    ''' </summary>
    Public Property DateFinal() As Date

    ''' <summary>
    ''' DR Number
    ''' </summary>
    Public Property DRNumber() As String

    ''' <summary>
    ''' Owner or Charterer
    ''' </summary>
    Public Property OwnerOrCharterer() As String

    ''' <summary>
    ''' Voyage Number
    ''' </summary>
    Public Property VoyageNumber() As String

    ''' <summary>
    ''' Connection string
    ''' </summary>
    Public Property ConnectionString() As String

    ''' <summary>
    ''' Collection of cargos in ports
    ''' </summary>
    Public CargosOperationsInPortsCollection As New SortedList(Of String, clsDRCargosTotalsInPort)

    ''' <summary>
    ''' DR Date values.
    ''' </summary>
    Public ReportsNumbers As New clsDRCargoDateNumbers(Date.Today, "", "", "")

    ''' <summary>
    ''' Constructor between dates.
    ''' </summary>
    Public Sub New(DateInitial As Date, DateFinal As Date, VesselConnectionString As String)
        ' The properties are auto-implemented, so the constructors write their backing fields
        ' directly; filter values that a constructor does not use are set to empty strings.
        _ConnectionString = VesselConnectionString

        _DateInitial = DateInitial
        _DateFinal = DateFinal

        _DRNumber = ""
        _OwnerOrCharterer = ""
        _VoyageNumber = ""

        '************************************************
        'Calculo los ports.
        '************************************************
        CargosOperationsInPortsCollection.Clear()

        ' With an empty connection string no query runs, so the port collection stays empty and
        ' ReportsNumbers keeps its defaults of today's date and empty strings.
        If Not _ConnectionString = "" Then
            Dim SQL As String
            Dim cn As New SqlConnection(_ConnectionString)

            ' The range excludes its start and includes its end: with DateInitial 1 March 00:00
            ' and DateFinal 2 March 00:00, an operation at 1 March 00:00 is left out and one at 2
            ' March 00:00 is counted.
            SQL = "SELECT DISTINCT OperationPlace FROM DRCargoOperation WHERE IsDeleted='False' AND OperationDate>@DateInitial AND OperationDate<=@DateFinal"
            Dim cmd As New SqlCommand(SQL, cn)
            cmd.Parameters.AddWithValue("@DateFinal", _DateFinal)
            cmd.Parameters.AddWithValue("@DateInitial", _DateInitial)

            Try
                cn.Open()
                Dim dr As SqlDataReader = cmd.ExecuteReader()

                While dr.Read()
                    ' Blank places and the "-none-" placeholder never become keys; DISTINCT keeps
                    ' each place to one row, which matters because SortedList.Add throws on a
                    ' repeated key.
                    If dr("OperationPlace").ToString() <> "" And dr("OperationPlace").ToString() <> "-none-" Then
                        ' The collection is kept sorted by place name, and each port object is
                        ' built with the same date range and connection string.
                        CargosOperationsInPortsCollection.Add(dr("OperationPlace").ToString(), New clsDRCargosTotalsInPort(_DateInitial, _DateFinal, dr("OperationPlace").ToString(), _ConnectionString))
                    End If
                End While
                dr.Close()
                cn.Close()

            Catch ex As Exception
                ' Errors are shown to the user rather than thrown, so the constructor still
                ' returns, and the collection may hold only the places read before the failure.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Closing again here releases the connection on the error path too; calling Close
                ' on an already closed SqlConnection does nothing.
                cn.Close()
            End Try


        End If

    End Sub

    ''' <summary>
    ''' Constructor with DR Number.
    ''' </summary>
    Public Sub New(ByVal DRNumber As String, VesselConnectionString As String)
        _ConnectionString = VesselConnectionString

        _DateInitial = Date.Today
        _DateFinal = Date.Today

        _DRNumber = DRNumber
        _OwnerOrCharterer = ""
        _VoyageNumber = ""

        '************************************************
        'Calculo los ports.
        '************************************************
        CargosOperationsInPortsCollection.Clear()

        If Not _ConnectionString = "" Then
            Dim SQL As String
            Dim cn As New SqlConnection(_ConnectionString)

            SQL = "SELECT DISTINCT OperationPlace FROM DRCargoOperation WHERE IsDeleted='False' AND DRNumber=@DRNumber"
            Dim cmd As New SqlCommand(SQL, cn)
            cmd.Parameters.AddWithValue("@DRNumber", _DRNumber)

            Try
                cn.Open()
                Dim dr As SqlDataReader = cmd.ExecuteReader()

                While dr.Read()
                    If dr("OperationPlace").ToString() <> "" And dr("OperationPlace").ToString() <> "-none-" Then
                        CargosOperationsInPortsCollection.Add(dr("OperationPlace").ToString(), New clsDRCargosTotalsInPort(_DRNumber, dr("OperationPlace").ToString(), _ConnectionString))
                    End If
                End While
                dr.Close()
                cn.Close()

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                cn.Close()
            End Try


            ' The same connection object is reopened for the header query, which SqlConnection
            ' allows after Close.
            SQL = "SELECT Number, DateDREnd, OwnerVoyageNumber, ChartererVoyageNumber FROM DRHeaders WHERE IsDeleted='False' AND Number=@DRNumber"
            Dim cmdNum As New SqlCommand(SQL, cn)
            cmdNum.Parameters.AddWithValue("@DRNumber", _DRNumber)
            Try
                cn.Open()
                Dim dr As SqlDataReader = cmdNum.ExecuteReader()

                ' Each matching header row overwrites ReportsNumbers, so the last row read is
                ' kept; with no match the defaults remain.
                While dr.Read()
                    ' CDate throws on a DBNull DateDREnd, which ends the loop in the catch and
                    ' leaves values from any earlier rows in place.
                    ReportsNumbers.DRDate = CDate(dr("DateDREnd"))
                    ReportsNumbers.DRNumber = dr("Number").ToString()

                    ReportsNumbers.OwnerVoyageNumber = dr("OwnerVoyageNumber").ToString()
                    ReportsNumbers.ChartererVoyageNumber = dr("ChartererVoyageNumber").ToString()

                End While
                dr.Close()
                cn.Close()

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                cn.Close()
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Constructor with Owner or Charterer, and voyage number.
    ''' </summary>
    Public Sub New(ByVal OwnerOrCharterer As String, VoyageNumber As String, ByVal VesselConnectionString As String)
        _ConnectionString = VesselConnectionString

        _DateInitial = Date.Today
        _DateFinal = Date.Today

        _DRNumber = ""
        _OwnerOrCharterer = OwnerOrCharterer
        _VoyageNumber = VoyageNumber

        '************************************************
        'Calculo los ports.
        '************************************************
        CargosOperationsInPortsCollection.Clear()

        If Not _ConnectionString = "" Then
            Dim SQL As String
            Dim cn As New SqlConnection(_ConnectionString)

            SQL = ""
            ' Only "Owner" and "Charterer" choose a query; any other value leaves SQL empty, and
            ' the command's error is shown by the catch below.
            Select Case _OwnerOrCharterer
                Case "Owner"
                    SQL = "SELECT DISTINCT OperationPlace FROM DRCargoOperation WHERE IsDeleted='False' AND OwnerVoyageNumber=@VoyageNumber"
                Case "Charterer"
                    SQL = "SELECT DISTINCT OperationPlace FROM DRCargoOperation WHERE IsDeleted='False' AND ChartererVoyageNumber=@VoyageNumber"
            End Select

            Dim cmd As New SqlCommand(SQL, cn)
            cmd.Parameters.AddWithValue("@VoyageNumber", _VoyageNumber)

            Try
                cn.Open()
                Dim dr As SqlDataReader = cmd.ExecuteReader()

                While dr.Read()
                    If dr("OperationPlace").ToString() <> "" And dr("OperationPlace").ToString() <> "-none-" Then
                        ' Each port object is built with the same owner or charterer choice and
                        ' voyage number as this one.
                        CargosOperationsInPortsCollection.Add(dr("OperationPlace").ToString(), New clsDRCargosTotalsInPort(_OwnerOrCharterer, _VoyageNumber, dr("OperationPlace").ToString(), _ConnectionString))
                    End If
                End While
                dr.Close()
                cn.Close()

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                cn.Close()
            End Try

            'Get numbers for DR Number.
            SQL = ""
            Select Case _OwnerOrCharterer
                Case "Owner"
                    SQL = "SELECT Number, DateDREnd, OwnerVoyageNumber, ChartererVoyageNumber FROM DRHeaders WHERE IsDeleted='False' AND OwnerVoyageNumber=@VoyageNumber"
                Case "Charterer"
                    SQL = "SELECT Number, DateDREnd, OwnerVoyageNumber, ChartererVoyageNumber FROM DRHeaders WHERE IsDeleted='False' AND ChartererVoyageNumber=@VoyageNumber"
            End Select

            Dim cmdNum As New SqlCommand(SQL, cn)
            cmdNum.Parameters.AddWithValue("@VoyageNumber", _VoyageNumber)
            Try
                cn.Open()
                Dim dr As SqlDataReader = cmdNum.ExecuteReader()

                ' A voyage number can match several headers; each overwrites ReportsNumbers, and
                ' with no ORDER BY the server decides which row comes last and is kept.
                While dr.Read()
                    ReportsNumbers.DRDate = CDate(dr("DateDREnd"))
                    ReportsNumbers.DRNumber = dr("Number").ToString()

                    ReportsNumbers.OwnerVoyageNumber = dr("OwnerVoyageNumber").ToString()
                    ReportsNumbers.ChartererVoyageNumber = dr("ChartererVoyageNumber").ToString()

                End While
                dr.Close()
                cn.Close()

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                cn.Close()
            End Try

        End If
    End Sub


    ''' <summary>
    ''' No connection is held between calls, since every SqlConnection is local to a constructor;
    ''' this flag only records that Dispose ran.
    ''' </summary>
    Private disposedValue As Boolean

    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The block is empty, so disposing releases nothing and only the flag changes.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class

''' <summary>
''' Pairs a Single quantity with a unit label; IsZeroQuantitySum starts False, and nothing in this
''' class changes it.
''' </summary>
Public Class clsDRCargoUnitQuantity
    Implements IDisposable

    Public Property Quantity() As Single

    Public Property Unit() As String

    Public Property IsZeroQuantitySum() As Boolean

    Public Sub New(ByVal Quantity As Single, ByVal Unit As String)
        _Quantity = Quantity
        _Unit = Unit
        _IsZeroQuantitySum = False
    End Sub

    Private disposedValue As Boolean

    ''' <summary>
    ''' As in the class above, Dispose only records that it was called.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
