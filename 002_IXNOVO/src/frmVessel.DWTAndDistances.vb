' Computes two figures for the vessel form. The first is the deadweight carried over a report
' period: hydrostatic data at the middle draft, less the vessel's empty weight and the fuel
' consumed. The second is the total distance summed from the daily-report controls on the scroll
' panel. On any exception inside their Try blocks, the functions return -1 and 0 respectively.
Option Strict Off
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports Microsoft.VisualBasic.CompilerServices
Imports DevExpress.XtraTab

Partial Public Class frmVessel
    Inherits DevExpress.XtraEditors.XtraForm

    Private Function funSetDWTCarried(DateFrom As Date, DateTo As Date, HourFrom As String, HourTo As String _
                                      , DraftMiddle As Single, WaterDensity As Single) As Single

        Dim Results As Single = 0

        Dim HydrostaticList As clsHydrostaticList = New clsHydrostaticList(Vessel.DatabaseConnectionString)

        ' HourFrom and HourTo must look like "HH:mm": characters 0-1 are added as hours and 3-4 as
        ' minutes, so "08:30" adds 8 h 30 min. These lines sit outside the Try, so a shorter
        ' string throws to the caller instead of yielding -1.
        Dim DateTimeStart As Date = DateFrom.AddHours(HourFrom.Substring(0, 2)).AddMinutes(HourFrom.Substring(3, 2))

        Dim DateTimeEnd As Date = DateTo.AddHours(HourTo.Substring(0, 2)).AddMinutes(HourTo.Substring(3, 2))
        Dim DRFuelsTotals As clsDRFuelsTotals = New clsDRFuelsTotals(DateTimeStart, DateTimeEnd, Vessel.DatabaseConnectionString)

        Dim fuelCons As Single = 0
        Dim WeightOfOneLitreOfWater As Single = 1.025

        Try

            ' Fuel consumed is the sum of QuantityFinal over every fuel report in the period.
            For Idx As Integer = 0 To DRFuelsTotals.FuelsReports.Count - 1
                fuelCons += DRFuelsTotals.FuelsReports.ElementAt(Idx).Value.QuantityFinal
            Next

            WeightOfOneLitreOfWater = HydrostaticList.GetDensity(DraftMiddle)

            Dim v As Single = HydrostaticList.GetV(DraftMiddle)

            ' Example: D 10000, table density 1.025 and WaterDensity 1.000 give 9756.1; less empty
            ' weight 3000 and fuel 50000/1000 = 50, the result is 6706.1.
            Results = ((HydrostaticList.GetD(DraftMiddle) / WeightOfOneLitreOfWater) * WaterDensity) - Vessel.MRVVesselEmptyWeight - (fuelCons / 1000)
        Catch ex As Exception
            Results = -1

        End Try

        Return Results
    End Function


    Public Function GetAgregateDistances() As Single

        Dim AgregateDistance As Single = 0

        Try
            For Each itm As Control In scrolDailyReport.Controls
                ' Only controls whose Tag is the "DRI" string are cast to ctrlDRItem.
                If itm.Tag Is "DRI" Then
                    Dim DailyReportControl As ctrlDRItem = itm
                    ' Both the running sum and each label value are rounded to one decimal before
                    ' adding. A non-numeric label makes CSng throw, and the catch then discards
                    ' the partial total and returns 0.
                    AgregateDistance = Math.Round(AgregateDistance, 1) + Math.Round(CSng(DailyReportControl.lblMADistance.Text), 1)
                End If
            Next
        Catch ex As Exception
            AgregateDistance = 0
        End Try

        Return AgregateDistance
    End Function
End Class
