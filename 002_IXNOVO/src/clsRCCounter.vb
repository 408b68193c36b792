' Keeps one counter, with its date and row stamp, mirrored from the first row of the RCCounter
' table. The constructor and Refresh load the fields from that row. They fall back to a new GUID,
' today's date and zero when there is no connection string, no row or a NULL column.
' IncreaseCounter and DecreaseCounter change the fields in memory first and then call UpdateEdit,
' which writes the date and count back to the row whose RCC_ItemStamp equals the stamp held here.
' Errors are shown in a DevExpress message box rather than thrown, so callers learn of a failed
' write only from the return code.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsRCCounter
    Implements IDisposable

    ''' <summary>
    ''' Key used by UpdateEdit in its WHERE clause; it can only match a row when it was read from
    ''' RCC_ItemStamp, not when a new GUID was made here.
    ''' </summary>
    Private _ItemStamp As String
    Private _CounterDate As Date
    Private _Counter As Integer
    Private _ConnectionString As String

    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property CounterDate As Date
        Get
            Return _CounterDate
        End Get
        Set(value As Date)
            _CounterDate = value
        End Set
    End Property

    Public Property Counter As Integer
        Get
            Return _Counter
        End Get
        Set(value As Integer)
            _Counter = value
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
    ''' Loads the counter at once, the same way Refresh does; an empty connection string skips the
    ''' database and gives a new stamp, today's date and 0.
    ''' </summary>
    Public Sub New(VesselConnectionString As String)
        _ConnectionString = VesselConnectionString

        If _ConnectionString <> "" Then
            Dim SQLConnect As New SqlConnection(_ConnectionString)
            Dim SQLString As String
            Dim SQLCommand As SqlCommand
            Dim SQLReader As SqlDataReader

            ' There is no WHERE or ORDER BY and only the first row returned is read, so the table
            ' is treated as holding a single counter row.
            SQLString = "SELECT * FROM RCCounter"
            SQLCommand = New SqlCommand(SQLString, SQLConnect)

            Try
                SQLConnect.Open()
                SQLReader = SQLCommand.ExecuteReader
                If SQLReader.Read Then
                    If SQLReader("RCC_ItemStamp") Is DBNull.Value Then
                        _ItemStamp = Guid.NewGuid.ToString
                    Else
                        _ItemStamp = SQLReader("RCC_ItemStamp").ToString
                    End If

                    If SQLReader("RCC_CounterDate") Is DBNull.Value Then
                        _CounterDate = Date.Today
                    Else
                        _CounterDate = CType(SQLReader("RCC_CounterDate"), Date)
                    End If

                    If SQLReader("RCC_Counter") Is DBNull.Value Then
                        _Counter = 0
                    Else
                        ' Late-bound conversion from the column value; a value that cannot become
                        ' an Integer raises an error that the Catch below handles.
                        _Counter = SQLReader("RCC_Counter")
                    End If
                Else
                    ' An empty table gives a fresh identity, but UpdateEdit never inserts, so
                    ' writes return -2 until a row exists.
                    _ItemStamp = Guid.NewGuid.ToString
                    _CounterDate = Date.Today
                    _Counter = 0
                End If
                SQLReader.Close()
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRCCounter", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _CounterDate = Date.Today
            _Counter = 0
        End If

    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' Pour détecter les appels redondants

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is held by this class, so the only effect is to set the flag.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Ce code a été ajouté par Visual Basic pour permettre l'implémentation correcte du modèle Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne modifiez pas ce code. Placez le code de nettoyage dans Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>
    ''' Adds one and stamps today's date in memory before writing, so the fields stay changed even
    ''' if the write fails; returns UpdateEdit's code.
    ''' </summary>
    Public Function IncreaseCounter() As Integer
        Dim Answer As Integer

        _Counter += 1
        _CounterDate = Date.Today

        Answer = UpdateEdit()

        Return Answer


    End Function

    ''' <summary>
    ''' Works like IncreaseCounter but never goes below zero: from 0 the count becomes -1, is reset
    ''' to 0, and the row is still rewritten with today's date.
    ''' </summary>
    Public Function DecreaseCounter() As Integer
        Dim Answer As Integer

        _Counter -= 1
        If _Counter < 0 Then _Counter = 0
        _CounterDate = Date.Today

        Answer = UpdateEdit()

        Return Answer

    End Function

    ''' <summary>
    ''' Rereads the row so that values written by others show up here; the logic mirrors the
    ''' constructor, so a change to one belongs in both.
    ''' </summary>
    Public Sub Refresh()
        If _ConnectionString <> "" Then
            Dim SQLConnect As New SqlConnection(_ConnectionString)
            Dim SQLString As String
            Dim SQLCommand As SqlCommand
            Dim SQLReader As SqlDataReader

            SQLString = "SELECT * FROM RCCounter"
            SQLCommand = New SqlCommand(SQLString, SQLConnect)

            Try
                SQLConnect.Open()
                SQLReader = SQLCommand.ExecuteReader
                If SQLReader.Read Then
                    If SQLReader("RCC_ItemStamp") Is DBNull.Value Then
                        _ItemStamp = Guid.NewGuid.ToString
                    Else
                        _ItemStamp = SQLReader("RCC_ItemStamp").ToString
                    End If

                    If SQLReader("RCC_CounterDate") Is DBNull.Value Then
                        _CounterDate = Date.Today
                    Else
                        _CounterDate = CType(SQLReader("RCC_CounterDate"), Date)
                    End If

                    If SQLReader("RCC_Counter") Is DBNull.Value Then
                        _Counter = 0
                    Else
                        _Counter = SQLReader("RCC_Counter")
                    End If
                Else
                    _ItemStamp = Guid.NewGuid.ToString
                    _CounterDate = Date.Today
                    _Counter = 0
                End If
                SQLReader.Close()
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRCCounter", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _CounterDate = Date.Today
            _Counter = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns the number of rows changed by the UPDATE, -2 when the table is empty, -4 without a
    ''' connection string, and 0 after an error, since the Catch ends without a Return.
    ''' </summary>
    Public Function UpdateEdit() As Integer
        If _ConnectionString <> "" Then
            Dim SQLConnect As New SqlConnection(ConnectionString)
            Dim SQLString As String
            Dim SQLCommand As SqlCommand
            Dim SQLReader As SqlDataReader

            SQLString = "SELECT * FROM RCCounter"
            SQLCommand = New SqlCommand(SQLString, SQLConnect)

            Try
                SQLConnect.Open()
                SQLReader = SQLCommand.ExecuteReader
                ' The SELECT only checks that some row exists; the reader is closed before the
                ' UPDATE because both run on the same connection.
                If SQLReader.Read Then
                    SQLReader.Close()
                    SQLString = "UPDATE RCCounter SET RCC_CounterDate=@RCC_CounterDate, RCC_Counter=@RCC_Counter WHERE RCC_ItemStamp=@RCC_ItemStamp"
                    SQLCommand = New SqlCommand(SQLString, SQLConnect)
                    SQLCommand.Parameters.AddWithValue("@RCC_ItemStamp", _ItemStamp)
                    SQLCommand.Parameters.AddWithValue("@RCC_CounterDate", _CounterDate)
                    SQLCommand.Parameters.AddWithValue("@RCC_Counter", _Counter)
                    ' If _ItemStamp was generated here because the column was NULL, no row matches
                    ' and the result is 0.
                    Dim nResult As Integer = SQLCommand.ExecuteNonQuery()
                    SQLConnect.Close()
                    Return nResult
                Else
                    SQLReader.Close()
                    SQLConnect.Close()
                    Return -2
                End If
            Catch ex As Exception
                SQLConnect.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRCCounter", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

End Class
