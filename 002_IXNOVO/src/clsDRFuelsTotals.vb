' Builds one fuel total object per distinct fuel name that has non-deleted DRFuelOperation rows
' dated up to the final date. Each total gets the same initial date, final date and connection
' string. A failure shows a message box and keeps the totals already added.
Imports System.Data.SqlClient

Public Class clsDRFuelsTotals
    Implements IDisposable

    Private _DateInitial As Date
    Private _DateFinal As Date
    Private _ConnectionString As String

#Region "---------------------------------------------------------------->>> PROPERTIES"
    Public Property DateInitial() As Date
        Get
            Return _DateInitial
        End Get
        Set(ByVal value As Date)
            _DateInitial = value
        End Set
    End Property
    Public Property DateFinal() As Date
        Get
            Return _DateFinal
        End Get
        Set(ByVal value As Date)
            _DateFinal = value
        End Set
    End Property
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Keyed by fuel name; because the query uses DISTINCT, Add never meets a repeated key.
    ''' </summary>
    Public FuelsReports As New SortedList(Of String, clsDRFuelTotal)

    Public Sub New(DateInitial As Date, DateFinal As Date, VesselConnectionString As String)
        Me._ConnectionString = VesselConnectionString
        Me._DateInitial = DateInitial
        Me._DateFinal = DateFinal

        FuelsReports.Clear()

        If Me._ConnectionString <> "" Then
            Dim ConnectionString As String = Me._ConnectionString
            Dim Connection As New SqlConnection(ConnectionString)

            ' Has no lower date bound: a fuel whose only operations fall before DateInitial still
            ' gets an entry, while operations after DateFinal are ignored.
            Dim SQLString As String = "SELECT DISTINCT FuelName FROM DRFuelOperation WHERE IsDeleted='False' AND OperationDate<=@DateFinal"

            Dim Command As New SqlCommand(SQLString, Connection)
            Command.Parameters.AddWithValue("@DateFinal", DateFinal)
            Try
                Connection.Open()

                Dim SQLReader As SqlDataReader
                SQLReader = Command.ExecuteReader()
                ' An empty result leaves FuelsReports empty.
                Do While SQLReader.Read
                    FuelsReports.Add(SQLReader("FuelName").ToString, New clsDRFuelTotal(SQLReader("FuelName").ToString, DateInitial, DateFinal, Me._ConnectionString))
                Loop
                SQLReader.Close()
                Connection.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Connection.Close()
            End Try
        End If
    End Sub


#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only records the flag; this class has no DisposeMe, so the totals are never disposed
        ' here.
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
