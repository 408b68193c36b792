' Holds an engine report as two sorted lists of clsEREngineReportEngine objects, AEngines and
' MEngines, keyed by names such as AE1 and ME2. One constructor builds a new report from given AE
' and ME counts. The other rebuilds it from the names stored in EREngines. GenerateStructure and
' VerifyStructure pass the vessel to each engine in turn. Update rewrites the report by deleting
' all EREngines and ERItems rows and then calling each engine's UpdateNew.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraLayout

Public Class clsEREngineReport
    Implements IDisposable

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' True only for a report built by the count constructor; the loading constructor sets False.
    ''' </summary>
    Public Property IsNew As Boolean
    ''' <summary>
    ''' Turns False only when the loading constructor hits an error. No message is shown there, so
    ''' callers learn of the failure only through this flag.
    ''' </summary>
    Public Property IsValid As Boolean
    Public Property NumberAEngines As Integer
    Public Property NumberMEngines As Integer

    Public Property ConnectionString As String
    Public Property VesselsConnectionString As String

    ''' <summary>
    ''' SortedList orders by key text, so with ten or more engines AE10 comes before AE2. Every loop
    ''' in this class follows that key order.
    ''' </summary>
    Public AEngines As New SortedList(Of String, clsEREngineReportEngine)
    Public MEngines As New SortedList(Of String, clsEREngineReportEngine)

    ''' <summary>
    ''' Starts an unsaved report with NumberAEngines engines named AE1, AE2, … and NumberMEngines
    ''' engines named ME1, ME2, …. A count of 0 or less leaves that list empty.
    ''' </summary>
    Public Sub New(ByVal NumberAEngines As Integer, ByVal NumberMEngines As Integer, ByVal VesselConnectionString As String, ByVal VesselsConnectionString As String, ByVal Vessel As clsVessel)
        IsNew = True
        IsValid = True
        _NumberAEngines = NumberAEngines
        _NumberMEngines = NumberMEngines
        ConnectionString = VesselConnectionString
        Me.VesselsConnectionString = VesselsConnectionString

        AEngines.Clear()
        For i As Integer = 1 To _NumberAEngines Step 1
            Dim Engine As New clsEREngineReportEngine(ConnectionString, VesselsConnectionString, Vessel)
            Engine.EngineName = "AE" & i.ToString
            AEngines.Add("AE" & i.ToString, Engine)
        Next

        MEngines.Clear()
        For i As Integer = 1 To _NumberMEngines Step 1
            Dim Engine As New clsEREngineReportEngine(ConnectionString, VesselsConnectionString, Vessel)
            Engine.EngineName = "ME" & i.ToString
            MEngines.Add("ME" & i.ToString, Engine)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the report from EREngines rows in name order, creating each engine through the
    ''' constructor that takes its name. An empty connection string leaves both lists empty, IsValid
    ''' True and both counts 0.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String, ByVal VesselsConnectionString As String, ByVal Vessel As clsVessel)
        IsNew = False
        IsValid = True
        AEngines.Clear()
        MEngines.Clear()
        Me.ConnectionString = VesselConnectionString
        Me.VesselsConnectionString = VesselsConnectionString

        If ConnectionString <> "" Then
            Dim Connection As New SqlConnection(ConnectionString)
            Dim Command As New SqlCommand("SELECT * FROM EREngines ORDER BY ERE_EngineName ASC", Connection)
            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader
                While Reader.Read
                    ' Null names and names other than AE1–AE4 and ME1–ME4 are skipped, so the
                    ' counts set below can be smaller than the number of rows.
                    If Not Reader("ERE_EngineName") Is DBNull.Value Then
                        Select Case Reader("ERE_EngineName").ToString
                            Case "AE1"
                                Dim Engine As New clsEREngineReportEngine("AE1", ConnectionString, VesselsConnectionString, Vessel)
                                ' A name stored twice makes SortedList.Add throw on the second
                                ' row; the Catch then marks the report invalid.
                                AEngines.Add("AE1", Engine)
                            Case "AE2"
                                Dim Engine As New clsEREngineReportEngine("AE2", ConnectionString, VesselsConnectionString, Vessel)
                                AEngines.Add("AE2", Engine)
                            Case "AE3"
                                Dim Engine As New clsEREngineReportEngine("AE3", ConnectionString, VesselsConnectionString, Vessel)
                                AEngines.Add("AE3", Engine)
                            Case "AE4"
                                Dim Engine As New clsEREngineReportEngine("AE4", ConnectionString, VesselsConnectionString, Vessel)
                                AEngines.Add("AE4", Engine)

                            Case "ME1"
                                Dim Engine As New clsEREngineReportEngine("ME1", ConnectionString, VesselsConnectionString, Vessel)
                                MEngines.Add("ME1", Engine)
                            Case "ME2"
                                Dim Engine As New clsEREngineReportEngine("ME2", ConnectionString, VesselsConnectionString, Vessel)
                                MEngines.Add("ME2", Engine)
                            Case "ME3"
                                Dim Engine As New clsEREngineReportEngine("ME3", ConnectionString, VesselsConnectionString, Vessel)
                                MEngines.Add("ME3", Engine)
                            Case "ME4"
                                Dim Engine As New clsEREngineReportEngine("ME4", ConnectionString, VesselsConnectionString, Vessel)
                                MEngines.Add("ME4", Engine)

                            Case Else
                        End Select
                    End If
                End While
                Reader.Close()
                Connection.Close()

                _NumberMEngines = MEngines.Count
                _NumberAEngines = AEngines.Count
            Catch ex As Exception
                ' Engines added before the error stay in the lists.
                Connection.Close()
                IsValid = False
            End Try
        End If
    End Sub

    Public Sub GenerateStructure(ByVal Vessel As clsVessel)
        ' AE engines are handled first, then ME engines, each list in key order.
        For i As Integer = 0 To AEngines.Count - 1 Step 1
            AEngines.ElementAt(i).Value.GenerateStructure(Vessel)
        Next

        For i As Integer = 0 To MEngines.Count - 1 Step 1
            MEngines.ElementAt(i).Value.GenerateStructure(Vessel)
        Next
    End Sub

    Public Sub VerifyStructure(ByVal Vessel As clsVessel)
        For i As Integer = 0 To AEngines.Count - 1 Step 1
            AEngines.ElementAt(i).Value.VerifyStructure(Vessel)
        Next

        For i As Integer = 0 To MEngines.Count - 1 Step 1
            MEngines.ElementAt(i).Value.VerifyStructure(Vessel)
        Next
    End Sub

    ''' <summary>
    ''' Returns 1 when both tables were cleared and the engine saves add up. It returns -1 when the
    ''' total falls short, 0 when clearing failed and -4 for an empty connection string; each of
    ''' these three also shows a message.
    ''' </summary>
    Public Function Update() As Integer
        Dim Number As Integer = 0

        ' Clearing runs before any engine is written, so the old rows are already gone even when
        ' this later returns -1.
        Number += funClearERTablesInDatabase()
        If Number <> -4 Then
            If Number <> 0 Then
                If Number = 1 Then
                    For i As Integer = 0 To AEngines.Count - 1 Step 1
                        Number += AEngines.ElementAt(i).Value.UpdateNew(False, "")
                    Next
                    For i As Integer = 0 To MEngines.Count - 1 Step 1
                        Number += MEngines.ElementAt(i).Value.UpdateNew(False, "")
                    Next
                    ' Each engine's UpdateNew result is added to the 1 from clearing. Success
                    ' needs the total to equal 1 plus the engine count: with AE1, AE2 and ME1 that
                    ' is 1 + 3 = 4, reached when every call returns 1.
                    If Number = 1 + AEngines.Count + MEngines.Count Then
                        Return 1
                    Else
                        XtraMessageBox.Show("Engine Report NOT succesfully saved", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return -1
                    End If
                End If
            Else
                XtraMessageBox.Show("Engine Report tables NOT cleared", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            End If
        Else
            XtraMessageBox.Show("Connection string error", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Empties EREngines and then ERItems, each on its own connection with no shared transaction,
    ''' scoring +1 per success and -1 per failure. Only a score of 2 returns 1. If the first delete
    ''' succeeds and the second fails, the score is 0 and 0 is returned, though EREngines is already
    ''' empty.
    ''' </summary>
    Private Function funClearERTablesInDatabase() As Integer
        If ConnectionString <> "" Then
            Dim ReturnValue As Integer = 0

            Dim Connection As New SqlConnection(ConnectionString)
            Dim Command As New SqlCommand("DELETE FROM EREngines", Connection)
            Try
                Connection.Open()
                Command.ExecuteNonQuery()
                Connection.Close()
                ReturnValue += 1
            Catch ex As Exception
                Connection.Close()
                ReturnValue += -1
            End Try

            Dim Connection2 As New SqlConnection(ConnectionString)
            Dim Command2 As New SqlCommand("DELETE FROM ERItems", Connection2)
            Try
                Connection2.Open()
                Command2.ExecuteNonQuery()
                Connection2.Close()
                ReturnValue += 1
            Catch ex As Exception
                Connection2.Close()
                ReturnValue += -1
            End Try

            If ReturnValue = 2 Then
                Return 1
            Else
                Return 0
            End If
        Else
            Return -4
        End If
    End Function

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' No resources are held between calls, so this only sets the flag.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region "IDisposable Support"
    ' Do not change this code. Put cleanup code in 'Dispose(disposing As Boolean)' method
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
