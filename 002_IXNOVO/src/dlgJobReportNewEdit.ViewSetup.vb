' Sets up the report dialog's frame, header and caption images, title and date limit for the kind
' of report being edited. The report source string picks the branch. Planned jobs branch again on
' whether confirmation is required and on the advanced report type, and the "Internal" type makes
' the dialog resizable and larger. strHeader is set inside the branches and then copied to the
' header label.
Imports System.Math
Imports DevExpress.XtraRichEdit
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports VOYAGER10.clsGLOBAL

Partial Public Class dlgJobReportNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ' Entities

    Private Sub procSetUpView()
        Dim minmumSize As Size = New Size
        Dim reportSize As Size = New Size
        Me.CreateGraphics().Dispose()

        ' A fixed dialog with no maximize box is the default; only the "Internal" planned branch
        ' below overrides it.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False

        ' If the source matches no case, the images and title are left as they were and lblHeader
        ' shows the earlier strHeader.
        Select Case flagEditReportSource
            Case "Planned job"

                If JobReported.IsConfirmRequired Then
                    picHeader.Image = imlHeader.Images(1)
                    gboxReport.CaptionImage = imlIML.Images(4)
                    strHeader = "Planned maintenance report with confirmation"
                Else
                    picHeader.Image = imlHeader.Images(0)
                    gboxReport.CaptionImage = imlIML.Images(3)
                    strHeader = "Planned maintenance report"
                End If

                Select Case JobReportNewEdit.AdvancedReportType
                    Case "File"
                        Me.MaximizeBox = False
                    Case "Internal"

                        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
                        Me.MaximizeBox = True
                        ' Both sizes come from the current form size, truncated to whole pixels.
                        ' For example, a 600x500 form gets a minimum of 900x550 and is resized to
                        ' 1200x625 before centring.
                        minmumSize.Width = CInt(Math.Truncate(Me.Width * 1.5))
                        minmumSize.Height = CInt(Math.Truncate(Me.Height * 1.1))

                        reportSize.Width = CInt(Math.Truncate(Me.Width * 2))
                        reportSize.Height = CInt(Math.Truncate(Me.Height * 1.25))

                        Me.MinimumSize = minmumSize
                        Me.Size = reportSize
                        Me.CenterToScreen()

                End Select

                Me.Text = Vessel.VesselName + " " + strHeader + " " + JobReported.JobNumber + " - [" + flagOpenMode + "]"
            Case "Unplanned job"
                picHeader.Image = imlHeader.Images(2)
                gboxReport.CaptionImage = imlIML.Images(5)
                strHeader = "Unplanned maintenance report"
                Me.Text = Vessel.VesselName + " " + strHeader + " - [" + flagOpenMode + "]"
            Case "Work order"
                ' A work order with a job source uses the same images as an unconfirmed planned
                ' report.
                If WorkOrderReported.WorkOrderJobSource <> "" Then
                    picHeader.Image = imlHeader.Images(0)
                    gboxReport.CaptionImage = imlIML.Images(3)
                    strHeader = "Work order report"
                Else
                    picHeader.Image = imlHeader.Images(3)
                    gboxReport.CaptionImage = imlIML.Images(6)
                    strHeader = "Work order report"
                End If
                Me.Text = Vessel.VesselName + " " + strHeader + " " + WorkOrderReported.WorkOrderNumber + " - [" + flagOpenMode + "]"
        End Select

        lblHeader.Text = strHeader
        lblSubheader.Text = strSubheader
        ' Stops the user from choosing a report date after today.
        dtpDate.Properties.MaxValue = Date.Today
    End Sub

End Class
