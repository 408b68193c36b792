' A dialog for editing a print header and footer as rich text in two editors. On OK it picks the
' calling form by the string in flagOpenFrom and casts Owner to that form. It then copies both RTF
' texts onto that form and onto its printable link, builds the document, fits it to one page width
' and shows a ribbon preview. For the transaction report case it builds a repTransactionReport
' from the owner's selections instead. A single toolbar controller follows whichever editor has
' focus, and Load shrinks fonts on displays that are not 96 DPI.
Imports DevExpress.Office.Utils
Imports System.Windows.Forms
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Partial Public Class dlgPrintHeaderFooter
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' This one bar controller serves both editors; the GotFocus handlers below switch which editor
    ''' its commands act on.
    ''' </summary>
    Friend WithEvents RichEditBarControllerHF As DevExpress.XtraRichEdit.UI.RichEditBarController
    Friend WithEvents ClipboardBar1 As DevExpress.XtraRichEdit.UI.ClipboardBar

    ''' <summary>
    ''' Owner must be the form type that matches flagOpenFrom, because each case casts Owner
    ''' directly. A flag with no matching case does nothing and leaves the dialog open. Every
    ''' matched case closes the dialog, whether printing succeeds or fails.
    ''' </summary>
    Private Sub cbtOK_Click(sender As System.Object, e As System.EventArgs) Handles cbtOK.Click
        Select Case flagOpenFrom
            Case "LogReports"

                With CType(Me.Owner, frmLogReports)
                    Try
                        ' The RTF is stored on the owner as well as on the link, so the owner
                        ' keeps the texts after this dialog closes.
                        .strRtfHeader = rtfHeader.RtfText
                        .strRtfFooter = rtfFooter.RtfText

                        ' The header and footer must be set before CreateDocument, or the built
                        ' pages would not contain them.
                        .PrintableComponentLinkReports.RtfReportHeader = rtfHeader.RtfText
                        .PrintableComponentLinkReports.RtfReportFooter = rtfFooter.RtfText


                        .PrintableComponentLinkReports.CreateDocument()
                        ' This runs after CreateDocument because it rescales the pages already
                        ' built so that the content fits one page across.
                        .PrintableComponentLinkReports.PrintingSystem.Document.AutoFitToPagesWidth = 1
                        ' The preview uses the look and feel of frmZALVINIA's default
                        ' look-and-feel component, so it matches the main window's skin.
                        .PrintableComponentLinkReports.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                        Me.Close()
                    Catch ex As Exception
                        ' Any failure in building or previewing ends up here; the user sees only a
                        ' generic message, and the exception text is dropped.
                        XtraMessageBox.Show("Printing problems occured.")
                        Me.Close()
                    End Try
                End With
            ' The same steps as LogReports, on frmLogComponents and its own printable link.
            Case "LogComponents"
                With CType(Me.Owner, frmLogComponents)
                    Try
                        .strRtfHeader = rtfHeader.RtfText
                        .strRtfFooter = rtfFooter.RtfText

                        .PrintableComponentLinkLogComponents.RtfReportHeader = rtfHeader.RtfText
                        .PrintableComponentLinkLogComponents.RtfReportFooter = rtfFooter.RtfText


                        .PrintableComponentLinkLogComponents.CreateDocument()
                        .PrintableComponentLinkLogComponents.PrintingSystem.Document.AutoFitToPagesWidth = 1
                        .PrintableComponentLinkLogComponents.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                        Me.Close()
                    Catch ex As Exception
                        XtraMessageBox.Show("Printing problems occured.")
                        Me.Close()
                    End Try
                End With
            ' The same steps as LogReports, on frmLogTransactions and its own printable link.
            Case "LogTransactions"
                With CType(Me.Owner, frmLogTransactions)
                    Try
                        .strRtfHeader = rtfHeader.RtfText
                        .strRtfFooter = rtfFooter.RtfText

                        .PrintableComponentLinkLogTransactions.RtfReportHeader = rtfHeader.RtfText
                        .PrintableComponentLinkLogTransactions.RtfReportFooter = rtfFooter.RtfText


                        .PrintableComponentLinkLogTransactions.CreateDocument()
                        .PrintableComponentLinkLogTransactions.PrintingSystem.Document.AutoFitToPagesWidth = 1
                        .PrintableComponentLinkLogTransactions.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                        Me.Close()
                    Catch ex As Exception
                        XtraMessageBox.Show("Printing problems occured.")
                        Me.Close()
                    End Try
                End With
            ' The same steps as LogReports, on frmLogWorkOrders and its own printable link.
            Case "LogWorkOrders"
                With CType(Me.Owner, frmLogWorkOrders)
                    Try
                        .strRtfHeader = rtfHeader.RtfText
                        .strRtfFooter = rtfFooter.RtfText

                        .PrintableComponentLinkWorkOrders.RtfReportHeader = rtfHeader.RtfText
                        .PrintableComponentLinkWorkOrders.RtfReportFooter = rtfFooter.RtfText


                        .PrintableComponentLinkWorkOrders.CreateDocument()
                        .PrintableComponentLinkWorkOrders.PrintingSystem.Document.AutoFitToPagesWidth = 1
                        .PrintableComponentLinkWorkOrders.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                        Me.Close()
                    Catch ex As Exception
                        XtraMessageBox.Show("Printing problems occured.")
                        Me.Close()
                    End Try
                End With
            ' The same steps as LogReports, on frmLogRequisitionOrders and its own printable link.
            Case "LogRequisitionOrders"
                With CType(Me.Owner, frmLogRequisitionOrders)
                    Try
                        .strRtfHeader = rtfHeader.RtfText
                        .strRtfFooter = rtfFooter.RtfText

                        .PrintableComponentLinkRequisitionOrders.RtfReportHeader = rtfHeader.RtfText
                        .PrintableComponentLinkRequisitionOrders.RtfReportFooter = rtfFooter.RtfText

                        .PrintableComponentLinkRequisitionOrders.CreateDocument()
                        .PrintableComponentLinkRequisitionOrders.PrintingSystem.Document.AutoFitToPagesWidth = 1
                        .PrintableComponentLinkRequisitionOrders.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                        Me.Close()
                    Catch ex As Exception
                        XtraMessageBox.Show("Printing problems occured.")
                        Me.Close()
                    End Try
                End With
            ' The parts printout also sets page orientation, before CreateDocument so the layout
            ' is built for it.
            Case "PrintoutParts"
                With CType(Me.Owner, frmPrintoutParts)
                    Try
                        .strRtfHeader = rtfHeader.RtfText
                        .strRtfFooter = rtfFooter.RtfText

                        .PrintableComponentLinkPrintoutParts.RtfReportHeader = rtfHeader.RtfText
                        .PrintableComponentLinkPrintoutParts.RtfReportFooter = rtfFooter.RtfText
                        ' Landscape follows the description column on every printout, so the
                        ' link returns to portrait when the column is hidden.
                        If (.chkDescriptionShow.Checked = True) Then
                            .PrintableComponentLinkPrintoutParts.Landscape = True
                        Else
                            .PrintableComponentLinkPrintoutParts.Landscape = False
                        End If
                        .PrintableComponentLinkPrintoutParts.CreateDocument()
                        .PrintableComponentLinkPrintoutParts.PrintingSystem.Document.AutoFitToPagesWidth = 1
                        .PrintableComponentLinkPrintoutParts.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                        Me.Close()
                    Catch ex As Exception
                        ' Unlike the log cases, this message shows the exception text followed by
                        ' a hint to make the output smaller: hide the description column or print
                        ' fewer parts.
                        XtraMessageBox.Show(ex.Message + vbLf + "Hide column Technical description or reduce number of parts for single printing")
                        Me.Close()
                    End Try
                End With
            ' This uses the same owner type and the same link as PrintoutParts, so the two cases
            ' run identical steps. Only the flag value tells them apart.
            Case "PrintoutPartsForComponent"
                With CType(Me.Owner, frmPrintoutParts)
                    Try
                        .strRtfHeader = rtfHeader.RtfText
                        .strRtfFooter = rtfFooter.RtfText

                        .PrintableComponentLinkPrintoutParts.RtfReportHeader = rtfHeader.RtfText
                        .PrintableComponentLinkPrintoutParts.RtfReportFooter = rtfFooter.RtfText
                        If (.chkDescriptionShow.Checked = True) Then
                            .PrintableComponentLinkPrintoutParts.Landscape = True
                        Else
                            .PrintableComponentLinkPrintoutParts.Landscape = False
                        End If
                        .PrintableComponentLinkPrintoutParts.CreateDocument()
                        .PrintableComponentLinkPrintoutParts.PrintingSystem.Document.AutoFitToPagesWidth = 1
                        .PrintableComponentLinkPrintoutParts.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                        Me.Close()
                    Catch ex As Exception
                        XtraMessageBox.Show(ex.Message + vbLf + "Hide column Technical description or reduce number of parts for single printing")
                        Me.Close()
                    End Try
                End With
            ' The components printout keeps whatever orientation the link already has, because
            ' this case never sets Landscape.
            Case "PrintoutComponents"
                With CType(Me.Owner, frmPrintoutComponents)
                    Try
                        .strRtfHeader = rtfHeader.RtfText
                        .strRtfFooter = rtfFooter.RtfText

                        .PrintableComponentLinkPrintoutComponents.RtfReportHeader = rtfHeader.RtfText
                        .PrintableComponentLinkPrintoutComponents.RtfReportFooter = rtfFooter.RtfText
                        .PrintableComponentLinkPrintoutComponents.CreateDocument()
                        .PrintableComponentLinkPrintoutComponents.PrintingSystem.Document.AutoFitToPagesWidth = 1
                        .PrintableComponentLinkPrintoutComponents.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                        Me.Close()
                    Catch ex As Exception
                        ' This hint names both the Technical description and Notes columns, and
                        ' fewer components, as ways to make the printout fit.
                        XtraMessageBox.Show(ex.Message + vbLf + "Hide column Technical description or Notes or reduce number of components for single printing")
                        Me.Close()
                    End Try
                End With
            ' This case builds a report object rather than using a printable link, so the header
            ' and footer go in as constructor arguments.
            Case "LogTransactionsReport"
                With CType(Me.Owner, dlgPrintoutTransactions)

                    Try
                        ' The report receives the owner's lists, checkbox state, component number
                        ' and vessel, the two RTF texts, and the From and To dates cut to midnight
                        ' with .Date.
                        Dim report As repTransactionReport = New repTransactionReport(.TransactionReportList, .PartsForComponent, .chkWithSubcomponents.Checked, .txtlblComponentNumber.Text, .PartsNumbersArrayList, .UsersArrayList, .dtpDateFrom.DateTime.Date, .dtpDateTo.DateTime.Date, .DetailedPrintout, rtfHeader.RtfText, rtfFooter.RtfText, .Vessel)
                        Dim printTool As New ReportPrintTool(report)
                        ' This preview is shown without the look and feel argument that the link
                        ' cases pass.
                        printTool.ShowRibbonPreview()
                        Me.Close()
                    Catch ex As Exception
                        XtraMessageBox.Show("Printing problems occured.")
                        Me.Close()
                    End Try
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Cancel closes the dialog without writing anything to the owner, so the owner's stored header
    ''' and footer stay as they were.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As System.Object, e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Pointing the controller at rtfHeader makes the toolbar's clipboard commands act on the
    ''' header editor.
    ''' </summary>
    Private Sub rtfHeader_GotFocus(sender As Object, e As System.EventArgs) Handles rtfHeader.GotFocus
        RichEditBarControllerHF.Control = rtfHeader
    End Sub

    ''' <summary>
    ''' Pointing the controller at rtfFooter makes the toolbar's commands act on the footer editor
    ''' instead.
    ''' </summary>
    Private Sub rtfFooter_GotFocus(sender As Object, e As System.EventArgs) Handles rtfFooter.GotFocus
        RichEditBarControllerHF.Control = rtfFooter
    End Sub

    Private Sub dlgPrintHeaderFooter_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The Graphics object is used only to read the horizontal DPI, and it is disposed on both
        ' exit paths.
        Dim graphics As System.Drawing.Graphics = Me.CreateGraphics
        ' At exactly 96 DPI the fonts are left as designed, and only the border style is set.
        If graphics.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            graphics.Dispose()
            Exit Sub
        End If
        ' Each font size is scaled by 100 divided by the DPI. For example, at 120 DPI an 8.25 pt
        ' font becomes 8.25 × 100 / 120 = 6.875 pt, and at 144 DPI it becomes about 5.73 pt.
        Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100.0F / graphics.DpiX)
        ' The toolbar's appearance font, the form font and the two buttons' fonts are each
        ' rescaled by the same factor, so all the text shrinks together.
        Me.ClipboardBar1.Appearance.Font = New Font(Me.ClipboardBar1.Appearance.Font.FontFamily, Me.ClipboardBar1.Appearance.Font.Size * 100.0F / graphics.DpiX)
        Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100.0F / graphics.DpiX)
        Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100.0F / graphics.DpiX)
        graphics.Dispose()
        ' The border is set to FixedDialog after the fonts change, which matches the 96 DPI path,
        ' so the user cannot resize the dialog on either path.
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
    End Sub
End Class
