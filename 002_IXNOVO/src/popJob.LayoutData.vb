' Loads a job layout chosen by its code name into the job form: the layout object's item stamp is
' copied onto JobEdited and passed to both JobEdited.GetLayoutDataByItemStamp and
' procGetLayoutData. The stamp then decides whether the report, description, person and period
' fields are locked or editable.
Partial Public Class popJob
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------
    Public Sub GetLayoutData(ByVal LayoutNumber As String)
        Dim objJobLayout As clsMAJobLayout

        ' The flag stays True while the combos and fields are refilled, and is cleared before
        ' procSetUpButtons runs.
        flagLoadingData = True
        procReloadCmbLayoutsNumbers()
        procReloadCmbLayoutsTitles()
        objJobLayout = New clsMAJobLayout(JobEdited.ConnectionString)
        objJobLayout.LoadByCodeName(LayoutNumber)
        JobEdited.LayoutItemStamp = objJobLayout.ItemStamp
        JobEdited.GetLayoutDataByItemStamp(objJobLayout.ItemStamp)

        procGetLayoutData(JobEdited.LayoutItemStamp)

        ' A non-empty stamp locks the fields; an empty stamp unlocks them.
        If JobEdited.LayoutItemStamp <> "" Then
            cmbAdvancedReportTitle.Properties.ReadOnly = True
            txtDescription.Properties.ReadOnly = True
            cmbIncharged.Properties.ReadOnly = True
            cmbPeriod.Properties.ReadOnly = True
            ' Only the period controls matching cmbPeriod.Text change; any text other than exactly
            ' "Hours" acts on the date spinner.
            Select Case cmbPeriod.Text
                Case "Hours"
                    spinPeriodHours.Properties.ReadOnly = True
                    spinRunHoursAlert.Properties.ReadOnly = True
                Case Else
                    spinPeriodDate.Properties.ReadOnly = True
            End Select
        Else
            cmbAdvancedReportTitle.Properties.ReadOnly = False
            txtDescription.Properties.ReadOnly = False
            cmbIncharged.Properties.ReadOnly = False
            cmbPeriod.Properties.ReadOnly = False
            Select Case cmbPeriod.Text
                Case "Hours"
                    spinPeriodHours.Properties.ReadOnly = False
                    spinRunHoursAlert.Properties.ReadOnly = False
                Case Else
                    spinPeriodDate.Properties.ReadOnly = False
            End Select
        End If
        flagLoadingData = False
        procSetUpButtons()
    End Sub

End Class
