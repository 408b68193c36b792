' Builds one event row for a dated item and fills in the current, previous and next port from the
' Ports table on the vessel's VesselsConnectionString. The constructor stores the item values, but
' only for items of type "Port" does it load a clsDRItem by stamp through the vessel's
' DatabaseConnectionString. It then looks up that port by Prefix, or by PortName when the item has
' no code. GetPortData and GetPortsLastNextData repeat the lookup by code once a caller has set
' PortCode, PortCodeLast or PortCodeNext. Each lookup copies the first returned row into one name,
' code and EU-flag trio, and database errors end in a message box, not an exception.
Imports System.ComponentModel
Imports System.Data.SqlClient

Public Class clsETSEvent
    Implements IDisposable

    ''' <summary>
    ''' Supplies both connection strings to every lookup. It must be non-Nothing before GetPortData
    ''' or GetPortsLastNextData runs and when a "Port" item is constructed; other item types never
    ''' touch it in the constructor.
    ''' </summary>
    Private Vessel As clsVessel
    ''' <summary>
    ''' Set from nCount; separate from _EventCount, which always starts at zero.
    ''' </summary>
    Private _Count As Integer
    Private _DRNumber As String
    Private _DRItemItemStamp As String
    Private _DRItemDate As DateTime
    ''' <summary>
    ''' Kept as text alongside the DateTime in _DRItemDate; nothing here combines the two.
    ''' </summary>
    Private _DRItemTime As String
    Private _DRItemNumber As String
    Private _DRItemType As String

    ''' <summary>
    ''' Current-port trio, filled by the constructor for "Port" items or by GetPortData, otherwise
    ''' left as "" and False.
    ''' </summary>
    Private _PortName As String
    Private _PortCode As String
    Private _IsEUPort As Boolean
    ''' <summary>
    ''' Previous-port trio, filled only by GetPortsLastNextData from PortCodeLast.
    ''' </summary>
    Private _PortNameLast As String
    Private _PortCodeLast As String
    Private _IsEUPortLast As Boolean
    ''' <summary>
    ''' Next-port trio, filled only by GetPortsLastNextData from PortCodeNext.
    ''' </summary>
    Private _PortNameNext As String
    Private _PortCodeNext As String
    Private _IsEUPortNext As Boolean

    Private _EventCount As Integer
    Private _EventType As String

    Private _Remarks As String

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' Sets disposedValue unconditionally; the object keeps no connection or reader in its
        ' fields, so there is nothing to release.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    Public Property Count() As Integer
        Get
            Return _Count
        End Get
        Set(ByVal value As Integer)
            _Count = value
        End Set
    End Property


    Public Property DRNumber() As String
        Get
            Return _DRNumber
        End Get
        Set(ByVal value As String)
            _DRNumber = value
        End Set
    End Property

    Public Property DRItemItemStamp() As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(ByVal value As String)
            _DRItemItemStamp = value

        End Set
    End Property
    Public Property DRItemDate() As DateTime
        Get
            Return _DRItemDate
        End Get
        Set(ByVal value As DateTime)
            _DRItemDate = value
        End Set
    End Property
    Public Property DRItemTime() As String
        Get
            Return _DRItemTime
        End Get
        Set(ByVal value As String)
            _DRItemTime = value
        End Set
    End Property
    Public Property DRItemNumber() As String
        Get
            Return _DRItemNumber
        End Get
        Set(ByVal value As String)
            _DRItemNumber = value
        End Set
    End Property
    Public Property DRItemType() As String
        Get
            Return _DRItemType
        End Get
        Set(ByVal value As String)
            _DRItemType = value
        End Set
    End Property

    Public Property PortName() As String
        Get
            Return _PortName
        End Get
        Set(ByVal value As String)
            _PortName = value
        End Set
    End Property

    Public Property PortCode() As String
        Get
            Return _PortCode
        End Get
        Set(ByVal value As String)
            _PortCode = value
        End Set
    End Property

    Public Property IsEUPort() As Boolean
        Get
            Return _IsEUPort
        End Get
        Set(ByVal value As Boolean)
            _IsEUPort = value
        End Set
    End Property

    Public Property PortNameLast() As String
        Get
            Return _PortNameLast
        End Get
        Set(ByVal value As String)
            _PortNameLast = value
        End Set
    End Property
    Public Property PortCodeLast() As String
        Get
            Return _PortCodeLast
        End Get
        Set(ByVal value As String)
            _PortCodeLast = value
        End Set
    End Property

    Public Property IsEUPortLast() As Boolean
        Get
            Return _IsEUPortLast
        End Get
        Set(ByVal value As Boolean)
            _IsEUPortLast = value
        End Set
    End Property
    Public Property PortNameNext() As String
        Get
            Return _PortNameNext
        End Get
        Set(ByVal value As String)
            _PortNameNext = value
        End Set
    End Property
    Public Property PortCodeNext() As String
        Get
            Return _PortCodeNext
        End Get
        Set(ByVal value As String)
            _PortCodeNext = value
        End Set
    End Property

    Public Property IsEUPortNext() As Boolean
        Get
            Return _IsEUPortNext
        End Get
        Set(ByVal value As Boolean)
            _IsEUPortNext = value
        End Set
    End Property

    Public Property EventCount() As Integer
        Get
            Return _EventCount
        End Get
        Set(ByVal value As Integer)
            _EventCount = value
        End Set
    End Property

    Public Property EventType() As String
        Get
            Return _EventType
        End Get
        Set(ByVal value As String)
            _EventType = value
        End Set
    End Property

    Public Property Remarks() As String
        Get
            Return _Remarks
        End Get
        Set(ByVal value As String)
            _Remarks = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the arguments and resets every port field to "" or False, and the event count, type
    ''' and remarks to empty. Then, for "Port" items only, it looks the port up. A failed lookup
    ''' still leaves a usable object with default port fields.
    ''' </summary>
    Public Sub New(ByVal nCount As Integer, ByVal nDRNumber As String, ByVal nDRItemItemStamp As String, ByVal nDRItemType As String, _
                   ByVal nDRItemNumber As String, ByVal nDRItemDate As DateTime, ByVal nDRItemTime As String, ByVal nVessel As clsVessel)
        Vessel = nVessel

        _Count = nCount
        _DRNumber = nDRNumber
        _DRItemItemStamp = nDRItemItemStamp
        _DRItemDate = nDRItemDate
        _DRItemTime = nDRItemTime
        _DRItemNumber = nDRItemNumber
        _DRItemType = nDRItemType
        _PortName = ""
        _PortCode = ""
        _IsEUPort = False

        _PortNameLast = ""
        _PortCodeLast = ""
        _IsEUPortLast = False

        _PortNameNext = ""
        _PortCodeNext = ""
        _IsEUPortNext = False
        _EventCount = 0
        _EventType = ""
        _Remarks = ""

        ' Only an item type equal to "Port" triggers the clsDRItem load and the port query; every
        ' other type skips the database entirely.
        If _DRItemType = "Port" Then
            ' The item is read through DatabaseConnectionString, while the port row comes from
            ' VesselsConnectionString below; an empty VesselsConnectionString skips the port query
            ' but not this load.
            Dim nDRItem As New IXNOVO.clsDRItem(False, _DRItemItemStamp, Vessel.DatabaseConnectionString)
            If Vessel.VesselsConnectionString <> "" Then
                Dim tmpConnectionstring = Vessel.VesselsConnectionString

                Dim nVesselsConnection As New SqlConnection(tmpConnectionstring)
                Dim tmpStrSql As String = ""
                Dim nVesselsCommand As SqlCommand

                ' A code wins over a name: the name query is used only when the item's PortCode is
                ' empty.
                If nDRItem.PortCode <> "" Then
                    tmpStrSql = "SELECT * FROM Ports WHERE Prefix=@Prefix"
                Else
                    tmpStrSql = "SELECT * FROM Ports WHERE PortName=@PortName"
                End If

                nVesselsCommand = New SqlCommand(tmpStrSql, nVesselsConnection)
                ' Both parameters are always added, though each statement refers only to the one
                ' it names, so one command setup serves either query.
                nVesselsCommand.Parameters.AddWithValue("@Prefix", nDRItem.PortCode)
                nVesselsCommand.Parameters.AddWithValue("@PortName", nDRItem.PortName)
                Try
                    nVesselsConnection.Open()
                    Dim nVesselsDataReader = nVesselsCommand.ExecuteReader()
                    ' Only the first row is read; when nothing matches, the port fields keep the
                    ' empty defaults set above.
                    If nVesselsDataReader.Read() Then
                        ' Null columns map to "" or False, so after a match the strings never hold
                        ' Nothing; a non-null IsEUPort goes through CBool.
                        If nVesselsDataReader.Item("PortName") Is System.DBNull.Value Then
                            _PortName = ""
                        Else
                            _PortName = nVesselsDataReader.Item("PortName").ToString
                        End If

                        If nVesselsDataReader.Item("Prefix") Is System.DBNull.Value Then
                            _PortCode = ""
                        Else
                            _PortCode = nVesselsDataReader.Item("Prefix").ToString
                        End If

                        If nVesselsDataReader.Item("IsEUPort") Is System.DBNull.Value Then
                            _IsEUPort = False
                        Else
                            _IsEUPort = CBool(nVesselsDataReader.Item("IsEUPort"))
                        End If

                    End If
                    nVesselsDataReader.Close()
                    nVesselsConnection.Close()
                Catch ex As Exception
                    nVesselsConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsETSEvent_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Refreshes the current port from the database using PortCode only, so PortCode must be set
    ''' first. If PortCode is empty or no row matches, PortName, PortCode and IsEUPort keep their
    ''' previous values. Errors show a dialog instead of being raised.
    ''' </summary>
    Public Sub GetPortData()
        ' Both conditions must hold; otherwise the method returns without touching any field.
        If Vessel.VesselsConnectionString <> "" AndAlso _PortCode <> "" Then
            Dim tmpConnectionstring = Vessel.VesselsConnectionString

            Dim nVesselsConnection As New SqlConnection(tmpConnectionstring)
            Dim tmpStrSql As String = ""
            Dim nVesselsCommand As SqlCommand

            ' The outer guard already requires a non-empty code, so the Prefix query is always the
            ' one built.
            If _PortCode <> "" Then
                tmpStrSql = "SELECT * FROM Ports WHERE Prefix=@Prefix"
            End If

            nVesselsCommand = New SqlCommand(tmpStrSql, nVesselsConnection)
            nVesselsCommand.Parameters.AddWithValue("@Prefix", _PortCode)
            Try
                nVesselsConnection.Open()
                Dim nVesselsDataReader = nVesselsCommand.ExecuteReader()
                If nVesselsDataReader.Read() Then
                    If nVesselsDataReader.Item("PortName") Is System.DBNull.Value Then
                        _PortName = ""
                    Else
                        _PortName = nVesselsDataReader.Item("PortName").ToString
                    End If

                    If nVesselsDataReader.Item("Prefix") Is System.DBNull.Value Then
                        _PortCode = ""
                    Else
                        ' PortCode is rewritten from the matched row's Prefix, so after a match it
                        ' holds the stored value, not necessarily the text the caller set.
                        _PortCode = nVesselsDataReader.Item("Prefix").ToString
                    End If

                    If nVesselsDataReader.Item("IsEUPort") Is System.DBNull.Value Then
                        _IsEUPort = False
                    Else
                        _IsEUPort = CBool(nVesselsDataReader.Item("IsEUPort"))
                    End If

                End If
                nVesselsDataReader.Close()
                nVesselsConnection.Close()
            Catch ex As Exception
                nVesselsConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsETSEvent_GetPortData", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Looks up the previous port, then the next port, by PortCodeLast and PortCodeNext. Set both
    ''' codes first. A lookup whose code is empty is skipped, and each lookup leaves its fields
    ''' unchanged when no row matches. Errors in either lookup show a dialog with the same title.
    ''' </summary>
    Public Sub GetPortsLastNextData()
        ' Previous-port lookup in its own Try, so a failure here still lets the next-port lookup
        ' below run.
        If Vessel.VesselsConnectionString <> "" AndAlso _PortCodeLast <> "" Then
            Dim tmpConnectionstring = Vessel.VesselsConnectionString

            Dim nVesselsConnection As New SqlConnection(tmpConnectionstring)
            Dim tmpStrSql As String = ""
            Dim nVesselsCommand As SqlCommand

            If _PortCodeLast <> "" Then
                tmpStrSql = "SELECT * FROM Ports WHERE Prefix=@Prefix"
            End If

            nVesselsCommand = New SqlCommand(tmpStrSql, nVesselsConnection)
            nVesselsCommand.Parameters.AddWithValue("@Prefix", _PortCodeLast)
            Try
                nVesselsConnection.Open()
                Dim nVesselsDataReader = nVesselsCommand.ExecuteReader()
                If nVesselsDataReader.Read() Then
                    If nVesselsDataReader.Item("PortName") Is System.DBNull.Value Then
                        _PortNameLast = ""
                    Else
                        _PortNameLast = nVesselsDataReader.Item("PortName").ToString
                    End If

                    ' As with the current port, PortCodeLast is overwritten from the matched row.
                    If nVesselsDataReader.Item("Prefix") Is System.DBNull.Value Then
                        _PortCodeLast = ""
                    Else
                        _PortCodeLast = nVesselsDataReader.Item("Prefix").ToString
                    End If

                    If nVesselsDataReader.Item("IsEUPort") Is System.DBNull.Value Then
                        _IsEUPortLast = False
                    Else
                        _IsEUPortLast = CBool(nVesselsDataReader.Item("IsEUPort"))
                    End If

                End If
                nVesselsDataReader.Close()
                nVesselsConnection.Close()
            Catch ex As Exception
                nVesselsConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsETSEvent_GetPortsLastNextData", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' Second, independent lookup using the same pattern on the Next trio; it runs even when
        ' the first was skipped or failed.
        If Vessel.VesselsConnectionString <> "" AndAlso _PortCodeNext <> "" Then
            Dim tmpConnectionstring = Vessel.VesselsConnectionString

            Dim nVesselsConnection As New SqlConnection(tmpConnectionstring)
            Dim tmpStrSql As String = ""
            Dim nVesselsCommand As SqlCommand

            If _PortCodeNext <> "" Then
                tmpStrSql = "SELECT * FROM Ports WHERE Prefix=@Prefix"
            End If

            nVesselsCommand = New SqlCommand(tmpStrSql, nVesselsConnection)
            nVesselsCommand.Parameters.AddWithValue("@Prefix", _PortCodeNext)
            Try
                nVesselsConnection.Open()
                Dim nVesselsDataReader = nVesselsCommand.ExecuteReader()
                If nVesselsDataReader.Read() Then
                    If nVesselsDataReader.Item("PortName") Is System.DBNull.Value Then
                        _PortNameNext = ""
                    Else
                        _PortNameNext = nVesselsDataReader.Item("PortName").ToString
                    End If

                    If nVesselsDataReader.Item("Prefix") Is System.DBNull.Value Then
                        _PortCodeNext = ""
                    Else
                        _PortCodeNext = nVesselsDataReader.Item("Prefix").ToString
                    End If

                    If nVesselsDataReader.Item("IsEUPort") Is System.DBNull.Value Then
                        _IsEUPortNext = False
                    Else
                        _IsEUPortNext = CBool(nVesselsDataReader.Item("IsEUPort"))
                    End If

                End If
                nVesselsDataReader.Close()
                nVesselsConnection.Close()
            Catch ex As Exception
                nVesselsConnection.Close()
                ' Same dialog title as the first lookup, so the message box alone does not show
                ' which of the two failed.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsETSEvent_GetPortsLastNextData", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub


End Class

''' <summary>
''' Bindable list of events; Dispose only sets disposedValue and does not dispose the contained
''' clsETSEvent objects.
''' </summary>
Public Class clsETSEventList
    Inherits BindingList(Of clsETSEvent)
    Implements IDisposable

    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub New()

    End Sub

End Class
