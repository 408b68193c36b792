' Holds one report's header and item collections, the engine, fuel and oil matrices, and a few
' fields used only for the 'ghost'. Setting IsEdited pushes the flag down to the header and every
' item. UpdateRunHoursValues walks each item's fuel operations and feeds per-device run hours into
' DRRunHourTotals, counting a device at most once per item, then adds shaft generator hours per
' item when the engine matrix reports it in use. FixDrafts loads a fresh item collection for
' _Number and fills zero drafts on non-port items from the latest port item, or from the final
' item of DRItemsLast when nothing earlier applies.
Option Explicit On
Imports System.Data.SqlClient
Imports DevExpress.XtraBars

Partial Public Class clsDR
    Implements IDisposable
    'CLASS DECLARATIONS
#Region "Declarations"
    Private _Number As String                       'GET/SET  'Not used for a class, just for the 'ghost'
    Private _VesselPrefix As String                     'GET/SET  'Not used for a class, just for the 'ghost'
    Private _IsTimetableVessel As Boolean 'GET/SET  'Not used for a class, just for the 'ghost'
    ''' <summary>
    ''' Only changed through the IsEdited setter, which also copies the value to DRHeader and every
    ''' item in DRItems.
    ''' </summary>
    Private _IsEdited As Boolean                        'GET/SET
    Private _IsCompleted As Boolean                     'GET/SET  'Not used for a class, just for the 'ghost'
    Private _IsDeleted As Boolean                       'GET/SET
    ''' <summary>
    ''' Passed to the clsDRItems constructor in FixDrafts, so it must be set before that method is
    ''' called.
    ''' </summary>
    Private _ConnectionString As String             'GET/SET
#End Region


    'CLASS OBJECTS
#Region "Objects"
    Public EnginesMatrix As clsEngineDevices
    Public FuelsMatrix As clsFuels
    Public OilsMatrix As clsOils
    Public DRHeader As clsDRHeader
    Public DRHeaderLast As clsDRHeader
    Private DRHeaderGhost As clsDRHeader     'This object creates a currently used DR header and loops through all items to set the new drafts and caro volume - Done this way to avoid possibly removing those same drafts if needed to be edited by the user
    Public DRItems As clsDRItems
    Public DRItemsGhosts As clsDRItems
    ''' <summary>
    ''' FixDrafts reads the Count and final item of this collection without a Nothing check, so it
    ''' must be assigned before FixDrafts runs.
    ''' </summary>
    Public DRItemsLast As clsDRItems
#End Region


    'CLASS PROPERTIES
#Region "Properties"
    Public Property Number As String
        Get
            Return _Number
        End Get
        Set(value As String)
            _Number = value
        End Set
    End Property
    Public Property VesselPrefix As String
        Get
            Return _VesselPrefix
        End Get
        Set(value As String)
            _VesselPrefix = value
        End Set
    End Property
    Public Property IsTimetableVessel As Boolean
        Get
            Return _IsTimetableVessel
        End Get
        Set(value As Boolean)
            _IsTimetableVessel = value
        End Set
    End Property
    ''' <summary>
    ''' The setter needs DRHeader and DRItems assigned; setting the flag before they exist throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Property IsEdited As Boolean
        Get
            Return _IsEdited
        End Get
        Set(value As Boolean)
            _IsEdited = value
            DRHeader.IsEdited = value
            ' Items are reached by position and their Value is updated, so every item in the
            ' collection ends up with the same flag as the header.
            For C = 0 To DRItems.DRItemsCollection.Count - 1
                DRItems.DRItemsCollection.ElementAt(C).Value.IsEdited = value
            Next
        End Set
    End Property
    Public Property IsCompleted As Boolean
        Get
            Return _IsCompleted
        End Get
        Set(value As Boolean)
            _IsCompleted = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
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



#End Region



    Public Sub UpdateRunHoursValues()
        Dim ME1Connected As Boolean
        Dim ME2Connected As Boolean
        Dim ME3Connected As Boolean
        Dim ME4Connected As Boolean
        Dim AE1Connected As Boolean
        Dim AE2Connected As Boolean
        Dim AE3Connected As Boolean
        Dim AE4Connected As Boolean
        Dim BoilerConnected As Boolean
        Dim IncineratorConnected As Boolean
        Dim OtherConnected As Boolean

        ' The flags are reset for each item, so a device's run hours are added at most once per
        ' item but can be added again for the next item.
        For i = 0 To DRItems.DRItemsCollection.Count - 1
            ME1Connected = False
            ME2Connected = False
            ME3Connected = False
            ME4Connected = False
            AE1Connected = False
            AE2Connected = False
            AE3Connected = False
            AE4Connected = False
            BoilerConnected = False
            IncineratorConnected = False
            OtherConnected = False

            ' Only the listed names are matched; an operation whose DeviceName is anything else
            ' falls through the Select and adds nothing.
            For j = 0 To DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.Count - 1
                Select Case DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName
                    Case "ME1"
                        ' Continue For skips to the next operation, so when an item has two
                        ' operations for ME1 (say on two fuels), only the first one's run hours
                        ' are counted.
                        If ME1Connected Then Continue For
                        ' Run hours are rounded to two decimals before being added, e.g. 3.456
                        ' becomes 3.46.
                        DRRunHourTotals.AddRunHours("ME1", Math.Round(DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours, 2))
                        ME1Connected = True
                    Case "ME2"
                        If ME2Connected Then Continue For
                        DRRunHourTotals.AddRunHours("ME2", Math.Round(DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours, 2))
                        ME2Connected = True
                    Case "ME3"
                        If ME3Connected Then Continue For
                        DRRunHourTotals.AddRunHours("ME3", Math.Round(DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours, 2))
                        ME3Connected = True
                    Case "ME4"
                        If ME4Connected Then Continue For
                        DRRunHourTotals.AddRunHours("ME4", Math.Round(DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours, 2))
                        ME4Connected = True
                    Case "AE1"
                        If AE1Connected Then Continue For
                        DRRunHourTotals.AddRunHours("AE1", Math.Round(DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours, 2))
                        AE1Connected = True
                    Case "AE2"
                        If AE2Connected Then Continue For
                        DRRunHourTotals.AddRunHours("AE2", Math.Round(DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours, 2))
                        AE2Connected = True
                    Case "AE3"
                        If AE3Connected Then Continue For
                        DRRunHourTotals.AddRunHours("AE3", Math.Round(DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours, 2))
                        AE3Connected = True
                    Case "AE4"
                        If AE4Connected Then Continue For
                        DRRunHourTotals.AddRunHours("AE4", Math.Round(DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours, 2))
                        AE4Connected = True
                    Case "Boiler"
                        If BoilerConnected Then Continue For
                        DRRunHourTotals.AddRunHours("Boiler", Math.Round(DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours, 2))
                        BoilerConnected = True
                    Case "Incinerator"
                        If IncineratorConnected Then Continue For
                        DRRunHourTotals.AddRunHours("Incinerator", Math.Round(DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours, 2))
                        IncineratorConnected = True
                    Case "Other"
                        If OtherConnected Then Continue For
                        DRRunHourTotals.AddRunHours("Other", Math.Round(DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours, 2))
                        OtherConnected = True
                End Select
            Next j

            ' Shaft generator hours come from the item's ExtraDataCE1 rather than from a fuel
            ' operation, and are added once per item whenever the matrix flag is set.
            If EnginesMatrix.ShaftGeneratorInUse Then DRRunHourTotals.AddRunHours("ShaftGenerator", Math.Round(DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE1, 2))
        Next i
    End Sub


    Public Sub FixDrafts()
        Dim LastFWD As Single
        Dim LastAFT As Single
        ' This local collection shadows the DRItems field, so the fixed drafts go to a freshly
        ' loaded collection and the field's items are left untouched.
        Dim DRItems As New clsDRItems(_Number, True, _ConnectionString)

        ' Starting from zero means that, with no port item and no previous items, blank drafts are
        ' filled with zero.
        LastFWD = 0
        LastAFT = 0
        For J = 0 To DRItems.DRItemsCollection.Count - 1
            'Remember the last draft, this is so we can use it for the next element if needed
            If DRItems.DRItemsCollection.ElementAt(J).Value.Type = "Port" Then
                ' Port items are never changed here; their drafts, even zero ones, only become the
                ' values carried to the following items.
                LastFWD = DRItems.DRItemsCollection.ElementAt(J).Value.DraftFWD
                LastAFT = DRItems.DRItemsCollection.ElementAt(J).Value.DraftAFT
            End If

            'Use the last draft to populate the blank ones
            If DRItems.DRItemsCollection.ElementAt(J).Value.Type <> "Port" Then
                If J = 0 Then
                    ' Or tests both sides, so one zero draft is enough to replace both, e.g. FWD
                    ' 5.2 with AFT 0 becomes the final item of DRItemsLast for both values.
                    If DRItems.DRItemsCollection.ElementAt(J).Value.DraftFWD = 0 Or DRItems.DRItemsCollection.ElementAt(J).Value.DraftAFT = 0 Then
                        ' With no previous items the first item keeps its zero drafts and the
                        ' carried values stay at zero.
                        If DRItemsLast.DRItemsCollection.Count <> 0 Then
                            'Need to use the last IDR Item
                            LastFWD = DRItemsLast.DRItemsCollection.ElementAt(DRItemsLast.DRItemsCollection.Count - 1).Value.DraftFWD
                            LastAFT = DRItemsLast.DRItemsCollection.ElementAt(DRItemsLast.DRItemsCollection.Count - 1).Value.DraftAFT
                            DRItems.DRItemsCollection.ElementAt(J).Value.DraftFWD = LastFWD
                            DRItems.DRItemsCollection.ElementAt(J).Value.DraftAFT = LastAFT
                            DRItems.DRItemsCollection.ElementAt(J).Value.UpdateEditDrafts()
                        End If
                    ElseIf DRItemsLast.DRItemsCollection.Count <> 0 Then
                        LastFWD = DRItemsLast.DRItemsCollection.ElementAt(DRItemsLast.DRItemsCollection.Count - 1).Value.DraftFWD
                        LastAFT = DRItemsLast.DRItemsCollection.ElementAt(DRItemsLast.DRItemsCollection.Count - 1).Value.DraftAFT
                    End If
                Else
                    ' Example: Port(6.0, 6.5), Sea(0, 0), Sea(5.8, 0) leaves both sea items at 6.0
                    ' and 6.5, since non-port items never update the carried values.
                    If DRItems.DRItemsCollection.ElementAt(J).Value.DraftFWD = 0 Or DRItems.DRItemsCollection.ElementAt(J).Value.DraftAFT = 0 Then
                        'Need to use the last IDR Item
                        DRItems.DRItemsCollection.ElementAt(J).Value.DraftFWD = LastFWD
                        DRItems.DRItemsCollection.ElementAt(J).Value.DraftAFT = LastAFT
                        ' Only items whose drafts were replaced have UpdateEditDrafts called;
                        ' items with both drafts present are not touched.
                        DRItems.DRItemsCollection.ElementAt(J).Value.UpdateEditDrafts()
                    End If
                End If
            End If
        Next J
    End Sub

End Class 'clsDR
