' Prepares the document editor window. On load it scales control fonts to the screen DPI, restores
' the saved window size, then fills every editor control and the versions grid from
' DocumentEdited. procRefreshData marks the fill with flagLoadingData and reloads the group,
' location and in-charge lists before procRefreshGrid writes values into them. The selected
' version's key is kept in the frame entry named "DODLG" & flagOwnerVesselItemStamp, which
' procRefreshGrid reads and may set, and which FormClosed closes. FormClosing and FormClosed share
' flagCanClose, which Load resets to False.
Imports System.Data.SqlClient
Imports System.Linq
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Partial Public Class dlgDocumentNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs after FormClosing. It stores the window size, closes the frame entry under the same key
    ''' procRefreshGrid uses for the selected version, and keeps ManageFrame's result in
    ''' flagCanClose.
    ''' </summary>
    Private Sub dlgDocumentNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The grid clears its selection when the window is disposed, after its frame is closed below.
        flagLoadingData = True

        Call SaveFormSize(Me, Nothing)
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "DODLG" & flagOwnerVesselItemStamp, 1, flagOpenMode)
    End Sub

    ''' <summary>
    ''' Only edit modes act here, and "View" passes through untouched. Neither branch cancels the
    ''' close: a False flagCanClose is flipped to True and the window closes, while a True one first
    ''' shows SplashUpdated modally over this form.
    ''' </summary>
    Private Sub dlgDocumentNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If flagOpenMode <> "View" Then
            If Not flagCanClose Then
                flagCanClose = True
                e.Cancel = False
            Else
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub

    Private Sub dlgDocumentNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim g As Graphics = Me.CreateGraphics


        ' This is an exact comparison. At 96 DPI, fonts stay as designed and only the group prefix
        ' label is made bold.
        If g.DpiX = 96 Then
            lblDocumentGroupPrefix.Font = New Drawing.Font(lblDocumentGroupPrefix.Font.FontFamily, lblDocumentGroupPrefix.Font.Size, FontStyle.Bold)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog

        Else
            ' Most controls are scaled by 100/DpiX, so at 120 DPI a 10 pt font becomes 10 × 100 /
            ' 120 ≈ 8.33 pt. Each new font is built from that control's current font.
            Me.Font = New Drawing.Font(Font.FontFamily, Font.Size * 100 / g.DpiX)
            ' The popup menu uses 96/DpiX instead, so at 120 DPI a 10 pt font becomes exactly 8
            ' pt, smaller than the 8.33 pt of the other controls.
            popmnuDocuments.Font = New Drawing.Font(popmnuDocuments.Font.FontFamily, popmnuDocuments.Font.Size * 96 / g.DpiX)
            lblHeader.Font = New Drawing.Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            cbtSaveDocumentFile.Font = New Drawing.Font(cbtSaveDocumentFile.Font.FontFamily, cbtSaveDocumentFile.Font.Size * 100 / g.DpiX)
            cbtNew.Font = New Drawing.Font(cbtNew.Font.FontFamily, cbtNew.Font.Size * 100 / g.DpiX)
            cbtEdit.Font = New Drawing.Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100 / g.DpiX)
            cbtDelete.Font = New Drawing.Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100 / g.DpiX)
            cbtOK.Font = New Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / g.DpiX)
            cbtCancel.Font = New Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / g.DpiX)
            cmbDocumentGroup.Font = New Drawing.Font(cmbDocumentGroup.Font.FontFamily, cmbDocumentGroup.Font.Size * 100 / g.DpiX)
            cmbDocumentLocation.Font = New Drawing.Font(cmbDocumentLocation.Font.FontFamily, cmbDocumentLocation.Font.Size * 100 / g.DpiX)
            cmbUrgency.Font = New Drawing.Font(cmbUrgency.Font.FontFamily, cmbUrgency.Font.Size * 100 / g.DpiX)
            cmbDocumentIncharged.Font = New Drawing.Font(cmbDocumentIncharged.Font.FontFamily, cmbDocumentIncharged.Font.Size * 100 / g.DpiX)
            dtpDocumentVersionDate.Font = New Drawing.Font(dtpDocumentVersionDate.Font.FontFamily, dtpDocumentVersionDate.Font.Size * 100 / g.DpiX)
            dtpExpiryDate.Font = New Drawing.Font(dtpExpiryDate.Font.FontFamily, dtpExpiryDate.Font.Size * 100 / g.DpiX)
            dtpFromDate.Font = New Drawing.Font(dtpFromDate.Font.FontFamily, dtpFromDate.Font.Size * 100 / g.DpiX)
            dtpToDate.Font = New Drawing.Font(dtpToDate.Font.FontFamily, dtpToDate.Font.Size * 100 / g.DpiX)
            txtDocumentName.Font = New Drawing.Font(txtDocumentName.Font.FontFamily, txtDocumentName.Font.Size * 100 / g.DpiX)
            txtReferenceNumber.Font = New Drawing.Font(txtReferenceNumber.Font.FontFamily, txtReferenceNumber.Font.Size * 100 / g.DpiX)
            txtDocumentVersionNumber.Font = New Drawing.Font(txtDocumentVersionNumber.Font.FontFamily, txtDocumentVersionNumber.Font.Size * 100 / g.DpiX)
            txtDocumentKeywords.Font = New Drawing.Font(txtDocumentKeywords.Font.FontFamily, txtDocumentKeywords.Font.Size * 100 / g.DpiX)
            txtDocumentDescription.Font = New Drawing.Font(txtDocumentDescription.Font.FontFamily, txtDocumentDescription.Font.Size * 100 / g.DpiX)
            chkIsExpiryDate.Font = New Drawing.Font(chkIsExpiryDate.Font.FontFamily, chkIsExpiryDate.Font.Size * 100 / g.DpiX)
            chkIsActiveInDateRange.Font = New Drawing.Font(chkIsActiveInDateRange.Font.FontFamily, chkIsActiveInDateRange.Font.Size * 100 / g.DpiX)
            LabelControl1.Font = New Drawing.Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX)
            LabelControl2.Font = New Drawing.Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / g.DpiX)
            LabelControl3.Font = New Drawing.Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / g.DpiX)
            LabelControl4.Font = New Drawing.Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / g.DpiX)
            LabelControl5.Font = New Drawing.Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / g.DpiX)
            LabelControl6.Font = New Drawing.Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / g.DpiX)
            LabelControl7.Font = New Drawing.Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100 / g.DpiX)
            LabelControl8.Font = New Drawing.Font(LabelControl8.Font.FontFamily, LabelControl8.Font.Size * 100 / g.DpiX)
            LabelControl9.Font = New Drawing.Font(LabelControl9.Font.FontFamily, LabelControl9.Font.Size * 100 / g.DpiX)
            LabelControl10.Font = New Drawing.Font(LabelControl10.Font.FontFamily, LabelControl10.Font.Size * 100 / g.DpiX)
            LabelControl11.Font = New Drawing.Font(LabelControl11.Font.FontFamily, LabelControl11.Font.Size * 100 / g.DpiX)
            LabelControl12.Font = New Drawing.Font(LabelControl12.Font.FontFamily, LabelControl12.Font.Size * 100 / g.DpiX)
            LabelControl13.Font = New Drawing.Font(LabelControl13.Font.FontFamily, LabelControl13.Font.Size * 100 / g.DpiX)
            lblDocumentGroupPrefix.Font = New Drawing.Font(lblDocumentGroupPrefix.Font.FontFamily, lblDocumentGroupPrefix.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            lblDocumentLastModified.Font = New Drawing.Font(lblDocumentLastModified.Font.FontFamily, lblDocumentLastModified.Font.Size * 100 / g.DpiX)
            lblDocumentLastVersionFile.Font = New Drawing.Font(lblDocumentLastVersionFile.Font.FontFamily, lblDocumentLastVersionFile.Font.Size * 100 / g.DpiX)
            ' Both branches set a fixed border, so the window cannot be resized by dragging.
            Me.FormBorderStyle = FormBorderStyle.FixedDialog

        End If

        g.Dispose()

        Call GetFormSize(Me, True)
        ' Resets the shared flag so that, unless it is set True before closing, FormClosing in an
        ' edit mode takes its first branch.
        flagCanClose = False

        Call procRefreshData()

    End Sub

    ''' <summary>
    ''' Reloads the whole editor from DocumentEdited. It clears error marks left in provErrEntry,
    ''' then rebuilds the three combo lists before procRefreshGrid assigns DocumentEdited's group,
    ''' location and in-charge text to those combos.
    ''' </summary>
    Private Sub procRefreshData()

        provErrEntry.ClearErrors()

        flagLoadingData = True

        Call procReloadCmbGroups()
        Call procReloadCmbLocations()
        Call procReloadCmbIncharged()

        Call procRefreshGrid()

        txtDocumentName.Select()

        ' Cleared only after every control and the grid are filled, including the selection
        ' restore in procRefreshGrid.
        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Copies DocumentEdited's fields into the controls, rebuilds the versions grid from
    ''' DocumentsVersionsCollection, restores the remembered version selection and passes that key
    ''' to procSetUpButtons.
    ''' </summary>
    Private Sub procRefreshGrid()

        Dim flagOddRow As Boolean
        Dim r As Integer
        Dim i As Integer
        Dim itx As String

        With DocumentEdited

            txtDocumentName.Text = .DocumentName
            txtReferenceNumber.Text = .ReferenceNumber
            cmbDocumentVersionMatrix.Text = .VersionMatrix
            txtDocumentVersionNumber.Text = .VersionNumber
            dtpDocumentVersionDate.DateTime = .VersionDate

            chkIsExpiryDate.Checked = .IsExpiryDate
            ' Without an expiry date, the expiry picker shows the version date instead of the
            ' stored ExpiryDate.
            Select Case chkIsExpiryDate.Checked
                Case True
                    dtpExpiryDate.DateTime = .ExpiryDate
                Case Else
                    dtpExpiryDate.DateTime = .VersionDate
            End Select

            chkIsActiveInDateRange.Checked = .IsActiveInDateRange
            ' Without an active range, both pickers show today's date, not the stored range.
            Select Case chkIsActiveInDateRange.Checked
                Case True
                    dtpFromDate.DateTime = .ActiveFromDate
                    dtpToDate.DateTime = .ActiveToDate
                Case Else
                    dtpFromDate.DateTime = Date.Today
                    dtpToDate.DateTime = Date.Today
            End Select

            txtDocumentDescription.Text = .DocumentDescription
            cmbDocumentGroup.Text = .DocumentGroup
            lblDocumentGroupPrefix.Text = .DocumentGroupPrefix
            cmbDocumentLocation.Text = .Location

            Select Case .IsUrgent
                Case True
                    cmbUrgency.Text = "Urgent"
                Case Else
                    cmbUrgency.Text = "Not urgent"
            End Select

            cmbDocumentIncharged.Text = .Incharged
            txtDocumentKeywords.Text = .KeyWords
            ' Produces ModifiedBy, then " at: ", then ModifiedDateTime in the current culture's
            ' default date and time format.
            lblDocumentLastModified.Text = .ModifiedBy & " at: " & .ModifiedDateTime.ToString

            ' Rows are removed first, so each refresh rebuilds the grid without duplicates.
            dbgDocumentVersions.Rows.Clear()

            ' The Integer count converts to Boolean, so any non-zero count enters. An empty
            ' collection skips both the row fill and the sort.
            If .DocumentsVersionsCollection.Count Then

                ' Each version is reached by taking the key at position r and looking the entry up
                ' by that key.
                For r = 0 To .DocumentsVersionsCollection.Count - 1

                    i = dbgDocumentVersions.Rows.Add(New DataGridViewRow)

                    ' flagOddRow starts False, so the first row is White, the second GhostWhite,
                    ' and so on. Colours are assigned in collection order, before the sort below.
                    If flagOddRow Then

                        dbgDocumentVersions.Rows(i).DefaultCellStyle.BackColor = Color.GhostWhite
                        flagOddRow = False

                    Else

                        dbgDocumentVersions.Rows(i).DefaultCellStyle.BackColor = Color.White
                        flagOddRow = True

                    End If

                    dbgDocumentVersions.Rows(i).Cells("ItemStamp").Value =
                            .DocumentsVersionsCollection(.DocumentsVersionsCollection.ElementAt(r).Key).ItemStamp

                    ' Builds a two-word key from IsNew and IsDeleted. A new, undeleted version
                    ' gives "TrueFalse" and picture 0; "FalseFalse" gives picture 1 and
                    ' "FalseTrue" picture 2. "TrueTrue" matches no case and leaves the cell empty.
                    itx = ""
                    itx &= .DocumentsVersionsCollection(.DocumentsVersionsCollection.ElementAt(r).Key).IsNew.ToString
                    itx &= .DocumentsVersionsCollection(.DocumentsVersionsCollection.ElementAt(r).Key).IsDeleted.ToString

                    Select Case itx
                        Case "TrueFalse"
                            dbgDocumentVersions.Rows(i).Cells("IsDeletedPicture").Value = imlIML.Images.Item(0)
                        Case "FalseFalse"
                            dbgDocumentVersions.Rows(i).Cells("IsDeletedPicture").Value = imlIML.Images.Item(1)
                        Case "FalseTrue"
                            dbgDocumentVersions.Rows(i).Cells("IsDeletedPicture").Value = imlIML.Images.Item(2)
                    End Select

                    dbgDocumentVersions.Rows(i).Cells("DocumentVersionNumber").Value =
                            .DocumentsVersionsCollection(.DocumentsVersionsCollection.ElementAt(r).Key).VersionNumber
                    ' The date goes into the cell as a short date string, not as a Date value.
                    dbgDocumentVersions.Rows(i).Cells("DocumentVersionDate").Value =
                            .DocumentsVersionsCollection(.DocumentsVersionsCollection.ElementAt(r).Key).VersionDate.ToShortDateString
                    dbgDocumentVersions.Rows(i).Cells("DocumentDescription").Value =
                            .DocumentsVersionsCollection(.DocumentsVersionsCollection.ElementAt(r).Key).DocumentDescription
                Next

                ' Sorts descending on the column at index 3, and only when at least one row was
                ' added.
                dbgDocumentVersions.Sort(dbgDocumentVersions.Columns(3), System.ComponentModel.ListSortDirection.Descending)

            End If

        End With

        ' A row whose first cell equals the key stored for "dbgDocumentVersions" in this dialog's
        ' frame entry is selected. When the stored key is empty, the first row is selected and its
        ' key is stored. A stored key that matches no row leaves nothing selected and the key
        ' unchanged, and an empty grid skips the loop.
        For Each dbgr As DataGridViewRow In dbgDocumentVersions.Rows

            If dbgr.Cells.Item(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames.Item("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgDocumentVersions").ItemKey Then

                dbgr.Selected = True
                Exit For

            Else

                If frmZALVINIA.ZALVINIA.Frames.Item("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgDocumentVersions").ItemKey = "" Then

                    If dbgDocumentVersions.Rows.Count > 0 Then
                        ' After the descending sort, row 0 holds the highest value in the sort
                        ' column.
                        frmZALVINIA.ZALVINIA.Frames.Item("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgDocumentVersions").ItemKey = dbgDocumentVersions.Rows.Item(0).Cells(0).Value.ToString
                        dbgDocumentVersions.Rows.Item(0).Selected = True
                        Exit For
                    End If
                End If

            End If

        Next

        ' Receives the stored key whether or not a row matched it.
        Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgDocumentVersions").ItemKey)

    End Sub

End Class
