''' <summary>
''' Sums of one engineering report (clsEngineeringReport, cls_EngineeringReport): hours,
''' distances, running hours, outputs and the averages weighted by CPP sea run hours.
''' </summary>
Public Structure structEngineeringReportResults
    Dim TotalHoursSea As Double
    Dim TotalHoursManouvering As Double
    Dim TotalHoursAnchor As Double
    Dim TotalHoursPort As Double
    Dim TotalHoursInPeriod As Double
    Dim DistanceNauticalSea As Double
    Dim DistanceNauticalManouvering As Double
    Dim MERuningSea As Double
    Dim MERuningManouvering As Double
    Dim SGRuning As Double
    Dim OutputPowerSG As Double
    Dim OutputPowerAE As Double
    Dim FuelIndexSea As Double
    Dim SlipSea As Double
    Dim SpeedAvSea As Double
    Dim RevoulutionSea As Double
    Dim WeatherFactor As Single
End Structure

''' <summary>
''' Fuel and oil consumptions of one engineering report, net of survey corrections, and the ME
''' consumptions per CPP sea run hour.
''' </summary>
Public Structure structEngineeringReportConsumptions
    Dim MEFuelConsumption As Double
    Dim AEFuelConsumption As Double
    Dim TotalFuelConsumption As Double
    Dim MECylinderOilConsumption As Double
    Dim MECirculatOilConsumption As Double
    Dim FuelConsKgPerHour As Single
    Dim OilCylConsKgPerHour As Single
    Dim OilCircConsKgPerHour As Single
End Structure
