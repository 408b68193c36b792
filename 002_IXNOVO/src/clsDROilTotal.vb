' Builds an oil balance for one oil name over a date range by reading the DROilOperation table in
' the constructor. The work runs as two passes over the same connection string. The first pass
' folds every non-deleted operation up to the start date into an opening quantity. The second pass
' totals consumption, deliveries and survey corrections inside the range, and collects consumption
' comments. The properties then hold the finished figures.
Imports System.Data.SqlClient
Public Class clsDROilTotal
    Implements IDisposable

    Public Property OilName As String
    Public Property DateInitial As Date
    Public Property DateFinal As Date
    Public Property QuantityInitial As Single
    Public Property QuantityConsumed As Single
    Public Property QuantityConsumedCylinder As Single
    Public Property QuantityConsumedCirculat As Single
    Public Property QuantityDelivered As Single
    Public Property QuantityFinal As Single
    Public Property QuantitySurveyCorrection As Single
    Public Property IsSurveyed As Boolean
    Public Property Comments As String
    Public Property ConnectionString As String

    ''' <summary>
    ''' Reads the database here, so a new instance for new dates is the only way to recompute. Both
    ''' queries bind the parameters to the same instance values.
    ''' </summary>
    Public Sub New(OilName As String, DateBegin As Date, DateEnd As Date, VesselConnectionString As String)
        ' Holds the date of the last comment appended, so only the first commented consumption per
        ' operation date goes into Comments.
        Dim DateBeginBu As Date = DateBegin
        _ConnectionString = VesselConnectionString
        _OilName = OilName
        _DateInitial = DateBegin
        _DateFinal = DateEnd
        '
        _QuantityInitial = 0
        _QuantityConsumed = 0
        _QuantityConsumedCylinder = 0
        _QuantityConsumedCirculat = 0
        _QuantityDelivered = 0
        _QuantityFinal = 0
        _QuantitySurveyCorrection = 0
        _IsSurveyed = False
        '
        If _ConnectionString <> "" Then
            Dim VesselConStr As String = _ConnectionString
            Dim VesselConn As New SqlClient.SqlConnection(VesselConStr)
            ' Rows dated on or before the start date give the opening balance, in date order.
            Dim VesselSql As String = "SELECT OperationDate, OperationKind, OilName, Quantity, IsDeleted FROM DROilOperation WHERE OilName=@OilName AND IsDeleted='False' AND OperationDate<=@InitialDate ORDER BY OperationDate ASC"
            Dim VesselCmd As New SqlClient.SqlCommand(VesselSql, VesselConn)
            VesselCmd.Parameters.AddWithValue("@OilName", OilName)
            VesselCmd.Parameters.AddWithValue("@InitialDate", DateInitial)
            Try
                VesselConn.Open()
                Dim VesselRd As SqlDataReader = VesselCmd.ExecuteReader
                While VesselRd.Read
                    If VesselRd("OperationKind") IsNot DBNull.Value Then
                        Select Case VesselRd("OperationKind").ToString
                            Case "C" '////////////////////////////////////////////////////////////////////////////C
                                ' Consumption lowers the opening balance, while deliveries and
                                ' surveys raise it. For example, C 5, D 20 and S -2 give 13.
                                _QuantityInitial -= CSng(VesselRd("Quantity"))
                            Case "D" '////////////////////////////////////////////////////////////////////////////D
                                _QuantityInitial += CSng(VesselRd("Quantity"))
                            Case "S" '////////////////////////////////////////////////////////////////////////////S
                                _QuantityInitial += CSng(VesselRd("Quantity"))
                        End Select
                    End If
                End While
                VesselRd.Close()
                VesselConn.Close()
            Catch ex As Exception
                ' On any error the message is shown and the totals keep whatever was summed before
                ' the failure.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                VesselConn.Dispose()
            End Try
        End If
        '
        '
        If _ConnectionString <> "" Then
            Dim VesselConStr As String = _ConnectionString
            Dim VesselConn As New SqlClient.SqlConnection(VesselConStr)
            ' The range is exclusive of the start date, so a row dated exactly DateInitial counts
            ' once, in the opening balance, and never again here.
            Dim VesselSql As String = "SELECT OperationDate, OperationKind, OilName, Quantity, IsDeleted, Comments FROM DROilOperation WHERE OilName=@OilName AND IsDeleted='False' AND OperationDate>@InitialDate AND OperationDate<=@FinalDate ORDER BY OperationDate ASC"
            Dim VesselCmd As New SqlClient.SqlCommand(VesselSql, VesselConn)
            VesselCmd.Parameters.AddWithValue("@OilName", OilName)
            VesselCmd.Parameters.AddWithValue("@InitialDate", DateInitial)
            VesselCmd.Parameters.AddWithValue("@FinalDate", DateFinal)
            Try
                VesselConn.Open()
                Dim VesselRd As SqlDataReader = VesselCmd.ExecuteReader
                While VesselRd.Read
                    If VesselRd("OperationKind") IsNot DBNull.Value Then
                        Select Case VesselRd("OperationKind").ToString
                            Case "C" '////////////////////////////////////////////////////////////////////////////C
                                _QuantityConsumed += CSng(VesselRd("Quantity"))
                                ' Only these oil names feed the cylinder and circulating
                                ' subtotals; QuantityConsumed counts every consumption.
                                If VesselRd("OilName").ToString = "OLENGCYL" Or VesselRd("OilName").ToString = "OLENGCYLLSFO" Then
                                    _QuantityConsumedCylinder += CSng(VesselRd("Quantity"))
                                End If
                                If VesselRd("OilName").ToString = "OLENGSYS" Or VesselRd("OilName").ToString = "OLENGSYSAUX" Then
                                    _QuantityConsumedCirculat += CSng(VesselRd("Quantity"))
                                End If
                                ' Comments are gathered only from consumption rows. A null
                                ' Comments starts as Nothing, which VB string concatenation treats
                                ' as empty.
                                If VesselRd("Comments") IsNot DBNull.Value Then
                                    If VesselRd("Comments").ToString <> "" And CDate(VesselRd("OperationDate")) <> DateBeginBu Then
                                        _Comments += CDate(VesselRd("OperationDate")).ToShortDateString & " > " & VesselRd("Comments").ToString & "; "
                                        DateBeginBu = CDate(VesselRd("OperationDate"))
                                    End If
                                End If
                            Case "D" '////////////////////////////////////////////////////////////////////////////D
                                _QuantityDelivered += CSng(VesselRd("Quantity"))
                            Case "S" '////////////////////////////////////////////////////////////////////////////S
                                ' Survey rows are signed corrections; any one in range marks the
                                ' balance as surveyed.
                                _QuantitySurveyCorrection += CSng(VesselRd("Quantity"))
                                _IsSurveyed = True
                                If VesselRd("OilName").ToString = "OLENGCYL" Or VesselRd("OilName").ToString = "OLENGCYLLSFO" Then
                                    ' A survey correction is netted out of the subtotal. For
                                    ' example, a cylinder consumption of 4 and a survey of 1 leave
                                    ' QuantityConsumedCylinder at 3.
                                    _QuantityConsumedCylinder -= CSng(VesselRd("Quantity"))
                                End If
                                If VesselRd("OilName").ToString = "OLENGSYS" Or VesselRd("OilName").ToString = "OLENGSYSAUX" Then
                                    _QuantityConsumedCirculat -= CSng(VesselRd("Quantity"))
                                End If
                        End Select
                    End If
                End While
                ' Set only after the reader finishes, so a failure leaves QuantityFinal at 0. For
                ' example, opening 13, consumed 3, delivered 10 and survey 1 give 13 - 3 + 10 + 1
                ' = 21.
                _QuantityFinal = _QuantityInitial - _QuantityConsumed + _QuantityDelivered + _QuantitySurveyCorrection
                VesselRd.Close()
                VesselConn.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                VesselConn.Dispose()
            End Try
        End If
        '
    End Sub

#Region "Unwanted Implementation"
    ' IDisposable
    Private disposedValue As Boolean

    ''' <summary>
    ''' Only sets the flag; both connections are already disposed in the constructor's Finally
    ''' blocks.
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
#End Region

End Class
