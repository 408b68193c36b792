' Builds one performance record for a vessel over a time window. The constructor takes distance,
' hours, weather factor and fore and aft drafts, and derives speed, mean draft and trim from them.
' When a connection string is given, it also queries the DRFuelOperation table to count the main
' engines that logged consumption. It then sums main-engine consumption once per fuel type into
' lists that line up with the fuel-type list. All computation happens in the constructor, and the
' properties only read or overwrite the stored values afterwards.
Imports System
Imports System.Collections
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports System.Windows.Forms
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base

Public Class clsOPTIPoint
   Implements IDisposable

   Private _ConnectionString As String
   Private _VesselName As String
   Private _DateHourFrom As DateTime
   Private _DateHourTo As DateTime
   Private _Distance As Single
   Private _Hours As Single
   ''' <summary>
   ''' Set by the constructor from the rounded distance and hours, but the Speed property can
   ''' overwrite it independently of Distance and Hours.
   ''' </summary>
   Private _Speed As Single  'Impl. Speed 
   Private _WeatherFactor As Double
   Private _FuelConsumedMEHours As Single
   Private _FuelConsumedME1NM As Single
   Private _FuelSurveyCorrectionMEHours As Single
   Private _FuelSurveyCorrectionME1NM As Single
   Private _EnginesNo As Integer
   Private _Tf As Single
   Private _Ta As Single
   Private _Tm As Single
   Private _Trim As Single

   ''' <summary>
   ''' Becomes True once any fuel type returns a nonzero sum, and stays False if no connection
   ''' string is given.
   ''' </summary>
   Public IsFuelConsumption As Boolean = False

   ''' <summary>
   ''' Entry i of each of the following lists belongs to FuelTypesMEArr(i); the constructor appends
   ''' to all three together for each fuel type.
   ''' </summary>
   Public FuelTypesMEArr As New ArrayList
   ''' <summary>
   ''' Holds one Single per fuel type whose query succeeded, 0 when no rows matched.
   ''' </summary>
   Public FuelsConsumedMEArr As New ArrayList
   ''' <summary>
   ''' Only ever filled with zeros here.
   ''' </summary>
   Public FuelSurveyFactorsArr As New ArrayList
   Public FuelSurveysArr As New ArrayList

   Property ConnectionString As String
      Get
         Return Me._ConnectionString
      End Get
      Set(value As String)
         Me._ConnectionString = value
      End Set
   End Property

   Property VesselName As String
      Get
         Return Me._VesselName
      End Get
      Set(value As String)
         Me._VesselName = value
      End Set
   End Property
   Property DateHourFrom As DateTime
      Get
         Return Me._DateHourFrom
      End Get
      Set(value As DateTime)
         Me._DateHourFrom = value
      End Set
   End Property
   Property DateHourTo As DateTime
      Get
         Return Me._DateHourTo
      End Get
      Set(value As DateTime)
         Me._DateHourTo = value
      End Set
   End Property
   Property Distance As Single
      Get
         Return Me._Distance
      End Get
      Set(value As Single)
         Me._Distance = value
      End Set
   End Property
   Property Hours As Single
      Get
         Return Me._Hours
      End Get
      Set(value As Single)
         Me._Hours = value
      End Set
   End Property
   Property Speed As Single
      Get
         Return Me._Speed
      End Get
      Set(value As Single)
         Me._Speed = value
      End Set
   End Property
   Property WeatherFactor As Double
      Get
         Return Me._WeatherFactor
      End Get
      Set(value As Double)
         Me._WeatherFactor = value
      End Set
   End Property
   Property FuelConsumedMEHours As Single
      Get
         Return Me._FuelConsumedMEHours
      End Get
      Set(value As Single)
         Me._FuelConsumedMEHours = value
      End Set
   End Property
   Property FuelConsumedME1NM As Single
      Get
         Return Me._FuelConsumedME1NM
      End Get
      Set(value As Single)
         Me._FuelConsumedME1NM = value
      End Set
   End Property
   Property FuelSurveyCorrectionMEHours As Single
      Get
         Return Me._FuelSurveyCorrectionMEHours
      End Get
      Set(value As Single)
         Me._FuelSurveyCorrectionMEHours = value
      End Set
   End Property
   Property FuelSurveyCorrectionME1NM As Single
      Get
         Return Me._FuelSurveyCorrectionME1NM
      End Get
      Set(value As Single)
         Me._FuelSurveyCorrectionME1NM = value
      End Set
   End Property
   Property EnginesNo As Integer
      Get
         Return Me._EnginesNo
      End Get
      Set(value As Integer)
         Me._EnginesNo = value
      End Set
   End Property
   Property Tf As Single
      Get
         Return Me._Tf
      End Get
      Set(value As Single)
         Me._Tf = value
      End Set
   End Property
   Property Ta As Single
      Get
         Return Me._Ta
      End Get
      Set(value As Single)
         Me._Ta = value
      End Set
   End Property
   Property Tm As Single
      Get
         Return Me._Tm
      End Get
      Set(value As Single)
         Me._Tm = value
      End Set
   End Property
   Property Trim As Single
      Get
         Return Me._Trim
      End Get
      Set(value As Single)
         Me._Trim = value
      End Set
   End Property

   ''' <summary>
   ''' Leaves EnginesNo at 0 and the three result lists empty when ConnectionString is the empty
   ''' string.
   ''' </summary>
   Public Sub New(ByVal VesselName As String,
                  ByVal ArrFuelTypes As ArrayList,
                  ByVal DateHourFrom As DateTime,
                  ByVal DateHourTo As DateTime,
                  ByVal Distance As Single,
                  ByVal Hours As Single,
                  ByVal WeatherFactor As Double,
                  ByVal Tf As Single,
                  ByVal Ta As Single,
                  ByVal ConnectionString As String)

      Dim i As Integer

      Me._ConnectionString = ConnectionString
      Me._VesselName = VesselName
      ' Stores the caller's list reference, so later changes to that list change FuelTypesMEArr
      ' too.
      Me.FuelTypesMEArr = ArrFuelTypes
      Me._DateHourFrom = DateHourFrom
      Me._DateHourTo = DateHourTo
      ' Speed is computed from the rounded values, e.g. 240.04 nm over 19.996 h becomes 240.0 /
      ' 20.00 = 12.0 knots.
      Me._Distance = Math.Round(Distance, 1)
      Me._Hours = Math.Round(Hours, 2)
      ' Zero hours gives a speed of 0 instead of a division by zero.
      If Me._Hours <> 0 Then
         Me._Speed = Math.Round(Me._Distance / Me._Hours, 1)
      Else
         Me._Speed = 0
      End If
      Me._WeatherFactor = Math.Round(WeatherFactor, 2)

      Me._Tf = Tf
      Me._Ta = Ta
      ' Mean draft and trim, e.g. Tf 8.40 and Ta 9.00 give Tm 8.70 and Trim -0.60, so a negative
      ' trim means deeper aft.
      Me._Tm = Math.Round((Me._Tf + Me._Ta) / 2, 2)
      Me._Trim = Math.Round(Me._Tf - Me._Ta, 2)

      Me._DateHourFrom.AddHours(1)
      Me._DateHourTo.AddHours(-1)

      Dim EnginesNo As Integer = 0

      ' All database work is skipped for an empty connection string.
      If Me._ConnectionString <> "" Then
         Dim SqlConnection1 As New SqlConnection(Me._ConnectionString)

         Dim sqlstring As String

         'Calculate installed engines number
         sqlstring = "SELECT DISTINCT DeviceName FROM DRFuelOperation WHERE OperationKind='C' AND IsDeleted='False' AND (OperationDate>@DateHourFrom) AND (OperationDate<=@DateHourTo) AND Quantity<>0"
         Dim cmd As New SqlCommand(sqlstring, SqlConnection1)
         cmd.Parameters.AddWithValue("@DateHourFrom", Me._DateHourFrom)
         cmd.Parameters.AddWithValue("@DateHourTo", Me._DateHourTo)
         Try
            SqlConnection1.Open()
            Dim myReader As SqlDataReader = cmd.ExecuteReader()
            Do While myReader.Read()
               If Not myReader.Item("DeviceName") Is DBNull.Value Then
                  ' Only the exact names ME1 to ME4 are counted, so EnginesNo ranges from 0 to 4
                  ' even though other ME devices may exist.
                  If myReader.Item("DeviceName").ToString() = "ME1" Or myReader.Item("DeviceName").ToString() = "ME2" Or
                     myReader.Item("DeviceName").ToString() = "ME3" Or myReader.Item("DeviceName").ToString() = "ME4" Then
                     EnginesNo = EnginesNo + 1
                  End If
               End If
            Loop
            myReader.Close()
         Catch ex As Exception
            ' Errors are only shown to the user and not rethrown, so construction continues with
            ' whatever was counted so far.
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
         End Try
         ' Closing here runs whether or not the read succeeded, so the same connection object can
         ' be reopened by the fuel queries below.
         SqlConnection1.Close()

         ' Runs one query per fuel type, opening and closing the shared connection on each pass.
         For i = 0 To Me.FuelTypesMEArr.Count - 1
            'Calculate Fuel Consumed by ME
            sqlstring = "SELECT SUM(Quantity) AS SumFuel FROM DRFuelOperation WHERE FuelName=@FuelName AND OperationKind='C' AND IsDeleted='False' AND (OperationDate>@DateHourFrom) AND (OperationDate<=@DateHourTo) AND DeviceName LIKE 'ME%'"
            Dim cmd2 As New SqlCommand(sqlstring, SqlConnection1)
            cmd2.Parameters.AddWithValue("@DateHourFrom", Me._DateHourFrom)
            cmd2.Parameters.AddWithValue("@DateHourTo", Me._DateHourTo)
            cmd2.Parameters.AddWithValue("@FuelName", Me.FuelTypesMEArr(i).ToString)
            Try
               SqlConnection1.Open()
               ' SUM without GROUP BY returns exactly one row, so each successful pass appends one
               ' entry to each list.
               Dim myReader2 As SqlDataReader = cmd2.ExecuteReader()
               Do While myReader2.Read()
                  ' SUM over no matching rows returns NULL. In that case a zero entry is added to
                  ' each of the three lists, so their indices keep matching FuelTypesMEArr.
                  If Not myReader2.Item("SumFuel") Is DBNull.Value Then
                     Me.FuelsConsumedMEArr.Add(CSng(myReader2.Item("SumFuel")))
                     If CSng(myReader2.Item("SumFuel")) <> 0 Then
                        ' A single nonzero fuel type is enough to mark the whole record as having
                        ' consumption.
                        Me.IsFuelConsumption = True
                     End If
                     Me.FuelSurveysArr.Add(0)
                     Me.FuelSurveyFactorsArr.Add(0)
                  Else
                     Me.FuelsConsumedMEArr.Add(CSng(0))
                     Me.FuelSurveysArr.Add(0)
                     Me.FuelSurveyFactorsArr.Add(0)
                  End If
               Loop
               myReader2.Close()
            Catch ex As Exception
               ' If a query throws, no entry is appended for that fuel type, and the message box
               ' is the only sign of it.
               XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            SqlConnection1.Close()
         Next
         ' Assigned only inside the connection branch, so without a connection string the field
         ' keeps its default of 0.
         Me._EnginesNo = EnginesNo
      End If

   End Sub

   ' IDisposable
   Protected Overridable Sub Dispose(disposing As Boolean)
      ' There are no resources to release, so disposing only records that Dispose has run.
      If Not Me.disposedValue Then

      End If
      Me.disposedValue = True
   End Sub

   Public Sub Dispose() Implements IDisposable.Dispose
      ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
      Dispose(True)
      ' Stops the garbage collector from calling a finalizer for this object once Dispose has run.
      GC.SuppressFinalize(Me)
   End Sub

   ''' <summary>
   ''' Set to True by the first call to Dispose(disposing), and later calls find it already set.
   ''' </summary>
   Private disposedValue As Boolean = False        ' To detect redundant calls
End Class
