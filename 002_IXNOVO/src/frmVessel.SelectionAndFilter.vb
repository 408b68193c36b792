' Manages a daily-report editing panel and the report tree for the vessel form. Child controls of
' scrolDailyReport tagged "DR" (headers) or "DRI" (items) are walked over and over to switch edit
' mode, validate, select by stamp and check completion. They share form fields such as
' flagCanClose, flagIsDRHeaderSelected, flagIsDRItemSelected and flagDRItemStampSelected. The edit
' routine clears flagCanClose, and only a passing update sets it back. FilterBy builds a
' parameterized query on DRHeaders and rebuilds TVDR into Not completed, Completed and Archive
' groups.
Imports Microsoft.Win32
Imports DevExpress.XtraEditors

Partial Public Class frmVessel
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Main Objects"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Puts every header and item control into edit mode, then marks the form as edited and not
    ''' closable.
    ''' </summary>
    Private Sub procFixGraphicLayerEdit()

        For Each ctlChild As Control In scrolDailyReport.Controls
            ' The Tag alone decides which control type the child is cast to.
            If ctlChild.Tag Is "DR" Then TryCast(ctlChild, ctrlDRHeader).DRIsEdited = True
            If ctlChild.Tag Is "DRI" Then TryCast(ctlChild, ctrlDRItem).DRItemIsEdited = True
        Next

        ' Stays False until funFixGraphicLayerUpdate passes validation and sets it back to True.
        flagCanClose = False
        flagIsDREditied = True

    End Sub

    ''' <summary>
    ''' Returns True only when every header and item control validates; it then takes them all out
    ''' of edit and selection mode. Otherwise it shows a message and returns False, leaving edit
    ''' mode on.
    ''' </summary>
    Private Function funFixGraphicLayerUpdate() As Boolean

        Dim flagAudit As Boolean = True


        ' flagAudit is only ever switched off, so one failing control fails the whole update, yet
        ' ValidateControls is still called on every control.
        For Each ctlChild As Control In scrolDailyReport.Controls
            If ctlChild.Tag Is "DR" Then If Not TryCast(ctlChild, ctrlDRHeader).ValidateControls Then flagAudit = False
            If ctlChild.Tag Is "DRI" Then If Not TryCast(ctlChild, ctrlDRItem).ValidateControls Then flagAudit = False
        Next


        If flagAudit Then

            If flagAudit = True Then


                For Each ctlChild As Control In scrolDailyReport.Controls
                    If ctlChild.Tag Is "DR" Then

                        TryCast(ctlChild, ctrlDRHeader).DRIsEdited = False
                        TryCast(ctlChild, ctrlDRHeader).DRIsSelected = False

                    End If
                    If ctlChild.Tag Is "DRI" Then

                        TryCast(ctlChild, ctrlDRItem).DRItemIsEdited = False
                        TryCast(ctlChild, ctrlDRItem).DRItemIsSelected = False

                    End If
                Next


                ' Clearing the stamp sends later SelectDRItem calls down their Else branch until a
                ' stamp is set again.
                flagIsDRItemSelected = False
                flagDRItemStampSelected = ""

                Me.flagCanClose = True

                Return True
            End If
        Else
            XtraMessageBox.Show("Not all information entered properly. Check again before update.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False

        End If


    End Function

    ''' <summary>
    ''' Selects the header or item whose stamp equals strItemStamp, then refreshes the buttons. A
    ''' first pass deselects everything and a second pass marks the matches. If several controls
    ''' match, all show as selected, but the two form flags reflect the last match in Controls
    ''' order.
    ''' </summary>
    Public Sub SelectDRItem(ByVal strItemStamp As String)

        Dim ctrlDRH As ctrlDRHeader
        Dim ctrlDRI As ctrlDRItem
        Dim ctlChild As Control

        ' An empty panel has nothing to select, so both flags are cleared and the buttons
        ' refreshed early.
        If scrolDailyReport.Controls.Count = 0 Then
            flagIsDRHeaderSelected = False
            flagIsDRItemSelected = False


            procSetUpButtons()
            Exit Sub
        End If


        ' The gate is the form field flagDRItemStampSelected, not the argument. When that field is
        ' empty, controls keep their current selection and only the flags are reset.
        If flagDRItemStampSelected <> "" Then

            For Each ctlChild In scrolDailyReport.Controls
                If ctlChild.Tag Is "DR" Then

                    ctrlDRH = TryCast(ctlChild, ctrlDRHeader)

                    ctrlDRH.DRIsSelected = False

                    flagIsDRHeaderSelected = False

                End If
                If ctlChild.Tag Is "DRI" Then


                    ctrlDRI = TryCast(ctlChild, ctrlDRItem)

                    ctrlDRI.DRItemIsSelected = False

                    flagIsDRItemSelected = False

                End If

            Next


            ' If no control's stamp matches, everything stays deselected and both flags remain
            ' False from the first pass.
            For Each ctlChild In scrolDailyReport.Controls

                If ctlChild.Tag Is "DR" Then

                    ctrlDRH = TryCast(ctlChild, ctrlDRHeader)


                    ' Headers compare DRItemStamp, while items compare DRItemItemStamp.
                    If ctrlDRH.DRItemStamp = strItemStamp Then

                        ctrlDRH.DRIsSelected = True

                        flagIsDRHeaderSelected = True
                        flagIsDRItemSelected = False
                    End If


                End If
                If ctlChild.Tag Is "DRI" Then


                    ctrlDRI = TryCast(ctlChild, ctrlDRItem)

                    If ctrlDRI.DRItemItemStamp = strItemStamp Then

                        ctrlDRI.DRItemIsSelected = True


                        flagIsDRHeaderSelected = False
                        flagIsDRItemSelected = True

                    End If

                End If


            Next
        Else
            flagIsDRHeaderSelected = False
            flagIsDRItemSelected = False
        End If

        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Returns True when the panel is empty, holds no items, or every item reports completed. On
    ''' False it also unchecks the Completed box on every header.
    ''' </summary>
    Public Function DRItemsCompleted() As Boolean

        Dim flagDRItemCompleted As Boolean = True

        If scrolDailyReport.Controls.Count = 0 Then Return True

        Dim ctrlDRI As ctrlDRItem

        For Each ctlChild As Control In scrolDailyReport.Controls
            If ctlChild.Tag Is "DRI" Then

                ctrlDRI = TryCast(ctlChild, ctrlDRItem)

                ' Once one item is incomplete, the remaining items' DRItemIsCompleted is no longer
                ' read.
                If flagDRItemCompleted Then flagDRItemCompleted = ctrlDRI.DRItemIsCompleted

            End If
        Next
        If flagDRItemCompleted = False Then

            For Each ctlChild As Control In scrolDailyReport.Controls
                If ctlChild.Tag Is "DR" Then
                    TryCast(ctlChild, ctrlDRHeader).tlpanchkCompleted.Checked = False
                End If
            Next


        End If

        Return flagDRItemCompleted
    End Function

    ''' <summary>
    ''' Width used for loaded controls: the first child's width if one exists, else the panel's own
    ''' width.
    ''' </summary>
    Private Function funSetUpLoadWidth() As Integer
        If scrolDailyReport.Controls.Count = 0 Then
            Return scrolDailyReport.Width
        Else
            Return scrolDailyReport.Controls(0).Width
        End If
    End Function

    Public Sub FilterBy(ByVal DRNumberFrom As String, ByVal DRNumberTo As String, ByVal OwnerVoyNo As String, ByVal ChartererVoyNo As String, ByVal InitialDate As Date, ByVal FinalDate As Date)

        Dim sentences As String = "SELECT ItemStamp, Number, DateDREnd, OwnerVoyageNumber, ChartererVoyageNumber, IsDeleted ,IsCompleted FROM DRHeaders WHERE"
        Dim DRNumber As String = ""
        Dim OwnerVoyNoSentence As String = ""
        Dim ChartererVoyNoSentence As String = ""
        Dim DatesSentence As String = ""
        Dim DeletedDR As String = ""
        Dim Order As String = ""

        ' CreateSubKey opens the key or creates it under the current user. A missing
        ' DRDisplayDeletedDR value reads as False, hiding deleted reports.
        If regKey IsNot Nothing Then regKey.Close()
        regKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\View")
        regvalDRDisplayDeletedDR = regKey.GetValue("DRDisplayDeletedDR", False)

        ' The three group nodes are always added, even with no connection string or a failed
        ' query, so TVDR.Nodes(0) exists at the end.
        TVDR.Nodes.Clear()

        Dim nodes_NotCompleted As TreeNode = TVDR.Nodes.Add("ANotCompleted", "Not completed", 0, 1)
        Dim nodes_Completed As TreeNode = TVDR.Nodes.Add("BCompleted", "Completed", 0, 1)
        Dim nodes_Archive As TreeNode = TVDR.Nodes.Add("CArchive", "Archive", 2, 3)

        If Vessel.DatabaseConnectionString <> "" Then

            Dim ConnectionString As String = Vessel.DatabaseConnectionString

            Dim conn As New SqlClient.SqlConnection(ConnectionString)

            Dim strSqlDRHeaders As String = sentences

            ' Equal bounds: an empty value matches any non-null Number, 11 characters means an
            ' exact match, and other lengths do an ends-with LIKE. For example "0042" becomes
            ' "%0042". Different bounds use BETWEEN, unless From is empty, in which case To is
            ' ignored.
            If DRNumberFrom = DRNumberTo Then

                Select Case DRNumberFrom.Length
                    Case 0
                        DRNumber = " Number >= ''"
                    Case 11
                        DRNumber = " Number = @DRNumber"
                    Case Else
                        DRNumber = " Number LIKE @DRNumber"
                End Select
            Else

                Select Case DRNumberFrom.Length
                    Case 0
                        DRNumber = " Number >= ''"
                    Case Else
                        DRNumber = " Number BETWEEN @DRNumberFrom AND @DRNumberTo"
                End Select
            End If

            ' Owner and charterer filters are contains-matches; their parameters are wrapped in %
            ' further down.
            Select Case OwnerVoyNo.Length
                Case 0
                    OwnerVoyNoSentence = ""
                Case Else
                    OwnerVoyNoSentence = " AND OwnerVoyageNumber LIKE @OwnerVoyNo"
            End Select

            Select Case ChartererVoyNo.Length
                Case 0
                    ChartererVoyNoSentence = ""
                Case Else
                    ChartererVoyNoSentence = " AND ChartererVoyageNumber LIKE @ChartererVoyNo"
            End Select


            ' Unless deleted reports are to be shown, only rows whose IsDeleted equals the string
            ' 'False' are returned.
            Select Case regvalDRDisplayDeletedDR
                Case True
                    DeletedDR = ""
                Case False
                    DeletedDR = " AND IsDeleted = 'False'"
            End Select


            ' The sign of Final minus Initial picks the order. If Final is later, Initial is the
            ' lower bound and newest rows come first. If Initial is later, the bounds swap and
            ' oldest rows come first. Both dates are cut back to midnight in either case.
            Select Case FinalDate.ToBinary - InitialDate.ToBinary
                Case Is >= 0

                    InitialDate = InitialDate.Add(-InitialDate.TimeOfDay)
                    FinalDate = FinalDate.Add(-FinalDate.TimeOfDay)
                    ' ORDER BY rides inside the dates clause, so this clause must stay last when
                    ' the query is concatenated.
                    DatesSentence = " AND DateDREnd BETWEEN @InitialDate AND @FinalDate ORDER BY DateDREnd DESC"
                Case Is < 0
                    InitialDate = InitialDate.Add(-InitialDate.TimeOfDay)
                    FinalDate = FinalDate.Add(-FinalDate.TimeOfDay)
                    DatesSentence = " AND DateDREnd BETWEEN @FinalDate AND @InitialDate ORDER BY DateDREnd ASC"
            End Select

            ' DRNumber directly follows WHERE with no AND, while every later clause starts with
            ' AND, so DRNumber must stay first.
            strSqlDRHeaders = sentences + DRNumber + OwnerVoyNoSentence + ChartererVoyNoSentence + DeletedDR + DatesSentence

            Dim cmdSqlDRHeaders As New SqlClient.SqlCommand(strSqlDRHeaders, conn)
            ' Parameter names must mirror the clause chosen above. In the empty-equal case
            ' @DRNumber is still added as "%" although the clause has no placeholder for it.
            If DRNumberFrom = DRNumberTo Then
                Select Case DRNumberFrom.Length
                    Case 11
                        cmdSqlDRHeaders.Parameters.AddWithValue("@DRNumber", DRNumberFrom)
                    Case Else
                        cmdSqlDRHeaders.Parameters.AddWithValue("@DRNumber", "%" + DRNumberFrom)
                End Select
            Else
                cmdSqlDRHeaders.Parameters.AddWithValue("@DRNumberFrom", DRNumberFrom)
                cmdSqlDRHeaders.Parameters.AddWithValue("@DRNumberTo", DRNumberTo)
            End If


            ' Added whether or not the matching clause was included.
            cmdSqlDRHeaders.Parameters.AddWithValue("@OwnerVoyNo", "%" + OwnerVoyNo + "%")
            cmdSqlDRHeaders.Parameters.AddWithValue("@ChartererVoyNo", "%" + ChartererVoyNo + "%")


            cmdSqlDRHeaders.Parameters.AddWithValue("@InitialDate", InitialDate)
            cmdSqlDRHeaders.Parameters.AddWithValue("@FinalDate", FinalDate)

            Try

                conn.Open()

                Dim RST As SqlClient.SqlDataReader = cmdSqlDRHeaders.ExecuteReader

                ' Rows ending on or after Vessel.MinEditDate go to Completed or Not completed by
                ' IsCompleted, and older rows go to Archive. Each node's key is ItemStamp plus
                ' "N". Its text is the four characters at index 7 of Number, so Number needs at
                ' least 11 characters, followed by the short date and weekday.
                While RST.Read

                    ' Deleted rows are shown in light gray, with image 5 in the active groups and
                    ' image 7 in Archive.
                    Select Case CBool(RST("IsDeleted"))
                        Case True
                            Select Case CBool(RST("IsCompleted"))
                                Case True
                                    If CDate(RST("DateDREnd")) >= Vessel.MinEditDate Then
                                        nodes_Completed.Nodes.Add(RST("ItemStamp").ToString + "N", RST("Number").ToString.Substring(7, 4) + " (" + CDate(RST("DateDREnd")).ToShortDateString + " " + CDate(RST("DateDREnd")).DayOfWeek.ToString + ")", 5, 5)
                                        ' The node is fetched back by key to set its color. With
                                        ' duplicate keys, the lookup returns the first node added.
                                        nodes_Completed.Nodes(RST("ItemStamp").ToString + "N").ForeColor = Color.LightGray
                                    Else
                                        nodes_Archive.Nodes.Add(RST("ItemStamp").ToString + "N", RST("Number").ToString.Substring(7, 4) + " (" + CDate(RST("DateDREnd")).ToShortDateString + " " + CDate(RST("DateDREnd")).DayOfWeek.ToString + ")", 7, 7)
                                        nodes_Archive.Nodes(RST("ItemStamp").ToString + "N").ForeColor = Color.LightGray
                                    End If
                                Case False
                                    If CDate(RST("DateDREnd")) >= Vessel.MinEditDate Then
                                        nodes_NotCompleted.Nodes.Add(RST("ItemStamp").ToString + "N", RST("Number").ToString.Substring(7, 4) + " (" + CDate(RST("DateDREnd")).ToShortDateString + " " + CDate(RST("DateDREnd")).DayOfWeek.ToString + ")", 5, 5)
                                        nodes_NotCompleted.Nodes(RST("ItemStamp").ToString + "N").ForeColor = Color.LightGray
                                    Else
                                        nodes_Archive.Nodes.Add(RST("ItemStamp").ToString + "N", RST("Number").ToString.Substring(7, 4) + " (" + CDate(RST("DateDREnd")).ToShortDateString + " " + CDate(RST("DateDREnd")).DayOfWeek.ToString + ")", 7, 7)
                                        nodes_Archive.Nodes(RST("ItemStamp").ToString + "N").ForeColor = Color.LightGray
                                    End If
                            End Select


                        ' Rows that are not deleted use image 6 when completed, 4 when not, and 7
                        ' with gray text in Archive.
                        Case False
                            Select Case CBool(RST("IsCompleted"))
                                Case True
                                    If CDate(RST("DateDREnd")) >= Vessel.MinEditDate Then
                                        nodes_Completed.Nodes.Add(RST("ItemStamp").ToString + "N", RST("Number").ToString.Substring(7, 4) + " (" + CDate(RST("DateDREnd")).ToShortDateString + " " + CDate(RST("DateDREnd")).DayOfWeek.ToString + ")", 6, 6)

                                        ' DayOfWeek.ToString yields the enum names regardless of
                                        ' culture, so weekend reports turn blue.
                                        Select Case CDate(RST("DateDREnd")).DayOfWeek.ToString
                                            Case "Saturday"
                                                nodes_Completed.Nodes(RST("ItemStamp").ToString + "N").ForeColor = Color.Blue
                                            Case "Sunday"
                                                nodes_Completed.Nodes(RST("ItemStamp").ToString + "N").ForeColor = Color.Blue
                                        End Select
                                    Else
                                        nodes_Archive.Nodes.Add(RST("ItemStamp").ToString + "N", RST("Number").ToString.Substring(7, 4) + " (" + CDate(RST("DateDREnd")).ToShortDateString + " " + CDate(RST("DateDREnd")).DayOfWeek.ToString + ")", 7, 7)
                                        nodes_Archive.Nodes(RST("ItemStamp").ToString + "N").ForeColor = Color.Gray
                                    End If
                                Case False
                                    If CDate(RST("DateDREnd")) >= Vessel.MinEditDate Then
                                        nodes_NotCompleted.Nodes.Add(RST("ItemStamp").ToString + "N", RST("Number").ToString.Substring(7, 4) + " (" + CDate(RST("DateDREnd")).ToShortDateString + " " + CDate(RST("DateDREnd")).DayOfWeek.ToString + ")", 4, 4)

                                        Select Case CDate(RST("DateDREnd")).DayOfWeek.ToString
                                            Case "Saturday"
                                                nodes_NotCompleted.Nodes(RST("ItemStamp").ToString + "N").ForeColor = Color.Blue
                                            Case "Sunday"
                                                nodes_NotCompleted.Nodes(RST("ItemStamp").ToString + "N").ForeColor = Color.Blue
                                        End Select

                                    Else
                                        nodes_Archive.Nodes.Add(RST("ItemStamp").ToString + "N", RST("Number").ToString.Substring(7, 4) + " (" + CDate(RST("DateDREnd")).ToShortDateString + " " + CDate(RST("DateDREnd")).DayOfWeek.ToString + ")", 7, 7)

                                        nodes_Archive.Nodes(RST("ItemStamp").ToString + "N").ForeColor = Color.Gray

                                    End If



                            End Select
                    End Select


                End While
                ' On an exception, the Catch closes the connection and shows the message; nodes
                ' already added stay in the tree.
                RST.Close()

                conn.Close()

            Catch ex As Exception
                conn.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' Expanding every group and scrolling to the first root puts "Not completed" in view.
        TVDR.ExpandAll()
        TVDR.Nodes(0).EnsureVisible()


    End Sub

#End Region

End Class
