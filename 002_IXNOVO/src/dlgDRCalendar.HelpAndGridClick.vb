' Attaches Click handlers for the help button and for dbgDRCalendar to this dialog form through
' Handles clauses.
Imports Microsoft.VisualBasic.FileIO
Imports DevExpress.XtraEditors

Imports Newtonsoft.Json
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraRichEdit.API
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors.Repository
Imports System.Windows.Forms
Imports DevExpress.Data
Imports DevExpress.XtraScheduler

Partial Public Class dlgDRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Its Handles clause wires it to every help-button click without an explicit AddHandler call.
    ''' </summary>
    Private Sub cbtHelp_Click(sender As Object, e As EventArgs) Handles cbtHelp.Click

    End Sub

    ''' <summary>
    ''' Gets plain EventArgs, so no clicked position arrives with the event.
    ''' </summary>
    Private Sub dbgDRCalendar_Click(sender As Object, e As EventArgs) Handles dbgDRCalendar.Click

    End Sub
End Class
