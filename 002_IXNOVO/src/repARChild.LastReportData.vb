' Copies values stored for a job's latest advanced report into the controls of this report's
' Detail band. LoadLastReportData rebuilds JobReported from JobLastReport's vessel connection
' strings and job number. It asks that job for its last report item stamp and loads the data
' entries for that stamp. It then walks the band in up to three levels: controls placed directly
' in it, the direct children of containers, and the cells of tables together with the direct
' children of containers inside those cells. At each level a control's Tag picks the typed field
' to read, and its Name picks the entry through the same first-match search.
Partial Public Class repARChild
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' Fills each Detail-band control whose Target is "LastReportData" from the entry whose
    ''' ControlName equals the control's Name. The control's Tag chooses which typed field is read.
    ''' JobLastReport has to be set first, since its Vessel and JobNumber are read straight away.
    ''' </summary>
    Sub LoadLastReportData()

        ' One index is shared by every lookup loop below. Each For resets it to 0, so its value
        ' never carries over from one control to the next.
        Dim [cInt] As Integer = 0

        ' JobReported is a field of the class and is replaced here on every call, so any code
        ' reading it after this method sees the job built here. Both connection strings are read
        ' from JobLastReport's vessel. JobLastReport and its Vessel must therefore not be Nothing,
        ' or this line throws NullReferenceException.
        JobReported = New clsMAJob(JobLastReport.Vessel.DatabaseConnectionString, JobLastReport.Vessel.VesselsConnectionString, True, True)

        ' Only JobLastReport's job number is carried over; the stamp used below is read from this
        ' newly loaded object, not from JobLastReport itself.
        JobReported.LoadByNumber(JobLastReport.JobNumber, True)

        ' Values are looked up by the stamp of the reloaded job's last report item, read through
        ' the vessel's database connection, so they follow whatever report is latest for that job
        ' number.
        Dim cARDataList As New clsMAAdvancedReportsDataList(JobReported.GetLastReportItemStamp, JobLastReport.Vessel.DatabaseConnectionString)

        ' With no data for the last report stamp, nothing is filled and every control keeps its
        ' design-time text and state.
        If cARDataList.Count = 0 Then Exit Sub

        ' Only the band named "Detail" is walked, so controls in other bands are never filled.
        For Each cCon As DevExpress.XtraReports.UI.XRControl In Me.Bands("Detail").Controls
            ' Every control in the Detail band needs a non-null Tag, since ToString is called on
            ' it without a check. A control whose Tag is none of the listed values is left
            ' untouched.
            Select Case cCon.Tag.ToString
                ' Tags are matched as whole strings against the case labels, so a Tag spelled
                ' differently, such as "Int" or one with a trailing space, falls through every
                ' case and its control is skipped.
                Case "Integer"
                    ' A control with any other Target keeps its text even when an entry with its
                    ' name exists.
                    If cCon.Target = "LastReportData" Then
                        ' Entries are searched linearly from index 0 for each control, so the work
                        ' grows with bound controls times entries; 40 entries and 30 bound
                        ' controls cost up to 1200 name comparisons.
                        For [cInt] = 0 To cARDataList.Count - 1
                            ' The first entry with a matching name wins, and later entries with
                            ' the same name are ignored. A bound control with no matching entry
                            ' keeps its design-time text.
                            If cARDataList.Item([cInt]).ControlName = cCon.Name Then
                                ' For example, with entries named A (ARInteger 5), B (7) and A
                                ' again (9), a control named A shows "5": the search stops at
                                ' index 0, and index 2 is never read.
                                cCon.Text = cARDataList.Item([cInt]).ARInteger.ToString
                                ' Exit For leaves only this inner search; the outer For Each goes
                                ' on with the next control in the band.
                                Exit For
                            End If
                        Next
                    End If
                ' Each typed case repeats the same Target check and first-match search, and only
                ' the field read and its conversion to text differ. A change to the matching rule
                ' therefore has to be made in every copy, across all three levels.
                Case "Single"
                    If cCon.Target = "LastReportData" Then
                        For [cInt] = 0 To cARDataList.Count - 1
                            If cARDataList.Item([cInt]).ControlName = cCon.Name Then
                                ' The Single is turned into text with its default ToString, which
                                ' follows the current culture, so 2.5 prints as "2.5" or "2,5"
                                ' depending on the machine's settings.
                                cCon.Text = cARDataList.Item([cInt]).ARSingle.ToString
                                Exit For
                            End If
                        Next
                    End If
                Case "Double"
                    If cCon.Target = "LastReportData" Then
                        For [cInt] = 0 To cARDataList.Count - 1
                            If cARDataList.Item([cInt]).ControlName = cCon.Name Then
                                ' Doubles are formatted like Singles, with the default
                                ' culture-dependent ToString and no fixed number of decimals, so
                                ' 1.0 prints as "1".
                                cCon.Text = cARDataList.Item([cInt]).ARDouble.ToString
                                Exit For
                            End If
                        Next
                    End If
                Case "String"
                    If cCon.Target = "LastReportData" Then
                        For [cInt] = 0 To cARDataList.Count - 1
                            If cARDataList.Item([cInt]).ControlName = cCon.Name Then
                                ' The string is put in as stored, with no formatting or
                                ' conversion, unlike the numeric and date cases.
                                cCon.Text = cARDataList.Item([cInt]).ARString
                                Exit For
                            End If
                        Next
                    End If
                Case "Date"
                    If cCon.Target = "LastReportData" Then
                        For [cInt] = 0 To cARDataList.Count - 1
                            If cARDataList.Item([cInt]).ControlName = cCon.Name Then
                                ' The date field is written through its default ToString, so the
                                ' text follows the current culture and no explicit format is
                                ' applied here.
                                cCon.Text = cARDataList.Item([cInt]).ARDate.ToString
                                Exit For
                            End If
                        Next
                    End If
                Case "Bit"
                    If cCon.Target = "LastReportData" Then
                        For [cInt] = 0 To cARDataList.Count - 1
                            If cARDataList.Item([cInt]).ControlName = cCon.Name Then
                                ' A control tagged "Bit" has to be an XRCheckBox, otherwise CType
                                ' throws InvalidCastException.
                                CType(cCon, DevExpress.XtraReports.UI.XRCheckBox).Checked = cARDataList.Item([cInt]).ARBit
                                ' Unlike the text cases, a Bit entry changes only the check box
                                ' state, and the control's Text is left as designed.
                                Exit For
                            End If
                        Next
                    End If
                ' Only the container's direct children are filled. The container itself is not
                ' checked for a Target, and a container nested inside it is passed over.
                Case "Container"
                    ' The children are visited in the order the container holds them. Each one is
                    ' matched by its own Name and Target, not by the container's.
                    For Each cCon1 As DevExpress.XtraReports.UI.XRControl In cCon.Controls
                        ' Each child needs a non-null Tag as well, since ToString is called on it
                        ' here with no check.
                        Select Case cCon1.Tag.ToString
                            Case "Integer"
                                If cCon1.Target = "LastReportData" Then
                                    For [cInt] = 0 To cARDataList.Count - 1
                                        If cARDataList.Item([cInt]).ControlName = cCon1.Name Then
                                            cCon1.Text = cARDataList.Item([cInt]).ARInteger.ToString
                                            Exit For
                                        End If
                                    Next
                                End If
                            Case "Single"
                                If cCon1.Target = "LastReportData" Then
                                    For [cInt] = 0 To cARDataList.Count - 1
                                        If cARDataList.Item([cInt]).ControlName = cCon1.Name Then
                                            cCon1.Text = cARDataList.Item([cInt]).ARSingle.ToString
                                            Exit For
                                        End If
                                    Next
                                End If
                            Case "Double"
                                If cCon1.Target = "LastReportData" Then
                                    For [cInt] = 0 To cARDataList.Count - 1
                                        If cARDataList.Item([cInt]).ControlName = cCon1.Name Then
                                            cCon1.Text = cARDataList.Item([cInt]).ARDouble.ToString
                                            Exit For
                                        End If
                                    Next
                                End If
                            Case "String"
                                If cCon1.Target = "LastReportData" Then
                                    For [cInt] = 0 To cARDataList.Count - 1
                                        If cARDataList.Item([cInt]).ControlName = cCon1.Name Then
                                            cCon1.Text = cARDataList.Item([cInt]).ARString
                                            Exit For
                                        End If
                                    Next
                                End If
                            Case "Date"
                                If cCon1.Target = "LastReportData" Then
                                    For [cInt] = 0 To cARDataList.Count - 1
                                        If cARDataList.Item([cInt]).ControlName = cCon1.Name Then
                                            cCon1.Text = cARDataList.Item([cInt]).ARDate.ToString
                                            Exit For
                                        End If
                                    Next
                                End If
                            Case "Bit"
                                If cCon1.Target = "LastReportData" Then
                                    For [cInt] = 0 To cARDataList.Count - 1
                                        If cARDataList.Item([cInt]).ControlName = cCon1.Name Then
                                            CType(cCon1, DevExpress.XtraReports.UI.XRCheckBox).Checked = cARDataList.Item([cInt]).ARBit
                                            Exit For
                                        End If
                                    Next
                                End If
                            Case "Container"

                        End Select
                    Next
                ' The table's own Name and Target are never looked up; only its cells are. Rows
                ' are visited by index from 0 to Rows.Count - 1, so a table with no rows fills
                ' nothing.
                Case "Table"
                    ' A control tagged "Table" has to be an XRTable. TryCast gives Nothing for any
                    ' other type, and reading Rows from that throws.
                    For cInt1 As Integer = 0 To TryCast(cCon, DevExpress.XtraReports.UI.XRTable).Rows.Count - 1
                        ' Every cell of each row is checked by the same Tag and Target rules as
                        ' controls placed directly in the band.
                        For Each cTabCell As DevExpress.XtraReports.UI.XRControl In TryCast(cCon, DevExpress.XtraReports.UI.XRTable).Rows(cInt1)
                            Select Case cTabCell.Tag.ToString
                                Case "Integer"
                                    If cTabCell.Target = "LastReportData" Then
                                        For [cInt] = 0 To cARDataList.Count - 1
                                            If cARDataList.Item([cInt]).ControlName = cTabCell.Name Then
                                                cTabCell.Text = cARDataList.Item([cInt]).ARInteger.ToString
                                                Exit For
                                            End If
                                        Next
                                    End If
                                Case "Single"
                                    If cTabCell.Target = "LastReportData" Then
                                        For [cInt] = 0 To cARDataList.Count - 1
                                            If cARDataList.Item([cInt]).ControlName = cTabCell.Name Then
                                                cTabCell.Text = cARDataList.Item([cInt]).ARSingle.ToString
                                                Exit For
                                            End If
                                        Next
                                    End If
                                Case "Double"
                                    If cTabCell.Target = "LastReportData" Then
                                        For [cInt] = 0 To cARDataList.Count - 1
                                            If cARDataList.Item([cInt]).ControlName = cTabCell.Name Then
                                                cTabCell.Text = cARDataList.Item([cInt]).ARDouble.ToString
                                                Exit For
                                            End If
                                        Next
                                    End If
                                Case "String"
                                    If cTabCell.Target = "LastReportData" Then
                                        For [cInt] = 0 To cARDataList.Count - 1
                                            If cARDataList.Item([cInt]).ControlName = cTabCell.Name Then
                                                cTabCell.Text = cARDataList.Item([cInt]).ARString
                                                Exit For
                                            End If
                                        Next
                                    End If
                                Case "Date"
                                    If cTabCell.Target = "LastReportData" Then
                                        For [cInt] = 0 To cARDataList.Count - 1
                                            If cARDataList.Item([cInt]).ControlName = cTabCell.Name Then
                                                ' A date in a table cell gets the same default
                                                ' ToString as at band level, so every level produces
                                                ' identical text for the same entry.
                                                cTabCell.Text = cARDataList.Item([cInt]).ARDate.ToString
                                                Exit For
                                            End If
                                        Next
                                    End If
                                Case "Bit"
                                    If cTabCell.Target = "LastReportData" Then
                                        For [cInt] = 0 To cARDataList.Count - 1
                                            If cARDataList.Item([cInt]).ControlName = cTabCell.Name Then
                                                CType(cTabCell, DevExpress.XtraReports.UI.XRCheckBox).Checked = cARDataList.Item([cInt]).ARBit
                                                Exit For
                                            End If
                                        Next
                                    End If
                                ' A cell tagged "Container" gets the same one-level pass over its
                                ' children as a container placed directly in the band.
                                Case "Container"
                                    ' Only the cell's direct children are walked, so the deepest
                                    ' control this method ever fills is a child of a container
                                    ' that sits inside a table cell.
                                    For Each cCon1 As DevExpress.XtraReports.UI.XRControl In cTabCell.Controls
                                        ' These children need non-null Tags too, since ToString is
                                        ' called on each one without a check.
                                        Select Case cCon1.Tag.ToString
                                            Case "Integer"
                                                If cCon1.Target = "LastReportData" Then
                                                    For [cInt] = 0 To cARDataList.Count - 1
                                                        If cARDataList.Item([cInt]).ControlName = cCon1.Name Then
                                                            cCon1.Text = cARDataList.Item([cInt]).ARInteger.ToString
                                                            Exit For
                                                        End If
                                                    Next
                                                End If
                                            Case "Single"
                                                If cCon1.Target = "LastReportData" Then
                                                    For [cInt] = 0 To cARDataList.Count - 1
                                                        If cARDataList.Item([cInt]).ControlName = cCon1.Name Then
                                                            cCon1.Text = cARDataList.Item([cInt]).ARSingle.ToString
                                                            Exit For
                                                        End If
                                                    Next
                                                End If
                                            Case "Double"
                                                If cCon1.Target = "LastReportData" Then
                                                    For [cInt] = 0 To cARDataList.Count - 1
                                                        If cARDataList.Item([cInt]).ControlName = cCon1.Name Then
                                                            cCon1.Text = cARDataList.Item([cInt]).ARDouble.ToString
                                                            Exit For
                                                        End If
                                                    Next
                                                End If
                                            Case "String"
                                                If cCon1.Target = "LastReportData" Then
                                                    For [cInt] = 0 To cARDataList.Count - 1
                                                        If cARDataList.Item([cInt]).ControlName = cCon1.Name Then
                                                            cCon1.Text = cARDataList.Item([cInt]).ARString
                                                            Exit For
                                                        End If
                                                    Next
                                                End If
                                            Case "Date"
                                                If cCon1.Target = "LastReportData" Then
                                                    For [cInt] = 0 To cARDataList.Count - 1
                                                        If cARDataList.Item([cInt]).ControlName = cCon1.Name Then
                                                            cCon1.Text = cARDataList.Item([cInt]).ARDate.ToString
                                                            Exit For
                                                        End If
                                                    Next
                                                End If
                                            Case "Bit"
                                                If cCon1.Target = "LastReportData" Then
                                                    For [cInt] = 0 To cARDataList.Count - 1
                                                        ' As in the other Bit cases, the first entry with a
                                                        ' matching name sets the check box, True or False.
                                                        If (cARDataList.Item([cInt]).ControlName = cCon1.Name) Then
                                                            CType(cCon1, DevExpress.XtraReports.UI.XRCheckBox).Checked = cARDataList.Item([cInt]).ARBit
                                                            Exit For
                                                        End If
                                                    Next
                                                End If
                                            Case "Container"

                                        End Select
                                    Next

                            End Select
                        Next
                    Next
            End Select
        Next
    End Sub



End Class
