' Holds the single status record of the vessels database (stamp, schema version, system kind,
' owner name and logo) and moves it between memory and the Status table through SqlClient. The
' parameterless constructor only fills defaults. The other constructor stores a connection string
' and loads a Status row. Refresh reloads the row stamped 'DBVessels', UpdateNew inserts the
' current values as a new row, and UpdateEdit rewrites the 'DBVessels' row. When the stored
' connection string is empty or Nothing, both loaders fall back to the defaults "DBVessels",
' "1.0", "Ship", an empty owner and an empty logo, and both update methods return -4. Each load
' ends by recomputing DBMainVersion from DBVersion, so after a caller sets DBVersion directly,
' DBMainVersion keeps its old value until the next load.
Imports System.Data.SqlClient

Public Class clsStatusSystem
    Implements IDisposable

    ''' <summary>
    ''' UpdateEdit finds its row by the fixed stamp 'DBVessels' but writes this value into that row,
    ''' so changing it makes later Refresh and UpdateEdit calls miss the row, and UpdateEdit then
    ''' returns -2.
    ''' </summary>
    Private _ItemStamp As String
    Public Property ItemStamp() As String
        Get
            Return Me._ItemStamp
        End Get
        Set(ByVal Value As String)
            Me._ItemStamp = Value
        End Set
    End Property
    ''' <summary>
    ''' This text is compared numerically through StrToSng when loading, but as exact text in
    ''' UpdateEdit's Select Case, so only the spellings listed there choose an UPDATE.
    ''' </summary>
    Private _DBVersion As String
    Public Property DBVersion() As String
        Get
            Return Me._DBVersion
        End Get
        Set(ByVal Value As String)
            Me._DBVersion = Value
        End Set
    End Property
    Private _DBSystem As String           ' "Ship", "Office", "All". Document: Ship or Office, User: Ship or Office or All, If DBOffice: User = ADMI.ALLSHIPS !
    Public Property DBSystem() As String
        Get
            Return Me._DBSystem
        End Get
        Set(ByVal Value As String)
            Me._DBSystem = Value
        End Set
    End Property
    Private _OwnerName As String
    Public Property OwnerName() As String
        Get
            Return Me._OwnerName
        End Get
        Set(ByVal Value As String)
            Me._OwnerName = Value
        End Set
    End Property
    Private _OwnerLogoByte As Byte()
    Public Property OwnerLogoByte() As Byte()
        Get
            Return Me._OwnerLogoByte
        End Get
        Set(ByVal Value As Byte())
            Me._OwnerLogoByte = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds the integer part of the value StrToSng gives for DBVersion: 1.6 becomes 1 through Int
    ''' and then CInt. It is recomputed only by the constructors and the load paths, never by the
    ''' DBVersion setter.
    ''' </summary>
    Private _DBMainVersion As Integer
    Public Property DBMainVersion() As Integer
        Get
            Return Me._DBMainVersion
        End Get
        Set(ByVal Value As Integer)
            Me._DBMainVersion = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the connection-string constructor sets this. The parameterless constructor leaves it
    ''' Nothing, which VB string comparison treats like "", so Refresh then resets the defaults and
    ''' both updates return -4.
    ''' </summary>
    Private _VesselsConnectionString As String
    Public Property VesselsConnectionString() As String
        Get
            Return Me._VesselsConnectionString
        End Get
        Set(ByVal Value As String)
            Me._VesselsConnectionString = Value
        End Set
    End Property


    ''' <summary>
    ''' Fills in-memory defaults without opening a database, and DBMainVersion is derived from the
    ''' "1.0" default rather than set directly.
    ''' </summary>
    Public Sub New()
        Me._ItemStamp = "DBVessels"
        Me._DBVersion = "1.0"
        Me._DBSystem = "Ship"
        Me._OwnerName = ""
        Me._OwnerLogoByte = New Byte() {}
        Me._DBMainVersion = CInt(Int(StrToSng(Me._DBVersion)))
    End Sub

    Public Sub New(ByVal VesselsDBConnectionString As String)

        Me._VesselsConnectionString = VesselsDBConnectionString

        If Me._VesselsConnectionString <> "" Then

            Dim ConnectionStringVessel As String = Me._VesselsConnectionString
            Dim MyVesselDb As New SqlClient.SqlConnection(ConnectionStringVessel)
            ' There is no WHERE clause, so only the first row the server returns is read, whatever
            ' its stamp; Refresh instead asks for the 'DBVessels' row.
            Dim VesselSelectString As String = "SELECT * FROM Status"
            Dim VesselCommand As New SqlClient.SqlCommand(VesselSelectString, MyVesselDb)
            Try
                MyVesselDb.Open()
                Dim VesselReader As SqlClient.SqlDataReader = VesselCommand.ExecuteReader()

                ' When no row exists, the Else branch applies the defaults; below, each NULL
                ' column gets its own default.
                If VesselReader.Read() Then

                    If VesselReader("STS_ItemStamp") Is DBNull.Value Then
                        Me._ItemStamp = "DBVessels"
                    Else
                        Me._ItemStamp = VesselReader("STS_ItemStamp").ToString
                    End If

                    If VesselReader("STS_DBVersion") Is DBNull.Value Then
                        Me._DBVersion = "1.0"
                    Else
                        Me._DBVersion = VesselReader("STS_DBVersion").ToString
                    End If

                    ' STS_DBSystem is read only for versions of 1.3 or above. For a "1.2" record
                    ' the column is skipped, and _DBSystem keeps its current value, which at this
                    ' point in the constructor is still Nothing.
                    If StrToSng(Me._DBVersion) >= 1.3F Then
                        If VesselReader("STS_DBSystem") Is DBNull.Value Then
                            Me._DBSystem = "Ship"
                        Else
                            Me._DBSystem = VesselReader("STS_DBSystem").ToString
                        End If
                    End If

                    ' Any exception while reading the owner columns, such as the reader rejecting
                    ' a column name the table lacks, leaves the owner name and logo empty instead
                    ' of ending the whole load.
                    Try
                        If VesselReader("STS_OwnerName") Is DBNull.Value Then
                            Me._OwnerName = ""
                        Else
                            Me._OwnerName = VesselReader("STS_OwnerName").ToString
                        End If

                        If VesselReader("STS_OwnerLogoByte") Is DBNull.Value Then
                            Me._OwnerLogoByte = New Byte() {}
                        Else
                            ' The value is cast straight to Byte(), so a column holding any other
                            ' type throws, and the catch just below then empties both owner
                            ' fields.
                            Me._OwnerLogoByte = CType(VesselReader("STS_OwnerLogoByte"), Byte())
                        End If
                    Catch ex As Exception
                        Me._OwnerName = ""
                        Me._OwnerLogoByte = New Byte() {}
                    End Try
                    ' DBMainVersion is derived only after DBVersion is final: when StrToSng yields
                    ' 1.4, Int gives 1.
                    Me._DBMainVersion = CInt(Int(StrToSng(Me._DBVersion)))
                Else
                    Me._ItemStamp = "DBVessels"
                    Me._DBVersion = "1.0"
                    Me._DBSystem = "Ship"
                    Me._OwnerName = ""
                    Me._OwnerLogoByte = New Byte() {}
                    Me._DBMainVersion = CInt(Int(StrToSng(Me._DBVersion)))
                End If

            Catch Ex As System.Exception
                ' Errors from opening or reading are shown and not rethrown. Fields assigned
                ' before the failure keep their values, and the rest stay at their initial Nothing
                ' or 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString(), "clsStatusSystem_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                MyVesselDb.Close()
            End Try
        Else
            Me._ItemStamp = "DBVessels"
            Me._DBVersion = "1.0"
            Me._DBSystem = "Ship"
            Me._OwnerName = ""
            Me._OwnerLogoByte = New Byte() {}
            Me._DBMainVersion = CInt(Int(StrToSng(Me._DBVersion)))
        End If

    End Sub

    ''' <summary>
    ''' Reloads through the stored connection string, asking only for the row stamped 'DBVessels'.
    ''' Unlike the constructor, a failure leaves every field not yet reached at its previously
    ''' loaded value.
    ''' </summary>
    Public Sub Refresh()

        If Me._VesselsConnectionString <> "" Then

            Dim ConnectionStringVessel As String = Me._VesselsConnectionString
            Dim MyVesselDb As New SqlClient.SqlConnection(ConnectionStringVessel)
            Dim VesselSelectString As String = "SELECT * FROM Status WHERE STS_ItemStamp='DBVessels'"
            Dim VesselCommand As New SqlClient.SqlCommand(VesselSelectString, MyVesselDb)
            Try
                MyVesselDb.Open()
                Dim VesselReader As SqlClient.SqlDataReader = VesselCommand.ExecuteReader()

                If VesselReader.Read() Then

                    If VesselReader("STS_ItemStamp") Is DBNull.Value Then
                        Me._ItemStamp = "DBVessels"
                    Else
                        Me._ItemStamp = VesselReader("STS_ItemStamp").ToString
                    End If

                    If VesselReader("STS_DBVersion") Is DBNull.Value Then
                        Me._DBVersion = "1.0"
                    Else
                        Me._DBVersion = VesselReader("STS_DBVersion").ToString
                    End If

                    ' This uses the same 1.3 threshold as the constructor, and below it _DBSystem
                    ' keeps whatever value it had before Refresh ran.
                    If StrToSng(Me._DBVersion) >= 1.3F Then
                        If VesselReader("STS_DBSystem") Is DBNull.Value Then
                            Me._DBSystem = "Ship"
                        Else
                            Me._DBSystem = VesselReader("STS_DBSystem").ToString
                        End If
                    End If

                    Try
                        If VesselReader("STS_OwnerName") Is DBNull.Value Then
                            Me._OwnerName = ""
                        Else
                            Me._OwnerName = VesselReader("STS_OwnerName").ToString
                        End If

                        If VesselReader("STS_OwnerLogoByte") Is DBNull.Value Then
                            Me._OwnerLogoByte = New Byte() {}
                        Else
                            Me._OwnerLogoByte = CType(VesselReader("STS_OwnerLogoByte"), Byte())
                        End If
                    Catch ex As Exception
                        Me._OwnerName = ""
                        Me._OwnerLogoByte = New Byte() {}
                    End Try
                    Me._DBMainVersion = CInt(Int(StrToSng(Me._DBVersion)))
                Else
                    Me._ItemStamp = "DBVessels"
                    Me._DBVersion = "1.0"
                    Me._DBSystem = "Ship"
                    Me._OwnerName = ""
                    Me._OwnerLogoByte = New Byte() {}
                    Me._DBMainVersion = CInt(Int(StrToSng(Me._DBVersion)))
                End If

            Catch Ex As System.Exception
                ' The error is shown and not rethrown, so Refresh returns normally either way.
                DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString(), "clsStatusSystem_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                MyVesselDb.Close()
            End Try
        Else
            Me._ItemStamp = "DBVessels"
            Me._DBVersion = "1.0"
            Me._DBSystem = "Ship"
            Me._OwnerName = ""
            Me._OwnerLogoByte = New Byte() {}
            Me._DBMainVersion = CInt(Int(StrToSng(Me._DBVersion)))
        End If

    End Sub

    ''' <summary>
    ''' Returns the affected-row count from ExecuteNonQuery, or -4 when there is no connection
    ''' string. There is no Catch, so database errors reach the caller after the Finally closes the
    ''' connection.
    ''' </summary>
    Public Function UpdateNew() As Integer


        If Me._VesselsConnectionString <> "" Then

            Dim MyVesselDB As New System.Data.SqlClient.SqlConnection(Me._VesselsConnectionString)
            ' The INSERT has no column list, so the Status table must have exactly these five
            ' columns in this order.
            Dim VesselDBInsertString As String = "INSERT INTO Status VALUES (@STS_ItemStamp, @STS_DBVersion, @STS_DBSystem, @STS_OwnerName, @STS_OwnerLogoByte)"
            Dim VesselDBCommand As New System.Data.SqlClient.SqlCommand(VesselDBInsertString, MyVesselDB)

            VesselDBCommand.Parameters.AddWithValue("@STS_ItemStamp", Me._ItemStamp)
            VesselDBCommand.Parameters.AddWithValue("@STS_DBVersion", Me._DBVersion)
            VesselDBCommand.Parameters.AddWithValue("@STS_DBSystem", Me._DBSystem)
            VesselDBCommand.Parameters.AddWithValue("@STS_OwnerName", Me._OwnerName)
            VesselDBCommand.Parameters.AddWithValue("@STS_OwnerLogoByte", Me._OwnerLogoByte)

            Dim Result As Integer
            Try
                MyVesselDB.Open()
                Result = VesselDBCommand.ExecuteNonQuery()
            Finally
                MyVesselDB.Close()
            End Try

            Return Result
        End If

        Return -4
    End Function

    ''' <summary>
    ''' Returns the affected-row count, -2 when no 'DBVessels' row exists, -4 when there is no
    ''' connection string, and 0 after an exception that was shown.
    ''' </summary>
    Public Function UpdateEdit() As Integer

        If Me._VesselsConnectionString <> "" Then
            Dim ShipConnectionString As String = Me._VesselsConnectionString
            Dim MyShipDb As New SqlClient.SqlConnection(ShipConnectionString)
            Dim ShipSelectString As String = "SELECT * FROM Status WHERE STS_ItemStamp='DBVessels'"
            Dim ShipCommand As New SqlClient.SqlCommand(ShipSelectString, MyShipDb)
            Try
                MyShipDb.Open()
                Dim ShipReader As SqlClient.SqlDataReader = ShipCommand.ExecuteReader()

                If ShipReader.Read() Then
                    ' The reader must be closed before the UPDATE runs on the same connection,
                    ' because a SqlConnection without multiple active result sets allows only one
                    ' open reader.
                    ShipReader.Close()

                    ' The version text chooses the columns: "1.1" and "1.2" write only the stamp
                    ' and version, while "1.3" to "1.6" write all five. Any other text, "1.0"
                    ' included, matches no case, so the SELECT is still the command text and
                    ' ExecuteNonQuery returns -1 for it.
                    Select Case Me._DBVersion
                        Case "1.1", "1.2"
                            ShipSelectString = "UPDATE Status SET STS_ItemStamp=@STS_ItemStamp, STS_DBVersion=@STS_DBVersion WHERE STS_ItemStamp='DBVessels'"
                        Case "1.3", "1.4", "1.5", "1.6"
                            ShipSelectString = "UPDATE Status SET STS_ItemStamp=@STS_ItemStamp, STS_DBVersion=@STS_DBVersion, STS_DBSystem=@STS_DBSystem, STS_OwnerName=@STS_OwnerName, STS_OwnerLogoByte=@STS_OwnerLogoByte WHERE STS_ItemStamp='DBVessels'"
                    End Select

                    Dim ShipDBUpdateCommand As New SqlCommand(ShipSelectString, MyShipDb)
                    ' All five parameters are added in every case, and the two-column UPDATE
                    ' simply does not reference the last three.
                    ShipDBUpdateCommand.Parameters.AddWithValue("@STS_ItemStamp", Me._ItemStamp)
                    ShipDBUpdateCommand.Parameters.AddWithValue("@STS_DBVersion", Me._DBVersion)
                    ShipDBUpdateCommand.Parameters.AddWithValue("@STS_DBSystem", Me._DBSystem)
                    ShipDBUpdateCommand.Parameters.AddWithValue("@STS_OwnerName", Me._OwnerName)
                    ShipDBUpdateCommand.Parameters.AddWithValue("@STS_OwnerLogoByte", Me._OwnerLogoByte)

                    Dim Result As Integer = ShipDBUpdateCommand.ExecuteNonQuery()

                    ' The Finally below closes the connection again even after this Return, and
                    ' closing an already closed connection has no effect.
                    MyShipDb.Close()
                    Return Result

                Else
                    ShipReader.Close()
                    MyShipDb.Close()
                    Return -2
                End If
            Catch Ex As System.Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString(), "clsStatusSystem_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                MyShipDb.Close()
            End Try
        Else
            Return -4
        End If
        Return 0
    End Function


#Region " IDisposable Support "
    ' Pour détecter les appels redondants
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The flag is set only on the first call, and the disposing branch releases nothing, so
        ' Dispose leaves the loaded values and the connection string untouched.
        If Not Me.disposedValue Then
            If disposing Then
            End If
            Me.disposedValue = True
        End If
    End Sub

    ' Ce code est ajouté par Visual Basic pour permettre l'implémentation correcte du modèle Jetable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne modifiez pas ce code. Placez le code de nettoyage dans Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
