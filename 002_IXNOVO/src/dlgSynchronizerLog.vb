' A dialog that lists export logger entries for one vessel and lets the user print them. The
' constructor binds the grid to a clsExportLoggerList built from the vessel's connection string
' and captions the grid with the vessel name. On load, fonts are rescaled unless the screen runs
' at 96 DPI. The print button builds the printable document and opens a ribbon preview of it.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Public Class dlgSynchronizerLog
    Public Vessel As New clsVessel(New clsVesselPathCollection)
    Public Sub New(ByVal relVessel As clsVessel)
        InitializeComponent()
        ' The passed vessel replaces the default one before procGetExportFilesData runs, because
        ' that method reads VesselName for the grid caption.
        Vessel = relVessel

        ' Populate the grid
        procGetExportFilesData(Vessel.DatabaseConnectionString)
    End Sub

    Private Sub dlgSynchronizerLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim totalHeightCalibration As Single
        Dim gridcolumn As DevExpress.XtraGrid.Columns.GridColumn

        ' The horizontal DPI is read before the Graphics object is disposed; the rest of the With
        ' block uses only the stored value.
        With Me.CreateGraphics
            totalHeightCalibration = .DpiX
            .Dispose()

            ' At 96 DPI the designer font sizes are kept unchanged; only the border style is
            ' fixed, and the method returns early.
            If totalHeightCalibration = 96.0F Then
                Me.FormBorderStyle = FormBorderStyle.FixedDialog
                Exit Sub
            End If

            ' Each font is scaled by 100 divided by DPI, so at 120 DPI a 9-point font becomes 9 *
            ' 100 / 120 = 7.5 points.
            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size * 100.0F / totalHeightCalibration))

            Me.cbtPrint.Font = New Font(cbtPrint.Font.FontFamily, (Me.cbtPrint.Font.Size * 100.0F / totalHeightCalibration))

            Me.gridExportLoggersList.Font = New Font(Me.gridExportLoggersList.Font.FontFamily, Me.gridExportLoggersList.Font.Size * 100.0F / totalHeightCalibration)
            ' The same scaling is applied to the header and cell fonts of each of the four grid
            ' columns.
            gridcolumn = Me.colSyncFileName
            gridcolumn.AppearanceHeader.Font = New Font(gridcolumn.AppearanceHeader.Font.FontFamily, (gridcolumn.AppearanceHeader.Font.Size * 100.0F / _
                totalHeightCalibration))
            gridcolumn.AppearanceCell.Font = New Font(gridcolumn.AppearanceCell.Font.FontFamily, (gridcolumn.AppearanceCell.Font.Size * 100.0F / _
                totalHeightCalibration))
            gridcolumn = Me.colDBSystem
            gridcolumn.AppearanceHeader.Font = New Font(gridcolumn.AppearanceHeader.Font.FontFamily, (gridcolumn.AppearanceHeader.Font.Size * 100.0F / _
                totalHeightCalibration))
            gridcolumn.AppearanceCell.Font = New Font(gridcolumn.AppearanceCell.Font.FontFamily, (gridcolumn.AppearanceCell.Font.Size * 100.0F / _
                totalHeightCalibration))
            gridcolumn = Me.colSynchronized
            gridcolumn.AppearanceHeader.Font = New Font(gridcolumn.AppearanceHeader.Font.FontFamily, (gridcolumn.AppearanceHeader.Font.Size * 100.0F / _
                totalHeightCalibration))
            gridcolumn.AppearanceCell.Font = New Font(gridcolumn.AppearanceCell.Font.FontFamily, (gridcolumn.AppearanceCell.Font.Size * 100.0F / _
                totalHeightCalibration))
            gridcolumn = Me.colSyncError
            gridcolumn.AppearanceHeader.Font = New Font(gridcolumn.AppearanceHeader.Font.FontFamily, (gridcolumn.AppearanceHeader.Font.Size * 100.0F / _
                totalHeightCalibration))
            gridcolumn.AppearanceCell.Font = New Font(gridcolumn.AppearanceCell.Font.FontFamily, (gridcolumn.AppearanceCell.Font.Size * 100.0F / _
                totalHeightCalibration))

            Me.FormBorderStyle = FormBorderStyle.FixedDialog

        End With
    End Sub


    ''' <summary>
    ''' Get data for grids on the form 
    ''' </summary>
    ''' <param name="VesselConnectionString"></param>
    ''' <remarks></remarks>
    Private Sub procGetExportFilesData(ByVal VesselConnectionString As String)

        ' The list is built from the connection string alone and then set as the grid's data
        ' source.
        Dim selectedExportFolderFilesList As New clsExportLoggerList(VesselConnectionString)

        gridExportLoggersList.DataSource = selectedExportFolderFilesList
        ' Refreshing the main view makes the grid show the rows of the newly assigned data source.
        gridExportLoggersList.MainView.RefreshData()

        ' Show the vessel name as the grid caption
        gviewMainViewExportLoggersList.ViewCaption = Vessel.VesselName

    End Sub
    ''' <summary>
    ''' Пуск на печать
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbtPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtPrint.Click
        ' The current cursor is saved so it can be restored once the preview has been shown.
        Dim MouseSave As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'Preview
        Me.PrintableComponentLinkExport.CreateDocument()
        ' This is set after CreateDocument so the document it acts on already exists; it fits the
        ' printed grid to one page width.
        Me.PrintableComponentLinkExport.PrintingSystem.Document.AutoFitToPagesWidth = 1
        Me.PrintableComponentLinkExport.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)

        System.Windows.Forms.Cursor.Current = MouseSave


    End Sub
End Class
