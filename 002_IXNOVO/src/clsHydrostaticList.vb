Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Newtonsoft.Json

''' <summary>
''' The hydrostatic table as a bindable list. The interpolation functions assume the items are in
''' ascending draft order, which is how the connection-string constructor loads them.
''' </summary>
Public Class clsHydrostaticList
    Inherits BindingList(Of clsHydrostatic)
    Implements IDisposable

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Reads stamps sorted by draft, then builds each row through the clsHydrostatic constructor,
    ''' which runs its own query per row. Any error is swallowed and the rows read so far are kept.
    ''' An empty connection string gives an empty list.
    ''' </summary>
    Public Sub New(nConnectionString As String)
        Dim SortType = ""

        If nConnectionString <> "" Then
            Dim SqlConnection1 As New SqlConnection(nConnectionString)
            SortType = "SELECT HYD_ItemStamp, HYD_Draft FROM Hydrostatics ORDER BY HYD_Draft ASC"
            Dim SqlCommand1 As New SqlCommand(SortType, SqlConnection1)
            Try
                Dim SqlDataReader1 As SqlDataReader
                SqlConnection1.Open()
                SqlDataReader1 = SqlCommand1.ExecuteReader
                Do While (SqlDataReader1.Read())
                    If SqlDataReader1("HYD_ItemStamp") Is DBNull.Value Then
                    Else
                        Me.Add(New clsHydrostatic(SqlDataReader1("HYD_ItemStamp").ToString, nConnectionString))
                    End If
                Loop
                SqlDataReader1.Close()
                SqlConnection1.Close
            Catch ex As Exception
                SqlConnection1.Close
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes every row from the database but leaves the items in the list. It returns the count
    ''' only when every delete reported exactly one row, otherwise -1. An empty list returns 0.
    ''' </summary>
    Public Function DeleteAll() As Integer
        Dim rowsAffected As Integer = 0
        Dim nRecords As Integer = Me.Count
        Dim Result As Integer = 0
        For i As Integer = 0 To Me.Count - 1
            rowsAffected = Me(i).UpdateDelete()
            If rowsAffected = 1 Then Result += rowsAffected
        Next
        If Result = nRecords Then Return Result
        Return -1
    End Function

    ''' <summary>
    ''' Linear interpolation of V between the last row with draft at or below nDraft and the first
    ''' row above it. Example: rows at draft 2.0 with V 100 and 3.0 with V 160 give 100 + 60 * 0.5 /
    ''' 1.0 = 130 at draft 2.5. Below the first row, the lower draft and V stay 0, so the line runs
    ''' from draft 0 and V 0. Above the last row, the line through the last two rows goes on.
    ''' </summary>
    Public Function GetV(nDraft As Single) As Single
        Return funInterpolate(nDraft, Function(row) row.V, 0)
    End Function

    ''' <summary>
    ''' Same interpolation scheme as GetV, applied to D.
    ''' </summary>
    Public Function GetD(nDraft As Single) As Single
        Return funInterpolate(nDraft, Function(row) row.D, 0)
    End Function

    ''' <summary>
    ''' Same interpolation scheme for density, but the non-positive-draft and empty-list cases
    ''' return 1.025 instead of 0, and below the first row the line runs from draft 0 and 1.025.
    ''' </summary>
    Public Function GetDensity(nDraft As Single) As Single
        Return funInterpolate(nDraft, Function(row) row.Density, 1.025)
    End Function

    ''' <summary>
    ''' The interpolation of GetV, GetD and GetDensity, of the value that nValue reads from a row.
    ''' A non-positive draft, an empty list or a line of no height gives nNone, and below the first
    ''' row the line runs from draft 0 and nNone.
    ''' </summary>
    Private Function funInterpolate(nDraft As Single, nValue As Func(Of clsHydrostatic, Single), nNone As Single) As Single
        Dim valueMax As Single
        Dim valueMin As Single = nNone
        Dim HMin As Single
        Dim HMax As Single
        If nDraft > 0 Then
            If Me.Count <> 0 Then
                For i As Integer = 0 To Me.Count - 1
                    If Me(i).Draft <= nDraft Then
                        valueMin = nValue(Me(i))
                        HMin = Me(i).Draft
                    Else
                        valueMax = nValue(Me(i))
                        HMax = Me(i).Draft
                        Exit For
                    End If
                Next
                If HMax = 0 AndAlso Me.Count > 1 Then
                    valueMin = nValue(Me(Me.Count - 2))
                    HMin = Me(Me.Count - 2).Draft
                    valueMax = nValue(Me(Me.Count - 1))
                    HMax = Me(Me.Count - 1).Draft
                End If

                If HMin <> HMax Then
                    Return valueMin + (((valueMax - valueMin) * (nDraft - HMin)) / (HMax - HMin))
                Else
                    Return nNone
                End If
            Else
                Return nNone
            End If
        Else
            Return nNone
        End If
    End Function

        Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
        End If
        disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Not to change this code. Put your cleanup code to Dispose(disposing As Boolean)
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' Come determinare le chiamate ridondanti

    

#End Region
End Class
