' Describes one item of a vessel's record (count, number, item stamp, type, item number and date),
' and for items of type "Port" looks up the port name, port code and EU-port flag in a Ports
' table. The constructor does all the work. It stores its arguments, resets the port and event
' fields to empty, zero or False, and, for a "Port" item, builds a clsDRItem from the stamp and
' the vessel's database connection string. It then queries the vessels database by port code, or
' by port name when the code is empty. Other item types keep the empty port values. A failed
' lookup shows a message box, and the object is still created.
Imports DevExpress.XtraGauges.Core.Model
Imports System.Data.SqlClient

Public Class clsMRVEvent
    Implements IDisposable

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
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#Region "NESTED AUXILIAR CLASSES"
    ''' <summary>
    ''' Set only by the constructor; it supplies both connection strings the port lookup needs.
    ''' </summary>
    Private Vessel As clsVessel

#End Region

#Region "CLASS PROPERTIES"
    ''' <summary>
    ''' Taken from the constructor argument, unlike EventCount, which starts at 0 and changes only
    ''' when a caller sets it.
    ''' </summary>
    Private _Count As Integer
    Public Property Count As Integer
        Get
            Return _Count
        End Get
        Set(value As Integer)
            _Count = value
        End Set
    End Property

    Private _DRNumber As String
    Public Property DRNumber As String
        Get
            Return _DRNumber
        End Get
        Set(value As String)
            _DRNumber = value
        End Set
    End Property

    Private _DRItemItemStamp As String
    Public Property DRItemItemStamp As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(value As String)
            _DRItemItemStamp = value
        End Set
    End Property

    Private _DRItemDate As Date
    Public Property DRItemDate As Date
        Get
            Return _DRItemDate
        End Get
        Set(value As Date)
            _DRItemDate = value
        End Set
    End Property

    Private _DRItemNumber As String
    Public Property DRItemNumber As String
        Get
            Return _DRItemNumber
        End Get
        Set(value As String)
            _DRItemNumber = value
        End Set
    End Property

    Private _DRItemType As String
    Public Property DRItemType As String
        Get
            Return _DRItemType
        End Get
        Set(value As String)
            _DRItemType = value
        End Set
    End Property

    Private _PortName As String
    Public Property PortName As String
        Get
            Return _PortName
        End Get
        Set(value As String)
            _PortName = value
        End Set
    End Property

    Private _PortCode As String
    Public Property PortCode As String
        Get
            Return _PortCode
        End Get
        Set(value As String)
            _PortCode = value
        End Set
    End Property

    ''' <summary>
    ''' Stays False unless a matching Ports row has a non-null IsEUPort value.
    ''' </summary>
    Private _IsEUPort As Boolean
    Public Property IsEUPort As Boolean
        Get
            Return _IsEUPort
        End Get
        Set(value As Boolean)
            _IsEUPort = value
        End Set
    End Property

    Private _EventCount As Integer
    Public Property EventCount As Integer
        Get
            Return _EventCount
        End Get
        Set(value As Integer)
            _EventCount = value
        End Set
    End Property

    Private _EventType As String
    Public Property EventType As String
        Get
            Return _EventType
        End Get
        Set(value As String)
            _EventType = value
        End Set
    End Property

    Private _Remarks As String
    Public Property Remarks As String
        Get
            Return _Remarks
        End Get
        Set(value As String)
            _Remarks = value
        End Set
    End Property

#End Region

#Region "CLASS METHODS"
    Public Sub New(nCount As Integer, nDRNumber As String, nDRItemItemStamp As String, nDRItemType As String, nDRItemNumber As String, nDRItemDate As Date, nVessel As clsVessel)
        Vessel = nVessel
        _Count = nCount
        _DRNumber = nDRNumber
        _DRItemItemStamp = nDRItemItemStamp
        _DRItemDate = nDRItemDate
        _DRItemNumber = nDRItemNumber
        _DRItemType = nDRItemType
        ' Reset here so items that are not ports, and ports whose lookup finds no row, expose
        ' empty strings instead of Nothing.
        _PortName = ""
        _PortCode = ""
        _IsEUPort = False
        _EventCount = 0
        _EventType = ""
        _Remarks = ""

        Select Case _DRItemType
            Case "Port"
                Dim nDRItem As New clsDRItem(False, _DRItemItemStamp, Vessel.DatabaseConnectionString)
                ' An empty vessels connection string skips the lookup entirely, leaving the port
                ' fields at their defaults.
                If Vessel.VesselsConnectionString <> "" Then
                    Dim vServer As String = Vessel.VesselsConnectionString
                    Dim cnSQL As New SqlConnection(vServer)
                    Dim sSQL As String = ""
                    ' The port code is the preferred key; the name is used only when the item has
                    ' no code.
                    If nDRItem.PortCode <> "" Then
                        sSQL = "SELECT * FROM Ports WHERE Prefix=@Prefix"
                    Else
                        sSQL = "SELECT * FROM Ports WHERE PortName=@PortName"
                    End If
                    Dim cmdSQL As New SqlCommand(sSQL, cnSQL)

                    ' Both parameters are always added, so whichever query text was chosen finds
                    ' its parameter; the other one is sent but never referenced.
                    cmdSQL.Parameters.AddWithValue("@Prefix", nDRItem.PortCode)
                    cmdSQL.Parameters.AddWithValue("@PortName", nDRItem.PortName)
                    Try
                        cnSQL.Open()

                        Dim rd As SqlClient.SqlDataReader = cmdSQL.ExecuteReader

                        ' Only the first matching row is read; with no match the port fields keep
                        ' their defaults.
                        If rd.Read Then
                            ' Each column is checked for DBNull so that null values map to "" or
                            ' False instead of being converted.
                            If rd("PortName") Is DBNull.Value Then
                                _PortName = ""
                            Else
                                _PortName = rd("PortName").ToString
                            End If
                            If rd("Prefix") Is DBNull.Value Then
                                _PortCode = ""
                            Else
                                _PortCode = rd("Prefix").ToString
                            End If
                            If rd("IsEUPort") Is DBNull.Value Then
                                _IsEUPort = False
                            Else
                                _IsEUPort = CBool(rd("IsEUPort"))
                            End If
                        End If
                        rd.Close()
                        cnSQL.Close()
                    Catch ex As Exception
                        cnSQL.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMRVEvent_New", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    End Try
                End If
        End Select
    End Sub

#End Region


End Class
