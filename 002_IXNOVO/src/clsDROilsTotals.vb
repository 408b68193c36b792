' Builds one clsDROilTotal per oil for the period DateInitial to DateFinal, keyed by oil name,
' after finding which oils have non-deleted DROilOperation rows. Both dates are passed to each
' clsDROilTotal, while the query here bounds only the end date.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsDROilsTotals
	Implements IDisposable

	Private _DateInitial As Date
	Private _DateFinal As Date
	Private _ConnectionString As String
	'Diccionario de Totales por Oils
	Public OilsReports As New SortedList(Of String, clsDROilTotal)

	Public Property DateInitial As Date
		Get
			Return _DateInitial
		End Get
		Set(value As Date)
			_DateInitial = value
		End Set
	End Property

	Public Property DateFinal As Date
		Get
			Return _DateFinal
		End Get
		Set(value As Date)
			_DateFinal = value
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

	Sub New(DateInitial As Date, DateFinal As Date, VesselConnectionString As String)
		_ConnectionString = VesselConnectionString
		_DateInitial = DateInitial
		_DateFinal = DateFinal
		OilsReports.Clear()
		If _ConnectionString <> "" Then
			Dim cn As New SqlConnection(_ConnectionString)
			' Only DateFinal bounds the query, so an oil whose operations all fall before
			' DateInitial still gets an entry. DISTINCT returns each name once, so Add meets no
			' duplicate key.
			Dim str As String = "SELECT DISTINCT OilName FROM DROilOperation WHERE IsDeleted='False' AND OperationDate<=@DateFinal"
			Dim cmd As New SqlCommand(str, cn)
			cmd.Parameters.AddWithValue("@DateFinal", DateFinal)
			Try
				cn.Open()
				Dim rst As SqlDataReader = cmd.ExecuteReader
				Do While rst.Read
					OilsReports.Add(rst.Item("OilName").ToString, New clsDROilTotal(rst.Item("OilName").ToString, DateInitial, DateFinal, _ConnectionString))
				Loop
				rst.Close()
				cn.Close()
			Catch ex As Exception
				XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Finally
				cn.Close()
			End Try
		End If
	End Sub
#Region "IDisposable Support"
	Private disposedValue As Boolean

	''' <summary>
	''' Sets the flag only and leaves OilsReports and its entries as they are.
	''' </summary>
	Protected Overridable Sub Dispose(disposing As Boolean)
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
