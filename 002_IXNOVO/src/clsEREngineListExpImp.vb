Option Explicit On
Option Strict On

Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Drawing

''' <summary>
''' A class containing the complete list of photographic archive for main and auxiliary engines haded in the archive
''' </summary>
Public Class clsEREngineListExpImp
    Inherits ComponentModel.BindingList(Of clsEREngineExpImp)
    Implements IDisposable

    Private disposedValue As Boolean

#Region "Costructors"
    ''' <summary>
    ''' Gives an empty list without touching the database.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Loads one clsEREngineExpImp per row of EREngines and passes both connection strings to each
    ''' item. An empty or Nothing DatabaseConnectionString leaves the list empty, because VB treats
    ''' Nothing as equal to "".
    ''' </summary>
    Public Sub New(DatabaseConnectionString As String, VesselsConnectionString As String)

        If Not DatabaseConnectionString = "" Then

            Dim F_connection = New SqlConnection(DatabaseConnectionString)
            ' Columns are read by name below, so their order in the table does not matter. Every
            ' ERE_ column must exist, though, or the reader throws and loading stops at that row.
            Dim SqlStm As String = "SELECT * FROM EREngines"
            Dim F_command = New SqlCommand(SqlStm, F_connection)
            Try

                F_connection.Open()
                Dim DReader As SqlDataReader

                DReader = F_command.ExecuteReader


                ' A NULL in a column passed to CBool or CInt throws an InvalidCastException. Rows
                ' read before it stay in the list.
                While DReader.Read

                    ' define a new engine.
                    Dim _L As New clsEREngineExpImp(DatabaseConnectionString, VesselsConnectionString)
                    ' the item stamp identifies the entry.
                    ''-------------------------------------------------
                    _L.ItemStamp = DReader("ERE_ItemStamp").ToString

                    ' the engine is fly bearing.
                    ''---------------------------
                    _L.IsFlyWheelBearing = CBool(DReader("ERE_IsFlyWheelBearing"))

                    ' ONLY the engine name 
                    ''---------------------
                    _L.EngineName = DReader("ERE_EngineName").ToString
                    ' ENGINE type
                    ''------------
                    _L.EngineType = DReader("ERE_EngineType").ToString


                    ' the engine component number chroneously counted.
                    ''--------------------------------------------------
                    _L.ComponentNumber = DReader("ERE_ComponentNumber").ToString

                    ' Engine cylinders count type
                    ''----------------------------
                    _L.EngineCylinderCountType = DReader("ERE_EngineCylinderCountType").ToString


                    ' the quantity of blocks 
                    ''----------------------------
                    _L.NumberBlocks = CInt(DReader("ERE_NumberBlocks"))

                    ' The number of cylinders covers.
                    ''--------------------------------
                    _L.NumberCylinderCovers = CInt(DReader("ERE_NumberCylinderCovers"))


                    ' the number of cylinder liners
                    ''------------------------------
                    _L.NumberCylinderLiners = CInt(DReader("ERE_NumberCylinderLiners"))

                    ' the number of injections valves
                    ''--------------------------------
                    _L.NumberInjectionValves = CInt(DReader("ERE_NumberInjectionValves"))

                    ' the number of injections valves PER cylinder
                    ''---------------------------------------------
                    _L.NumberInjectionValvesPerCyl = CInt(DReader("ERE_NumberInjectionValvesPerCyl"))

                    ' the number of piston cranks
                    ''--------------------------------
                    _L.NumberPistonCranks = CInt(DReader("ERE_NumberPistonCranks"))


                    ' the number of cosshead bearings 
                    ''---------------------------------
                    _L.NumberCrossHeadBearings = CInt(DReader("ERE_NumberCrossHeadBearings"))

                    ' the number of crankpin bearings
                    ''--------------------------------
                    _L.NumberCrankPinBearings = CInt(DReader("ERE_NumberCrankPinBearings"))


                    ' the number of main bearings
                    ''--------------------------------
                    _L.NumberMainBearings = CInt(DReader("ERE_NumberMainBearings"))

                    ' the number of Fuel pumps in the engine
                    ''------------------------------------
                    _L.NumberFuelPumps = CInt(DReader("ERE_NumberFuelPumps"))

                    ' the number of Turbochargers in the engine
                    ''------------------------------------
                    _L.NumberTurbochargers = CInt(DReader("ERE_NumberTurbochargers"))

                    ' the number of AIR COOLERS in the engine
                    '
                    _L.NumberAirCoolers = CInt(DReader("ERE_NumberAirCoolers"))

                    ' the number of exhaust per cylinder
                    '
                    _L.NumberExhaustValves = CInt(DReader("ERE_NumberExhaustValves"))

                    ' Add the EREngine
                    ''----------------
                    Me.Add(_L)

                End While
                ' Shut down thing.

                DReader.Close()
                F_connection.Close()
            Catch ex As Exception
                ' Closing again here keeps the connection from staying open when a row fails.
                ' Closing a connection that never opened does nothing.
                F_connection.Close()
                ' The error is shown and not rethrown, so the caller receives a partial or empty
                ' list with no way to tell.
                XtraMessageBox.Show(ex.Message.ToString, "clsEREngineListExpImp", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If
    End Sub

#End Region

    'IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)

        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare questo codice. Inserire il codice di pulitura in 'Dispose(disposing As Boolean)'
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
