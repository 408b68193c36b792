Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraTreeList.Nodes

Partial Public Class dlgDRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Globals/Consts"

#End Region

#Region "Helpers"

    ''' <summary>
    ''' Runs every time the dialog loses activation, including when focus moves to another window
    ''' while it stays open, so frmZALVINIA can be refreshed many times in one session.
    ''' </summary>
    Private Sub dlgDRCalendar_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' FormClosed fires once, after the dialog has closed, so the size is saved a single time per
    ''' close rather than on every resize.
    ''' </summary>
    Private Sub dlgDRCalendar_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        SaveFormSize(Me, Nothing)

    End Sub

#End Region


End Class
