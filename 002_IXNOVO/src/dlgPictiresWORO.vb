''' <summary>
''' Lets the user choose which of a work order's component drawings to attach and which picture
''' files to attach, changing the order's Drawings string and DrawingsList only when OK is pressed.
''' Load fills a checked list with the drawings of the last component-tree entry, and an image list
''' with the order's other attached files, each loaded from the documents folder or else the
''' temporary folder. An added picture is copied into the temporary folder under a name from
''' GenerateFileName. OK writes every choice back and copies those files to the documents folder;
''' closing any other way deletes the temporary copies of listed pictures. flagLoadingData mutes the
''' selection handlers until Load ends, and flagCanClose tells FormClosing whether OK has finished.
''' </summary>
Public Class dlgPictiresWORO
    ''' <summary>
    ''' Set in the constructor before InitializeComponent and cleared at the end of Load, so the
    ''' SelectedIndexChanged handlers ignore the events raised while the lists are filled.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' False means the form is closing without OK, so FormClosing must discard the temporary
    ''' picture copies; cbtOK_Click sets it True just before closing so those copies survive.
    ''' </summary>
    Public flagCanClose As Boolean = False

    ''' <summary>
    ''' Chooses the branch in procGetData, cbtAddPicture_Click and cbtOK_Click; the constructor
    ''' always sets "WorkOrderNewEdit", so the "RequisitionOrderNewEdit" branches are never reached
    ''' through it.
    ''' </summary>
    Private flagOpenFrom As String
    Private flagOpenMode As String

    Private tempPathSource As String
    ''' <summary>
    ''' Pictures added in this dialog live only here until OK copies them into tempPathDocs, which
    ''' is why every preview and load tries tempPathDocs first and falls back to this folder.
    ''' </summary>
    Private tempPathTemp As String
    Private tempPathDocs As String
    ''' <summary>
    ''' File name of the item last selected or focused in either list, appended to a folder path to
    ''' load the preview; empty when nothing is selected.
    ''' </summary>
    Private flagSelectedPictureName As String = ""

    Private Vessel As clsVessel
    Private WorkOrderEdited As clsWOWorkOrderHeader
    ''' <summary>
    ''' A second header built from the same component number and language, or from the same
    ''' ItemStamp; cbtOK_Click compares its Drawings with the edited order's to decide whether files
    ''' must be copied.
    ''' </summary>
    Private WorkOrderEditedGhost As clsWOWorkOrderHeader
    ''' <summary>
    ''' Drawings of the last component-tree entry; item i here matches row i of chklstDrawings,
    ''' because procGetData adds the titles in this order.
    ''' </summary>
    Private DrawingsList As clsMADrawingList

    Public Sub New(ByRef relWorkOrderEdited As clsWOWorkOrderHeader, ByRef relVessel As clsVessel,
                   ByVal relOpenMode As String)
        ' Set before InitializeComponent so that events raised while controls are built and filled
        ' are ignored.
        flagLoadingData = True
        InitializeComponent()

        flagCanClose = False
        flagOpenFrom = "WorkOrderNewEdit"
        flagOpenMode = relOpenMode
        Vessel = relVessel

        ' The path entries are read once here; every later load, copy and delete joins a file name
        ' directly onto these strings, so they must already end with a folder separator.
        tempPathTemp = Vessel.VesselPaths.VesselPathCollection(5).Path
        tempPathDocs = Vessel.VesselPaths.VesselPathCollection(2).Path
        WorkOrderEdited = relWorkOrderEdited
        ' A new order has no ItemStamp yet, so its comparison header is built from the component
        ' number and language instead.
        If WorkOrderEdited.StatusNewEdit = "New" Then
            WorkOrderEditedGhost = New clsWOWorkOrderHeader(Vessel,
                                                          WorkOrderEdited.ComponentNumber, WorkOrderEdited.Language, False)
        Else
            WorkOrderEditedGhost = New clsWOWorkOrderHeader(Vessel, WorkOrderEdited.ItemStamp, True, False)
        End If
    End Sub

    Private Sub dlgPictiresWORO_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
    End Sub

    Private Sub dlgPictiresWORO_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Reached by Cancel or by the window's close box: every listed picture's copy in the
        ' temporary folder is deleted, each failure being ignored so the rest are still tried.
        If flagCanClose = False Then
            For iCounterPictures As Integer = 0 To lstimgPictures.Items.Count - 1
                Try
                    Dim fiFilePicture As New System.IO.FileInfo(tempPathTemp & lstimgPictures.Items(iCounterPictures).Value.ToString())
                    If fiFilePicture.Exists Then
                        fiFilePicture.Delete()
                    End If
                Catch ex As Exception
                End Try
            Next

            flagCanClose = True
            e.Cancel = False
        Else
            ' After a successful OK the temporary copies are kept and the dialog is shown instead
            ' of deleting anything.
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgPictiresWORO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim gr As Graphics = CreateGraphics()
        ' At 96 DPI the designer fonts are kept; otherwise each font is scaled by 100 divided by
        ' DpiX, so a 9 pt font at 120 DPI becomes 9 × 100 / 120 = 7.5 pt.
        If (gr.DpiX = 96) Then
            FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            Font = New Font(Font.FontFamily, Font.Size * 100 / gr.DpiX)
            cbtRemovePicture.Font = New Font(cbtRemovePicture.Font.FontFamily, cbtRemovePicture.Font.Size * 100 / gr.DpiX)
            cbtAddPicture.Font = New Font(cbtAddPicture.Font.FontFamily, cbtAddPicture.Font.Size * 100 / gr.DpiX)

            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / gr.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / gr.DpiX)

            chklstDrawings.Font = New Font(chklstDrawings.Font.FontFamily, chklstDrawings.Font.Size * 100 / gr.DpiX)
            lstimgPictures.Font = New Font(lstimgPictures.Font.FontFamily, lstimgPictures.Font.Size * 100 / gr.DpiX)

            FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        gr.Dispose()

        GetFormSize(Me, True)

        ' Filling the lists before procSetUpButtons matters, since the Remove button depends on
        ' whether a picture is selected.
        procGetData()
        procSetUpButtons()

        flagLoadingData = False
    End Sub

    Private Sub procGetData()
        chklstDrawings.Items.Clear()
        lstimgPictures.Items.Clear()

        Select Case flagOpenFrom
            Case "WorkOrderNewEdit"
                ' Only the last entry of ComponentsTree supplies the drawings offered for
                ' checking; cbtOK_Click reads the same entry again, so both must see the same list
                ' in the same order.
                DrawingsList = WorkOrderEdited.ComponentsTree.ElementAt(WorkOrderEdited.ComponentsTree.Count - 1).Value.Drawings
                For iCounterDrawings As Integer = 0 To DrawingsList.Count - 1
                    chklstDrawings.Items.Add(DrawingsList.Item(iCounterDrawings).DrawingTitle)
                Next

                ' Each of the order's attached file names that equals a drawing's file name checks
                ' that drawing's row, found by its title.
                For iCounterDrawingsWO As Integer = 0 To WorkOrderEdited.DrawingsList.Count - 1
                    For iCounterDrawings As Integer = 0 To DrawingsList.Count - 1
                        If DrawingsList.Item(iCounterDrawings).DrawingFileName = WorkOrderEdited.DrawingsList.Item(iCounterDrawingsWO).ToString() Then
                            chklstDrawings.Items.Item(DrawingsList.Item(iCounterDrawings).DrawingTitle).CheckState = CheckState.Checked
                        End If
                    Next
                Next

                For iCounterPictures As Integer = 0 To WorkOrderEdited.DrawingsList.Count - 1
                    ' Entries beginning with "DRA_" are not loaded as pictures here; every other
                    ' entry is tried as an image from tempPathDocs, then from tempPathTemp, and is
                    ' dropped from the list silently if both loads fail.
                    If WorkOrderEdited.DrawingsList.Item(iCounterPictures).ToString.StartsWith("DRA_") = False Then
                        Try
                            Dim img As System.Drawing.Image = funcLoadImage(tempPathDocs & WorkOrderEdited.DrawingsList.Item(iCounterPictures).ToString)
                            imlPictures.AddImage(img)
                            ' The list item stores the file name as its value and points at the
                            ' image just appended, so its index is always the last one in
                            ' imlPictures.
                            lstimgPictures.Items.Add(WorkOrderEdited.DrawingsList.Item(iCounterPictures).ToString(), imlPictures.Images.Count - 1)
                        Catch et As Exception
                            Try
                                Dim img As System.Drawing.Image = funcLoadImage(tempPathTemp & WorkOrderEdited.DrawingsList.Item(iCounterPictures).ToString)
                                imlPictures.AddImage(img)
                                lstimgPictures.Items.Add(WorkOrderEdited.DrawingsList.Item(iCounterPictures).ToString(), imlPictures.Images.Count - 1)
                            Catch ex As Exception

                            End Try
                        End Try
                    End If
                Next
            Case "RequisitionOrderNewEdit"
        End Select
    End Sub

    Private Sub procSetUpButtons()
        ' In "View" mode both buttons stay disabled; otherwise Add is always enabled and Remove
        ' only while a picture is selected.
        If flagOpenMode <> "View" Then
            If lstimgPictures.SelectedIndex <> -1 Then
                cbtAddPicture.Enabled = True
                cbtRemovePicture.Enabled = True
            Else
                cbtAddPicture.Enabled = True
                cbtRemovePicture.Enabled = False
            End If
        Else
            cbtAddPicture.Enabled = False
            cbtRemovePicture.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Focus can come back to a list whose selection did not change, so no SelectedIndexChanged
    ''' fires; this refreshes the preview for the current selection anyway.
    ''' </summary>
    Private Sub lstimgPictures_GotFocus(sender As Object, e As EventArgs) Handles lstimgPictures.GotFocus
        If lstimgPictures.SelectedIndex <> -1 Then
            flagSelectedPictureName = lstimgPictures.SelectedValue.ToString
            Try
                procShowPreview(tempPathDocs & flagSelectedPictureName)
            Catch et As Exception
                Try
                    procShowPreview(tempPathTemp & flagSelectedPictureName)
                Catch ex As Exception

                End Try

            End Try
        Else
            flagSelectedPictureName = ""
            picPicturePreview.Image = Nothing
        End If
    End Sub

    Private Sub lstimgPictures_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstimgPictures.SelectedIndexChanged
        If flagLoadingData = False Then
            If lstimgPictures.SelectedIndex <> -1 Then
                flagSelectedPictureName = lstimgPictures.SelectedValue.ToString
                Try
                    procShowPreview(tempPathDocs & flagSelectedPictureName)
                Catch et As Exception
                    Try
                        procShowPreview(tempPathTemp & flagSelectedPictureName)
                    Catch ex As Exception

                    End Try
                End Try
            Else
                flagSelectedPictureName = ""
                picPicturePreview.Image = Nothing
            End If

            procSetUpButtons()
        End If
    End Sub

    Private Sub chklstDrawings_GotFocus(sender As Object, e As EventArgs) Handles chklstDrawings.GotFocus
        If chklstDrawings.SelectedIndex() <> -1 Then
            ' The checked list rows share indexes with DrawingsList, so the selected row gives the
            ' drawing's file name.
            flagSelectedPictureName = DrawingsList.Item(chklstDrawings.SelectedIndex()).DrawingFileName
            Try
                procShowPreview(tempPathDocs & flagSelectedPictureName)
            Catch et As Exception
                Try
                    procShowPreview(tempPathTemp & flagSelectedPictureName)
                Catch ex As Exception

                End Try

            End Try
        Else
            flagSelectedPictureName = ""
            picPicturePreview.Image = Nothing
        End If
    End Sub

    Private Sub chklstDrawings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles chklstDrawings.SelectedIndexChanged
        If flagLoadingData = False Then
            If chklstDrawings.SelectedIndex() <> -1 Then
                flagSelectedPictureName = DrawingsList.Item(chklstDrawings.SelectedIndex()).DrawingFileName
                Try
                    procShowPreview(tempPathDocs & flagSelectedPictureName)
                Catch et As Exception
                    Try
                        procShowPreview(tempPathTemp & flagSelectedPictureName)
                    Catch ex As Exception

                    End Try
                End Try
            Else
                flagSelectedPictureName = ""
                picPicturePreview.Image = Nothing
            End If
        End If
    End Sub

    Private Sub cbtAddPicture_Click(sender As Object, e As EventArgs) Handles cbtAddPicture.Click
        Dim EncloseFileName As String = ""
        Dim CopyFileName As String = ""

        dlgEncloseFile.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
        If dlgEncloseFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            EncloseFileName = dlgEncloseFile.FileName
            Dim fiEncloseFile As New System.IO.FileInfo(EncloseFileName)

            If fiEncloseFile.Exists = True Then
                ' DrawingMaxSize is in kB, so a value of 500 lets files of up to 512000 bytes
                ' through.
                If fiEncloseFile.Length <= (frmZALVINIA.ZALVINIA.DrawingMaxSize * 1024) Then
                    Try
                        Select Case flagOpenFrom
                            Case "WorkOrderNewEdit"
                                CopyFileName = WorkOrderEdited.GenerateFileName(EncloseFileName)
                            Case "RequisitionOrderNewEdit"
                        End Select
                        ' Overwrites any file of the same name already in the temporary folder; if
                        ' this copy or the image load fails, the catch removes the partial copy so
                        ' no unlisted file is left behind.
                        fiEncloseFile.CopyTo(tempPathTemp & CopyFileName, True)

                        Dim img As System.Drawing.Image = funcLoadImage(tempPathTemp & CopyFileName)
                        imlPictures.AddImage(img)
                        lstimgPictures.Items.Add(CopyFileName, imlPictures.Images.Count - 1)
                    Catch ex As Exception
                        If CopyFileName <> "" Then
                            Try
                                System.IO.File.Delete(tempPathTemp & CopyFileName)
                            Catch exDelete As Exception
                            End Try
                        End If
                        XtraMessageBox.Show("Picture not enclosed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                Else
                    XtraMessageBox.Show("Picture size abowe " & frmZALVINIA.ZALVINIA.DrawingMaxSize & " kB. Picture not enclosed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                XtraMessageBox.Show("Picture not found", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        procSetUpButtons()
    End Sub

    Private Sub cbtRemovePicture_Click(sender As Object, e As EventArgs) Handles cbtRemovePicture.Click
        If lstimgPictures.SelectedIndex <> -1 Then
            ' Only the list entry is removed; since cbtOK_Click builds Drawings from the remaining
            ' entries, the picture is dropped from the order on OK.
            lstimgPictures.Items.RemoveAt(lstimgPictures.SelectedIndex)
        End If
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Select Case flagOpenFrom
            Case "WorkOrderNewEdit"
                ' Kept so the order can be put back as it was if copying a picture fails below.
                Dim DrawingsBefore As String = WorkOrderEdited.Drawings
                With WorkOrderEdited
                    .Drawings = ""
                    .DrawingsList.Clear()
                    For iCounterDrawingsCB As Integer = 0 To chklstDrawings.Items.Count - 1
                        If chklstDrawings.Items.Item(iCounterDrawingsCB).CheckState = CheckState.Checked Then
                            ' Checked row i takes its file name from item i of the last
                            ' component-tree entry's drawings; each name ends with "#", so drawing
                            ' "a.pdf" checked plus picture "p.jpg" gives "a.pdf#p.jpg#".
                            .Drawings &= WorkOrderEdited.ComponentsTree.ElementAt(WorkOrderEdited.ComponentsTree.Count - 1).Value.Drawings.Item(iCounterDrawingsCB).DrawingFileName & "#"
                        End If
                    Next

                    For iCounterPictures As Integer = 0 To lstimgPictures.Items.Count - 1
                        .Drawings &= lstimgPictures.Items.Item(iCounterPictures).Value.ToString & "#"
                    Next
                    ' When nothing is checked and no picture is listed, Drawings stays empty and
                    ' DrawingsList stays cleared.
                    If .Drawings <> "" Then
                        .DrawingsList = ParseStringToArray(.Drawings, "#")
                    End If

                End With

                ' Files are copied only when the new Drawings string differs from the comparison
                ' header's; each listed picture still in the temporary folder is copied over any
                ' file of the same name in tempPathDocs.
                If WorkOrderEdited.Drawings <> WorkOrderEditedGhost.Drawings Then
                    For iCounterPictures As Integer = 0 To lstimgPictures.Items.Count - 1
                        Try
                            Dim fiFilePictureSource As New System.IO.FileInfo(tempPathTemp & lstimgPictures.Items(iCounterPictures).Value.ToString())
                            If fiFilePictureSource.Exists Then
                                fiFilePictureSource.CopyTo(tempPathDocs & lstimgPictures.Items(iCounterPictures).Value.ToString(), True)
                            End If
                        Catch ex As Exception
                            XtraMessageBox.Show("Picture " & lstimgPictures.Items(iCounterPictures).Value.ToString() & " not copied", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            ' The order keeps the pictures it had, so it lists none whose file was not copied.
                            WorkOrderEdited.Drawings = DrawingsBefore
                            WorkOrderEdited.DrawingsList = ParseStringToArray(DrawingsBefore, "#")
                            ' Leaves without setting flagCanClose, so the dialog stays open and a
                            ' later Cancel still deletes the temporary copies.
                            Exit Sub
                        End Try
                    Next
                End If
                flagCanClose = True
                ' With flagCanClose now True, FormClosing keeps the temporary files instead of
                ' deleting them.
                Me.Close()
            Case "RequisitionOrderNewEdit"
        End Select
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Function funcLoadImage(ByVal relPath As String) As System.Drawing.Image
        ' Copying into a new Bitmap and disposing the loaded image releases the file, so it can
        ' later be deleted or overwritten by FormClosing or the copy in cbtOK_Click.
        Using imgFile As System.Drawing.Image = System.Drawing.Image.FromFile(relPath)
            Return New System.Drawing.Bitmap(imgFile)
        End Using
    End Function

    Private Sub procShowPreview(ByVal relPath As String)
        ' The new image is loaded before the old one is disposed, so if loading throws, the
        ' preview keeps showing the old image and the caller can try the other folder.
        Dim imgOld As System.Drawing.Image = picPicturePreview.Image
        picPicturePreview.Image = funcLoadImage(relPath)
        If imgOld IsNot Nothing Then imgOld.Dispose()
    End Sub

End Class
