' Fills OilsOperations with clsDROilOperation objects, each built with the same connection string,
' in one of three ways. It can create one fresh entry per active oil in the Oils table for a given
' DR item, load the stored consumption rows (OperationKind 'C') of a DR item, or load every stored
' row of one oil. Each constructor clears the list and skips the query when the connection string
' is empty. On an error it shows the message and keeps what was added. DisposeMe disposes the
' entries and drops the list.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsDROilsOperations
	Implements IDisposable
	Private _ConnectionString As String
	Private _DRItemItemStamp As String
	''' <summary>
	''' The first two constructors key entries by OilName and the third by ItemStamp; a repeated key
	''' makes Add throw.
	''' </summary>
	Public OilsOperations As New SortedList(Of String, clsDROilOperation)

	Public Property DRItemItemStamp As String
		Get
			Return _DRItemItemStamp
		End Get
		Set(value As String)
			_DRItemItemStamp = value
		End Set
	End Property
	Public Property ConnectionString As String
		Get
			Return _ConnectionString
		End Get
		Set(value As String)
			_ConnectionString = value
		End Set
	End Property

	''' <summary>
	''' Builds one entry per oil whose Refers flag is 'True' and IsDeleted flag is 'False'. It
	''' passes the oil name together with the DR item stamp, number and type instead of reading any
	''' DROilOperation rows.
	''' </summary>
	Sub New(DRItemItemStamp As String, DRNumber As String, DRItemType As String, VesselConnectionString As String)
		OilsOperations.Clear()
		_ConnectionString = VesselConnectionString
		_DRItemItemStamp = DRItemItemStamp
		If _ConnectionString <> "" Then
			Dim cn As New SqlConnection(_ConnectionString)
			Dim str As String = "SELECT * FROM Oils WHERE Refers = 'True' AND IsDeleted = 'False'"
			Dim cmd As New SqlCommand(str, cn)
			Dim rst As SqlDataReader = Nothing
			Try
				cn.Open()
				rst = cmd.ExecuteReader
				If rst.Read Then
					OilsOperations.Add(rst.Item("OilName").ToString, New clsDROilOperation(rst.Item("OilName").ToString, DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
					Do While rst.Read
						OilsOperations.Add(rst.Item("OilName").ToString, New clsDROilOperation(rst.Item("OilName").ToString, DRItemItemStamp, DRNumber, DRItemType, _ConnectionString))
					Loop
				End If
				rst.Close()
				cn.Close()
			Catch ex As Exception
				XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Finally
				If rst IsNot Nothing Then rst.Close()
				' Disposing the connection also closes it, so the earlier Close followed by this
				' call is harmless.
				cn.Dispose()
			End Try
		End If
	End Sub
	'
	'Load All operations in a Shift by DRItemItemStamp
	'
	Sub New(DRItemItemStamp As String, VesselConnectionString As String, Optional LoadDeleted As Boolean = False)
		OilsOperations.Clear()
		_ConnectionString = VesselConnectionString
		_DRItemItemStamp = DRItemItemStamp
		If _ConnectionString <> "" Then
			Dim cn As New SqlConnection(_ConnectionString)
			Dim str As String = ""

			Select Case LoadDeleted
				Case True
					str = "SELECT * FROM DROilOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='C'"
				Case False
					str = "SELECT * FROM DROilOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='C' AND IsDeleted='False'"
			End Select

			Dim cmd As New SqlCommand(str, cn)
			cmd.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
			Dim rst As SqlDataReader = Nothing
			Try
				cn.Open()
				rst = cmd.ExecuteReader
				If rst.Read Then
					' Because keys are OilName, two consumption rows for the same oil under one DR
					' item make Add throw, leaving only the rows read before it.
					OilsOperations.Add(rst.Item("OilName").ToString, New clsDROilOperation(rst.Item("ItemStamp").ToString, _ConnectionString, False))
					Do While rst.Read
						OilsOperations.Add(rst.Item("OilName").ToString, New clsDROilOperation(rst.Item("ItemStamp").ToString, _ConnectionString, False))
					Loop
				End If
				rst.Close()
				cn.Close()
			Catch ex As Exception
				XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Finally
				If rst IsNot Nothing Then rst.Close()
				cn.Dispose()
			End Try
		End If
	End Sub
	'
	'Load all operations of one oil
	'
	Sub New(OilName As String, NonZeroValuesOnly As Boolean, VesselConnectionString As String)
		OilsOperations.Clear()
		_ConnectionString = VesselConnectionString
		_DRItemItemStamp = DRItemItemStamp
		If _ConnectionString <> "" Then
			Dim cn As New SqlConnection(_ConnectionString)
			Dim str As String = ""
			' NonZeroValuesOnly adds Quantity<>0. Neither query filters on OperationKind or
			' IsDeleted, so deliveries, consumptions and deleted rows of the oil are all loaded.
			Select Case NonZeroValuesOnly
				Case True
					str = "SELECT * FROM DROilOperation WHERE OilName=@OilName AND Quantity<>0"
				Case False
					str = "SELECT * FROM DROilOperation WHERE OilName=@OilName"
			End Select
			Dim cmd As New SqlCommand(str, cn)
			cmd.Parameters.AddWithValue("@OilName", OilName)
			Dim rst As SqlDataReader = Nothing
			Try
				cn.Open()
				rst = cmd.ExecuteReader
				If rst.Read Then
					OilsOperations.Add(rst.Item("ItemStamp").ToString, New clsDROilOperation(rst.Item("ItemStamp").ToString, _ConnectionString, False))
					Do While rst.Read
						OilsOperations.Add(rst.Item("ItemStamp").ToString, New clsDROilOperation(rst.Item("ItemStamp").ToString, _ConnectionString, False))
					Loop
				End If
				rst.Close()
				cn.Close()
			Catch ex As Exception
				XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Finally
				If rst IsNot Nothing Then rst.Close()
				cn.Dispose()
			End Try
		End If
	End Sub
	Public Sub DisposeMe()
		Dim I As Integer
		' Entries are disposed from last to first, then OilsOperations becomes Nothing and must
		' not be used again.
		For I = OilsOperations.Count - 1 To 0 Step -1
			OilsOperations.ElementAt(I).Value.Dispose()
		Next
		OilsOperations = Nothing
		Dispose()
	End Sub

#Region "IDisposable Support"
	Private disposedValue As Boolean

	' IDisposable
	Protected Overridable Sub Dispose(disposing As Boolean)
		' Sets the flag only; the entries are disposed by DisposeMe.
		If Not Me.disposedValue Then
			If disposing Then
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
