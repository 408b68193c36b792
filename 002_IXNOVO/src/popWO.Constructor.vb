' Builds the work order popup form from the caller's header, vessel, open mode, origin and X/Y
' position, then creates a work order item for the header's work order number.
Partial Public Class popWO
    Inherits System.Windows.Forms.Form

    Dim flagLoadingData As Boolean = False
    Public flagCanClose As Boolean = False
    Public flagOpenFrom As String = ""

    Public Sub New(ByRef relWorkOrderHeader As clsWOWorkOrderHeader,
                   relVessel As clsVessel,
                   relOpenMode As String,
                   relOpenFrom As String,
                   nX As Integer,
                   nY As Integer)

        ' Set before InitializeComponent, so it is already True while the designer's controls are
        ' created.
        flagLoadingData = True
        InitializeComponent()
        X = nX
        Y = nY
        flagCanClose = False
        Vessel = relVessel
        WorkOrderHeaderEdited = relWorkOrderHeader
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

        ' Only the exact, case-sensitive string "New" takes the vessel-first constructor; any
        ' other mode, including an empty one, takes the number-first overload.
        If flagOpenMode = "New" Then
            WorkOrderItemEdited = New clsWOWorkOrderItem(Vessel, WorkOrderHeaderEdited.WorkOrderNumber, False)
        Else
            WorkOrderItemEdited = New clsWOWorkOrderItem(WorkOrderHeaderEdited.WorkOrderNumber, Vessel, False)
        End If
    End Sub

End Class
