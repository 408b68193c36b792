''' <summary>
''' Displays a vessel's component list in a grid and lets the user open a dialog for the printout's
''' header and footer. The constructor stores the vessel and sets the caption. Load then shrinks
''' fonts on screens that are not 96 DPI, restores the saved size and fills the grid while a wait
''' form shows. The public RTF header and footer strings are passed to the header/footer dialog.
''' Closing is refused while any owned form is open; after closing, the size is saved and the frame
''' is closed under a key built from "COMPPRI" and the vessel's ItemStamp.
''' </summary>
Public Class frmPrintoutComponents
    ''' <summary>
    ''' Set only by the constructor and read by the caption, the data load and the close key, so it
    ''' must be non-null before Load runs.
    ''' </summary>
    Private Vessel As clsVessel
    ''' <summary>
    ''' Passed with strRtfFooter to dlgPrintHeaderFooter; both start empty.
    ''' </summary>
    Public strRtfHeader As String = ""
    Public strRtfFooter As String = ""
    ''' <summary>
    ''' Replaced on every procGetDataComponents call and used as the grid's DataSource.
    ''' </summary>
    Private ComponentsList As clsMAComponentList

    Public Sub New(ByVal relVessel As clsVessel)
        InitializeComponent()
        Vessel = relVessel
        Me.Text = Vessel.VesselName & " - components list printout"
    End Sub

    ''' <summary>
    ''' Refreshes the main form each time this form loses activation.
    ''' </summary>
    Private Sub frmPrintoutComponents_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmPrintoutComponents_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        modCom.SaveFormSize(Me, Nothing)
        ' The key joins "COMPPRI" with the vessel's ItemStamp, so a stamp of 42 gives "COMPPRI42".
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "COMPPRI" & Vessel.ItemStamp, 1, "View")
    End Sub

    Private Sub frmPrintoutComponents_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Check for open dialogs
        If Me.OwnedForms.Count <> 0 Then
            ' Owned forms include the header/footer dialog, which is shown with this form as
            ' owner.
            e.Cancel = True
        End If
    End Sub

    Private tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager
    Private Sub frmPrintoutComponents_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        'Get the graphic context for the Form
        Dim e1 As Graphics = Me.CreateGraphics
        'Check to see if the user has 100% scaling selected in Control Panel\Display
        If e1.DpiX <> 96 Then
            ' Scales by 100/DpiX, so at 120 DPI a 10 pt font becomes 10*100/120, about 8.33 pt;
            ' the same factor is applied to each grid part below.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / e1.DpiX)
            gboxX.Font = New Font(gboxX.Font.FontFamily, gboxX.Font.Size * 100 / e1.DpiX)
            gridComponentsList.Font = New Font(gridComponentsList.Font.FontFamily, gridComponentsList.Font.Size * 100 / e1.DpiX)
            gviewMainView.Appearance.GroupPanel.Font = New Font(gviewMainView.Appearance.GroupPanel.Font.FontFamily, gviewMainView.Appearance.GroupPanel.Font.Size * 100 / e1.DpiX)
            gviewMainView.Appearance.GroupButton.Font = New Font(gviewMainView.Appearance.GroupButton.Font.FontFamily, gviewMainView.Appearance.GroupButton.Font.Size * 100 / e1.DpiX)
            ' Bold is passed explicitly because building a font from only family and size would
            ' drop the group rows' style.
            gviewMainView.Appearance.GroupRow.Font = New Font(gviewMainView.Appearance.GroupRow.Font.FontFamily, gviewMainView.Appearance.GroupRow.Font.Size * 100 / e1.DpiX, FontStyle.Bold)
            colComponentNumber.AppearanceHeader.Font = New Font(colComponentNumber.AppearanceHeader.Font.FontFamily, colComponentNumber.AppearanceHeader.Font.Size * 100 / e1.DpiX)
            colComponentNumber.AppearanceCell.Font = New Font(colComponentNumber.AppearanceCell.Font.FontFamily, colComponentNumber.AppearanceCell.Font.Size * 100 / e1.DpiX)
            colCodeNumber.AppearanceHeader.Font = New Font(colCodeNumber.AppearanceHeader.Font.FontFamily, colCodeNumber.AppearanceHeader.Font.Size * 100 / e1.DpiX)
            colCodeNumber.AppearanceCell.Font = New Font(colCodeNumber.AppearanceCell.Font.FontFamily, colCodeNumber.AppearanceCell.Font.Size * 100 / e1.DpiX)
            colOwnerCodeNumber.AppearanceHeader.Font = New Font(colOwnerCodeNumber.AppearanceHeader.Font.FontFamily, colOwnerCodeNumber.AppearanceHeader.Font.Size * 100 / e1.DpiX)
            colOwnerCodeNumber.AppearanceCell.Font = New Font(colOwnerCodeNumber.AppearanceCell.Font.FontFamily, colOwnerCodeNumber.AppearanceCell.Font.Size * 100 / e1.DpiX)
            colComponentTitleEng.AppearanceHeader.Font = New Font(colComponentTitleEng.AppearanceHeader.Font.FontFamily, colComponentTitleEng.AppearanceHeader.Font.Size * 100 / e1.DpiX)
            colComponentTitleEng.AppearanceCell.Font = New Font(colComponentTitleEng.AppearanceCell.Font.FontFamily, colComponentTitleEng.AppearanceCell.Font.Size * 100 / e1.DpiX)
            colRunHours.AppearanceHeader.Font = New Font(colRunHours.AppearanceHeader.Font.FontFamily, colRunHours.AppearanceHeader.Font.Size * 100 / e1.DpiX)
            colRunHours.AppearanceCell.Font = New Font(colRunHours.AppearanceCell.Font.FontFamily, colRunHours.AppearanceCell.Font.Size * 100 / e1.DpiX)
            colRemarks.AppearanceHeader.Font = New Font(colRemarks.AppearanceHeader.Font.FontFamily, colRemarks.AppearanceHeader.Font.Size * 100 / e1.DpiX)
            colRemarks.AppearanceCell.Font = New Font(colRemarks.AppearanceCell.Font.FontFamily, colRemarks.AppearanceCell.Font.Size * 100 / e1.DpiX)
            colNotes.AppearanceHeader.Font = New Font(colNotes.AppearanceHeader.Font.FontFamily, colNotes.AppearanceHeader.Font.Size * 100 / e1.DpiX)
            colNotes.AppearanceCell.Font = New Font(colNotes.AppearanceCell.Font.FontFamily, colNotes.AppearanceCell.Font.Size * 100 / e1.DpiX)
        End If
        ' The graphics object is needed only to read DpiX.
        e1.Dispose()

        modCom.GetFormSize(Me, False)

        ' The wait form covers the database read in procGetDataComponents and is closed once the
        ' grid has its source.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        procGetDataComponents()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
    End Sub

    Private Sub procGetDataComponents()
        ' The list is built from the vessel's database and vessels connection strings and its DB
        ' language.
        ComponentsList = New clsMAComponentList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False, False)
        gridComponentsList.DataSource = ComponentsList
        ' Makes the grid's main view re-read the newly assigned source.
        gridComponentsList.MainView.RefreshData()
    End Sub

    Private Sub gboxX_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        ' Only the button at visible index 1 does anything; index 0 is matched and ignored.
        Select Case e.Button.Properties.VisibleIndex
            Case 0
            Case 1
                ' Set the cursor as a hourglass
                Dim Saver As Cursor = Cursor.Current
                ' The wait cursor lasts only while the dialog is constructed and is restored
                ' before the modeless Show.
                Cursor.Current = Cursors.WaitCursor
                Dim dlgPrintHeaderFooter As New dlgPrintHeaderFooter("PrintoutComponents", strRtfHeader, strRtfFooter, Vessel.VesselStatus.DBLanguage)
                Cursor.Current = Saver
                dlgPrintHeaderFooter.Show(Me)
        End Select
    End Sub

End Class
