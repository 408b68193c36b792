' Fills a DevExpress task printout from a task header and its vessel. The constructor runs
' InitializeComponent first so the designer cells exist, then copies the header fields into those
' cells. It turns the urgency and privacy flags into text and attaches three subreports built from
' the task's item, enclosure and document collections.
Imports System.ComponentModel
Imports DevExpress.Layout
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraReports.UI

Public Class repTaskPrintout

    Dim Vessel As clsVessel

    Public Sub New(ByRef TeskEdited As clsTAHeader, ByRef relVessel As clsVessel)

        ' Any nonzero integer converts to True in VB, so btrue is True and bfalse is False; the
        ' flag Select Case blocks below compare against them.
        Const btrue As Boolean = 1
        Const bfalse As Boolean = 0

        ' This call is required by the designer.
        InitializeComponent()

        Vessel = relVessel
        headlblVesselName.Text = Vessel.VesselName

        ' Add any initialization after the InitializeComponent() call.
        Me.DisplayName = TeskEdited.TANumber + " - printout"
        fotlblTaskNo.Text = TeskEdited.TANumber
        ' reportheader
        With TeskEdited
            headtabcellTaskNumber.Text = .TANumber
            headtabcellTaskTitle.Text = .Title
            headtabcellClipped.Text = .Clipping
            headtabcellStatus.Text = .Status
            Select Case .IsUrgent
                Case btrue
                    headtabcellIsUrgent.ForeColor = System.Drawing.Color.Red
                    headtabcellIsUrgent.Text = "Urgent"
                Case bfalse
                    headtabcellIsUrgent.Text = "Not urgent"
            End Select
            Select Case .IsPrivate
                Case btrue
                    headtabcellIsPrivate.Text = "Yes"
                Case bfalse
                    headtabcellIsPrivate.Text = "No"
            End Select
            headtabcellCreatedBy.Text = .OwnerSignature
            dettabcellCreationDate.Text = .DateCreated.ToShortDateString
            headtabcellDueDate.Text = .DateDue.ToShortDateString
            ' The completion date is printed only when Status equals "Completed"; any other status
            ' shows the dash placeholder instead.
            If .Status = "Completed" Then
                headtabcellCompletionDate.Text = .DateCompleted.ToShortDateString
            Else
                headtabcellCompletionDate.Text = "---- -- --"
            End If
            dettabcellDescription.Text = .Description
            dettabcellComments.Text = .Comments
        End With
        ' roles sub report
        Dim TacticReport As New repTaskPrintoutRolesSub(TeskEdited.TAItems)
        Me.subSubreportRoles.ReportSource = TacticReport
        ' enclosures subreport
        Dim EnclUFilesReport As New repTaskPrintoutEncDocSub(TeskEdited.TAEnclosers)
        Me.subSubreportEnclosures.ReportSource = EnclUFilesReport
        ' documents subreport
        Dim DocsUFilesReport As New repTaskPrintoutEncDocSub(TeskEdited.TADocuments)
        Me.subSubreportDocuments.ReportSource = DocsUFilesReport

    End Sub

End Class
