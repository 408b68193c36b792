' Computes the balance of one fuel over a date window from DRFuelOperation rows, and all of the
' work happens in the constructor. The first query folds every non-deleted operation up to and
' including the start date into an opening quantity. The second query walks the operations after
' the start date up to the end date: it splits consumption by device, sums deliveries and survey
' corrections, and collects comments. From those sums it derives the closing quantity and each
' device's share of consumption, and these shares split the survey correction. The properties then
' only hold the results.
Imports System.Data.SqlClient
Imports System.Security.Cryptography.MD5
Imports System.Net.Mail
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.XtraMessageBox
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports DevExpress.XtraEditors.Controls

Public Class clsDRFuelTotal
    Implements IDisposable

    ''' <summary>
    ''' Backing field for QuantityConsumedOtherTotal; the constructor accumulates into it directly
    ''' rather than through the property.
    ''' </summary>
    Private _QuantityConsumedOthetTotal As Single

    Public Property FuelName As String
    Public Property DateInitial As Date
    Public Property DateFinal As Date
    Public Property QuantityInitial As Single
    Public Property QuantityConsumed As Single
    Public Property QuantityConsumedMESea As Single
    Public Property QuantityConsumedMETotal As Single
    Public Property QuantityConsumedAETotal As Single
    Public Property QuantityConsumedBoilerTotal As Single
    Public Property QuantityConsumedOtherTotal As Single
        Get
            Return _QuantityConsumedOthetTotal
        End Get
        Set(value As Single)
            _QuantityConsumedOthetTotal = value
        End Set
    End Property
    Public Property QuantityConsumedMEFactor As Single
    Public Property QuantityConsumedAEFactor As Single
    Public Property QuantityConsumedBoilerFactor As Single
    Public Property QuantityConsumedOtherFactor As Single
    Public Property QuantityDelivered As Single
    Public Property QuantityFinal As Single
    Public Property QuantitySurveyCorrection As Single
    Public Property QuantitySurveyCorrectionME As Single
    Public Property QuantitySurveyCorrectionAE As Single
    Public Property QuantitySurveyCorrectionBoiler As Single
    Public Property QuantitySurveyCorrectionOther As Single
    Public Property IsSurveyed As Boolean
    Public Property Comments As String
    Public Property ConnectionString As String
    ''' <summary>
    ''' An empty connection string skips both queries and leaves every quantity at zero. A failing
    ''' query shows a message box and is not rethrown, so the totals keep whatever was summed before
    ''' the failure.
    ''' </summary>
    Public Sub New(FuelName As String, DateBegin As Date, DateEnd As Date, VesselConnectionString As String)
        ' Holds the date of the last appended comment, so only the first non-empty comment per
        ' operation date is kept.
        Dim DateBeginTemp As Date = DateBegin
        _ConnectionString = VesselConnectionString

        _FuelName = FuelName
        _DateInitial = DateBegin
        _DateFinal = DateEnd
        _QuantityInitial = 0
        _QuantityConsumed = 0
        _QuantityConsumedMESea = 0
        _QuantityConsumedMETotal = 0
        _QuantityConsumedAETotal = 0
        _QuantityConsumedBoilerTotal = 0
        _QuantityConsumedOthetTotal = 0
        _QuantityConsumedMEFactor = 0
        _QuantityConsumedAEFactor = 0
        _QuantityConsumedBoilerFactor = 0
        _QuantityConsumedOtherFactor = 0

        _QuantityDelivered = 0
        _QuantityFinal = 0
        _QuantitySurveyCorrection = 0
        _QuantitySurveyCorrectionME = 0
        _QuantitySurveyCorrectionAE = 0
        _QuantitySurveyCorrectionBoiler = 0
        _QuantitySurveyCorrectionOther = 0
        _IsSurveyed = False
        _Comments = ""
        'Read initial data from DRFuelOperation
        If _ConnectionString <> "" Then
            Dim connection As New SqlConnection(_ConnectionString)
            ' Rows dated exactly on the start date belong to the opening balance; the period query
            ' uses a strict greater-than, so no row is counted twice.
            Dim query As String = "SELECT OperationDate, DRItemType, OperationKind, FuelName, DeviceName, Quantity, IsDeleted  FROM DRFuelOperation WHERE FuelName=@FuelName AND IsDeleted='False' AND OperationDate<=@InitialDate ORDER BY OperationDate ASC"
            Dim command As New SqlCommand(query, connection)
            command.Parameters.AddWithValue("@FuelName", FuelName)
            command.Parameters.AddWithValue("@InitialDate", DateInitial)
            Try
                connection.Open()
                Dim sdr As SqlDataReader = command.ExecuteReader()
                While sdr.Read()
                    ' Rows with a null OperationKind, or a kind other than C, D or S, do not
                    ' affect the opening quantity.
                    If sdr("OperationKind") IsNot DBNull.Value Then
                        Select Case sdr("OperationKind").ToString
                            Case "C"
                                _QuantityInitial -= CSng(sdr("Quantity"))
                            Case "D"
                                _QuantityInitial += CSng(sdr("Quantity"))
                            ' Survey rows are added with their stored sign, so a negative quantity
                            ' lowers the opening balance.
                            Case "S"
                                _QuantityInitial += CSng(sdr("Quantity"))
                        End Select
                    End If
                End While

                sdr.Close()
                connection.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                connection.Close()
            End Try
        End If

        'Read period data from DRFuelOperation
        If _ConnectionString <> "" Then
            Dim connection As New SqlConnection(_ConnectionString)
            Dim query As String = "SELECT OperationDate, DRItemType, OperationKind, FuelName, DeviceName, Quantity, IsDeleted, Comments FROM DRFuelOperation WHERE FuelName=@FuelName AND IsDeleted='False' AND OperationDate>@InitialDate AND OperationDate<=@FinalDate ORDER BY OperationDate ASC"
            Dim command As New SqlCommand(query, connection)
            command.Parameters.AddWithValue("@FuelName", FuelName)
            command.Parameters.AddWithValue("@InitialDate", DateInitial)
            command.Parameters.AddWithValue("@FinalDate", DateFinal)
            Try
                connection.Open()
                Dim sdr As SqlDataReader = command.ExecuteReader()
                While sdr.Read()
                    If sdr("OperationKind") IsNot DBNull.Value Then
                        Select Case sdr("OperationKind").ToString
                            Case "C"
                                ' Every consumption row adds to the overall total, and then to
                                ' exactly one of the ME, AE, Boiler or Other buckets, so the four
                                ' buckets sum to QuantityConsumed.
                                _QuantityConsumed += CSng(sdr("Quantity"))
                                ' A DeviceName shorter than two characters is padded, so it
                                ' counts as Other.
                                ' The comparisons are case-sensitive.
                                If (sdr("DeviceName").ToString.PadRight(2).Substring(0, 2) = "ME") Then
                                    _QuantityConsumedMETotal += CSng(sdr("Quantity"))
                                End If
                                ' MESea is a subset of the ME total and counts only rows whose
                                ' DRItemType is exactly "Sea".
                                If sdr("DRItemType").ToString = "Sea" AndAlso sdr("DeviceName").ToString.PadRight(2).Substring(0, 2) = "ME" Then
                                    _QuantityConsumedMESea += CSng(sdr("Quantity"))
                                End If
                                If (sdr("DeviceName").ToString.PadRight(2).Substring(0, 2) = "AE") Then
                                    _QuantityConsumedAETotal += CSng(sdr("Quantity"))
                                End If
                                ' Boiler needs the whole DeviceName to match exactly, so "boiler"
                                ' or "Boiler 2" falls into Other.
                                If (sdr("DeviceName").ToString = "Boiler") Then
                                    _QuantityConsumedBoilerTotal += CSng(sdr("Quantity"))
                                End If
                                ' Other is the complement of the three checks above, so "ME1" goes
                                ' to ME, "AE2" to AE, and an empty name (padded to two spaces)
                                ' goes to Other.
                                If (sdr("DeviceName").ToString.PadRight(2).Substring(0, 2) <> "AE" And sdr("DeviceName").ToString.PadRight(2).Substring(0, 2) <> "ME" And sdr("DeviceName").ToString <> "Boiler") Then
                                    _QuantityConsumedOthetTotal += CSng(sdr("Quantity"))
                                End If
                                If sdr("Comments") IsNot DBNull.Value Then
                                    ' The date check means a second comment on the same date is
                                    ' skipped. For example, comments "a" and "b" both dated 3 May
                                    ' give only "3 May > a; " (in the short date format), while
                                    ' "c" on 4 May is appended after it.
                                    If sdr("Comments").ToString <> "" And CDate(sdr("OperationDate")) <> DateBeginTemp Then
                                        _Comments = _Comments & CDate(sdr("OperationDate")).ToShortDateString & " > " & sdr("Comments").ToString & "; "
                                        DateBeginTemp = CDate(sdr("OperationDate"))
                                    End If

                                End If
                            Case "D"
                                _QuantityDelivered += CSng(sdr("Quantity"))
                            Case "S"
                                _QuantitySurveyCorrection += CSng(sdr("Quantity"))
                                ' The flag is set when at least one survey row lies in the period,
                                ' whatever its quantity.
                                IsSurveyed = True
                        End Select
                    End If
                End While
                ' For example, opening 100, consumed 30, delivered 50 and survey correction -2
                ' give a closing quantity of 118.
                _QuantityFinal = _QuantityInitial - _QuantityConsumed + _QuantityDelivered + _QuantitySurveyCorrection
                ' With no consumption every factor is set to 0, which avoids a 0/0 Single
                ' division. Otherwise the four factors sum to 1 because the buckets partition the
                ' total.
                If _QuantityConsumed <> 0 Then
                    _QuantityConsumedMEFactor = _QuantityConsumedMETotal / _QuantityConsumed
                    _QuantityConsumedAEFactor = _QuantityConsumedAETotal / _QuantityConsumed
                    _QuantityConsumedBoilerFactor = _QuantityConsumedBoilerTotal / _QuantityConsumed
                    _QuantityConsumedOtherFactor = _QuantityConsumedOthetTotal / _QuantityConsumed
                Else
                    _QuantityConsumedMEFactor = 0
                    _QuantityConsumedAEFactor = 0
                    _QuantityConsumedBoilerFactor = 0
                    _QuantityConsumedOtherFactor = 0
                End If
                ' The survey correction is split by consumption share. For example, a correction
                ' of -2 with an ME factor of 0.75 gives -1.5 for ME; with no consumption every
                ' share is 0.
                _QuantitySurveyCorrectionME = _QuantitySurveyCorrection * _QuantityConsumedMEFactor
                _QuantitySurveyCorrectionAE = _QuantitySurveyCorrection * _QuantityConsumedAEFactor
                _QuantitySurveyCorrectionBoiler = _QuantitySurveyCorrection * _QuantityConsumedBoilerFactor
                _QuantitySurveyCorrectionOther = _QuantitySurveyCorrection * _QuantityConsumedOtherFactor

                sdr.Close()
                connection.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                connection.Close()
            End Try
        End If

    End Sub
    Private disposedValue As Boolean

    ''' <summary>
    ''' There are no resources to release, so disposing only sets the flag.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then

        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
