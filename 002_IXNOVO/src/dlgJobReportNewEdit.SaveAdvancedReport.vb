' Reads the values a user typed into the editable advanced report shown in
' docviewAdvancedReportEdit, checks them against per-control rules and writes them into the items
' of AdvancedReportDataList. Control moves down the Detail band of the subreport's report source.
' Each control's Tag names the kind of value, its Bookmark names an optional rule, and its Name
' selects the matching data item through GetDataIndex. A changed value on an item that is already
' stored is recorded through clsMALogItemItem before the new value is copied in. The items are
' persisted with UpdateNew or UpdateEdit only when every field passed, and all rule messages
' gathered on the way are shown together in one message box before the result is returned.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.Internal
Imports System.ComponentModel
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports System.IO
Imports IXNOVO.CON
Imports IXNOVO.CONCON
Imports IXNOVO.DB
Imports IXNOVO.REP
Imports IXNOVO.JOB

Partial Public Class dlgJobReportNewEdit
    Inherits XtraForm

    ''' <summary>
    ''' Returns True when every field was read and validated and the whole data list was written,
    ''' and False otherwise. The work runs in three stages in a fixed order: snapshot the report
    ''' layout XML, scan and validate the Detail band while copying values into
    ''' AdvancedReportDataList, then persist the list only if nothing failed. A False result can
    ''' arrive with no message at all, because conversion failures set boolAllGood without adding
    ''' text to strMessage. The document source must be a repAR whose subrepAR holds an XtraReport
    ''' with a Detail band, otherwise a member access on Nothing throws.
    ''' </summary>
    Private Function funSaveAdvancedReportInternalChildData() As Boolean
        'See the Module routine funSaveAdvancedReportInternalParentData for a description of the process
        Dim boolAllGood = True           'Assume all done ok unless proved to be untrue
        ' Reused by every control. Each branch overwrites it with GetDataIndex for the control's
        ' Name before using it, so a value from an earlier control never carries over. A result of
        ' -1 means the control has no matching data item. That control is then skipped completely,
        ' including its Bookmark rule, so a NoEmpty or Ab0 field with no data item is never
        ' checked and never produces a message.
        Dim ChangedILMADataIndex As Integer = -1
        Dim strMessage As String = ""            'Holds the message to be displayed to the user if things are not good
        Dim b As Boolean = True                       'Return value
        'Create the repx file for the report that we will be saving and load it into a string variable
        If JobReportNewEdit.AdvancedReport <> "" And JobReportNewEdit.AdvancedReportType = "Internal" Then
            ' The layout is written to a scratch file in the current user's local application data
            ' folder. SaveLayout is given a path here, and the text is read back from that same
            ' path.
            Dim TempFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            Dim DividerString = "\"
            ' The GUID's default text form is eight hex digits, a hyphen, four hex digits, a
            ' hyphen and so on. Its first 15 characters are eight hex digits, a hyphen, four hex
            ' digits, a hyphen and one more digit. This gives a scratch name that is unlikely to
            ' clash with another save running at the same time.
            Dim myUniqueFileName As String = System.Guid.NewGuid().ToString.Substring(0, 15)
            ' The full path is the folder, a backslash, the 15-character name and the .repx
            ' extension. The same string is used for writing, reading and deleting, so all three
            ' steps act on one file.
            Dim myFile As String = TempFolder + DividerString + myUniqueFileName + ".repx"
            ' The FileInfo is created before the file exists. It only holds the path, so its
            ' Delete below still removes the file that SaveLayout creates in between.
            Dim fi As New System.IO.FileInfo(myFile)
            ' Serialises the layout of the embedded subreport to the scratch file. The subreport's
            ' report source is reached through the repAR document source, the same path the field
            ' loop below walks. If the document source is not a repAR, TryCast yields Nothing and
            ' this line throws before any field is touched.
            CType(TryCast(docviewAdvancedReportEdit.DocumentSource, repAR).subrepAR.ReportSource, XtraReport).SaveLayout(myFile)
            ' The repx text is stored on JobReportNewEdit before any field is validated. It is
            ' therefore replaced even when a later rule fails and the final save loop is skipped.
            JobReportNewEdit.AdvancedReportXml = My.Computer.FileSystem.ReadAllText(myFile)
            ' Removes the scratch file once its text is held in memory. If SaveLayout or
            ' ReadAllText throws, this line is never reached and the exception leaves the
            ' function, so the file may stay behind.
            fi.Delete()
        End If
        'MAIL
        'Save CHILD advance reporting fields
        For Each CurrentFieldFromReportDesignerPanel As XRControl In CType(TryCast(docviewAdvancedReportEdit.DocumentSource, repAR).subrepAR.ReportSource, XtraReport).Bands("Detail").Controls
            'Put this one into a variable
            Select Case CurrentFieldFromReportDesignerPanel.Tag.ToString
                ' Every control placed directly in the Detail band is dispatched on its Tag text.
                ' Tag must be set on each of them, because Tag.ToString on a missing Tag throws
                ' outside any Try. Tags other than the eight handled here are passed over without
                ' validation, copying or message. The Integer branch converts the control Text to
                ' a whole number with VB conversion rules.
                Case "Integer"
                    'Find the Data object for this control / report field
                    ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CurrentFieldFromReportDesignerPanel.Name)
                    'Save the value from the report to the data list if all is ok - the value from the report is always positive
                    If ChangedILMADataIndex <> -1 Then
                        ' An empty Bookmark means the field has no rule and is converted and
                        ' copied directly. Any other Bookmark selects a rule in the Select Case
                        ' further down.
                        If CurrentFieldFromReportDesignerPanel.Bookmark = "" Then
                            'No validation is required here
                            'We save the value from the data entry into the data object
                            Try
                                'logging
                                If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                    ' The comparison comes before the assignment below, so the
                                    ' item still holds the stored value, which is logged as the
                                    ' old one. Only items already stored (IsNew False) are
                                    ' compared and logged. CInt rounds text such as 3.7 to 4, so
                                    ' the logged new value is the rounded number. Text that is not
                                    ' a number throws here, and the surrounding Catch swallows it,
                                    ' so no log entry is written.
                                    If AdvancedReportDataList(ChangedILMADataIndex).ARInteger <> CInt(CurrentFieldFromReportDesignerPanel.Text) Then
                                        ' The log entry carries the job's ItemStamp, number and
                                        ' title, the action Edit, a description built from the
                                        ' item's ControlName, the old and new values as text, the
                                        ' DongleNumber and the job's connection string.
                                        Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARInteger.ToString, CType(CurrentFieldFromReportDesignerPanel.Text, Integer).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                        ' The write happens inside the Try whose Catch does
                                        ' nothing. A failed log write therefore never stops the
                                        ' value from being copied in the next block and never
                                        ' affects the result.
                                        SQLLogItem.UpdateNew(False, "")
                                    End If
                                End If
                            Catch ex As Exception
                                'Oh well
                            End Try
                            Try
                                ' Converts the text a second time and stores it on the data item
                                ' in memory only. Nothing reaches storage until the final loop.
                                ' Example: text 42 stores 42, and empty text throws an invalid
                                ' cast that is caught below.
                                AdvancedReportDataList(ChangedILMADataIndex).ARInteger = CType(CurrentFieldFromReportDesignerPanel.Text, Integer)
                            Catch ex As Exception
                                ' A conversion failure marks the whole save as failed but adds no
                                ' text to strMessage. Unless another field produced a message, the
                                ' user sees no box and only gets the False result.
                                boolAllGood = False
                            End Try
                        Else      'We have a bookmark so we will validate the field
                            ' Rule names are matched exactly and are case sensitive. An Integer
                            ' field whose Bookmark is neither No0 nor Ab0 matches no case here, so
                            ' it is neither validated nor copied into its data item.
                            Select Case CurrentFieldFromReportDesignerPanel.Bookmark
                                Case "No0"      'This is a number that must not be 0
                                    ' IsNumeric runs first, and OrElse skips the conversion when
                                    ' it is False, so text such as abc gives the cannot be 0
                                    ' message instead of an exception. Text 0.4 is numeric but
                                    ' converts to 0 and is rejected, while 0.6 converts to 1 and
                                    ' passes. Numeric text beyond the Integer range throws from
                                    ' this test, which sits outside any Try, so that exception
                                    ' leaves the function.
                                    If Not IsNumeric(CurrentFieldFromReportDesignerPanel.Text) OrElse CType(CurrentFieldFromReportDesignerPanel.Text, Integer) = 0 Then
                                        ' Each message starts with a line break, so the final box
                                        ' lists one failure per line after a leading blank line.
                                        ' The control Name, not the item's ControlName, identifies
                                        ' the field.
                                        strMessage &= vbCrLf & "Advanced report field " & CurrentFieldFromReportDesignerPanel.Name & " cannot be 0"
                                        ' A rule failure stops the final save but not the scan, so
                                        ' later fields are still checked and their messages still
                                        ' collected.
                                        boolAllGood = False
                                    Else
                                        'We save the value from the data entry into the data object
                                        Try
                                            'logging
                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                ' This is the same log-before-assign order as the
                                                ' unvalidated path. It is reached only after the
                                                ' text passed the No0 test, so the conversion here
                                                ' sees numeric text within the tested range.
                                                If AdvancedReportDataList(ChangedILMADataIndex).ARInteger <> CInt(CurrentFieldFromReportDesignerPanel.Text) Then
                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARInteger.ToString, CType(CurrentFieldFromReportDesignerPanel.Text, Integer).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                    SQLLogItem.UpdateNew(False, "")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            'Oh well
                                        End Try
                                        Try
                                            ' Stores the same rounded whole number the rule just
                                            ' tested. Example: text 7 sets ARInteger to 7, and
                                            ' text 2.9 sets it to 3.
                                            AdvancedReportDataList(ChangedILMADataIndex).ARInteger = CType(CurrentFieldFromReportDesignerPanel.Text, Integer)
                                        Catch ex As Exception
                                            ' The field already passed IsNumeric and its
                                            ' conversion, so this Catch covers only errors from
                                            ' the item's setter. It marks the save as failed
                                            ' without a message.
                                            boolAllGood = False
                                        End Try
                                    End If
                                ' Ab0 is stricter than No0 because it also rejects negatives.
                                Case "Ab0"      'This is a number that must be greater than 0
                                    ' Example: -3 is numeric and converts to -3, and -3 <= 0 gives
                                    ' the must be greater than 0 message. Text 0.4 converts to 0
                                    ' and is rejected as well. Non-numeric text is reported with
                                    ' the same message rather than a separate one.
                                    If Not IsNumeric(CurrentFieldFromReportDesignerPanel.Text) OrElse CType(CurrentFieldFromReportDesignerPanel.Text, Integer) <= 0 Then
                                        ' Uses the same message layout as No0. Only the wording
                                        ' differs, so the user can tell which rule refused the
                                        ' value.
                                        strMessage &= vbCrLf & "Advanced report field " & CurrentFieldFromReportDesignerPanel.Name & " must be greater than 0"
                                        boolAllGood = False
                                    Else
                                        'We save the value from the data entry into the data object
                                        Try
                                            'logging
                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                ' A log entry is written only when the accepted
                                                ' value differs from the stored ARInteger. Saving an
                                                ' unchanged report again therefore writes no log
                                                ' entries for this field.
                                                If AdvancedReportDataList(ChangedILMADataIndex).ARInteger <> CInt(CurrentFieldFromReportDesignerPanel.Text) Then
                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARInteger.ToString, CType(CurrentFieldFromReportDesignerPanel.Text, Integer).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                    SQLLogItem.UpdateNew(False, "")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            'Oh well
                                        End Try
                                        Try
                                            ' Reached only for whole numbers of at least 1 after
                                            ' rounding. Example: text 0.6 stores 1.
                                            AdvancedReportDataList(ChangedILMADataIndex).ARInteger = CType(CurrentFieldFromReportDesignerPanel.Text, Integer)
                                        Catch ex As Exception
                                            ' A failure is still caught and turned into a silent
                                            ' failed save, matching every other assignment in this
                                            ' function.
                                            boolAllGood = False
                                        End Try
                                    End If
                            End Select
                        End If
                    End If
                ' Follows the same flow as the Integer branch, but the text is converted to
                ' Single, a single-precision floating value. Fractional input such as 2.75 is
                ' therefore kept instead of being rounded.
                Case "Single"
                    'Find the Data object for this control / report field
                    ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CurrentFieldFromReportDesignerPanel.Name)
                    'Save the value from the report to the data list if all is ok - the value from the report is always positive
                    If ChangedILMADataIndex <> -1 Then
                        ' An empty Bookmark again means no rule: the value is logged if changed
                        ' and then stored.
                        If CurrentFieldFromReportDesignerPanel.Bookmark = "" Then
                            'No validation is required here
                            'We save the value from the data entry into the data object
                            Try
                                'logging
                                If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                    ' Compares Single values for equality. Text that converts to
                                    ' the same Single as the stored value, such as 2.50 against a
                                    ' stored 2.5, counts as unchanged and is not logged.
                                    If AdvancedReportDataList(ChangedILMADataIndex).ARSingle <> CType(CurrentFieldFromReportDesignerPanel.Text, Single) Then
                                        ' Old and new values are logged through Single.ToString.
                                        ' The logged new value is the converted number, not the
                                        ' raw text, so 2.50 is logged as it prints after
                                        ' conversion.
                                        Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARSingle.ToString, CType(CurrentFieldFromReportDesignerPanel.Text, Single).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                        SQLLogItem.UpdateNew(False, "")
                                    End If
                                End If
                            Catch ex As Exception
                                'Oh well
                            End Try
                            Try
                                ' Empty or non-numeric text throws an invalid cast, which is
                                ' caught below. In that case nothing is stored for the item.
                                AdvancedReportDataList(ChangedILMADataIndex).ARSingle = CType(CurrentFieldFromReportDesignerPanel.Text, Single)
                            Catch ex As Exception
                                ' Marks the save as failed without a message, as in the Integer
                                ' branch.
                                boolAllGood = False
                            End Try
                        Else
                            ' As with integers, only No0 and Ab0 are recognised. Any other
                            ' Bookmark leaves the Single item untouched.
                            Select Case CurrentFieldFromReportDesignerPanel.Bookmark
                                Case "No0"      'This is a number that must not be 0
                                    ' Example: 0.0 is numeric and equals 0, so it is rejected with
                                    ' cannot be 0. Text 0.001 passes and is stored as a Single.
                                    ' Negative values such as -4.5 pass this rule.
                                    If Not IsNumeric(CurrentFieldFromReportDesignerPanel.Text) OrElse CType(CurrentFieldFromReportDesignerPanel.Text, Single) = 0 Then
                                        strMessage &= vbCrLf & "Advanced report field " & CurrentFieldFromReportDesignerPanel.Name & " cannot be 0"
                                        boolAllGood = False
                                    Else
                                        'We save the value from the data entry into the data object
                                        Try
                                            'logging
                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                If AdvancedReportDataList(ChangedILMADataIndex).ARSingle <> CType(CurrentFieldFromReportDesignerPanel.Text, Single) Then
                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARSingle.ToString, CType(CurrentFieldFromReportDesignerPanel.Text, Single).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                    SQLLogItem.UpdateNew(False, "")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            'Oh well
                                        End Try
                                        Try
                                            ' Stores the value that just passed the No0 test. Its
                                            ' old value was already logged above if it differed.
                                            AdvancedReportDataList(ChangedILMADataIndex).ARSingle = CType(CurrentFieldFromReportDesignerPanel.Text, Single)
                                        Catch ex As Exception
                                            boolAllGood = False
                                        End Try
                                    End If
                                Case "Ab0"      'This is a number that must be greater than 0
                                    ' Unlike No0, this rule also refuses negatives. Example: -1.5
                                    ' gives must be greater than 0, and 0.25 passes and is stored.
                                    If Not IsNumeric(CurrentFieldFromReportDesignerPanel.Text) OrElse CType(CurrentFieldFromReportDesignerPanel.Text, Single) <= 0 Then
                                        strMessage &= vbCrLf & "Advanced report field " & CurrentFieldFromReportDesignerPanel.Name & " must be greater than 0"
                                        boolAllGood = False
                                    Else
                                        'We save the value from the data entry into the data object
                                        Try
                                            'logging
                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                If AdvancedReportDataList(ChangedILMADataIndex).ARSingle <> CType(CurrentFieldFromReportDesignerPanel.Text, Single) Then
                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARSingle.ToString, CType(CurrentFieldFromReportDesignerPanel.Text, Single).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                    SQLLogItem.UpdateNew(False, "")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            'Oh well
                                        End Try
                                        Try
                                            ' Reached only for positive Single values, so the
                                            ' stored ARSingle is always above 0 for fields that
                                            ' carry this rule.
                                            AdvancedReportDataList(ChangedILMADataIndex).ARSingle = CType(CurrentFieldFromReportDesignerPanel.Text, Single)
                                        Catch ex As Exception
                                            boolAllGood = False
                                        End Try
                                    End If
                            End Select
                        End If
                    End If
                ' Follows the same flow with double-precision conversion. VB's string-to-Double
                ' rules read the text with the current culture's number format, so the same text
                ' can convert differently on machines with different decimal separators.
                Case "Double"
                    'Find the Data object for this control / report field
                    ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CurrentFieldFromReportDesignerPanel.Name)
                    'Save the value from the report to the data list if all is ok - the value from the report is always positive
                    If ChangedILMADataIndex <> -1 Then
                        If CurrentFieldFromReportDesignerPanel.Bookmark = "" Then
                            'No validation is required here
                            'We save the value from the data entry into the data object
                            Try
                                'logging
                                If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                    ' An exact Double comparison decides whether a log entry is
                                    ' written. Both old and new values are logged through
                                    ' Double.ToString.
                                    If AdvancedReportDataList(ChangedILMADataIndex).ARDouble <> CType(CurrentFieldFromReportDesignerPanel.Text, Double) Then
                                        Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDouble.ToString, CType(CurrentFieldFromReportDesignerPanel.Text, Double).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                        SQLLogItem.UpdateNew(False, "")
                                    End If
                                End If
                            Catch ex As Exception
                                'Oh well
                            End Try
                            Try
                                ' Stores the converted Double. Example: text 12.125 stores 12.125
                                ' exactly, and empty text throws and is caught below.
                                AdvancedReportDataList(ChangedILMADataIndex).ARDouble = CType(CurrentFieldFromReportDesignerPanel.Text, Double)
                            Catch ex As Exception
                                ' Silent failure again: boolAllGood goes False, but strMessage
                                ' gets no text for this field.
                                boolAllGood = False
                            End Try
                        Else      'This field has a bookmark so validate it
                            ' Only No0 and Ab0 are handled. A field with any other Bookmark keeps
                            ' its previous ARDouble.
                            Select Case CurrentFieldFromReportDesignerPanel.Bookmark
                                Case "No0"      'This is a number that must not be 0
                                    ' Example: 0 and 0.0 both equal 0 and are rejected. Text
                                    ' 0.000001 is numeric and not zero, so it passes. A
                                    ' non-numeric entry also yields cannot be 0, because IsNumeric
                                    ' fails first.
                                    If Not IsNumeric(CurrentFieldFromReportDesignerPanel.Text) OrElse CType(CurrentFieldFromReportDesignerPanel.Text, Double) = 0 Then
                                        strMessage &= vbCrLf & "Advanced report field " & CurrentFieldFromReportDesignerPanel.Name & " cannot be 0"
                                        boolAllGood = False
                                    Else
                                        'We save the value from the data entry into the data object
                                        Try
                                            'logging
                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                If AdvancedReportDataList(ChangedILMADataIndex).ARDouble <> CType(CurrentFieldFromReportDesignerPanel.Text, Double) Then
                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDouble.ToString, CType(CurrentFieldFromReportDesignerPanel.Text, Double).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                    SQLLogItem.UpdateNew(False, "")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            'Oh well
                                        End Try
                                        Try
                                            ' Stores the Double that passed the No0 test, after
                                            ' any change was logged with the previous value.
                                            AdvancedReportDataList(ChangedILMADataIndex).ARDouble = CType(CurrentFieldFromReportDesignerPanel.Text, Double)
                                        Catch ex As Exception
                                            boolAllGood = False
                                        End Try
                                    End If
                                Case "Ab0"      'This is a number that must be greater than 0
                                    ' Example: -0.5 and 0 both fail with must be greater than 0,
                                    ' and 0.5 passes.
                                    If Not IsNumeric(CurrentFieldFromReportDesignerPanel.Text) OrElse CType(CurrentFieldFromReportDesignerPanel.Text, Double) <= 0 Then
                                        strMessage &= vbCrLf & "Advanced report field " & CurrentFieldFromReportDesignerPanel.Name & " must be greater than 0"
                                        boolAllGood = False
                                    Else
                                        'We save the value from the data entry into the data object
                                        Try
                                            'logging
                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                If AdvancedReportDataList(ChangedILMADataIndex).ARDouble <> CType(CurrentFieldFromReportDesignerPanel.Text, Double) Then
                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDouble.ToString, CType(CurrentFieldFromReportDesignerPanel.Text, Double).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                    SQLLogItem.UpdateNew(False, "")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            'Oh well
                                        End Try
                                        Try
                                            ' Reached only for values above 0. The stored ARDouble
                                            ' therefore keeps the rule that fields marked Ab0 hold
                                            ' positive numbers.
                                            AdvancedReportDataList(ChangedILMADataIndex).ARDouble = CType(CurrentFieldFromReportDesignerPanel.Text, Double)
                                        Catch ex As Exception
                                            boolAllGood = False
                                        End Try
                                    End If
                            End Select
                        End If
                    End If
                ' The text is stored as typed, with no trimming or conversion. A field holding
                ' only spaces is kept as spaces and counts as non-empty.
                Case "String"
                    'Find the Data object for this control / report field
                    ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CurrentFieldFromReportDesignerPanel.Name)
                    'Save the value from the report to the data list if all is ok - the value from the report is always positive
                    If ChangedILMADataIndex <> -1 Then
                        If CurrentFieldFromReportDesignerPanel.Bookmark = "" Then
                            'No validation is required here
                            'We save the value from the data entry into the data object
                            Try
                                'logging
                                If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                    ' VB's <> on strings treats Nothing and an empty string as
                                    ' equal, so an unset ARString with an empty field logs
                                    ' nothing. When ARString is Nothing and the field has text,
                                    ' ARString.ToString on the next line throws. The Catch
                                    ' swallows it, and no log entry is written for that change.
                                    If AdvancedReportDataList(ChangedILMADataIndex).ARString <> CurrentFieldFromReportDesignerPanel.Text Then
                                        ' The new value is logged as the raw Text. There is no
                                        ' conversion step to round or reformat it.
                                        Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARString.ToString, CurrentFieldFromReportDesignerPanel.Text, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                        SQLLogItem.UpdateNew(False, "")
                                    End If
                                End If
                            Catch ex As Exception
                                'Oh well
                            End Try
                            Try
                                ' No conversion is involved, so the Text is stored verbatim,
                                ' including leading zeros such as 007 and any surrounding spaces.
                                AdvancedReportDataList(ChangedILMADataIndex).ARString = CurrentFieldFromReportDesignerPanel.Text
                            Catch ex As Exception
                                boolAllGood = False
                            End Try
                        Else      'This string has a bookmark so validate it
                            Select Case CurrentFieldFromReportDesignerPanel.Bookmark
                                ' NoEmpty is the only string rule. A String field with any other
                                ' Bookmark matches no case, and its value is neither checked nor
                                ' copied.
                                Case "NoEmpty"      'This is a string that must not be empty
                                    ' The test compares only against the empty string. A single
                                    ' space passes, and so does any whitespace-only text.
                                    If CurrentFieldFromReportDesignerPanel.Text = "" Then
                                        strMessage &= vbCrLf & "Advanced report field " & CurrentFieldFromReportDesignerPanel.Name & " cannot be empty"
                                        boolAllGood = False
                                    Else
                                        'We save the value from the data entry into the data object
                                        Try
                                            'logging
                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                ' The same Nothing-versus-empty behaviour applies
                                                ' here. After NoEmpty has passed, the field text is
                                                ' never empty, so a Nothing ARString always counts
                                                ' as different.
                                                If AdvancedReportDataList(ChangedILMADataIndex).ARString <> CurrentFieldFromReportDesignerPanel.Text Then
                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARString.ToString, CurrentFieldFromReportDesignerPanel.Text, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                    SQLLogItem.UpdateNew(False, "")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            'Oh well
                                        End Try
                                        Try
                                            ' Stores the non-empty text that passed the rule. The
                                            ' log entry, if any, was written just before with the
                                            ' previous value.
                                            AdvancedReportDataList(ChangedILMADataIndex).ARString = CurrentFieldFromReportDesignerPanel.Text
                                        Catch ex As Exception
                                            boolAllGood = False
                                        End Try
                                    End If
                            End Select
                        End If
                    End If
                ' Date fields have no Bookmark rules, so any Bookmark is ignored and the text is
                ' always converted and stored. VB's string-to-Date conversion reads the text in
                ' the current culture's date format, so a day-month text can be read as month-day
                ' on a different system.
                Case "Date"
                    'Find the Data object for this control / report field
                    ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CurrentFieldFromReportDesignerPanel.Name)
                    'Save the value from the report to the data list if all is ok - the value from the report is always positive
                    If ChangedILMADataIndex <> -1 Then
                        'No validation is required here
                        'We save the value from the data entry into the data object
                        Try
                            'logging
                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                ' Empty or unparseable text throws inside this Try, and the Catch
                                ' swallows it, so no log entry is written. The assignment below
                                ' then fails too and marks the save as failed without a message.
                                If AdvancedReportDataList(ChangedILMADataIndex).ARDate <> CType(CurrentFieldFromReportDesignerPanel.Text, Date) Then
                                    ' The old and new dates are logged through Date.ToString,
                                    ' which includes the time part as well as the date.
                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDate.ToString, CType(CurrentFieldFromReportDesignerPanel.Text, Date).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                    SQLLogItem.UpdateNew(False, "")
                                End If
                            End If
                        Catch ex As Exception
                            'Oh well
                        End Try
                        Try
                            ' Stores the converted Date, including any time part the text carried.
                            ' Text with only a date gives midnight.
                            AdvancedReportDataList(ChangedILMADataIndex).ARDate = CType(CurrentFieldFromReportDesignerPanel.Text, Date)
                        Catch ex As Exception
                            ' An empty date field therefore blocks the whole save, with no message
                            ' unless another field also failed a rule.
                            boolAllGood = False
                        End Try
                    End If
                ' The control is cast to XRCheckBox and its Checked state is used; the Text is not
                ' read. A control tagged Bit that is not an XRCheckBox throws an invalid cast. The
                ' logging Try swallows it, and the assignment Try turns it into a silent failure.
                Case "Bit"
                    'Find the Data object for this control / report field
                    ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CurrentFieldFromReportDesignerPanel.Name)
                    'Save the value from the report to the data list if all is ok - the value from the report is always positive
                    If ChangedILMADataIndex <> -1 Then
                        'No validation is required here
                        'We save the value from the data entry into the data object
                        Try
                            'logging
                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                ' The Checked state is compared directly with the stored ARBit.
                                ' Ticking and then unticking a box before saving leaves them
                                ' equal, so nothing is logged.
                                If AdvancedReportDataList(ChangedILMADataIndex).ARBit <> CType(CurrentFieldFromReportDesignerPanel, XRCheckBox).Checked Then
                                    ' Both values are logged as Boolean text, so an entry reads as
                                    ' a change between True and False.
                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARBit.ToString, CType(CurrentFieldFromReportDesignerPanel, XRCheckBox).Checked.ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                    SQLLogItem.UpdateNew(False, "")
                                End If
                            End If
                        Catch ex As Exception
                            'Oh well
                        End Try
                        Try
                            ' Band-level checkboxes are stored individually and take no part in
                            ' any group check. Only checkboxes inside a Container are grouped.
                            AdvancedReportDataList(ChangedILMADataIndex).ARBit = CType(CurrentFieldFromReportDesignerPanel, XRCheckBox).Checked
                        Catch ex As Exception
                            ' Fails silently when the control cannot be cast, leaving the item's
                            ' previous ARBit in place.
                            boolAllGood = False
                        End Try
                    End If
                ' A Container control is walked one level deep. Each child is dispatched on its
                ' own Tag with the same rules as the band's top-level fields. Container and Table
                ' tags inside it are not handled, and checkboxes in it also feed the group check
                ' made after the loop.
                Case "Container"
                    'We will loop through each control inside a container and save that based on the container name
                    Dim GroupID As String = ""
                    ' GroupID above keeps the last non-empty group ID met among the children. This
                    ' flag becomes True as soon as any grouped checkbox in the container is
                    ' ticked, whatever its group, and is never reset inside the loop.
                    Dim Checked As Boolean = False
                    ' Holds the single message raised when a group has no selection. It is filled
                    ' only when an unticked checkbox carrying Bookmark Checked is met, so groups
                    ' without such a marker are never reported.
                    Dim PostValidationMessage As String = ""
                    ' Children are visited in their Controls order. The group state gathered here
                    ' is read only after the whole container is done, so the order of checkboxes
                    ' within one group does not change whether the check fails.
                    For Each CC As XRControl In CurrentFieldFromReportDesignerPanel.Controls
                        'Put this one into a variable
                        Select Case CC.Tag.ToString
                            ' Child integer fields follow the top-level Integer rules exactly. The
                            ' data item is found by the child's own Name, not the container's.
                            Case "Integer"
                                'Find the Data object for this control / report field
                                ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CC.Name)
                                'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                If ChangedILMADataIndex <> -1 Then
                                    ' An empty Bookmark on a child means no rule, as at band
                                    ' level.
                                    If CC.Bookmark = "" Then
                                        'No validation is required here
                                        'We save the value from the data entry into the data object
                                        Try
                                            'logging
                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                ' This comparison decides whether a log entry is
                                                ' written. Non-numeric child text throws here, the
                                                ' Catch swallows it, and the field is not logged.
                                                If AdvancedReportDataList(ChangedILMADataIndex).ARInteger <> CType(CC.Text, Integer) Then
                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARInteger.ToString, CType(CC.Text, Integer).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                    SQLLogItem.UpdateNew(False, "")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            'Oh well
                                        End Try
                                        Try
                                            ' Stores the rounded whole number on the child's data
                                            ' item. Empty text throws and is caught just below.
                                            AdvancedReportDataList(ChangedILMADataIndex).ARInteger = CType(CC.Text, Integer)
                                        Catch ex As Exception
                                            ' A child's conversion failure fails the whole save,
                                            ' yet the other children and the rest of the band are
                                            ' still processed.
                                            boolAllGood = False
                                        End Try
                                    Else      'We have a bookmark so we will validate the field
                                        ' No0 and Ab0 are the only rules. Other Bookmarks skip
                                        ' both the check and the copy, as at band level.
                                        Select Case CC.Bookmark
                                            Case "No0"      'This is a number that must not be 0
                                                ' Example inside a container: a child with Bookmark
                                                ' No0 and text 0 adds cannot be 0 with the child's
                                                ' Name and stops the final save. The other children
                                                ' are still processed and copied into memory.
                                                If Not IsNumeric(CC.Text) OrElse CType(CC.Text, Integer) = 0 Then
                                                    strMessage &= vbCrLf & "Advanced report field " & CC.Name & " cannot be 0"
                                                    boolAllGood = False
                                                Else
                                                    'We save the value from the data entry into the data object
                                                    Try
                                                        'logging
                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARInteger <> CType(CC.Text, Integer) Then
                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARInteger.ToString, CType(CC.Text, Integer).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                SQLLogItem.UpdateNew(False, "")
                                                            End If
                                                        End If
                                                    Catch ex As Exception
                                                        'Oh well
                                                    End Try
                                                    Try
                                                        ' Stores the child's accepted whole number after the
                                                        ' log step above.
                                                        AdvancedReportDataList(ChangedILMADataIndex).ARInteger = CType(CC.Text, Integer)
                                                    Catch ex As Exception
                                                        boolAllGood = False
                                                    End Try
                                                End If
                                            Case "Ab0"      'This is a number that must be greater than 0
                                                ' Non-numeric text, zero and negatives are all
                                                ' refused. Text 0.4 is refused too, because it
                                                ' rounds to 0.
                                                If Not IsNumeric(CC.Text) OrElse CType(CC.Text, Integer) <= 0 Then
                                                    strMessage &= vbCrLf & "Advanced report field " & CC.Name & " must be greater than 0"
                                                    boolAllGood = False
                                                Else
                                                    'We save the value from the data entry into the data object
                                                    Try
                                                        'logging
                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARInteger <> CType(CC.Text, Integer) Then
                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARInteger.ToString, CType(CC.Text, Integer).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                SQLLogItem.UpdateNew(False, "")
                                                            End If
                                                        End If
                                                    Catch ex As Exception
                                                        'Oh well
                                                    End Try
                                                    Try
                                                        ' Reached only for whole numbers of at least 1.
                                                        AdvancedReportDataList(ChangedILMADataIndex).ARInteger = CType(CC.Text, Integer)
                                                    Catch ex As Exception
                                                        boolAllGood = False
                                                    End Try
                                                End If
                                        End Select
                                    End If
                                End If
                            ' Child single-precision fields follow the top-level Single rules.
                            ' Fractional text is kept, and empty text fails silently.
                            Case "Single"
                                'Find the Data object for this control / report field
                                ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CC.Name)
                                'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                If ChangedILMADataIndex <> -1 Then
                                    If CC.Bookmark = "" Then
                                        'No validation is required here
                                        'We save the value from the data entry into the data object
                                        Try
                                            'logging
                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                ' Equal Single values are not logged, so a child
                                                ' re-entered with the same number writes no entry.
                                                If AdvancedReportDataList(ChangedILMADataIndex).ARSingle <> CType(CC.Text, Single) Then
                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARSingle.ToString, CType(CC.Text, Single).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                    SQLLogItem.UpdateNew(False, "")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            'Oh well
                                        End Try
                                        Try
                                            ' Stores the converted Single on the child's item.
                                            AdvancedReportDataList(ChangedILMADataIndex).ARSingle = CType(CC.Text, Single)
                                        Catch ex As Exception
                                            boolAllGood = False
                                        End Try
                                    Else
                                        ' Only No0 and Ab0 are recognised for child Single fields.
                                        Select Case CC.Bookmark
                                            Case "No0"      'This is a number that must not be 0
                                                ' Example: 0.0 is refused, while -2.5 and 0.1 both
                                                ' pass this rule.
                                                If Not IsNumeric(CC.Text) OrElse CType(CC.Text, Single) = 0 Then
                                                    strMessage &= vbCrLf & "Advanced report field " & CC.Name & " cannot be 0"
                                                    boolAllGood = False
                                                Else
                                                    'We save the value from the data entry into the data object
                                                    Try
                                                        'logging
                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARSingle <> CType(CC.Text, Single) Then
                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARSingle.ToString, CType(CC.Text, Single).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                SQLLogItem.UpdateNew(False, "")
                                                            End If
                                                        End If
                                                    Catch ex As Exception
                                                        'Oh well
                                                    End Try
                                                    Try
                                                        ' Stores the non-zero value once the No0 test has
                                                        ' passed.
                                                        AdvancedReportDataList(ChangedILMADataIndex).ARSingle = CType(CC.Text, Single)
                                                    Catch ex As Exception
                                                        boolAllGood = False
                                                    End Try
                                                End If
                                            Case "Ab0"      'This is a number that must be greater than 0
                                                ' Example: -2.5 and 0 are refused with must be
                                                ' greater than 0, and 0.1 passes.
                                                If Not IsNumeric(CC.Text) OrElse CType(CC.Text, Single) <= 0 Then
                                                    strMessage &= vbCrLf & "Advanced report field " & CC.Name & " must be greater than 0"
                                                    boolAllGood = False
                                                Else
                                                    'We save the value from the data entry into the data object
                                                    Try
                                                        'logging
                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARSingle <> CType(CC.Text, Single) Then
                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARSingle.ToString, CType(CC.Text, Single).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                SQLLogItem.UpdateNew(False, "")
                                                            End If
                                                        End If
                                                    Catch ex As Exception
                                                        'Oh well
                                                    End Try
                                                    Try
                                                        ' Reached only for positive values.
                                                        AdvancedReportDataList(ChangedILMADataIndex).ARSingle = CType(CC.Text, Single)
                                                    Catch ex As Exception
                                                        boolAllGood = False
                                                    End Try
                                                End If
                                        End Select
                                    End If
                                End If
                            ' Child double-precision fields follow the top-level Double rules,
                            ' with the same culture-dependent reading of the text.
                            Case "Double"
                                'Find the Data object for this control / report field
                                ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CC.Name)
                                'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                If ChangedILMADataIndex <> -1 Then
                                    If CC.Bookmark = "" Then
                                        'No validation is required here
                                        'We save the value from the data entry into the data object
                                        Try
                                            'logging
                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                ' Exact Double equality decides whether the change
                                                ' is logged.
                                                If AdvancedReportDataList(ChangedILMADataIndex).ARDouble <> CType(CC.Text, Double) Then
                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDouble.ToString, CType(CC.Text, Double).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                    SQLLogItem.UpdateNew(False, "")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            'Oh well
                                        End Try
                                        Try
                                            ' Stores the converted Double on the child's item.
                                            ' Failures are caught below without a message.
                                            AdvancedReportDataList(ChangedILMADataIndex).ARDouble = CType(CC.Text, Double)
                                        Catch ex As Exception
                                            boolAllGood = False
                                        End Try
                                    Else      'This field has a bookmark so validate it
                                        ' Only No0 and Ab0 are recognised for child Double fields.
                                        ' Other Bookmarks leave the item unchanged.
                                        Select Case CC.Bookmark
                                            Case "No0"      'This is a number that must not be 0
                                                ' Example: 0 is refused, and -0.75 and 3.5 pass.
                                                If Not IsNumeric(CC.Text) OrElse CType(CC.Text, Double) = 0 Then
                                                    strMessage &= vbCrLf & "Advanced report field " & CC.Name & " cannot be 0"
                                                    boolAllGood = False
                                                Else
                                                    'We save the value from the data entry into the data object
                                                    Try
                                                        'logging
                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARDouble <> CType(CC.Text, Double) Then
                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDouble.ToString, CType(CC.Text, Double).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                SQLLogItem.UpdateNew(False, "")
                                                            End If
                                                        End If
                                                    Catch ex As Exception
                                                        'Oh well
                                                    End Try
                                                    Try
                                                        ' Stores the accepted non-zero Double.
                                                        AdvancedReportDataList(ChangedILMADataIndex).ARDouble = CType(CC.Text, Double)
                                                    Catch ex As Exception
                                                        boolAllGood = False
                                                    End Try
                                                End If
                                            Case "Ab0"      'This is a number that must be greater than 0
                                                ' Example: -0.75 and 0 are refused, and 3.5 passes.
                                                If Not IsNumeric(CC.Text) OrElse CType(CC.Text, Double) <= 0 Then
                                                    strMessage &= vbCrLf & "Advanced report field " & CC.Name & " must be greater than 0"
                                                    boolAllGood = False
                                                Else
                                                    'We save the value from the data entry into the data object
                                                    Try
                                                        'logging
                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARDouble <> CType(CC.Text, Double) Then
                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDouble.ToString, CType(CC.Text, Double).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                SQLLogItem.UpdateNew(False, "")
                                                            End If
                                                        End If
                                                    Catch ex As Exception
                                                        'Oh well
                                                    End Try
                                                    Try
                                                        ' Reached only for positive values.
                                                        AdvancedReportDataList(ChangedILMADataIndex).ARDouble = CType(CC.Text, Double)
                                                    Catch ex As Exception
                                                        boolAllGood = False
                                                    End Try
                                                End If
                                        End Select
                                    End If
                                End If
                            ' Child text fields follow the top-level String rules and are stored
                            ' verbatim.
                            Case "String"
                                'Find the Data object for this control / report field
                                ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CC.Name)
                                'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                If ChangedILMADataIndex <> -1 Then
                                    If CC.Bookmark = "" Then
                                        'No validation is required here
                                        'We save the value from the data entry into the data object
                                        Try
                                            'logging
                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                ' Nothing and empty compare equal here. A Nothing
                                                ' ARString with text present makes ToString throw on
                                                ' the next line, and that log entry is skipped.
                                                If AdvancedReportDataList(ChangedILMADataIndex).ARString <> CC.Text Then
                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARString.ToString, CC.Text, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                    SQLLogItem.UpdateNew(False, "")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            'Oh well
                                        End Try
                                        Try
                                            ' Stores the child's text unchanged.
                                            AdvancedReportDataList(ChangedILMADataIndex).ARString = CC.Text
                                        Catch ex As Exception
                                            boolAllGood = False
                                        End Try
                                    Else      'This string has a bookmark so validate it
                                        ' NoEmpty is the only string rule. Other Bookmarks leave
                                        ' the child's item untouched.
                                        Select Case CC.Bookmark
                                            Case "NoEmpty"      'This is a string that must not be empty
                                                ' Only a truly empty text fails. Spaces pass and are
                                                ' stored as spaces.
                                                If CC.Text = "" Then
                                                    strMessage &= vbCrLf & "Advanced report field " & CC.Name & " cannot be empty"
                                                    boolAllGood = False
                                                Else
                                                    'We save the value from the data entry into the data object
                                                    Try
                                                        'logging
                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARString <> CC.Text Then
                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARString.ToString, CC.Text, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                SQLLogItem.UpdateNew(False, "")
                                                            End If
                                                        End If
                                                    Catch ex As Exception
                                                        'Oh well
                                                    End Try
                                                    Try
                                                        ' Stores the non-empty text after logging any
                                                        ' change.
                                                        AdvancedReportDataList(ChangedILMADataIndex).ARString = CC.Text
                                                    Catch ex As Exception
                                                        boolAllGood = False
                                                    End Try
                                                End If
                                        End Select
                                    End If
                                End If
                            ' Child date fields have no rules and always go through the
                            ' culture-dependent Date conversion.
                            Case "Date"
                                'Find the Data object for this control / report field
                                ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CC.Name)
                                'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                If ChangedILMADataIndex <> -1 Then
                                    'No validation is required here
                                    'We save the value from the data entry into the data object
                                    Try
                                        'logging
                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                            ' Unparseable child dates throw inside this Try, and
                                            ' the Catch swallows it, so nothing is logged for
                                            ' them.
                                            If AdvancedReportDataList(ChangedILMADataIndex).ARDate <> CType(CC.Text, Date) Then
                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDate.ToString, CType(CC.Text, Date).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                SQLLogItem.UpdateNew(False, "")
                                            End If
                                        End If
                                    Catch ex As Exception
                                        'Oh well
                                    End Try
                                    Try
                                        ' Stores the converted Date. An empty or invalid text
                                        ' fails the save without a message.
                                        AdvancedReportDataList(ChangedILMADataIndex).ARDate = CType(CC.Text, Date)
                                    Catch ex As Exception
                                        boolAllGood = False
                                    End Try
                                End If
                            ' Besides being stored like any Bit field, a child checkbox takes part
                            ' in a group check through EditOptions.GroupID, which links XRCheckBox
                            ' controls into one set of options. The group bookkeeping sits inside
                            ' the index test, so a checkbox with no data item counts neither as a
                            ' selection nor as a marker.
                            Case "Bit"
                                'Find the Data object for this control / report field
                                ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CC.Name)
                                'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                If ChangedILMADataIndex <> -1 Then
                                    'If this check is part of a group and next to an option, then we get the group ID and set the bit for the group to false
                                    If CType(CC, XRCheckBox).EditOptions.GroupID <> "" Then
                                        ' Overwritten by each grouped checkbox, so after the loop
                                        ' it holds the ID of the last grouped checkbox visited.
                                        ' The final test only needs it to be non-empty.
                                        GroupID = CType(CC, XRCheckBox).EditOptions.GroupID
                                        ' A ticked checkbox in any group satisfies the whole
                                        ' container. Example: group A with nothing ticked and
                                        ' group B with one tick gives Checked True, so no message
                                        ' is raised for A.
                                        If CType(CC, XRCheckBox).Checked = True Then
                                            Checked = True
                                        Else     'We check the bookmark to see if it is the check that identifies the root xrcheckbox for the group
                                            ' Only an unticked checkbox whose Bookmark is Checked
                                            ' arms the message, using the GroupID it carries.
                                            ' Example: a group whose ID is Size with nothing
                                            ' ticked yields Size - nothing selected. If the marker
                                            ' itself is ticked, the branch above sets Checked
                                            ' instead and nothing is armed.
                                            If CType(CC, XRCheckBox).Bookmark = "Checked" Then PostValidationMessage = GroupID & " - nothing selected"
                                        End If
                                    End If
                                    'No validation is required here
                                    'We save the value from the data entry into the data object
                                    Try
                                        'logging
                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                            ' Grouped checkboxes are still logged and stored one
                                            ' by one. The group check adds a rule but does not
                                            ' replace per-box storage.
                                            If AdvancedReportDataList(ChangedILMADataIndex).ARBit <> CType(CC, XRCheckBox).Checked Then
                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARBit.ToString, CType(CC, XRCheckBox).Checked.ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                SQLLogItem.UpdateNew(False, "")
                                            End If
                                        End If
                                    Catch ex As Exception
                                        'Oh well
                                    End Try
                                    Try
                                        ' Each checkbox's own state is stored, so a group ends up
                                        ' with one True item per ticked box.
                                        AdvancedReportDataList(ChangedILMADataIndex).ARBit = CType(CC, XRCheckBox).Checked
                                    Catch ex As Exception
                                        boolAllGood = False
                                    End Try
                                End If
                        End Select
                    Next

                    'Now we do the checks on the radio button group
                    If GroupID <> "" And Checked = False And PostValidationMessage <> "" Then
                        ' All three conditions are needed: a group was seen, no grouped checkbox
                        ' was ticked, and a marker armed the message. The message is added once
                        ' per container, even if several groups were empty.
                        strMessage &= vbCrLf & PostValidationMessage
                        ' An empty group fails the save just like a refused field, and its message
                        ' appears in the same box.
                        boolAllGood = False
                    End If
                ' Each row of the table is visited by index, and each cell in the row is
                ' dispatched on its Tag. Cells use the same per-type rules, and a cell tagged
                ' Container is walked one more level through its own Controls. The control must be
                ' an XRTable, because the TryCast result is used without a check. A table with no
                ' rows runs no iterations.
                Case "Table"
                    'We will go through each row and column and find the container id
                    For r = 0 To CType(TryCast(CurrentFieldFromReportDesignerPanel, XRTable).Rows, XRTableRowCollection).Count - 1
                        ' Enumerating a row yields its child controls, which are its cells. The
                        ' cell's Name, not the table's, selects the data item.
                        For Each CC As XRControl In TryCast(CurrentFieldFromReportDesignerPanel, XRTable).Rows(r)
                            'Put this one into a variable
                            Select Case CC.Tag.ToString
                                ' Integer cells follow the same rules as band-level Integer
                                ' fields.
                                Case "Integer"
                                    'Find the Data object for this control / report field
                                    ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CC.Name)
                                    'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                    If ChangedILMADataIndex <> -1 Then
                                        If CC.Bookmark = "" Then
                                            'No validation is required here
                                            'We save the value from the data entry into the data object
                                            Try
                                                'logging
                                                If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                    ' The comparison runs before the assignment so the
                                                    ' stored value is still there to be logged as the
                                                    ' old one.
                                                    If AdvancedReportDataList(ChangedILMADataIndex).ARInteger <> CType(CC.Text, Integer) Then
                                                        Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARInteger.ToString, CType(CC.Text, Integer).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                        SQLLogItem.UpdateNew(False, "")
                                                    End If
                                                End If
                                            Catch ex As Exception
                                                'Oh well
                                            End Try
                                            Try
                                                ' Stores the rounded whole number from the cell's
                                                ' text. Empty cells throw and fail silently below.
                                                AdvancedReportDataList(ChangedILMADataIndex).ARInteger = CType(CC.Text, Integer)
                                            Catch ex As Exception
                                                boolAllGood = False
                                            End Try
                                        Else      'We have a bookmark so we will validate the field
                                            ' Only No0 and Ab0 are handled for integer cells.
                                            Select Case CC.Bookmark
                                                Case "No0"      'This is a number that must not be 0
                                                    ' Example: a cell with text 0 is refused with cannot
                                                    ' be 0, and text 0.4 is refused too because it
                                                    ' rounds to 0. Numeric text beyond the Integer range
                                                    ' throws from this test, outside any Try.
                                                    If Not IsNumeric(CC.Text) OrElse CType(CC.Text, Integer) = 0 Then
                                                        strMessage &= vbCrLf & "Advanced report field " & CC.Name & " cannot be 0"
                                                        boolAllGood = False
                                                    Else
                                                        'We save the value from the data entry into the data object
                                                        Try
                                                            'logging
                                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                If AdvancedReportDataList(ChangedILMADataIndex).ARInteger <> CType(CC.Text, Integer) Then
                                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARInteger.ToString, CType(CC.Text, Integer).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                    SQLLogItem.UpdateNew(False, "")
                                                                End If
                                                            End If
                                                        Catch ex As Exception
                                                            'Oh well
                                                        End Try
                                                        Try
                                                            ' Stores the accepted non-zero whole number for the
                                                            ' cell.
                                                            AdvancedReportDataList(ChangedILMADataIndex).ARInteger = CType(CC.Text, Integer)
                                                        Catch ex As Exception
                                                            boolAllGood = False
                                                        End Try
                                                    End If
                                                Case "Ab0"      'This is a number that must be greater than 0
                                                    ' Example: -1 and 0 are refused with must be greater
                                                    ' than 0, and 5 passes and is stored as 5.
                                                    If Not IsNumeric(CC.Text) OrElse CType(CC.Text, Integer) <= 0 Then
                                                        strMessage &= vbCrLf & "Advanced report field " & CC.Name & " must be greater than 0"
                                                        boolAllGood = False
                                                    Else
                                                        'We save the value from the data entry into the data object
                                                        Try
                                                            'logging
                                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                If AdvancedReportDataList(ChangedILMADataIndex).ARInteger <> CType(CC.Text, Integer) Then
                                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARInteger.ToString, CType(CC.Text, Integer).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                    SQLLogItem.UpdateNew(False, "")
                                                                End If
                                                            End If
                                                        Catch ex As Exception
                                                            'Oh well
                                                        End Try
                                                        Try
                                                            ' Reached only for whole numbers of at least 1.
                                                            AdvancedReportDataList(ChangedILMADataIndex).ARInteger = CType(CC.Text, Integer)
                                                        Catch ex As Exception
                                                            boolAllGood = False
                                                        End Try
                                                    End If
                                            End Select
                                        End If
                                    End If
                                ' Single cells follow the band-level Single rules and keep
                                ' fractional input.
                                Case "Single"
                                    'Find the Data object for this control / report field
                                    ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CC.Name)
                                    'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                    If ChangedILMADataIndex <> -1 Then
                                        If CC.Bookmark = "" Then
                                            'No validation is required here
                                            'We save the value from the data entry into the data object
                                            Try
                                                'logging
                                                If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                    ' Equal Single values are not logged.
                                                    If AdvancedReportDataList(ChangedILMADataIndex).ARSingle <> CType(CC.Text, Single) Then
                                                        Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARSingle.ToString, CType(CC.Text, Single).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                        SQLLogItem.UpdateNew(False, "")
                                                    End If
                                                End If
                                            Catch ex As Exception
                                                'Oh well
                                            End Try
                                            Try
                                                ' Stores the converted Single. Empty or non-numeric
                                                ' text fails silently below.
                                                AdvancedReportDataList(ChangedILMADataIndex).ARSingle = CType(CC.Text, Single)
                                            Catch ex As Exception
                                                boolAllGood = False
                                            End Try
                                        Else
                                            ' Only No0 and Ab0 are handled for Single cells.
                                            Select Case CC.Bookmark
                                                Case "No0"      'This is a number that must not be 0
                                                    ' Example: 0 is refused, and -0.5 and 0.5 pass this
                                                    ' rule.
                                                    If Not IsNumeric(CC.Text) OrElse CType(CC.Text, Single) = 0 Then
                                                        strMessage &= vbCrLf & "Advanced report field " & CC.Name & " cannot be 0"
                                                        boolAllGood = False
                                                    Else
                                                        'We save the value from the data entry into the data object
                                                        Try
                                                            'logging
                                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                If AdvancedReportDataList(ChangedILMADataIndex).ARSingle <> CType(CC.Text, Single) Then
                                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARSingle.ToString, CType(CC.Text, Single).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                    SQLLogItem.UpdateNew(False, "")
                                                                End If
                                                            End If
                                                        Catch ex As Exception
                                                            'Oh well
                                                        End Try
                                                        Try
                                                            ' Stores the accepted non-zero Single.
                                                            AdvancedReportDataList(ChangedILMADataIndex).ARSingle = CType(CC.Text, Single)
                                                        Catch ex As Exception
                                                            boolAllGood = False
                                                        End Try
                                                    End If
                                                Case "Ab0"      'This is a number that must be greater than 0
                                                    ' Example: -0.5 and 0 are refused, and 0.5 passes.
                                                    If Not IsNumeric(CC.Text) OrElse CType(CC.Text, Single) <= 0 Then
                                                        strMessage &= vbCrLf & "Advanced report field " & CC.Name & " must be greater than 0"
                                                        boolAllGood = False
                                                    Else
                                                        'We save the value from the data entry into the data object
                                                        Try
                                                            'logging
                                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                If AdvancedReportDataList(ChangedILMADataIndex).ARSingle <> CType(CC.Text, Single) Then
                                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARSingle.ToString, CType(CC.Text, Single).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                    SQLLogItem.UpdateNew(False, "")
                                                                End If
                                                            End If
                                                        Catch ex As Exception
                                                            'Oh well
                                                        End Try
                                                        Try
                                                            ' Reached only for positive values.
                                                            AdvancedReportDataList(ChangedILMADataIndex).ARSingle = CType(CC.Text, Single)
                                                        Catch ex As Exception
                                                            boolAllGood = False
                                                        End Try
                                                    End If
                                            End Select
                                        End If
                                    End If
                                ' Double cells follow the band-level Double rules, with
                                ' culture-dependent number reading.
                                Case "Double"
                                    'Find the Data object for this control / report field
                                    ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CC.Name)
                                    'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                    If ChangedILMADataIndex <> -1 Then
                                        If CC.Bookmark = "" Then
                                            'No validation is required here
                                            'We save the value from the data entry into the data object
                                            Try
                                                'logging
                                                If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                    ' Exact equality on Double decides whether the
                                                    ' change is logged.
                                                    If AdvancedReportDataList(ChangedILMADataIndex).ARDouble <> CType(CC.Text, Double) Then
                                                        Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDouble.ToString, CType(CC.Text, Double).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                        SQLLogItem.UpdateNew(False, "")
                                                    End If
                                                End If
                                            Catch ex As Exception
                                                'Oh well
                                            End Try
                                            Try
                                                ' Stores the converted Double for the cell.
                                                AdvancedReportDataList(ChangedILMADataIndex).ARDouble = CType(CC.Text, Double)
                                            Catch ex As Exception
                                                boolAllGood = False
                                            End Try
                                        Else      'This field has a bookmark so validate it
                                            ' Only No0 and Ab0 are handled for Double cells.
                                            Select Case CC.Bookmark
                                                Case "No0"      'This is a number that must not be 0
                                                    ' Example: 0 is refused, and -10.25 and 10.25 pass.
                                                    If Not IsNumeric(CC.Text) OrElse CType(CC.Text, Double) = 0 Then
                                                        strMessage &= vbCrLf & "Advanced report field " & CC.Name & " cannot be 0"
                                                        boolAllGood = False
                                                    Else
                                                        'We save the value from the data entry into the data object
                                                        Try
                                                            'logging
                                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                If AdvancedReportDataList(ChangedILMADataIndex).ARDouble <> CType(CC.Text, Double) Then
                                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDouble.ToString, CType(CC.Text, Double).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                    SQLLogItem.UpdateNew(False, "")
                                                                End If
                                                            End If
                                                        Catch ex As Exception
                                                            'Oh well
                                                        End Try
                                                        Try
                                                            ' Stores the accepted non-zero Double.
                                                            AdvancedReportDataList(ChangedILMADataIndex).ARDouble = CType(CC.Text, Double)
                                                        Catch ex As Exception
                                                            boolAllGood = False
                                                        End Try
                                                    End If
                                                Case "Ab0"      'This is a number that must be greater than 0
                                                    ' Example: -10.25 and 0 are refused, and 10.25
                                                    ' passes.
                                                    If Not IsNumeric(CC.Text) OrElse CType(CC.Text, Double) <= 0 Then
                                                        strMessage &= vbCrLf & "Advanced report field " & CC.Name & " must be greater than 0"
                                                        boolAllGood = False
                                                    Else
                                                        'We save the value from the data entry into the data object
                                                        Try
                                                            'logging
                                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                If AdvancedReportDataList(ChangedILMADataIndex).ARDouble <> CType(CC.Text, Double) Then
                                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDouble.ToString, CType(CC.Text, Double).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                    SQLLogItem.UpdateNew(False, "")
                                                                End If
                                                            End If
                                                        Catch ex As Exception
                                                            'Oh well
                                                        End Try
                                                        Try
                                                            ' Reached only for positive values.
                                                            AdvancedReportDataList(ChangedILMADataIndex).ARDouble = CType(CC.Text, Double)
                                                        Catch ex As Exception
                                                            boolAllGood = False
                                                        End Try
                                                    End If
                                            End Select
                                        End If
                                    End If
                                ' Text cells are stored verbatim, as at band level.
                                Case "String"
                                    'Find the Data object for this control / report field
                                    ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CC.Name)
                                    'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                    If ChangedILMADataIndex <> -1 Then
                                        If CC.Bookmark = "" Then
                                            'No validation is required here
                                            'We save the value from the data entry into the data object
                                            Try
                                                'logging
                                                If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                    ' Nothing and empty compare equal, so an unset value
                                                    ' with an empty cell is not logged.
                                                    If AdvancedReportDataList(ChangedILMADataIndex).ARString <> CC.Text Then
                                                        ' Here the old string is passed as it is, without
                                                        ' ToString. A Nothing ARString therefore reaches the
                                                        ' log item instead of throwing before it, as it does
                                                        ' in the other string branches.
                                                        Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARString, CC.Text, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                        SQLLogItem.UpdateNew(False, "")
                                                    End If
                                                End If
                                            Catch ex As Exception
                                                'Oh well
                                            End Try
                                            Try
                                                ' Stores the cell text unchanged.
                                                AdvancedReportDataList(ChangedILMADataIndex).ARString = CC.Text
                                            Catch ex As Exception
                                                boolAllGood = False
                                            End Try
                                        Else      'This string has a bookmark so validate it
                                            ' NoEmpty is the only rule for text cells.
                                            Select Case CC.Bookmark
                                                Case "NoEmpty"      'This is a string that must not be empty
                                                    ' Only an empty cell fails. Whitespace passes.
                                                    If CC.Text = "" Then
                                                        strMessage &= vbCrLf & "Advanced report field " & CC.Name & " cannot be empty"
                                                        boolAllGood = False
                                                    Else
                                                        'We save the value from the data entry into the data object
                                                        Try
                                                            'logging
                                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                If AdvancedReportDataList(ChangedILMADataIndex).ARString <> CC.Text Then
                                                                    ' The old value is passed without ToString, as in
                                                                    ' the unvalidated text-cell path above.
                                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARString, CC.Text, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                    SQLLogItem.UpdateNew(False, "")
                                                                End If
                                                            End If
                                                        Catch ex As Exception
                                                            'Oh well
                                                        End Try
                                                        Try
                                                            ' Stores the non-empty cell text.
                                                            AdvancedReportDataList(ChangedILMADataIndex).ARString = CC.Text
                                                        Catch ex As Exception
                                                            boolAllGood = False
                                                        End Try
                                                    End If
                                            End Select
                                        End If
                                    End If
                                ' Date cells have no rules and go through the culture-dependent
                                ' Date conversion.
                                Case "Date"
                                    'Find the Data object for this control / report field
                                    ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CC.Name)
                                    'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                    If ChangedILMADataIndex <> -1 Then
                                        'No validation is required here
                                        'We save the value from the data entry into the data object
                                        Try
                                            'logging
                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                ' An unparseable date throws here and is swallowed,
                                                ' so no log entry is written.
                                                If AdvancedReportDataList(ChangedILMADataIndex).ARDate <> CType(CC.Text, Date) Then
                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDate.ToString, CType(CC.Text, Date).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                    SQLLogItem.UpdateNew(False, "")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            'Oh well
                                        End Try
                                        Try
                                            ' Stores the converted Date. An empty cell fails the
                                            ' save without a message.
                                            AdvancedReportDataList(ChangedILMADataIndex).ARDate = CType(CC.Text, Date)
                                        Catch ex As Exception
                                            boolAllGood = False
                                        End Try
                                    End If
                                ' Bit cells are stored individually and take no part in any group
                                ' check. Only checkboxes inside a Container, whether in the band
                                ' or inside a cell, are grouped.
                                Case "Bit"
                                    'Find the Data object for this control / report field
                                    ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(CC.Name)
                                    'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                    If ChangedILMADataIndex <> -1 Then
                                        'No validation is required here
                                        'We save the value from the data entry into the data object
                                        Try
                                            'logging
                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                ' The cell must be an XRCheckBox. Otherwise the cast
                                                ' throws and is swallowed here, and the assignment
                                                ' below fails silently.
                                                If AdvancedReportDataList(ChangedILMADataIndex).ARBit <> CType(CC, XRCheckBox).Checked Then
                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARBit.ToString, CType(CC, XRCheckBox).Checked.ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                    SQLLogItem.UpdateNew(False, "")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            'Oh well
                                        End Try
                                        Try
                                            ' Stores the cell checkbox's own Checked state.
                                            AdvancedReportDataList(ChangedILMADataIndex).ARBit = CType(CC, XRCheckBox).Checked
                                        Catch ex As Exception
                                            boolAllGood = False
                                        End Try
                                    End If
                                ' A Container inside a table cell is handled like a band-level
                                ' Container. Its group variables are declared here with
                                ' initializers, which run each time this case is entered, so every
                                ' such container starts with no group, nothing checked and no
                                ' message.
                                Case "Container"
                                    'We will loop through each control inside a container and save that based on the container name
                                    Dim GroupID As String = ""
                                    Dim Checked As Boolean = False
                                    Dim PostValidationMessage As String = ""
                                    ' Children of the cell's container are visited one level deep.
                                    ' Container and Table tags among them are not handled.
                                    For Each InnerCC As XRControl In CC.Controls
                                        'Put this one into a variable
                                        Select Case InnerCC.Tag.ToString
                                            ' Integer children follow the band-level Integer
                                            ' rules, keyed by the inner control's Name.
                                            Case "Integer"
                                                'Find the Data object for this control / report field
                                                ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(InnerCC.Name)
                                                'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                                If ChangedILMADataIndex <> -1 Then
                                                    If InnerCC.Bookmark = "" Then
                                                        'No validation is required here
                                                        'We save the value from the data entry into the data object
                                                        Try
                                                            'logging
                                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                ' The stored value is compared before being
                                                                ' overwritten, so the old value can be logged.
                                                                If AdvancedReportDataList(ChangedILMADataIndex).ARInteger <> CType(InnerCC.Text, Integer) Then
                                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARInteger.ToString, CType(InnerCC.Text, Integer).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                    SQLLogItem.UpdateNew(False, "")
                                                                End If
                                                            End If
                                                        Catch ex As Exception
                                                            'Oh well
                                                        End Try
                                                        Try
                                                            ' Stores the rounded whole number. Empty text fails
                                                            ' silently below.
                                                            AdvancedReportDataList(ChangedILMADataIndex).ARInteger = CType(InnerCC.Text, Integer)
                                                        Catch ex As Exception
                                                            boolAllGood = False
                                                        End Try
                                                    Else      'We have a bookmark so we will validate the field
                                                        ' Only No0 and Ab0 are handled for these inner
                                                        ' integer fields.
                                                        Select Case InnerCC.Bookmark
                                                            Case "No0"      'This is a number that must not be 0
                                                                ' Example: text 0 or abc gives cannot be 0 with the
                                                                ' inner control's Name, and text 3 passes.
                                                                If Not IsNumeric(InnerCC.Text) OrElse CType(InnerCC.Text, Integer) = 0 Then
                                                                    strMessage &= vbCrLf & "Advanced report field " & InnerCC.Name & " cannot be 0"
                                                                    boolAllGood = False
                                                                Else
                                                                    'We save the value from the data entry into the data object
                                                                    Try
                                                                        'logging
                                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARInteger <> CType(InnerCC.Text, Integer) Then
                                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARInteger.ToString, CType(InnerCC.Text, Integer).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                                SQLLogItem.UpdateNew(False, "")
                                                                            End If
                                                                        End If
                                                                    Catch ex As Exception
                                                                        'Oh well
                                                                    End Try
                                                                    Try
                                                                        ' Stores the accepted non-zero whole number.
                                                                        AdvancedReportDataList(ChangedILMADataIndex).ARInteger = CType(InnerCC.Text, Integer)
                                                                    Catch ex As Exception
                                                                        boolAllGood = False
                                                                    End Try
                                                                End If
                                                            Case "Ab0"      'This is a number that must be greater than 0
                                                                ' Example: -2 and 0 are refused, and 1 passes.
                                                                If Not IsNumeric(InnerCC.Text) OrElse CType(InnerCC.Text, Integer) <= 0 Then
                                                                    strMessage &= vbCrLf & "Advanced report field " & InnerCC.Name & " must be greater than 0"
                                                                    boolAllGood = False
                                                                Else
                                                                    'We save the value from the data entry into the data object
                                                                    Try
                                                                        'logging
                                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARInteger <> CType(InnerCC.Text, Integer) Then
                                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARInteger.ToString, CType(InnerCC.Text, Integer).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                                SQLLogItem.UpdateNew(False, "")
                                                                            End If
                                                                        End If
                                                                    Catch ex As Exception
                                                                        'Oh well
                                                                    End Try
                                                                    Try
                                                                        ' Reached only for whole numbers of at least 1.
                                                                        AdvancedReportDataList(ChangedILMADataIndex).ARInteger = CType(InnerCC.Text, Integer)
                                                                    Catch ex As Exception
                                                                        boolAllGood = False
                                                                    End Try
                                                                End If
                                                        End Select
                                                    End If
                                                End If
                                            ' Single children follow the band-level Single rules.
                                            Case "Single"
                                                'Find the Data object for this control / report field
                                                ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(InnerCC.Name)
                                                'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                                If ChangedILMADataIndex <> -1 Then
                                                    If InnerCC.Bookmark = "" Then
                                                        'No validation is required here
                                                        'We save the value from the data entry into the data object
                                                        Try
                                                            'logging
                                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                ' Equal Single values are not logged.
                                                                If AdvancedReportDataList(ChangedILMADataIndex).ARSingle <> CType(InnerCC.Text, Single) Then
                                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARSingle.ToString, CType(InnerCC.Text, Single).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                    SQLLogItem.UpdateNew(False, "")
                                                                End If
                                                            End If
                                                        Catch ex As Exception
                                                            'Oh well
                                                        End Try
                                                        Try
                                                            ' Stores the converted Single. Conversion failures
                                                            ' fail the save without a message.
                                                            AdvancedReportDataList(ChangedILMADataIndex).ARSingle = CType(InnerCC.Text, Single)
                                                        Catch ex As Exception
                                                            boolAllGood = False
                                                        End Try
                                                    Else
                                                        ' Only No0 and Ab0 are handled for these inner
                                                        ' Single fields.
                                                        Select Case InnerCC.Bookmark
                                                            Case "No0"      'This is a number that must not be 0
                                                                ' Example: 0 is refused, and -1.25 and 1.25 pass.
                                                                If Not IsNumeric(InnerCC.Text) OrElse CType(InnerCC.Text, Single) = 0 Then
                                                                    strMessage &= vbCrLf & "Advanced report field " & InnerCC.Name & " cannot be 0"
                                                                    boolAllGood = False
                                                                Else
                                                                    'We save the value from the data entry into the data object
                                                                    Try
                                                                        'logging
                                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARSingle <> CType(InnerCC.Text, Single) Then
                                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARSingle.ToString, CType(InnerCC.Text, Single).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                                SQLLogItem.UpdateNew(False, "")
                                                                            End If
                                                                        End If
                                                                    Catch ex As Exception
                                                                        'Oh well
                                                                    End Try
                                                                    Try
                                                                        ' Stores the accepted non-zero Single.
                                                                        AdvancedReportDataList(ChangedILMADataIndex).ARSingle = CType(InnerCC.Text, Single)
                                                                    Catch ex As Exception
                                                                        boolAllGood = False
                                                                    End Try
                                                                End If
                                                            Case "Ab0"      'This is a number that must be greater than 0
                                                                ' Example: -1.25 and 0 are refused, and 1.25 passes.
                                                                If Not IsNumeric(InnerCC.Text) OrElse CType(InnerCC.Text, Single) <= 0 Then
                                                                    strMessage &= vbCrLf & "Advanced report field " & InnerCC.Name & " must be greater than 0"
                                                                    boolAllGood = False
                                                                Else
                                                                    'We save the value from the data entry into the data object
                                                                    Try
                                                                        'logging
                                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARSingle <> CType(InnerCC.Text, Single) Then
                                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARSingle.ToString, CType(InnerCC.Text, Single).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                                SQLLogItem.UpdateNew(False, "")
                                                                            End If
                                                                        End If
                                                                    Catch ex As Exception
                                                                        'Oh well
                                                                    End Try
                                                                    Try
                                                                        ' Reached only for positive values.
                                                                        AdvancedReportDataList(ChangedILMADataIndex).ARSingle = CType(InnerCC.Text, Single)
                                                                    Catch ex As Exception
                                                                        boolAllGood = False
                                                                    End Try
                                                                End If
                                                        End Select
                                                    End If
                                                End If
                                            ' Double children follow the band-level Double rules.
                                            Case "Double"
                                                'Find the Data object for this control / report field
                                                ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(InnerCC.Name)
                                                'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                                If ChangedILMADataIndex <> -1 Then
                                                    If InnerCC.Bookmark = "" Then
                                                        'No validation is required here
                                                        'We save the value from the data entry into the data object
                                                        Try
                                                            'logging
                                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                ' Exact Double equality decides whether the change
                                                                ' is logged.
                                                                If AdvancedReportDataList(ChangedILMADataIndex).ARDouble <> CType(InnerCC.Text, Double) Then
                                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDouble.ToString, CType(InnerCC.Text, Double).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                    SQLLogItem.UpdateNew(False, "")
                                                                End If
                                                            End If
                                                        Catch ex As Exception
                                                            'Oh well
                                                        End Try
                                                        Try
                                                            ' Stores the converted Double on the inner control's
                                                            ' item.
                                                            AdvancedReportDataList(ChangedILMADataIndex).ARDouble = CType(InnerCC.Text, Double)
                                                        Catch ex As Exception
                                                            boolAllGood = False
                                                        End Try
                                                    Else      'This field has a bookmark so validate it
                                                        ' Only No0 and Ab0 are handled for these inner
                                                        ' Double fields.
                                                        Select Case InnerCC.Bookmark
                                                            Case "No0"      'This is a number that must not be 0
                                                                ' Example: 0 is refused, and -6.5 and 6.5 pass.
                                                                If Not IsNumeric(InnerCC.Text) OrElse CType(InnerCC.Text, Double) = 0 Then
                                                                    strMessage &= vbCrLf & "Advanced report field " & InnerCC.Name & " cannot be 0"
                                                                    boolAllGood = False
                                                                Else
                                                                    'We save the value from the data entry into the data object
                                                                    Try
                                                                        'logging
                                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARDouble <> CType(InnerCC.Text, Double) Then
                                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDouble.ToString, CType(InnerCC.Text, Double).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                                SQLLogItem.UpdateNew(False, "")
                                                                            End If
                                                                        End If
                                                                    Catch ex As Exception
                                                                        'Oh well
                                                                    End Try
                                                                    Try
                                                                        ' Stores the accepted non-zero Double.
                                                                        AdvancedReportDataList(ChangedILMADataIndex).ARDouble = CType(InnerCC.Text, Double)
                                                                    Catch ex As Exception
                                                                        boolAllGood = False
                                                                    End Try
                                                                End If
                                                            Case "Ab0"      'This is a number that must be greater than 0
                                                                ' Example: -6.5 and 0 are refused, and 6.5 passes.
                                                                If Not IsNumeric(InnerCC.Text) OrElse CType(InnerCC.Text, Double) <= 0 Then
                                                                    strMessage &= vbCrLf & "Advanced report field " & InnerCC.Name & " must be greater than 0"
                                                                    boolAllGood = False
                                                                Else
                                                                    'We save the value from the data entry into the data object
                                                                    Try
                                                                        'logging
                                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARDouble <> CType(InnerCC.Text, Double) Then
                                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDouble.ToString, CType(InnerCC.Text, Double).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                                SQLLogItem.UpdateNew(False, "")
                                                                            End If
                                                                        End If
                                                                    Catch ex As Exception
                                                                        'Oh well
                                                                    End Try
                                                                    Try
                                                                        ' Reached only for positive values.
                                                                        AdvancedReportDataList(ChangedILMADataIndex).ARDouble = CType(InnerCC.Text, Double)
                                                                    Catch ex As Exception
                                                                        boolAllGood = False
                                                                    End Try
                                                                End If
                                                        End Select
                                                    End If
                                                End If
                                            ' Text children are stored verbatim.
                                            Case "String"
                                                'Find the Data object for this control / report field
                                                ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(InnerCC.Name)
                                                'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                                If ChangedILMADataIndex <> -1 Then
                                                    If InnerCC.Bookmark = "" Then
                                                        'No validation is required here
                                                        'We save the value from the data entry into the data object
                                                        Try
                                                            'logging
                                                            If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                ' A Nothing ARString with text present makes
                                                                ' ToString throw on the next line. The Catch
                                                                ' swallows it, and the log entry is skipped.
                                                                If AdvancedReportDataList(ChangedILMADataIndex).ARString <> InnerCC.Text Then
                                                                    Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARString.ToString, InnerCC.Text, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                    SQLLogItem.UpdateNew(False, "")
                                                                End If
                                                            End If
                                                        Catch ex As Exception
                                                            'Oh well
                                                        End Try
                                                        Try
                                                            ' Stores the inner control's text unchanged.
                                                            AdvancedReportDataList(ChangedILMADataIndex).ARString = InnerCC.Text
                                                        Catch ex As Exception
                                                            boolAllGood = False
                                                        End Try
                                                    Else      'This string has a bookmark so validate it
                                                        ' NoEmpty is the only rule for these inner text
                                                        ' fields.
                                                        Select Case InnerCC.Bookmark
                                                            Case "NoEmpty"      'This is a string that must not be empty
                                                                ' Only an empty text fails. Spaces pass.
                                                                If InnerCC.Text = "" Then
                                                                    strMessage &= vbCrLf & "Advanced report field " & InnerCC.Name & " cannot be empty"
                                                                    boolAllGood = False
                                                                Else
                                                                    'We save the value from the data entry into the data object
                                                                    Try
                                                                        'logging
                                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARString <> InnerCC.Text Then
                                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARString.ToString, InnerCC.Text, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                                SQLLogItem.UpdateNew(False, "")
                                                                            End If
                                                                        End If
                                                                    Catch ex As Exception
                                                                        'Oh well
                                                                    End Try
                                                                    Try
                                                                        ' Stores the non-empty text after logging any
                                                                        ' change.
                                                                        AdvancedReportDataList(ChangedILMADataIndex).ARString = InnerCC.Text
                                                                    Catch ex As Exception
                                                                        boolAllGood = False
                                                                    End Try
                                                                End If
                                                        End Select
                                                    End If
                                                End If
                                            ' Date children have no rules and use the
                                            ' culture-dependent Date conversion.
                                            Case "Date"
                                                'Find the Data object for this control / report field
                                                ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(InnerCC.Name)
                                                'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                                If ChangedILMADataIndex <> -1 Then
                                                    'No validation is required here
                                                    'We save the value from the data entry into the data object
                                                    Try
                                                        'logging
                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                            ' An unparseable date throws here and is swallowed,
                                                            ' so nothing is logged.
                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARDate <> CType(InnerCC.Text, Date) Then
                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARDate.ToString, CType(InnerCC.Text, Date).ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                SQLLogItem.UpdateNew(False, "")
                                                            End If
                                                        End If
                                                    Catch ex As Exception
                                                        'Oh well
                                                    End Try
                                                    Try
                                                        ' Stores the converted Date. Empty text fails the
                                                        ' save silently.
                                                        AdvancedReportDataList(ChangedILMADataIndex).ARDate = CType(InnerCC.Text, Date)
                                                    Catch ex As Exception
                                                        boolAllGood = False
                                                    End Try
                                                End If
                                            ' Checkboxes in a container inside a cell take part in
                                            ' the same group check as band-level containers, using
                                            ' this container's own fresh state.
                                            Case "Bit"
                                                'Find the Data object for this control / report field
                                                ChangedILMADataIndex = AdvancedReportDataList.GetDataIndex(InnerCC.Name)
                                                'Save the value from the report to the data list if all is ok - the value from the report is always positive
                                                If ChangedILMADataIndex <> -1 Then
                                                    'If this check is part of a group and next to an option, then we get the group ID and set the bit for the group to false
                                                    If CType(InnerCC, XRCheckBox).EditOptions.GroupID <> "" Then
                                                        ' Keeps the last group ID seen in this inner
                                                        ' container. The final test only needs it to be
                                                        ' non-empty.
                                                        GroupID = CType(InnerCC, XRCheckBox).EditOptions.GroupID
                                                        ' Any ticked grouped checkbox in this inner
                                                        ' container satisfies its group check, whichever
                                                        ' group it belongs to.
                                                        If CType(InnerCC, XRCheckBox).Checked = True Then
                                                            Checked = True
                                                        Else     'We check the bookmark to see if it is the check that identifies the root xrcheckbox for the group
                                                            ' Only an unticked marker with Bookmark Checked arms
                                                            ' the message. Example: a group whose ID is Colour
                                                            ' with nothing ticked yields Colour - nothing
                                                            ' selected.
                                                            If CType(InnerCC, XRCheckBox).Bookmark = "Checked" Then PostValidationMessage = GroupID & " - nothing selected"
                                                        End If
                                                    End If
                                                    'No validation is required here
                                                    'We save the value from the data entry into the data object
                                                    Try
                                                        'logging
                                                        If AdvancedReportDataList(ChangedILMADataIndex).IsNew = False Then
                                                            ' Grouped checkboxes are still logged and stored one
                                                            ' by one.
                                                            If AdvancedReportDataList(ChangedILMADataIndex).ARBit <> CType(InnerCC, XRCheckBox).Checked Then
                                                                Dim SQLLogItem As New clsMALogItemItem(JobReportNewEdit.ItemStamp, "Report", JobReportNewEdit.JobNumber, JobReportNewEdit.JobTitle, "Edit", "Form field " & AdvancedReportDataList(ChangedILMADataIndex).ControlName & " value", AdvancedReportDataList(ChangedILMADataIndex).ARBit.ToString, CType(InnerCC, XRCheckBox).Checked.ToString, frmZALVINIA.ZALVINIA.DongleNumber, JobReportNewEdit.ConnectionString)
                                                                SQLLogItem.UpdateNew(False, "")
                                                            End If
                                                        End If
                                                    Catch ex As Exception
                                                        'Oh well
                                                    End Try
                                                    Try
                                                        ' Stores each inner checkbox's own state.
                                                        AdvancedReportDataList(ChangedILMADataIndex).ARBit = CType(InnerCC, XRCheckBox).Checked
                                                    Catch ex As Exception
                                                        boolAllGood = False
                                                    End Try
                                                End If
                                        End Select
                                    Next

                                    'Now we do the checks on the radio button group
                                    If GroupID <> "" And Checked = False And PostValidationMessage <> "" Then
                                        ' Added at most once per inner container, after all of its
                                        ' children have been seen. An empty group fails the save
                                        ' like a refused field.
                                        strMessage &= vbCrLf & PostValidationMessage
                                        boolAllGood = False
                                    End If
                            End Select
                        Next
                    Next
            End Select
        Next
        'ENDMAIL
        'DO SAVE?
        If boolAllGood Then   'Save it all
            ' Runs only when every field converted and passed its rule. Every item in the list is
            ' written in index order, not only those whose values changed or whose control was
            ' found. Log entries written during the scan stay in place even when this loop is
            ' skipped, and values already copied into the items stay in memory.
            For i = 0 To AdvancedReportDataList.Count - 1
                ' IsNew decides between inserting and updating an item. True goes through
                ' UpdateNew and False through UpdateEdit, with the same False and empty-string
                ' arguments either way.
                Select Case AdvancedReportDataList(i).IsNew
                    Case True
                        ' Any value UpdateNew returns is not read here, so the function's result
                        ' reflects only validation and conversion. An exception from it is not
                        ' caught and leaves the function.
                        AdvancedReportDataList(i).UpdateNew(False, "")
                    Case False
                        ' The same holds for UpdateEdit: its outcome does not change boolAllGood.
                        AdvancedReportDataList(i).UpdateEdit(False, "")
                End Select
            Next
        End If
        ' Shown whether or not the save ran, but only when some rule failed. Silent conversion
        ' failures alone leave the message empty, so no box appears.
        If strMessage <> "" Then
            ' A single modal box with an OK button and an exclamation icon lists every collected
            ' message, one per line.
            XtraMessageBox.Show(strMessage, "VARI", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' True means every field was accepted and the save loop ran. Callers get False both for
        ' rule failures and for silent conversion failures.
        Return boolAllGood
    End Function

End Class
