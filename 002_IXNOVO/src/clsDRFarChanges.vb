''' <summary>
''' Loads, in the constructor, each logged field change made to a non-deleted daily report at least
''' a given number of days after that report's end date. The query joins LogChanges to DRHeaders on
''' the first 11 characters of ElementNumber and orders rows by report number. The day filter runs
''' in code and keeps a row when LogDateTime is at or after DateDREnd plus FarChangesDaysSpan. For
''' example, with a span of 3, a change logged 5 days after the end date is kept, and its DaysSpan
''' is 5 day boundaries. An empty connection string skips loading. A failure shows a message box and
''' leaves any rows already read in DRFarChangesItemsList.
''' </summary>
Public Class clsDRFarChanges
    Implements System.IDisposable

#Region "Variables & propeties"

#Region "Database items"

    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
#End Region

    Private _DaysSpan As Integer
    Public Property DaysSpan() As Integer
        Get
            Return _DaysSpan
        End Get
        Set(ByVal value As Integer)
            _DaysSpan = value
        End Set
    End Property

    Public DRFarChangesItemsList As New ArrayList
#End Region

#Region "Methods and functions"

#Region "Subs and functions"

    Public Sub New(ByVal DatabaseConnectionString As String, ByVal FarChangesDaysSpan As Integer)
        Dim QFarChanges As String

        QFarChanges = "SELECT LogChanges.ItemStamp, LogChanges.ElementItemStamp, LogChanges.ElementNumber, LogChanges.ElementDescription, LogChanges.LogDateTime, LogChanges.LogUserName, LogChanges.LogUserPosition, LogChanges.FromValue, LogChanges.ToValue, LogChanges.LogPicture, DRHeaders.Number, DRHeaders.DateDREnd FROM LogChanges INNER JOIN DRHeaders ON SUBSTRING(LogChanges.ElementNumber,1,11) = DRHeaders.Number AND DRHeaders.IsDeleted='False' ORDER BY DRHeaders.Number ASC"
        _ConnectionString = DatabaseConnectionString

        If _ConnectionString <> "" Then
            DRFarChangesItemsList.Clear()
            Dim DRFarChangesItem As clsDRFarChangesItem

            Dim QFarChangesConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(_ConnectionString)
            Dim QFarChangesCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(QFarChanges, QFarChangesConnection)
            Try
                QFarChangesConnection.Open()

                Dim QFarChangesReader As SqlClient.SqlDataReader = QFarChangesCommand.ExecuteReader()

                Do While QFarChangesReader.Read()
                    If CDate(QFarChangesReader("LogDateTime")) >= CDate(QFarChangesReader("DateDREnd")).AddDays(FarChangesDaysSpan) Then
                        DRFarChangesItem = New clsDRFarChangesItem
                        DRFarChangesItem.DailyReportNumber = QFarChangesReader("ElementNumber").ToString.Substring(0, 11)
                        DRFarChangesItem.DailyReportDate = QFarChangesReader("DateDREnd")
                        DRFarChangesItem.ElementItemStamp = QFarChangesReader("ElementItemStamp").ToString
                        DRFarChangesItem.ElementNumber = QFarChangesReader("ElementNumber").ToString
                        DRFarChangesItem.ElementDescription = QFarChangesReader("ElementDescription").ToString
                        DRFarChangesItem.DaysSpan = DateDiff(DateInterval.Day, QFarChangesReader("DateDREnd"), QFarChangesReader("LogDateTime"))
                        DRFarChangesItem.LogDateTime = QFarChangesReader("LogDateTime")
                        DRFarChangesItem.LogUserNamePosition = QFarChangesReader("LogUserName").ToString
                        DRFarChangesItem.LogUserPosition = QFarChangesReader("LogUserPosition").ToString
                        DRFarChangesItem.FromValue = QFarChangesReader("FromValue").ToString
                        DRFarChangesItem.ToValue = QFarChangesReader("ToValue").ToString
                        DRFarChangesItem.LogPicture = QFarChangesReader("LogPicture").ToString
                        DRFarChangesItemsList.Add(DRFarChangesItem)
                    End If
                Loop

                QFarChangesReader.Close()
                QFarChangesConnection.Close()
            Catch ex As Exception
                QFarChangesConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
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

#End Region

End Class
