Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Holds the single engine-device settings row. Instances own no connection between calls, because
''' each method opens and closes its own.
''' </summary>
Public Class clsEngineDevices : Implements IDisposable
    ' ************** [Properties] ***************
    Public Property MEnginesNumber As Integer   'Number of Main Engines
    Public Property AEnginesNumber As Integer   'Number of Auxiliary Engines
    Public Property BoilerInUse As Boolean      'is boiler used? y/n
    Public Property IncineratorInUse As Boolean 'is incinerator used? y/n
    Public Property ShaftGeneratorInUse As Boolean 'is Shaft generator used? y/n
    Public Property ConnectionString As String

    Private disposedValue As Boolean = False        ' To detect redundant calls
    'Constructors method

    Public Sub New()
        ' ************** [Initial Values]  ***************

        _MEnginesNumber = 0
        _AEnginesNumber = 0
        _BoilerInUse = False
        _IncineratorInUse = False
        _ShaftGeneratorInUse = False
        _ConnectionString = ""
    End Sub

    Public Sub New(VesselConnectionString As String)
        'A constructor (Overloaded 1) - When EngineDevice object is created it will assign the VesselConnectionString
        'as connection string to the instantation (object). It will load the record (row) of EngineDevice for this object.
        ' and perform all the necessary ops to the assigned string. 
        ' ************** [Initial Values] & [Loading]  ***************
        ' In our case the EngineDevice has only One Record (Row) cause is just an entity 
        '****************************************************
        ' ************** [ Reading Record ]  ***************
        If VesselConnectionString <> "" Then
            ' Necessary Declarations for Data Base [STARTS]
            Dim cn2Open As String
            cn2Open = VesselConnectionString
            Dim connDatabase As New SqlConnection(cn2Open)
            Dim sqlString = "SELECT * FROM EngineDevices "
            Dim command As SqlCommand
            command = New SqlCommand(sqlString, connDatabase)
            Try
                connDatabase.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                ' [1]. Read from - reader - object row data and then loads this data to the current object. 
                ' in case we have more than one row we need to loop the While until the  Record object is empty.
                ' While when reader has more rows to read.
                While reader.Read
                    ' When several rows come back, each one overwrites the last, so the last row
                    ' read wins. This query has no ItemStamp filter, unlike UpdateEdit.
                    _MEnginesNumber = reader.Item("MEnginesNumber")
                    _AEnginesNumber = reader.Item("AEnginesNumber")
                    ' The implicit conversion throws if a column holds NULL. The catch below then
                    ' shows the error, and fields assigned before the failing one keep their new
                    ' values.
                    _BoilerInUse = reader.Item("BoilerInUse")
                    _IncineratorInUse = reader.Item("IncineratorInUse")
                    _ShaftGeneratorInUse = reader.Item("ShaftGeneratorInUse")
                    ' ConnectionString is set only when at least one row is read. With an empty
                    ' table it stays unset, and UpdateEdit then returns -4.
                    _ConnectionString = VesselConnectionString
                End While
                ' [2]. Finalizing  the reader and connDatabase.
                reader.Close()
                connDatabase.Close()

            Catch ex As Exception
                ' Errors are shown to the user, not rethrown, so the caller gets an object with
                ' default or partly loaded values.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                connDatabase.Close()
            End Try
        End If

    End Sub

    'Loads the record using the given connection string
    Public Sub Load(VesselConnectionString As String)
        'When EngineDevice object is created it will assign the VesselConnectionString
        ' as connection string to the instantation (object). It will load the record (row) of EngineDevice for this object.
        ' and perform all the necessary ops to the assigned string. 
        ' ************** [Initial Values] & [Loading]  ***************
        ' In our case the EngineDevice has only One Record (Row) cause is just an entity 
        '****************************************************
        ' ************** [ Reading Record ]  ***************
        If VesselConnectionString <> "" Then
            ' Necessary Declarations for Data Base [STARTS]
            Dim cn2Open As String
            cn2Open = VesselConnectionString
            Dim connDatabase As New SqlConnection(cn2Open)
            Dim sqlString = "SELECT * FROM EngineDevices "
            Dim command As SqlCommand
            command = New SqlCommand(sqlString, connDatabase)
            Try
                connDatabase.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                ' [1]. Read from - reader - object row data and then loads this data to the current object. 
                ' in case we have more than one row we need to loop the While until the  Record object is empty.
                ' While when reader has more rows to read.
                While reader.Read
                    ' Nothing is reset before reading, so an empty table leaves the values from
                    ' the previous load or from the constructor.
                    _MEnginesNumber = reader.Item("MEnginesNumber")
                    _AEnginesNumber = reader.Item("AEnginesNumber")
                    _BoilerInUse = reader.Item("BoilerInUse")
                    _IncineratorInUse = reader.Item("IncineratorInUse")
                    _ShaftGeneratorInUse = reader.Item("ShaftGeneratorInUse")
                    _ConnectionString = VesselConnectionString
                End While
                ' [2]. Finalizing  the reader and connDatabase.
                reader.Close()
                connDatabase.Close()

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                connDatabase.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Return codes are the rows affected, -2 when no row has the stamp, -4 when ConnectionString
    ''' is empty, and 0 after an error.
    ''' </summary>
    Public Function UpdateEdit() As Integer
        'Update - Edit of the settings 
        'Will return 0 if no rows are affected
        'Will return 1 if 1 row is affected
        'Will return -2 if the row that we try to edit does not exist
        ' ************** [ Updating Record ]  ***************

        Const ItemStampUpdate = "EngineDevice" 'Settings are the same for all the vessels

        If ConnectionString <> "" Then
            ' Necessary Declarations for Data Base [STARTS]
            Dim cn2Open As String
            cn2Open = ConnectionString
            Dim connDatabase As New SqlConnection(cn2Open)
            ' This literal must match ItemStampUpdate, so the row checked here is the same row the
            ' UPDATE targets.
            Dim sqlstring = "SELECT * FROM EngineDevices WHERE ItemStamp = 'EngineDevice'"
            Dim command As New SqlCommand(sqlstring, connDatabase)
            Try
                connDatabase.Open()
                ' in order to read a row we need to use a reader 
                Dim reader As SqlDataReader = command.ExecuteReader
                ' Checks if there is an  row in this case if the reader can read such row
                If reader.Read Then
                    ' The reader must be closed before SaveCommand runs on the same connection,
                    ' because an open reader blocks other commands on it.
                    reader.Close()
                    '[UPDATE] the data requires update only not insert so.
                    sqlstring = "UPDATE EngineDevices SET MEnginesNumber=@MEnginesNumber, AEnginesNumber=@AEnginesNumber, BoilerInUse=@BoilerInUse, IncineratorInUse=@IncineratorInUse, ShaftGeneratorInUse=@ShaftGeneratorInUse WHERE ItemStamp=@ItemStamp"
                    'Update in SQL
                    Dim SaveCommand As New SqlCommand(sqlstring, connDatabase) 'sqlstring is the "Update" query and conn is the connection to SQL.
                    'Passing values from the object to the Update command
                    SaveCommand.Parameters.AddWithValue("@ItemStamp", ItemStampUpdate)
                    SaveCommand.Parameters.AddWithValue("@MEnginesNumber", MEnginesNumber)
                    SaveCommand.Parameters.AddWithValue("@AEnginesNumber", AEnginesNumber)
                    SaveCommand.Parameters.AddWithValue("@BoilerInUse", BoilerInUse)
                    SaveCommand.Parameters.AddWithValue("@IncineratorInUse", IncineratorInUse)
                    SaveCommand.Parameters.AddWithValue("@ShaftGeneratorInUse", ShaftGeneratorInUse)
                    ' This counts every row with this ItemStamp, so it can be above 1 if the stamp
                    ' is duplicated.
                    Dim onoful As Integer = SaveCommand.ExecuteNonQuery() ' Returns the number of the rows affected by the save command
                    connDatabase.Close()
                    Return onoful 'Return 1 if a row was affected
                Else
                    ' ************** [ Reading Record Error ]  ***************
                    connDatabase.Close()
                    Return -2 'Error because the row does not exist hence cannot be updated
                End If


            Catch ex As Exception
                ' After a caught exception the function reaches its end and returns the Integer
                ' default 0, the same value as "no rows affected".
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                connDatabase.Close()
            End Try
        Else
            ' ************** [ Connectionstring Error ]  ***************
            '[4] ConnectionError (when there is a connection error in our case when the connection string is not set)
            Return -4
            'Error because connection string is empty
        End If

    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Dispose has nothing to release. It only marks the object as disposed.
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
