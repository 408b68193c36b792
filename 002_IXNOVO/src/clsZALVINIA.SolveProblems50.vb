' Copies oil-operation quantities for four codes (OLSTTUBBIO100, OLSTTUBBIO068, OLGEARML068 and
' OLBOWTHBIO046) into engineering report records. Each code's operations are loaded through the
' vessel's connection string and walked in order. For every operation, the detail item found by
' its item stamp takes the quantity. The report found by its DRNumber has the same quantity added
' to its total. The four loops share no state and differ only in the code they load and the field
' they write.
Imports System.Windows.Forms
Imports IXNOVO.DevaxHelper
Imports ZipAndFTP

Partial Public Class clsZALVINIA
    Implements IDisposable
    ''' <summary>
    ''' relVessel supplies only the database connection string used by every load and save below.
    ''' </summary>
    Private Function funSolveProblems50(ByRef relVessel As clsVessel) As Integer
        Dim relOilOpBio100 As clsDROilsOperations = New clsDROilsOperations("OLSTTUBBIO100", True, relVessel.DatabaseConnectionString)
        For intCounter As Integer = 0 To relOilOpBio100.OilsOperations.Count - 1 Step 1
            Dim relOilOperation As KeyValuePair(Of String, clsDROilOperation) = relOilOpBio100.OilsOperations.ElementAt(intCounter)
            ' The detail item's field is assigned, not added to, so writing the same operation
            ' again leaves that field at the same quantity.
            Dim reITem As New cls_EngineeringReportDetailItem(relOilOperation.Value.DRItemItemStamp, relVessel.DatabaseConnectionString)
            relOilOperation = relOilOpBio100.OilsOperations.ElementAt(intCounter)
            reITem.OLSTTUBBIO100 = relOilOperation.Value.Quantity
            reITem.UpdateEdit(True, "")
            relOilOperation = relOilOpBio100.OilsOperations.ElementAt(intCounter)
            Dim reReport As New _
                cls_EngineeringReportReportItem(relOilOperation.Value.DRNumber, relVessel.DatabaseConnectionString, True)
            ' The report field grows with +=, so operations sharing a DRNumber accumulate:
            ' quantities 5 and 3 under one DRNumber add 8 to it. Running the method a second time
            ' adds every quantity again.
            reReport.OLSTTUBBIO100 += relOilOpBio100.OilsOperations.ElementAt(intCounter).Value.Quantity
            ' The report is saved inside each pass because the next operation with the same
            ' DRNumber builds a fresh report object rather than reusing this one.
            reReport.UpdateEdit(True, "")
        Next
        ' Same steps as the first loop, applied to the OLSTTUBBIO068 operations and field.
        Dim relOilOp068 As clsDROilsOperations = New clsDROilsOperations("OLSTTUBBIO068", True, relVessel.DatabaseConnectionString)
        For intCounter As Integer = 0 To relOilOp068.OilsOperations.Count - 1 Step 1
            Dim relOilOperation As KeyValuePair(Of String, clsDROilOperation) = relOilOp068.OilsOperations.ElementAt(intCounter)
            Dim reITem As New cls_EngineeringReportDetailItem(relOilOperation.Value.DRItemItemStamp, relVessel.DatabaseConnectionString)
            relOilOperation = relOilOp068.OilsOperations.ElementAt(intCounter)
            reITem.OLSTTUBBIO068 = relOilOperation.Value.Quantity
            reITem.UpdateEdit(True, "")
            relOilOperation = relOilOp068.OilsOperations.ElementAt(intCounter)
            Dim reReport As New _
                cls_EngineeringReportReportItem(relOilOperation.Value.DRNumber, relVessel.DatabaseConnectionString, True)
            reReport.OLSTTUBBIO068 += relOilOp068.OilsOperations.ElementAt(intCounter).Value.Quantity
            reReport.UpdateEdit(True, "")
        Next
        ' Same steps again, for the OLGEARML068 operations and field.
        Dim relOilOpGearML068 As clsDROilsOperations = New clsDROilsOperations("OLGEARML068", True, relVessel.DatabaseConnectionString)
        For intCounter As Integer = 0 To relOilOpGearML068.OilsOperations.Count - 1 Step 1
            Dim relOilOperation As KeyValuePair(Of String, clsDROilOperation) = relOilOpGearML068.OilsOperations.ElementAt(intCounter)
            Dim reITem As New cls_EngineeringReportDetailItem(relOilOperation.Value.DRItemItemStamp, relVessel.DatabaseConnectionString)
            relOilOperation = relOilOpGearML068.OilsOperations.ElementAt(intCounter)
            reITem.OLGEARML068 = relOilOperation.Value.Quantity
            reITem.UpdateEdit(True, "")
            relOilOperation = relOilOpGearML068.OilsOperations.ElementAt(intCounter)
            Dim reReport As New _
                cls_EngineeringReportReportItem(relOilOperation.Value.DRNumber, relVessel.DatabaseConnectionString, True)
            reReport.OLGEARML068 += relOilOpGearML068.OilsOperations.ElementAt(intCounter).Value.Quantity
            reReport.UpdateEdit(True, "")
        Next
        ' Last repeat of the pattern, for the OLBOWTHBIO046 operations and field.
        Dim relOilOpBowthrBio46 As clsDROilsOperations = New clsDROilsOperations("OLBOWTHBIO046", True, relVessel.DatabaseConnectionString)
        For intCounter As Integer = 0 To relOilOpBowthrBio46.OilsOperations.Count - 1 Step 1
            Dim relOilOperation As KeyValuePair(Of String, clsDROilOperation) = relOilOpBowthrBio46.OilsOperations.ElementAt(intCounter)
            Dim reITem As New cls_EngineeringReportDetailItem(relOilOperation.Value.DRItemItemStamp, relVessel.DatabaseConnectionString)
            relOilOperation = relOilOpBowthrBio46.OilsOperations.ElementAt(intCounter)
            reITem.OLBOWTHBIO046 = relOilOperation.Value.Quantity
            reITem.UpdateEdit(True, "")
            relOilOperation = relOilOpBowthrBio46.OilsOperations.ElementAt(intCounter)
            Dim reReport As New _
                cls_EngineeringReportReportItem(relOilOperation.Value.DRNumber, relVessel.DatabaseConnectionString, True)
            reReport.OLBOWTHBIO046 += relOilOpBowthrBio46.OilsOperations.ElementAt(intCounter).Value.Quantity
            reReport.UpdateEdit(True, "")
        Next
    End Function

End Class
