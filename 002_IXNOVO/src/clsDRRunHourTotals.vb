' Keeps a bindable list of named run-hour counters, one per engine or device of the vessel. The
' constructor takes the engine configuration and fills the list with zeroed counters in a fixed
' order. AddRunHours then adds values to a counter, matching it by name. A clsDRRunHours item is
' just a name and a value.
Imports System.ComponentModel
Public Class clsDRRunHours
    Implements IDisposable

    ''' <summary>
    ''' The name is the key that AddRunHours matches, so it must equal the code passed there
    ''' exactly.
    ''' </summary>
    Public Sub New(nRunHourItemName As String, nRunHourItemValue As Single)
        _RunHourItemName = nRunHourItemName
        _RunHourItemValue = nRunHourItemValue
    End Sub

    Public Property RunHourItemName As String
    Public Property RunHourItemValue As Single

#Region "Unwanted Implementation"
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

Public Class clsDRRunHourTotals
    Inherits BindingList(Of clsDRRunHours)
    Implements IDisposable

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Entries come in this order: ME1..MEn, AE1..An, Boiler, Incinerator, Other, then
    ''' ShaftGenerator. A count of 0 adds no entries for that group, since For 1 To 0 does not run.
    ''' </summary>
    Public Sub New(EnginesMatrix As clsEngineDevices)

        For idx As Integer = 1 To EnginesMatrix.MEnginesNumber
            Dim AddOne As New clsDRRunHours("ME" & idx.ToString, 0)
            MyBase.Add(AddOne)
        Next
        For idx As Integer = 1 To EnginesMatrix.AEnginesNumber
            Dim AddOne As New clsDRRunHours("AE" & idx.ToString, 0)
            MyBase.Add(AddOne)
        Next
        If EnginesMatrix.BoilerInUse Then
            Dim AddOne As New clsDRRunHours("Boiler", 0)
            MyBase.Add(AddOne)
        End If
        If EnginesMatrix.IncineratorInUse Then
            Dim AddOne As New clsDRRunHours("Incinerator", 0)
            MyBase.Add(AddOne)
        End If
        ' Other is added regardless of configuration, so there is always a counter for items that
        ' do not match any engine.
        Dim AddOneA As New clsDRRunHours("Other", 0)
        MyBase.Add(AddOneA)
        If EnginesMatrix.ShaftGeneratorInUse Then
            Dim AddOne As New clsDRRunHours("ShaftGenerator", 0)
            MyBase.Add(AddOne)
        End If
    End Sub

    ''' <summary>
    ''' Adds to the first counter whose name matches exactly, case included. An unknown code changes
    ''' nothing and raises no error.
    ''' </summary>
    Public Sub AddRunHours(EnginesMatrixItemCode As String, RunHoursValue As Single)
        For idx As Integer = 0 To Me.Count - 1
            If MyBase.Item(idx).RunHourItemName = EnginesMatrixItemCode Then
                MyBase.Item(idx).RunHourItemValue += RunHoursValue
                Exit Sub
            End If
        Next
    End Sub

#Region "Unwanted Implementation"    
    ' IDisposable
    Private disposedValue As Boolean

    ''' <summary>
    ''' Only sets the flag; the list holds no resources to release.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
