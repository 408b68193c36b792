' Rescales the form's font on load whenever the screen DPI is not 96.
Imports DevExpress.XtraEditors
Imports System.Drawing

Public Class frmInfoConvertInfo
    Private Sub frmInfoConvertInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Graph = CreateGraphics()
        If Graph.DpiX <> 96.0F Then
            ' At 120 DPI, a 9-point font becomes 9 × 100 / 120 = 7.5 points.
            Font = New Font(Font.FontFamily, Font.Size * 100.0F / Graph.DpiX)
        End If
        Graph.Dispose()
    End Sub

End Class
