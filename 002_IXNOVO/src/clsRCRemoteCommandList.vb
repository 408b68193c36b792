Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' A bindable list of commands from other DBSystems. Each row is reloaded through its own query and
''' connection.
''' </summary>
Public Class clsRCRemoteCommandList
    Inherits System.ComponentModel.BindingList(Of clsRCRemoteCommand)
    Implements IDisposable


    ''' <summary>
    ''' An empty name or connection string leaves the list empty. An error is shown in a message box,
    ''' and the list keeps the rows read before the failure.
    ''' </summary>
    Public Sub New(nCommandName As String, SeverOnly As Boolean, nConnectionString As String)
        MyBase.New()

        Dim SQLString As String = ""
        If nCommandName <> "" And nConnectionString <> "" Then
            Dim SQLConnect As New SqlConnection(nConnectionString)
            Dim SQLCommand As SqlCommand
            Dim SQLReader As SqlDataReader
            ' False lists commands for stations whose station field lacks this dongle. True lists
            ' commands sent to the server with an empty station field.
            If SeverOnly = False Then
                SQLString = "SELECT * FROM RCRemoteCommands WHERE RCR_CommandDBSystem<>@RCR_CommandDBSystem AND RCR_CommandName=@RCR_CommandName AND RCR_CommandReceiver<>'Server' AND ('#' + RCR_CommandStation) NOT LIKE @RCR_CommandStation ORDER BY RCR_CommandNumber ASC"
            Else
                SQLString = "SELECT * FROM RCRemoteCommands WHERE RCR_CommandDBSystem<>@RCR_CommandDBSystem AND RCR_CommandName=@RCR_CommandName AND RCR_CommandReceiver='Server' AND RCR_CommandStation='' ORDER BY RCR_CommandNumber ASC"

            End If
            SQLCommand = New SqlCommand(SQLString, SQLConnect)
            SQLCommand.Parameters.AddWithValue("@RCR_CommandDBSystem", frmZALVINIA.ZALVINIA.DBSystem)
            SQLCommand.Parameters.AddWithValue("@RCR_CommandName", nCommandName)
            ' A '#' is put before the field and around the number in the pattern. A dongle of 12 gives
            ' "%#12#%", which excludes "12#" but not "112#" or "123#".
            SQLCommand.Parameters.AddWithValue("@RCR_CommandStation", "%#" & frmZALVINIA.ZALVINIA.DongleNumber & "#%")

            Try
                SQLConnect.Open()
                SQLReader = SQLCommand.ExecuteReader
                While SQLReader.Read
                    ' Rows with a null stamp are skipped. Loading one would otherwise create a new
                    ' stamp.
                    If SQLReader("RCR_ItemStamp") IsNot DBNull.Value Then
                        Me.Add(New clsRCRemoteCommand(SQLReader("RCR_ItemStamp").ToString, nConnectionString))
                    End If
                End While
                SQLReader.Close()
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRCRemoteCommandList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Same as the station query above, but for every command name. A load error is shown in a message box.
    ''' </summary>
    Public Sub New(nConnectionString As String)
        MyBase.New()

        Dim SQLString As String = ""
        If nConnectionString <> "" Then
            Dim SQLConnect As New SqlConnection(nConnectionString)
            Dim SQLCommand As SqlCommand
            Dim SQLReader As SqlDataReader

            SQLString = "SELECT * FROM RCRemoteCommands WHERE RCR_CommandDBSystem<>@RCR_CommandDBSystem AND RCR_CommandReceiver<>'Server' AND ('#' + RCR_CommandStation) NOT LIKE @RCR_CommandStation ORDER BY RCR_CommandNumber ASC"

            SQLCommand = New SqlCommand(SQLString, SQLConnect)
            SQLCommand.Parameters.AddWithValue("@RCR_CommandDBSystem", frmZALVINIA.ZALVINIA.DBSystem)
            SQLCommand.Parameters.AddWithValue("@RCR_CommandStation", "%#" & frmZALVINIA.ZALVINIA.DongleNumber & "#%")

            Try
                SQLConnect.Open()
                SQLReader = SQLCommand.ExecuteReader
                While SQLReader.Read
                    If SQLReader("RCR_ItemStamp") IsNot DBNull.Value Then
                        Me.Add(New clsRCRemoteCommand(SQLReader("RCR_ItemStamp").ToString, nConnectionString))
                    End If
                End While
                SQLReader.Close()
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRCRemoteCommandList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    ' IDisposable ---------------------------------------------------------------------------------------------------------
#Region "IDisposable Support"
    Private disposedValue As Boolean ' Pour détecter les appels redondants

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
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
End Class
