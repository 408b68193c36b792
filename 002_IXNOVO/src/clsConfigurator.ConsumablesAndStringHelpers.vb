' Loads the item stamps of original consumables and of all consumable groups from the database
' behind _VesselsConnectionString into keyed collections, building one object per row, and also
' holds small substring helpers and dispose support. Both loaders do nothing when the connection
' string is empty, so it must be set before either is called. Any database or construction error
' is shown in a message box instead of being raised to the caller.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns


Partial Public Class clsConfigurator
    Implements IDisposable

#Region "VARIABLES"
#End Region

#Region "COLLECTIONS"
#End Region

#Region "PROCEDURES"
    ''' <summary>
    ''' Reads every row whose PON_IsOriginalConsumable is 'True' and adds a clsPOConsumable to
    ''' ConsumablesToDeleteCollection, keyed by its PON_ItemStamp text. The first Read handles the
    ''' first row and the While loop handles the rest, so zero rows leaves the collection unchanged.
    ''' </summary>
    Private Sub procFillConsumablesToDeleteCollection()
        If _VesselsConnectionString = "" Then Exit Sub

        Dim NewCN As String = _VesselsConnectionString
        Dim SQLConn As New SqlConnection(NewCN)
        Dim SQLStr As String = "SELECT PON_ItemStamp FROM POConsumables WHERE PON_IsOriginalConsumable='True'"
        Dim aCommand As New SqlCommand(SQLStr, SQLConn)
        Dim RS As SqlDataReader = Nothing
        Try
            SQLConn.Open()
            RS = aCommand.ExecuteReader()
            If RS.Read() Then
                ' Each object receives the stamp, the same connection string and the system
                ' language, so its constructor may do database work of its own for every row.
                ConsumablesToDeleteCollection.Add(RS("PON_ItemStamp").ToString, New clsPOConsumable(RS("PON_ItemStamp").ToString, _VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage))
                While RS.Read()
                    ConsumablesToDeleteCollection.Add(RS("PON_ItemStamp").ToString, New clsPOConsumable(RS("PON_ItemStamp").ToString, _VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage))
                End While
            End If
            ConsumablesToDeleteCollection.Reverse()
            ConsumablesToDeleteCollection.Reverse()
            RS.Close()
            SQLConn.Close()
        Catch ex As Exception
            ' An error stops loading early, and rows added before the failure stay in the
            ' collection.
            XtraMessageBox.Show(ex.Message.ToString, "procFillConsumablesToDeleteCollection", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        Finally
            ' The Finally block closes the reader and connection on the error path too; calling
            ' Close again on an already closed reader or connection does not throw.
            If RS IsNot Nothing Then RS.Close()
            SQLConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same pattern for groups but with no filter: every row of POConsumablesGroups
    ''' becomes a clsPOConsumableGroup keyed by POG_ItemStamp, built with False as its third
    ''' argument.
    ''' </summary>
    Private Sub procFillConsumableGroupsToDeleteCollection()
        If _VesselsConnectionString = "" Then Exit Sub

        Dim NewCN As String = _VesselsConnectionString
        Dim SQLConn As New SqlConnection(NewCN)
        Dim SQLStr As String = "SELECT POG_ItemStamp FROM POConsumablesGroups"
        Dim aCommand As New SqlCommand(SQLStr, SQLConn)
        Dim RS As SqlDataReader = Nothing
        Try
            SQLConn.Open()
            RS = aCommand.ExecuteReader()
            If RS.Read() Then
                ConsumableGroupsToDeleteCollection.Add(RS("POG_ItemStamp").ToString, New clsPOConsumableGroup(RS("POG_ItemStamp").ToString, _VesselsConnectionString, False))
                While RS.Read()
                    ConsumableGroupsToDeleteCollection.Add(RS("POG_ItemStamp").ToString, New clsPOConsumableGroup(RS("POG_ItemStamp").ToString, _VesselsConnectionString, False))
                End While
            End If
            ConsumableGroupsToDeleteCollection.Reverse()
            ConsumableGroupsToDeleteCollection.Reverse()
            RS.Close()
            SQLConn.Close()
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message.ToString, "procFillConsumableGroupsToDeleteCollection", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        Finally
            If RS IsNot Nothing Then RS.Close()
            SQLConn.Close()
        End Try
    End Sub
#End Region

#Region "FUNCTIONS"
    ''' <summary>
    ''' Drops the first OmitLeftCharsNumber characters. For example, "ABCDEF" with 2 gives "CDEF",
    ''' with 6 gives "", and with 7 gives the text "Err" instead of throwing, so callers must check
    ''' for that marker. A negative count makes Substring throw.
    ''' </summary>
    Private Function LeftTrimString(ByVal StringToTrim As String, ByVal OmitLeftCharsNumber As Integer) As String
        Dim TempString As String

        Dim stringToTrimLength As Integer
        stringToTrimLength = StringToTrim.Length

        If stringToTrimLength > OmitLeftCharsNumber Then
            TempString = StringToTrim.Substring(OmitLeftCharsNumber, StringToTrim.Length - OmitLeftCharsNumber)
        ElseIf stringToTrimLength = OmitLeftCharsNumber Then
            TempString = ""
        ElseIf stringToTrimLength < OmitLeftCharsNumber Then
            TempString = "Err"
        End If

        Return TempString
    End Function

    ''' <summary>
    ''' Mirrors LeftTrimString from the right. For example, "ABCDEF" with 2 gives "ABCD", a count
    ''' equal to the length gives "", and a larger count gives "Err".
    ''' </summary>
    Private Function RightTrimString(ByVal StringToTrim As String, ByVal OmitRightCharsNumber As Integer) As String
        Dim TempString As String

        Dim stringToTrimLength As Integer
        stringToTrimLength = StringToTrim.Length

        If stringToTrimLength > OmitRightCharsNumber Then
            TempString = StringToTrim.Substring(0, StringToTrim.Length - OmitRightCharsNumber)
        ElseIf stringToTrimLength = OmitRightCharsNumber Then
            TempString = ""
        ElseIf stringToTrimLength < OmitRightCharsNumber Then
            TempString = "Err"
        End If

        Return TempString
    End Function

    ''' <summary>
    ''' Keeps at most RemainLeftCharsNumber leading characters. For example, "ABCDEF" with 3 gives
    ''' "ABC" and with 10 returns the whole string, so unlike the trim helpers it never returns
    ''' "Err".
    ''' </summary>
    Private Function LeftRemainString(ByVal StringToTrim As String, ByVal RemainLeftCharsNumber As Integer) As String
        Dim TempString As String

        Dim stringToTrimLength As Integer
        stringToTrimLength = StringToTrim.Length

        If stringToTrimLength > RemainLeftCharsNumber Then
            TempString = StringToTrim.Substring(0, RemainLeftCharsNumber)
        ElseIf stringToTrimLength <= RemainLeftCharsNumber Then
            TempString = StringToTrim
        End If

        Return TempString
    End Function

#End Region

#Region "IDisposable Support"

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' disposedValue stops the cleanup from running more than once; disposing is True when the
        ' call comes from the public Dispose below.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Tells the garbage collector not to run a finalizer for this instance, because Dispose
        ' has already run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
