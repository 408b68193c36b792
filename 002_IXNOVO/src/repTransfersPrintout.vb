Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

''' <summary>
''' Printout of the transfers/loans list shown in the transfers manager, headed by the vessel and
''' the filter criteria of the last search: the checked statuses and, for the number, name and
''' "All" filters, the searched texts.
''' </summary>
Public Class repTransfersPrintout

    Public Sub New(ByVal nTransferList As clsMATransferList, ByVal nVessel As clsVessel, ByVal nActive As Boolean, ByVal nFiled As Boolean, ByVal nCanceled As Boolean, ByVal nTransferNumber As String, ByVal nTransferName As String, ByVal nLastFilter As String)

        ' This call is required by the designer.
        InitializeComponent()

        headlblVesselName.Text = nVessel.VesselName
        fotlblCreatedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature

        Dim Statuses As New List(Of String)
        If nActive Then Statuses.Add("Active")
        If nFiled Then Statuses.Add("Filed")
        If nCanceled Then Statuses.Add("Canceled")
        Dim Criteria As String = "Status: " & String.Join(", ", Statuses)
        Select Case nLastFilter
            Case "TransferPositionNumber"
                Criteria &= "; number: " & nTransferNumber
            Case "TransferPositionName"
                Criteria &= "; name: " & nTransferName
            Case "All"
                Criteria &= "; number: " & nTransferNumber & "; name: " & nTransferName
        End Select
        headlblCriteria.Text = Criteria

        subReportTransfers.ReportSource = New repTransfersSub(nTransferList)
    End Sub
End Class
