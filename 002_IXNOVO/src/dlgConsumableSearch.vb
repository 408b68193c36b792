' Lets the user pick one consumable from a list supplied by the caller and hands its item stamp
' back to the owning dlgROItemCONNewEdit dialog. The constructor stores the list, the Load handler
' rescales fonts for the screen DPI, binds the grid and sets the OK button state. As the focused
' row changes, the selected stamp and the OK button's enabled state follow it. OK or a
' double-click passes the stamp to the owner's SelectConsumable and closes the dialog, but only
' when a stamp is set.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.DXErrorProvider

Public Class dlgConsumableSearch
    ''' <summary>
    ''' Set True in the constructor and cleared only at the end of Load, so it marks the window
    ''' between construction and a fully populated grid.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' Public so callers can read the chosen stamp; an empty string means nothing is selected and
    ''' keeps OK disabled.
    ''' </summary>
    Public SelectedConsumableItemStamp As String = ""
    Dim VesselsConnectionString As String = ""

    Dim ConsumableList As clsPOConsumableList


    Public Sub New(relVesselsConnectionString As String, ConsumableSearchList As clsPOConsumableList)
        flagLoadingData = True
        InitializeComponent()
        VesselsConnectionString = relVesselsConnectionString
        ConsumableList = ConsumableSearchList
    End Sub

    Private Sub dlgConsumableSearch_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' At 96 DPI the designer fonts are kept; otherwise the form font scales by 96/DpiX and the
    ''' other fonts by 100/DpiX, e.g. at 120 DPI a 9pt form font becomes 7.2pt and a 9pt button font
    ''' 7.5pt.
    ''' </summary>
    Private Sub dlgConsumableSearch_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim dgfx As Drawing.Graphics = Me.CreateGraphics()
        If dgfx.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily(), Me.Font.Size * 96 / dgfx.DpiX)
            cbtOK.Font = New System.Drawing.Font(cbtOK.Font.FontFamily(), cbtOK.Font.Size * 100 / dgfx.DpiX)
            cbtCancel.Font = New System.Drawing.Font(cbtCancel.Font.FontFamily(), cbtCancel.Font.Size * 100 / dgfx.DpiX)
            gridC.Font = New System.Drawing.Font(gridC.Font.FontFamily(), gridC.Font.Size * 100 / dgfx.DpiX)
            colConsumableNumber.AppearanceHeader.Font = New System.Drawing.Font(colConsumableNumber.AppearanceHeader.Font.FontFamily(), colConsumableNumber.AppearanceHeader.Font.Size * 100 / dgfx.DpiX)
            colConsumableNumber.AppearanceCell.Font = New System.Drawing.Font(colConsumableNumber.AppearanceCell.Font.FontFamily(), colConsumableNumber.AppearanceCell.Font.Size * 100 / dgfx.DpiX)
            colConsumableTitle.AppearanceHeader.Font = New System.Drawing.Font(colConsumableTitle.AppearanceHeader.Font.FontFamily(), colConsumableTitle.AppearanceHeader.Font.Size * 100 / dgfx.DpiX)
            colConsumableTitle.AppearanceCell.Font = New System.Drawing.Font(colConsumableTitle.AppearanceCell.Font.FontFamily(), colConsumableTitle.AppearanceCell.Font.Size * 100 / dgfx.DpiX)
            colUnitTitle.AppearanceHeader.Font = New System.Drawing.Font(colUnitTitle.AppearanceHeader.Font.FontFamily(), colUnitTitle.AppearanceHeader.Font.Size * 100 / dgfx.DpiX)
            colUnitTitle.AppearanceCell.Font = New System.Drawing.Font(colUnitTitle.AppearanceCell.Font.FontFamily(), colUnitTitle.AppearanceCell.Font.Size * 100 / dgfx.DpiX)
            colRemarks.AppearanceHeader.Font = New System.Drawing.Font(colRemarks.AppearanceHeader.Font.FontFamily(), colRemarks.AppearanceHeader.Font.Size * 100 / dgfx.DpiX)
            colRemarks.AppearanceCell.Font = New System.Drawing.Font(colRemarks.AppearanceCell.Font.FontFamily(), colRemarks.AppearanceCell.Font.Size * 100 / dgfx.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        dgfx.Dispose()

        ' Binding must come before procSetUpButtons, because the button state depends on the stamp
        ' read from the initially focused row.
        procGetData()
        procSetUpButtons()
        flagLoadingData = False
    End Sub

    Private Sub procGetData()
        gridC.DataSource = ConsumableList
        Me.gridC.MainView.RefreshData()
        ' Integer.MinValue is the grid's handle for no focused row, so an empty list leaves the
        ' stamp empty.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            Try
                ' Any failure reading the row is swallowed, leaving the stamp unchanged and OK
                ' disabled if it is still empty.
                SelectedConsumableItemStamp = gviewMainView.GetFocusedDataRow()("ItemStamp").ToString
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub procSetUpButtons()
        If SelectedConsumableItemStamp <> "" Then
            cbtOK.Enabled = True
        Else
            cbtOK.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reads the stamp through the data source index, so it indexes the bound list correctly even
    ''' if the grid reorders rows.
    ''' </summary>
    Private Sub cbtOK_Click(sender As System.Object, e As System.EventArgs) Handles cbtOK.Click
        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedConsumableItemStamp = ConsumableList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedConsumableItemStamp = ""
        End If
        ' With no stamp the dialog stays open and nothing is sent to the owner.
        If SelectedConsumableItemStamp <> "" Then
            TryCast(Me.Owner, dlgROItemCONNewEdit).SelectConsumable(SelectedConsumableItemStamp)
            Me.Close()
        End If

    End Sub

    Private Sub cbtCancel_Click(sender As System.Object, e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub gviewMainView_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainView.DoubleClick
        ' Relies on the stamp kept current by FocusedRowChanged instead of re-reading the row.
        If SelectedConsumableItemStamp <> "" Then
            TryCast(Me.Owner, dlgROItemCONNewEdit).SelectConsumable(SelectedConsumableItemStamp)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the public stamp and the OK button in step with every focus change, including focus
    ''' moving to no row.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedConsumableItemStamp = ConsumableList.Item(gviewMainView.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedConsumableItemStamp = ""
        End If
        procSetUpButtons()
    End Sub
End Class
