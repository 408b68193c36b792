Option Explicit On
Option Strict On

Imports System.ComponentModel

''' <summary>
''' A class to hold a list of components, retrieved from a specific voyage instance.
''' Just a convenience way to handle list of items.
''' </summary>
Public Class clsEREngineReportItemsList
    Inherits BindingList(Of clsEREngineReportItem)
    Implements IDisposable

    Private disposedValue As Boolean = False

    ''' <summary>
    ''' Flattens every component of the report into one list. All main engines come first, then all
    ''' auxiliary engines, and within each engine the order below is kept. An engine whose
    ''' collections are empty still adds its thrust bearing. A Nothing report throws at the first
    ''' member access inside the With block.
    ''' </summary>
    Public Sub New(EngineReport As clsEREngineReport)

        ' Engines are reached by position through ElementAt(e).Value, so the outer index runs from
        ' zero. Each ElementAt call enumerates the collection again from the start, once for every
        ' component added.
        With EngineReport
            '------ let's do mono-engines ----------------------------------------------------
            ' enumerate the main engines.
            For e As Integer = 0 To (.MEngines.Count - 1) Step +1


                ' Let's collect all the Main engines covers registered in the current report.
                For c = 1 To .MEngines.ElementAt(e).Value.CylinderCovers.Count Step +1

                    ' Component collections are read from Item(1) to Item(Count), so they must be
                    ' indexed from 1 with no gaps. A Count of zero skips the loop. Items are added
                    ' as they are with no duplicate check, so an object held in two collections
                    ' appears twice.
                    Me.Add(.MEngines.ElementAt(e).Value.CylinderCovers.Item(c))

                Next

                ' Let's collect all the Main engines liners registered in the current report.
                For li As Integer = 1 To .MEngines.ElementAt(e).Value.CylinderLiners.Count Step +1

                    Me.Add(.MEngines.ElementAt(e).Value.CylinderLiners.Item(li))

                Next

                ' Let's collect all the Main engines PistonCranks registered in the current report.
                For pc As Integer = 1 To .MEngines.ElementAt(e).Value.PistonCranks.Count Step +1

                    Me.Add(.MEngines.ElementAt(e).Value.PistonCranks.Item(pc))

                Next


                ' Let's collect all the Main engines injectors registered in the current report.
                For i As Integer = 1 To .MEngines.ElementAt(e).Value.InjectionValves.Count Step +1

                    Me.Add(.MEngines.ElementAt(e).Value.InjectionValves.Item(i))

                Next

                ' Let's collect all the Main engines exhausts registered in the current report.
                For ex As Integer = 1 To .MEngines.ElementAt(e).Value.ExhaustValves.Count Step +1

                    Me.Add(.MEngines.ElementAt(e).Value.ExhaustValves.Item(ex))

                Next

                ' Let's collect all the Main engines fuel pumps registered in the current report.
                For fp As Integer = 1 To .MEngines.ElementAt(e).Value.FuelPumps.Count Step +1

                    Me.Add(.MEngines.ElementAt(e).Value.FuelPumps.Item(fp))

                Next

                ' In the Fly wheel bearings by this index is an illustration of the model of the bearing fitted.
                ' The report will have to be of the followings: 
                ' 1- half shell model pictures (mouse over -> half shell information)
                ' 2- half shell model picture (first normal position, affected half shell pulsed, after fuel pumped pulsed).
                ' We will put the report to regularly enter the number of the bearing he checked in the format: "number/number".
                If .MEngines.ElementAt(e).Value.IsFlyWheelBearing = True Then
                    ' The fly-wheel bearing is read and listed only when the engine reports one.
                    ' The thrust bearing below has no such check, so whatever ThrustBearing holds
                    ' is always added, once per engine.
                    Me.Add(.MEngines.ElementAt(e).Value.FlyWheelBearing)
                End If
                ' Let's collect all the engines thrust bearings registered in the current report.
                ' In the thrust bearings additional data is asked, the clearance between the crankshaft and the upper/lower thrust block.
                ' By this clearance and the shimming condition inside there will be pictures to describe it in each cell.
                ' The report will have to be as: the model part ‘number / number’, than the clearance AMS AP - DS AP 1.23 / 1.24.
                Me.Add(.MEngines.ElementAt(e).Value.ThrustBearing)

                ' Let's collect all the Main engines cross head bearings registered in the current report.
                ' Second index is part of the generated report as a cell, with the name of the cross bearing but the index normaly is only a number.
                ' The cross bearings with pin, in a similar way is the pin fitted, with a number.
                ' In once cell the generator will create a group of two loop cell to add each bearing dismantled/installed the status and the numbers.

                For cb As Integer = 1 To .MEngines.ElementAt(e).Value.CrossHeadBearings.Count Step +1

                    Me.Add(.MEngines.ElementAt(e).Value.CrossHeadBearings.Item(cb))

                Next

                ' Let's collect all the Main engines crank pin bearings registered in the current report.
                ' For the crank pin bearings in the second index there will be the number or the model of the bearing fitted
                ' In the MAN, in the Big End Bearing index enter the words of specular index. 
                ' If the number of the crank is 1 than the Min.thickness (Lower/Upper) of the bearing will be asked  
                ' (20 to 30 – 20 to 30 for constant manufacturers I mean as they are set for every crank pin I mean not a different value for every crank pin).
                For cpb As Integer = 1 To .MEngines.ElementAt(e).Value.CrankPinBearings.Count Step +1

                    Me.Add(.MEngines.ElementAt(e).Value.CrankPinBearings.Item(cpb))

                Next

                ' Let's collect all the Main engines Main bearings registered in the current report.
                For mb As Integer = 1 To .MEngines.ElementAt(e).Value.NumberMainBearings Step +1


                    ' Unlike every other loop here, this one is bounded by NumberMainBearings and
                    ' not by MainBearings.Count. MainBearings must therefore hold an entry for
                    ' every index from 1 to NumberMainBearings. The auxiliary-engine loop uses
                    ' Count instead.
                    Me.Add(.MEngines.ElementAt(e).Value.MainBearings.Item(mb))

                Next

                ' Let's collect all the Main engines Turbochargers registered in the current report.
                ' In the turbochargers head a turbocharger is fitted and in the 2 index it nedds there to write a number of 1 i.e. MAN NR20/17 the number is 20 on 17 (only 1 number)
                ' the 2 index also contains the journal bearing number installed.
                For t As Integer = 1 To .MEngines.ElementAt(e).Value.Turbochargers.Count Step +1

                    Me.Add(.MEngines.ElementAt(e).Value.Turbochargers.Item(t))

                Next

                ' Let's collect all the engines for each scavenge air cooler.
                ' This thing can be done for each air cooler of the main engine, Other 2nd index - again like for every other component the starting index is the NAME of the component.
                ' Every cooler has the name due to its position (scavenge air cooler – n. 1 starboard row under cylinders, etc.), no question.
                ' But also there is a model number, so in the 2nd index we will type the words model number and the report generator is making the number to appear at the side of the words inside the same cell.

                For ac As Integer = 1 To .MEngines.ElementAt(e).Value.AirCoolers.Count Step +1

                    Me.Add(.MEngines.ElementAt(e).Value.AirCoolers.Item(ac))

                Next

                ' Let's collect all the Main engines speed governors registered in the current report.
                For sg As Integer = 1 To .MEngines.ElementAt(e).Value.SpeedGovernors.Count Step +1

                    Me.Add(.MEngines.ElementAt(e).Value.SpeedGovernors.Item(sg))

                Next

            Next

            ' Let's to poli-engines --------------------------------------------------------
            ' enumerate the main multi engines.
            For e As Integer = 0 To (.AEngines.Count - 1) Step +1


                ' Let's collect all the Main engines covers registered in the current report.
                For c = 1 To .AEngines.ElementAt(e).Value.CylinderCovers.Count Step +1


                    ' Auxiliary engines go through the same sequence of components, so all of
                    ' their entries follow every main-engine entry in the list.
                    Me.Add(.AEngines.ElementAt(e).Value.CylinderCovers.Item(c))

                Next

                ' Let's collect all the Main engines liners registered in the current report.
                For li As Integer = 1 To .AEngines.ElementAt(e).Value.CylinderLiners.Count Step +1


                    Me.Add(.AEngines.ElementAt(e).Value.CylinderLiners.Item(li))

                Next

                ' Let's collect all the Main engines PistonCranks registered in the current report.
                For pc As Integer = 1 To .AEngines.ElementAt(e).Value.PistonCranks.Count Step +1


                    Me.Add(.AEngines.ElementAt(e).Value.PistonCranks.Item(pc))

                Next


                ' Let's collect all the Main engines injectors registered in the current report.
                For i As Integer = 1 To .AEngines.ElementAt(e).Value.InjectionValves.Count Step +1


                    Me.Add(.AEngines.ElementAt(e).Value.InjectionValves.Item(i))

                Next

                ' Let's collect all the Main engines exhausts registered in the current report.
                For ex As Integer = 1 To .AEngines.ElementAt(e).Value.ExhaustValves.Count Step +1


                    Me.Add(.AEngines.ElementAt(e).Value.ExhaustValves.Item(ex))

                Next

                ' Let's collect all the Main engines fuel pumps registered in the current report.
                For fp As Integer = 1 To .AEngines.ElementAt(e).Value.FuelPumps.Count Step +1


                    Me.Add(.AEngines.ElementAt(e).Value.FuelPumps.Item(fp))

                Next

                ' In the Fly wheel bearings by this index is an illustration of the model of the bearing fitted.
                ' The report will have to be of the followings: 
                ' 1- half shell model pictures (mouse over -> half shell information)
                ' 2- half shell model picture (first normal position, affected half shell pulsed, after fuel pumped pulsed).
                If .AEngines.ElementAt(e).Value.IsFlyWheelBearing = True Then
                    ' Same rule as for main engines: the fly-wheel bearing is added only when
                    ' IsFlyWheelBearing is True.
                    Me.Add(.AEngines.ElementAt(e).Value.FlyWheelBearing)
                End If

                ' Let's collect all the engines thrust bearings registered in the current report.
                ' In the thrust bearings additional data is asked, the clearance between the crankshaft and the upper/lower thrust block.
                ' By this clearance and the shimming condition inside there will be pictures to describe it in each cell.
                ' The report will have to be as: the model part ‘number / number’, than the clearance AMS AP - DS AP 1.23 / 1.24.
                Me.Add(.AEngines.ElementAt(e).Value.ThrustBearing)

                ' Let's collect all the Main engines cross head bearings registered in the current report.
                ' Second index is part of the generated report as a cell, with the name of the cross bearing but the index normaly is only a number.
                ' The cross bearings with pin, in a similar way is the pin fitted, with a number.
                ' In once cell the generator will create a group of two loop cell to add each bearing dismantled/installed the status and the numbers.

                For cb As Integer = 1 To .AEngines.ElementAt(e).Value.CrossHeadBearings.Count Step +1


                    Me.Add(.AEngines.ElementAt(e).Value.CrossHeadBearings.Item(cb))

                Next

                ' Let's collect all the Main engines crank pin bearings registered in the current report.
                ' For the crank pin bearings in the second index there will be the number or the model of the bearing fitted
                ' In the MAN, in the Big End Bearing index enter the words of specular index. 
                ' If the number of the crank is 1 than the Min.thickness (Lower/Upper) of the bearing will be asked  
                ' (20 to 30 – 20 to 30 for constant manufacturers I mean as they are set for every crank pin I mean not a different value for every crank pin).
                For cpb As Integer = 1 To .AEngines.ElementAt(e).Value.CrankPinBearings.Count Step +1


                    Me.Add(.AEngines.ElementAt(e).Value.CrankPinBearings.Item(cpb))

                Next

                ' Let's collect all the Main engines Main bearings registered in the current report.
                For mb As Integer = 1 To .AEngines.ElementAt(e).Value.MainBearings.Count Step +1


                    ' Here the bound is MainBearings.Count, so a stored NumberMainBearings that
                    ' differs from the collection size has no effect for auxiliary engines.
                    Me.Add(.AEngines.ElementAt(e).Value.MainBearings.Item(mb))

                Next

                ' Let's collect all the Main engines Turbochargers registered in the current report.
                ' In the turbochargers head a turbocharger is fitted and in the 2 index it nedds there to write a number of 1 i.e. MAN NR20/17 the number is 20 on 17 (only 1 number)
                ' the 2 index also contains the journal bearing number installed.
                For t As Integer = 1 To .AEngines.ElementAt(e).Value.Turbochargers.Count Step +1


                    Me.Add(.AEngines.ElementAt(e).Value.Turbochargers.Item(t))

                Next

                ' Let's collect all the engines for each scavenge air cooler.
                ' This thing can be done for each air cooler of the main engine, Other 2nd index - again like for every other component the starting index is the NAME of the component.
                ' Every cooler has the name due to its position (scavenge air cooler – n. 1 starboard row under cylinders, etc.), no question.
                ' But also there is a model number, so in the 2nd index we will type the words model number and the report generator is making the number to appear at the side of the words inside the same cell.

                For ac As Integer = 1 To .AEngines.ElementAt(e).Value.AirCoolers.Count Step +1


                    Me.Add(.AEngines.ElementAt(e).Value.AirCoolers.Item(ac))

                Next

                ' Let's collect all the engines speed governors registered in the current report.
                For sg As Integer = 1 To .AEngines.ElementAt(e).Value.SpeedGovernors.Count Step +1


                    Me.Add(.AEngines.ElementAt(e).Value.SpeedGovernors.Item(sg))

                Next

            Next

        End With

    End Sub

    ''' <summary>
    ''' Nothing is released here. The list's items are not disposed, and only the flag changes.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        ' The flag is set whether disposing is True or False, so any later call skips the body.
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare questo codice. Inserire il codice di pulitura in 'Dispose(disposing As Boolean)'
        Dispose(disposing:=True)
        ' This class declares no finalizer, so this call only matters for a derived class that
        ' adds one.
        GC.SuppressFinalize(Me)
    End Sub
End Class
