' Holds an ordered list of clsOPTITm ranges and answers which trim and comment apply to a given
' mid draft. The list is filled in one of two ways: from averaged points, one item per change in
' integrated Tm, or by reading every OPTData row sorted by integrated Tm. UpdateNew replaces the
' stored table with the list by deleting all rows and then calling each item's own UpdateNew.
' FindTrim and FindComments scan the list in memory and need no connection.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Public Class clsOPTITms
    Implements IDisposable

    ''' <summary>
    ''' Set by the database constructor and by UpdateNew; each item is saved through this same
    ''' string.
    ''' </summary>
    Public Property ConnectionString As String

    ''' <summary>
    ''' Untyped list whose elements the methods below treat as clsOPTITm; an element of another type
    ''' makes TryCast return Nothing and the following member access throw.
    ''' </summary>
    Public OPTITms As ArrayList = New ArrayList

    Public Sub New()
        _ConnectionString = ""

        OPTITms.Clear()
    End Sub
    ''' <summary>
    ''' Every element must be a clsOPTIPointSingle. A point adds an item only when its TmIntegrated
    ''' differs from the last added one, so runs of equal values collapse: values 5, 5, 6, 5 give
    ''' items 5, 6, 5. Starting at -1 means the first point is always added unless its own value is
    ''' -1.
    ''' </summary>
    Public Sub New(ByVal AveragedPoints As ArrayList)

        Dim IntegratedTm As Single = -1
        OPTITms.Clear()

        For k As Integer = 0 To AveragedPoints.Count - 1
            If Not TryCast(AveragedPoints.Item(k), clsOPTIPointSingle).TmIntegrated = IntegratedTm Then

                ' Items get fresh stamps, zero trim and empty comments from the four-value
                ' constructor, so trim and comments must be filled in afterwards.
                Dim myTm As New clsOPTITm(TryCast(AveragedPoints.Item(k), clsOPTIPointSingle).TmIntegrated, TryCast(AveragedPoints.Item(k), clsOPTIPointSingle).TmRangeFrom, TryCast(AveragedPoints.Item(k), clsOPTIPointSingle).TmRangeTo, TryCast(AveragedPoints.Item(k), clsOPTIPointSingle).TmRangeDescription)
                OPTITms.Add(myTm)

                IntegratedTm = TryCast(AveragedPoints.Item(k), clsOPTIPointSingle).TmIntegrated
            End If
        Next
    End Sub
    ''' <summary>
    ''' An empty connection string leaves the list empty. Rows come sorted by integrated Tm, and
    ''' NULL columns become zero or an empty string. A read error is shown in a message box, and the
    ''' rows read before it stay in the list.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String)

        If VesselConnectionString <> "" Then
            _ConnectionString = VesselConnectionString

            OPTITms.Clear()

            Dim connection As New SqlConnection(_ConnectionString)
            Dim sql As String = "SELECT * FROM OPTData ORDER BY OPD_TmIntegrated ASC"
            Dim command As New SqlCommand(sql, connection)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader()
                While reader.Read = True
                    Dim myPOINT As clsOPTITm = New clsOPTITm

                    With myPOINT
                        If reader.Item("OPD_ItemStamp") Is DBNull.Value Then
                            .ItemStamp = ""
                        Else
                            .ItemStamp = reader.Item("OPD_ItemStamp").ToString
                        End If

                        If reader.Item("OPD_TmIntegrated") Is DBNull.Value Then
                            .TmIntegrated = 0
                        Else
                            .TmIntegrated = reader.Item("OPD_TmIntegrated")
                        End If

                        If reader.Item("OPD_TmRangeFrom") Is DBNull.Value Then
                            .TmRangeFrom = 0
                        Else
                            .TmRangeFrom = reader.Item("OPD_TmRangeFrom")
                        End If

                        If reader.Item("OPD_TmRangeTo") Is DBNull.Value Then
                            .TmRangeTo = 0
                        Else
                            .TmRangeTo = reader.Item("OPD_TmRangeTo")
                        End If

                        If reader.Item("OPD_TmRangeDescription") Is DBNull.Value Then
                            .TmRangeDescription = ""
                        Else
                            .TmRangeDescription = reader.Item("OPD_TmRangeDescription").ToString
                        End If

                        If reader.Item("OPD_Trim") Is DBNull.Value Then
                            .Trim = 0
                        Else
                            .Trim = reader.Item("OPD_Trim")
                        End If

                        If reader.Item("OPD_Comments") Is DBNull.Value Then
                            .Comments = ""
                        Else
                            .Comments = reader.Item("OPD_Comments").ToString
                        End If
                    End With

                    OPTITms.Add(myPOINT)
                End While
                reader.Close()

                connection.Close()
            Catch ex As Exception
                Dim mymessage As String = ex.Message.ToString
                XtraMessageBox.Show(mymessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Replaces the stored table with this list. It returns 1 only if every item was inserted, -1
    ''' otherwise or when the stored rows could not be deleted, and -4 for an empty connection
    ''' string.
    ''' </summary>
    Public Function UpdateNew(ByVal VesselConnectionString As String) As Integer
        If VesselConnectionString <> "" Then
            _ConnectionString = VesselConnectionString

            Dim connection As New SqlConnection(_ConnectionString)
            ' Every stored row is removed first, so a failed insert below leaves the table
            ' incomplete rather than unchanged.
            Dim sql As String = "DELETE FROM OPTData"
            Dim command As New SqlCommand(sql, connection)
            Try
                connection.Open()
                Dim dr As SqlDataReader = command.ExecuteReader
                dr.Close()
                connection.Close()
            Catch ex As Exception
                connection.Close()
                ' A failed delete returns at once, before any item is written and without showing
                ' a message.
                Return -1
            End Try

            ' Each item returns 1 for an insert, 0 after an error, or -1 when its stamp is already
            ' stored, which here only happens when two items share a stamp because the table was
            ' just emptied. Three items all inserted sum to 3 and give 1. If the second repeats
            ' the first's stamp, the sum is 1 + (-1) + 1 = 1, which is not 3, so the result is -1.
            Dim counter As Integer = 0
            For k As Integer = 0 To OPTITms.Count - 1
                counter = counter + TryCast(OPTITms.Item(k), clsOPTITm).UpdateNew(_ConnectionString)
            Next

            ' An empty list deletes all rows and then returns 1, since 0 equals 0.
            If counter = OPTITms.Count Then
                Return 1
            Else
                Return -1
            End If
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Scans every item with the half-open test From &lt;= MidDraft &lt; To; a later matching item
    ''' overrides an earlier one, and 0 is returned when none matches. With only a 7.0 to 8.0 range
    ''' of trim 0.5, MidDraft 7.99 gives 0.5 and 8.0 gives 0, so a result of 0 cannot tell a
    ''' zero-trim match from no match.
    ''' </summary>
    Public Function FindTrim(ByVal MidDraft As Single) As Single
        Dim tmpTrim As Single = 0

        For k As Integer = 0 To OPTITms.Count - 1
            If MidDraft >= TryCast(OPTITms.Item(k), clsOPTITm).TmRangeFrom And MidDraft < TryCast(OPTITms.Item(k), clsOPTITm).TmRangeTo Then
                tmpTrim = TryCast(OPTITms.Item(k), clsOPTITm).Trim
            End If
        Next

        Return tmpTrim
    End Function
    ''' <summary>
    ''' Same scan as FindTrim, but a miss returns a fixed out-of-range message, so a miss can be
    ''' told apart from a matched item with empty comments.
    ''' </summary>
    Public Function FindComments(ByVal MidDraft As Single) As String
        Dim tmpComment As String = "Out of mid draft optimization range!"

        For k As Integer = 0 To OPTITms.Count - 1
            If MidDraft >= TryCast(OPTITms.Item(k), clsOPTITm).TmRangeFrom And MidDraft < TryCast(OPTITms.Item(k), clsOPTITm).TmRangeTo Then
                tmpComment = TryCast(OPTITms.Item(k), clsOPTITm).Comments
            End If
        Next

        Return tmpComment
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Dispose only sets this flag; the list is not cleared.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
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
