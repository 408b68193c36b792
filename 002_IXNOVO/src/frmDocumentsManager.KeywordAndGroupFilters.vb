' Narrows the vessel's document list to a single keyword or group by calling procFilterBy with
' only that field filled and the form's current date range. It then clears the grid's stored
' selected key so SetUpButtons gets no selection. flagLoadingData is raised around each filter,
' and flagLastFilter with strLastKeywordFilter lets the keyword handler skip repeat runs.
Partial Public Class frmDocumentsManager
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables"

    ' Filters
    Private strLastKeywordFilter As String

#End Region


#Region "Vessel Documents"

    ''' <summary>
    ''' Runs on every item draw, so the guard skips work while loading, or when the keyword filter
    ''' is already applied with the same text; e.g. redrawing with "Hull" still chosen does nothing.
    ''' </summary>
    Private Sub cmbDocKeyWords_DrawItem(sender As Object, e As DevExpress.XtraEditors.ListBoxDrawItemEventArgs) Handles cmbDocKeywords.DrawItem
        ' Filter by Keyword, once per keyword rather than once per drawn item
        If flagLoadingData OrElse (flagLastFilter = "Keywords" AndAlso cmbDocKeyWords.Text = strLastKeywordFilter) Then Exit Sub
        strLastKeywordFilter = cmbDocKeyWords.Text
        ' Raised before filtering so draw events fired during the reload exit at the guard.
        flagLoadingData = True

        procFilterBy("", "", "", cmbDocKeyWords.Text, "" _
                     , datInitialDateTime, datFinalDateTime, datFinalExpiryDateTime, "", "", dtpActiveOnlyDate.Value)

        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)

        flagLoadingData = False

        flagLastFilter = "Keywords"
    End Sub

    Private Sub cmbDocGroups_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbDocGroups.ButtonClick
        ' Only button index 1 applies the group filter; any other button does nothing here.
        If e.Button.Index = 1 Then
            ' Filter by Group
            flagLoadingData = True

            procFilterBy("", "", "", "", cmbDocGroups.Text _
                     , datInitialDateTime, datFinalDateTime, datFinalExpiryDateTime, "", "", dtpActiveOnlyDate.Value)

            frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
            SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)

            flagLoadingData = False

            flagLastFilter = "Groups"
        End If
    End Sub


#End Region

End Class
