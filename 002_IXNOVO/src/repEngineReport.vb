''' <summary>
''' Builds the whole engine report in the constructor. The header labels are filled first. Then one
''' caption card and a run of item cards is added to the Detail band for each part group. Every card
''' position is computed by hand from fltTop and fltLeft, so moving one group shifts every group
''' placed after it.
''' </summary>
Public Class repEngineReport

    ''' <summary>
    ''' Reads everything it shows from its three arguments. relEngine supplies the part groups and
    ''' the single flywheel and thrust bearing items. relVessel supplies the header name, plus the
    ''' connection strings and language used to load the component title. relCreatedBy goes to the
    ''' footer. None of them is checked for Nothing, so a missing engine or vessel throws
    ''' NullReferenceException at its first member access. All placement happens here: once the
    ''' constructor returns, the Detail band already holds every caption and card it will print.
    ''' </summary>
    Public Sub New(ByVal relEngine As clsEREngineReportEngine, ByVal relVessel As clsVessel, ByVal relCreatedBy As String)
        ' Starts at -85 so that the first "fltTop += 90" puts the first row at 5. Later rows of
        ' the same group sit 90 lower, and each following group starts 95 lower (a 5 gap plus 90).
        ' Example: injection valves at 5 and exhaust valves at 100, when each group fits on one
        ' row.
        Dim fltTop As Single = -85
        ' Holds the x position of the next control on the current row. Every part group sets it to
        ' 0 for its caption and then to 118.66 for its first card, so whatever an earlier group
        ' left in it never carries over into the next group.
        Dim fltLeft As Single = 0
        ' Item cards are 100 wide and step 105 apart, starting at 118.66. Example: the eighth card
        ' sits at 118.66 + 7 * 105 = 853.66 and ends at 953.66.
        Dim intItemsPerRow As Integer = 8

        ' Must run before any label text is set, because the labels and the Detail band are
        ' created inside InitializeComponent.
        Call InitializeComponent()

        ' Only these eight exact names are mapped. Any other name leaves the designer text "ME 1"
        ' in the header.
        Select Case relEngine.EngineName
            ' Under VB's default Option Compare Binary this match is case-sensitive, so a name
            ' such as "me1" matches no case and the header keeps its designer text.
            Case "ME1"
                Me.detlblEngineName.Text = "ME 1"
            Case "ME2"
                Me.detlblEngineName.Text = "ME 2"
            Case "ME3"
                Me.detlblEngineName.Text = "ME 3"
            Case "ME4"
                Me.detlblEngineName.Text = "ME 4"
            ' The AE names are mapped like the ME names: the same letters, with a space inserted
            ' before the digit.
            Case "AE1"
                Me.detlblEngineName.Text = "AE 1"
            Case "AE2"
                Me.detlblEngineName.Text = "AE 2"
            Case "AE3"
                Me.detlblEngineName.Text = "AE 3"
            Case "AE4"
                Me.detlblEngineName.Text = "AE 4"
        End Select


        ' Replaces the designer placeholder "Vessel name:" with the vessel's own name.
        Me.detlblVesselName.Text = relVessel.VesselName
        ' Shows the day the report is built, not a date taken from the engine data. The format
        ' follows the current culture's short date pattern.
        Me.detlblGeneratedDate.Text = Date.Today.ToShortDateString

        ' The component is loaded using the vessel's connection strings and database language, so
        ' the title comes from that vessel's data.
        Dim relComponent As New clsMAComponent(relEngine.ComponentNumber, relVessel.DatabaseConnectionString, False, relVessel.VesselsConnectionString, relVessel.VesselStatus.DBLanguage, False, True)
        ' Shown as "number - title".
        Me.detlblComponent.Text = relComponent.ComponentNumber & " - " & relComponent.ComponentTitleUni

        ' Printed in the footer exactly as the caller passes it.
        Me.fotlblCreatedBy.Text = relCreatedBy

        ' Everything down to End With reads from relEngine through the leading dot. fltTop is only
        ' ever increased, so the blocks stack downward in the order they are written: injection
        ' valves, exhaust valves, cylinder covers, cylinder liners, piston and crank, fuel pumps,
        ' crankpin bearings, main bearings, then the bearing row, then the turbocharger and air
        ' cooler rows. Reordering these blocks reorders the printed report, and every worked
        ' position in the comments below assumes this order.
        With relEngine

            ' An empty group reserves no rows, so the next group moves up into its place.
            If .InjectionValves.Count <> 0 Then
                ' Reset so that the caption lands on the left margin even when the previous group
                ' ended with fltLeft far to the right after a long second row.
                fltLeft = 0
                ' This is the only vertical step before the caption, so the caption and the
                ' group's first eight cards all share this top.
                fltTop += 90

                ' Caption card at the left edge of the group's first row. Only the first row gets
                ' a caption; the second row starts under the item cards.
                Dim repitem_ As New DevExpress.XtraReports.UI.XRSubreport
                ' CanShrink lets the printed subreport use less than the 83.86 height set below
                ' when its content needs less room. The layout code here still steps rows by the
                ' fixed amounts of 90 and 95 whatever each card finally prints at.
                repitem_.CanShrink = True
                repitem_.TopF = fltTop
                repitem_.LeftF = 0
                ' The caption text is fixed here and is not taken from the data.
                Dim report_ As New repEngineReportDetailCaption("Injection valve")
                ' A new caption report is created for each group and handed to its own subreport
                ' through ReportSource. No caption instance is shared between groups, so one
                ' group's caption can change without touching another's.
                repitem_.ReportSource = report_
                ' 108.66 wide. With the 10 gap added two lines down, the caption's right side plus
                ' the gap comes to 118.66, the x where the item cards start.
                repitem_.WidthF = 108.66
                ' 83.86 high. This leaves 6.14 of free space before the next row at +90 and 11.14
                ' before the next group at +95. Item cards use the same height, so a caption and
                ' its cards have matching bottoms.
                repitem_.HeightF = 83.86
                ' Computes 0 + 108.66 + 10 = 118.66. fltLeft is then overwritten with the literal
                ' 118.66 a few lines down, so changing the caption width here alone does not move
                ' the cards. The cards would then overlap the caption or leave a wider gap.
                fltLeft = fltLeft + repitem_.WidthF + 10
                ' Looks up the band by the name "Detail" set in the designer. Renaming that band
                ' breaks every Add in this constructor.
                Me.Bands.Item("Detail").Controls.Add(repitem_)

                ' Written as a literal that matches the caption's right edge plus 10. The second
                ' row restarts from the same literal, so the first and second rows line up in
                ' columns. Any change to the card start must be made here and in the row-break
                ' branch, in all eight groups.
                fltLeft = 118.66

                ' Cards follow the enumeration order of the collection. ElementAt(i).Value takes
                ' the item out of each key/value entry.
                For i As Integer = 0 To .InjectionValves.Count - 1
                    ' intMod holds the 1-based position of the item within the group.
                    Dim intMod As Integer = i + 1
                    ' Positions 1 to 7: placed on the first row, and the next card moves right by
                    ' 105 (100 wide plus a 5 gap).
                    If intMod < intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        ' Takes the value half of the entry at index i. The key is not used for
                        ' layout or display anywhere in this constructor.
                        Dim rel_ As clsEREngineReportItem = .InjectionValves.ElementAt(i).Value
                        ' Each item gets its own repEngineReportDetail, built from that item. The
                        ' card's content comes from rel_; this subreport only supplies the
                        ' position and size on the page.
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        ' Cards are 100 wide, narrower than the 108.66 caption. The 105 step used
                        ' for x below depends on this width.
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        ' 100 + 5. Changing either the width or the gap changes where every later
                        ' card lands.
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        ' The band keeps no row structure of its own. Each card's place on the
                        ' page comes only from the TopF and LeftF set above, so two cards given
                        ' the same values would print on top of each other.
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod = intItemsPerRow Then
                        ' Position 8 is the last card of the first row. It does not advance
                        ' fltLeft, because the next card, if any, starts a new row.
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .InjectionValves.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86

                        ' With exactly eight items there is no ninth card, so no empty second row
                        ' is reserved. The next group then follows at the normal 95 spacing.
                        If intItemsPerRow <> .InjectionValves.Count Then
                            ' Uses the same 90 pitch as the step between groups. fltTop then stays
                            ' on this second row until the group's closing +5. Example: a group
                            ' starting at 5 with ten items puts items 9 and 10 at top 95 and ends
                            ' at 100, so the next group starts at 190.
                            fltTop = fltTop + 90
                            ' Sets x back for item 9 directly, not by subtracting, so the start of
                            ' the second row does not depend on how far the first row ran.
                            fltLeft = 118.66
                        End If
                        ' Added after fltTop has moved down, but this card's TopF was already set
                        ' from the old value, so card 8 still prints on the first row. Moving the
                        ' TopF assignment below the If would push card 8 onto the second row.
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod > intItemsPerRow Then
                        ' Positions 9 and up all go on the second row at 118.66 + (position - 9) *
                        ' 105. Only position 8 ever breaks a row, so a group never uses a third
                        ' row. Example: the seventeenth card sits at 958.66 on the second row.
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .InjectionValves.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        ' The second row advances by the same 105 step as the first, so column n
                        ' of the second row sits under column n of the first. Example: item 10 is
                        ' at 223.66, directly under item 2.
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    End If
                Next

                ' Adds the 5 gap after the group's last row. The next group's += 90 makes the
                ' spacing 95.
                fltTop = fltTop + 5
            End If


            ' Same layout as the injection valve group. The three position branches and the 118.66
            ' restart must be kept in step across all eight groups that repeat this pattern.
            If .ExhaustValves.Count <> 0 Then
                ' Exhaust valves start 95 below the top of a one-row injection group, or 185 below
                ' it when that group used two rows. Example: top 100 after a one-row injection
                ' group, 190 after a two-row one, and 5 when there are no injection valves at all.
                fltLeft = 0
                fltTop += 90

                Dim repitem_ As New DevExpress.XtraReports.UI.XRSubreport
                repitem_.CanShrink = True
                repitem_.TopF = fltTop
                repitem_.LeftF = 0
                Dim report_ As New repEngineReportDetailCaption("Exhaust valve")
                repitem_.ReportSource = report_
                repitem_.WidthF = 108.66
                repitem_.HeightF = 83.86
                fltLeft = fltLeft + repitem_.WidthF + 10
                Me.Bands.Item("Detail").Controls.Add(repitem_)

                fltLeft = 118.66

                ' The enclosing Count check means this loop always has at least one item. The
                ' caption is therefore never drawn without at least one card beside it.
                For i As Integer = 0 To .ExhaustValves.Count - 1
                    Dim intMod As Integer = i + 1
                    If intMod < intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        ' The exhaust valves are read by index in enumeration order. Cards appear
                        ' in the collection's own order; nothing here sorts them by code or by any
                        ' other field.
                        Dim rel_ As clsEREngineReportItem = .ExhaustValves.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod = intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .ExhaustValves.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86

                        ' Compares with this group's own count, so each group decides for itself
                        ' whether to open a second row. Exactly eight exhaust valves fill one row,
                        ' and the next group follows directly below.
                        If intItemsPerRow <> .ExhaustValves.Count Then
                            fltTop = fltTop + 90
                            fltLeft = 118.66
                        End If
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod > intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .ExhaustValves.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    End If
                Next

                ' Leaves fltTop at the last row's top + 5 for the cylinder cover block. How far
                ' down the next group starts depends only on how many rows this group used.
                fltTop = fltTop + 5
            End If

            ' Third group. With both earlier groups on one row each, covers start at 5 + 2 * 95 =
            ' 195. Each empty group above pulls this up by 95, and each two-row group above pushes
            ' it down by 90.
            If .CylinderCovers.Count <> 0 Then
                fltLeft = 0
                fltTop += 90

                Dim repitem_ As New DevExpress.XtraReports.UI.XRSubreport
                repitem_.CanShrink = True
                repitem_.TopF = fltTop
                repitem_.LeftF = 0
                Dim report_ As New repEngineReportDetailCaption("Cylinder cover")
                repitem_.ReportSource = report_
                repitem_.WidthF = 108.66
                repitem_.HeightF = 83.86
                fltLeft = fltLeft + repitem_.WidthF + 10
                Me.Bands.Item("Detail").Controls.Add(repitem_)

                fltLeft = 118.66

                For i As Integer = 0 To .CylinderCovers.Count - 1
                    Dim intMod As Integer = i + 1
                    If intMod < intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .CylinderCovers.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod = intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .CylinderCovers.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86

                        ' Example: 12 cylinder covers put items 1 to 8 on the first row and items
                        ' 9 to 12 at 118.66, 223.66, 328.66 and 433.66 on the second, 90 lower.
                        If intItemsPerRow <> .CylinderCovers.Count Then
                            fltTop = fltTop + 90
                            fltLeft = 118.66
                        End If
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod > intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .CylinderCovers.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    End If
                Next

                fltTop = fltTop + 5
            End If

            ' Fourth group, at 5 + 3 * 95 = 290 when the three groups above each used one row.
            If .CylinderLiners.Count <> 0 Then
                fltLeft = 0
                fltTop += 90

                Dim repitem_ As New DevExpress.XtraReports.UI.XRSubreport
                repitem_.CanShrink = True
                repitem_.TopF = fltTop
                repitem_.LeftF = 0
                Dim report_ As New repEngineReportDetailCaption("Cylinder liner")
                repitem_.ReportSource = report_
                repitem_.WidthF = 108.66
                repitem_.HeightF = 83.86
                fltLeft = fltLeft + repitem_.WidthF + 10
                Me.Bands.Item("Detail").Controls.Add(repitem_)

                fltLeft = 118.66

                For i As Integer = 0 To .CylinderLiners.Count - 1
                    Dim intMod As Integer = i + 1
                    If intMod < intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .CylinderLiners.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod = intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .CylinderLiners.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86

                        ' With 16 items, both rows end in the same column, the last card on each
                        ' running from 853.66 to 953.66.
                        If intItemsPerRow <> .CylinderLiners.Count Then
                            fltTop = fltTop + 90
                            fltLeft = 118.66
                        End If
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod > intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .CylinderLiners.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    End If
                Next

                fltTop = fltTop + 5
            End If

            ' Fifth group, at 5 + 4 * 95 = 385 when each of the four groups above used one row.
            If .PistonCranks.Count <> 0 Then
                fltLeft = 0
                fltTop += 90

                Dim repitem_ As New DevExpress.XtraReports.UI.XRSubreport
                repitem_.CanShrink = True
                repitem_.TopF = fltTop
                repitem_.LeftF = 0
                Dim report_ As New repEngineReportDetailCaption("Piston & crank")
                repitem_.ReportSource = report_
                repitem_.WidthF = 108.66
                repitem_.HeightF = 83.86
                fltLeft = fltLeft + repitem_.WidthF + 10
                Me.Bands.Item("Detail").Controls.Add(repitem_)

                fltLeft = 118.66

                For i As Integer = 0 To .PistonCranks.Count - 1
                    Dim intMod As Integer = i + 1
                    If intMod < intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .PistonCranks.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod = intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .PistonCranks.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86

                        ' When the count is exactly eight, fltLeft is left at 853.66 after the
                        ' last card. The next block overwrites it with 0 before reading it.
                        If intItemsPerRow <> .PistonCranks.Count Then
                            fltTop = fltTop + 90
                            fltLeft = 118.66
                        End If
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod > intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .PistonCranks.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    End If
                Next

                fltTop = fltTop + 5
            End If

            ' Sixth group, at 5 + 5 * 95 = 480 when every group above used one row.
            If .FuelPumps.Count <> 0 Then
                fltLeft = 0
                fltTop += 90

                Dim repitem_ As New DevExpress.XtraReports.UI.XRSubreport
                repitem_.CanShrink = True
                repitem_.TopF = fltTop
                repitem_.LeftF = 0
                Dim report_ As New repEngineReportDetailCaption("Fuel pump")
                repitem_.ReportSource = report_
                repitem_.WidthF = 108.66
                repitem_.HeightF = 83.86
                fltLeft = fltLeft + repitem_.WidthF + 10
                Me.Bands.Item("Detail").Controls.Add(repitem_)

                fltLeft = 118.66

                For i As Integer = 0 To .FuelPumps.Count - 1
                    Dim intMod As Integer = i + 1
                    If intMod < intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .FuelPumps.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod = intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .FuelPumps.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86

                        If intItemsPerRow <> .FuelPumps.Count Then
                            fltTop = fltTop + 90
                            fltLeft = 118.66
                        End If
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod > intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .FuelPumps.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    End If
                Next

                fltTop = fltTop + 5
            End If

            ' Seventh group, at 575 when the groups above used one row each. Each two-row group
            ' anywhere above adds 90 to that.
            If .CrankPinBearings.Count <> 0 Then
                fltLeft = 0
                fltTop += 90

                Dim repitem_ As New DevExpress.XtraReports.UI.XRSubreport
                repitem_.CanShrink = True
                repitem_.TopF = fltTop
                repitem_.LeftF = 0
                Dim report_ As New repEngineReportDetailCaption("Crankpin bearing")
                repitem_.ReportSource = report_
                repitem_.WidthF = 108.66
                repitem_.HeightF = 83.86
                fltLeft = fltLeft + repitem_.WidthF + 10
                Me.Bands.Item("Detail").Controls.Add(repitem_)

                fltLeft = 118.66

                For i As Integer = 0 To .CrankPinBearings.Count - 1
                    Dim intMod As Integer = i + 1
                    If intMod < intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .CrankPinBearings.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod = intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .CrankPinBearings.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86

                        If intItemsPerRow <> .CrankPinBearings.Count Then
                            fltTop = fltTop + 90
                            fltLeft = 118.66
                        End If
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod > intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .CrankPinBearings.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    End If
                Next

                fltTop = fltTop + 5
            End If

            ' Last of the repeating groups, at 670 when all seven groups above used one row. Its
            ' closing +5 then leaves fltTop at 675 for the bearing row below.
            If .MainBearings.Count <> 0 Then
                fltLeft = 0
                fltTop += 90

                Dim repitem_ As New DevExpress.XtraReports.UI.XRSubreport
                repitem_.CanShrink = True
                repitem_.TopF = fltTop
                repitem_.LeftF = 0
                Dim report_ As New repEngineReportDetailCaption("Main bearing")
                repitem_.ReportSource = report_
                repitem_.WidthF = 108.66
                repitem_.HeightF = 83.86
                fltLeft = fltLeft + repitem_.WidthF + 10
                Me.Bands.Item("Detail").Controls.Add(repitem_)

                fltLeft = 118.66

                For i As Integer = 0 To .MainBearings.Count - 1
                    Dim intMod As Integer = i + 1
                    If intMod < intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .MainBearings.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod = intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .MainBearings.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86

                        If intItemsPerRow <> .MainBearings.Count Then
                            fltTop = fltTop + 90
                            fltLeft = 118.66
                        End If
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    ElseIf intMod > intItemsPerRow Then
                        Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                        repsubitem_.CanShrink = True
                        repsubitem_.TopF = fltTop
                        repsubitem_.LeftF = fltLeft
                        Dim rel_ As clsEREngineReportItem = .MainBearings.ElementAt(i).Value
                        Dim report2_ As New repEngineReportDetail(rel_)
                        repsubitem_.ReportSource = report2_
                        repsubitem_.WidthF = 100
                        repsubitem_.HeightF = 83.86
                        fltLeft = fltLeft + repsubitem_.WidthF + 5
                        Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                    End If
                Next

                fltTop = fltTop + 5
            End If


            'Flywheel Bearing
            fltLeft = 0
            ' Runs whether or not any part group was drawn, so the bearing row always gets a row
            ' of its own. Example: after a one-row main bearing group ending at 675, this row is
            ' at 765. With all eight groups empty, it is at -85 + 90 = 5.
            fltTop += 90
            ' The flywheel caption and card occupy x 0 to 218.66. If there is no flywheel bearing,
            ' that part of the row stays blank.
            If .IsFlyWheelBearing Then

                Dim repitem_ As New DevExpress.XtraReports.UI.XRSubreport
                repitem_.CanShrink = True
                repitem_.TopF = fltTop
                repitem_.LeftF = 0
                Dim report_ As New repEngineReportDetailCaption("Flywheel bearing")
                repitem_.ReportSource = report_
                repitem_.WidthF = 108.66
                repitem_.HeightF = 83.86
                ' 0 + 108.66 + 10 = 118.66 is the x of the single flywheel card, the same column
                ' as the first card of each part group above.
                fltLeft = fltLeft + repitem_.WidthF + 10
                Me.Bands.Item("Detail").Controls.Add(repitem_)

                Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                repsubitem_.CanShrink = True
                repsubitem_.TopF = fltTop
                repsubitem_.LeftF = fltLeft
                ' A single item, not a collection, so there is no row wrapping.
                Dim report2_ As New repEngineReportDetail(.FlyWheelBearing)
                repsubitem_.ReportSource = report2_
                repsubitem_.WidthF = 100
                repsubitem_.HeightF = 83.86
                ' The flywheel card does not advance fltLeft, because the thrust bearing caption
                ' that follows is placed from a fixed x.
                Me.Bands.Item("Detail").Controls.Add(repsubitem_)
            End If

            'Thrust Bearing
            fltLeft = 35 * 10
            ' The thrust caption sits at x 350 whether or not the flywheel pair was drawn. fltLeft
            ' is set from a constant instead of from the flywheel card's edge.
            Dim repitem2_ As New DevExpress.XtraReports.UI.XRSubreport
            repitem2_.CanShrink = True
            repitem2_.TopF = fltTop
            repitem2_.LeftF = fltLeft
            Dim report33_ As New repEngineReportDetailCaption("Thrust bearing")
            repitem2_.ReportSource = report33_
            repitem2_.WidthF = 108.66
            repitem2_.HeightF = 83.86
            ' 350 + 108.66 + 10 = 468.66 is where the thrust card goes. That card then ends at
            ' 568.66.
            fltLeft = fltLeft + repitem2_.WidthF + 10
            Me.Bands.Item("Detail").Controls.Add(repitem2_)

            Dim repsubitem2_ As New DevExpress.XtraReports.UI.XRSubreport
            repsubitem2_.CanShrink = True
            repsubitem2_.TopF = fltTop
            repsubitem2_.LeftF = fltLeft
            ' Drawn on every report. Unlike the flywheel bearing, nothing checks for it first.
            Dim report223_ As New repEngineReportDetail(.ThrustBearing)
            repsubitem2_.ReportSource = report223_
            repsubitem2_.WidthF = 100
            repsubitem2_.HeightF = 83.86
            ' The thrust card also leaves fltLeft as it is. The governor block below sets its own
            ' x before placing anything.
            Me.Bands.Item("Detail").Controls.Add(repsubitem2_)

            'Speed Governor
            fltLeft = 628
            ' The governor caption is at the fixed x 628, which leaves 59.34 between the thrust
            ' card's right edge at 568.66 and this caption.
            Dim repitem75_ As New DevExpress.XtraReports.UI.XRSubreport
            repitem75_.CanShrink = True
            repitem75_.TopF = fltTop
            repitem75_.LeftF = fltLeft
            ' The caption is drawn even when there are no governors. The loop below then adds no
            ' cards.
            Dim report73_ As New repEngineReportDetailCaption("Speed governor")
            repitem75_.ReportSource = report73_
            repitem75_.WidthF = 108.66
            repitem75_.HeightF = 83.86
            ' 628 + 108.66 + 10 = 746.66 is where the first governor card starts.
            fltLeft = fltLeft + repitem75_.WidthF + 10
            Me.Bands.Item("Detail").Controls.Add(repitem75_)

            ' Governor cards never wrap. n cards end at 746.66 + 105 * n - 5, so three cards end
            ' at 1056.66.
            For i As Integer = 0 To .SpeedGovernors.Count - 1
                Dim repsubitem3_ As New DevExpress.XtraReports.UI.XRSubreport
                repsubitem3_.CanShrink = True
                ' Every governor card uses the bearing row's top. Nothing in this loop changes
                ' fltTop.
                repsubitem3_.TopF = fltTop
                repsubitem3_.LeftF = fltLeft
                Dim rel2_ As clsEREngineReportItem = .SpeedGovernors.ElementAt(i).Value
                Dim report22_ As New repEngineReportDetail(rel2_)
                repsubitem3_.ReportSource = report22_
                repsubitem3_.WidthF = 100
                repsubitem3_.HeightF = 83.86
                ' Uses the same 105 step as the part groups. With no position check, this row
                ' keeps extending to the right for as many governors as the collection holds.
                fltLeft = fltLeft + repsubitem3_.WidthF + 5
                Me.Bands.Item("Detail").Controls.Add(repsubitem3_)
            Next

            'Turbochargers
            Dim fltTopQ1 As Single = fltTop + 90
            ' The turbocharger rows and the air cooler rows are all placed from these two values,
            ' and fltTop itself is not read again after this point. Example: a bearing row at 765
            ' gives 855 and 945; a bearing row at 5 gives 95 and 185. There is no +5 here, so the
            ' spacing below the bearing row is 90 rather than 95.
            Dim fltTopQ2 As Single = fltTop + 180

            ' With no turbochargers, neither turbocharger row is drawn. The air cooler block still
            ' uses the same fltTopQ1 and fltTopQ2 positions.
            If .Turbochargers.Count <> 0 Then
                'Check if a turbo charger 2 even exists
                Dim intC1 As Integer = 0
                Dim intC2 As Integer = 0
                ' This first pass only sets the two flags. The card loops further down walk the
                ' whole collection again with the same Substring test on every item.
                For i As Integer = 0 To .Turbochargers.Count - 1
                    ' Once a TC01 match sets intC1 to 1, this guard skips the test for later
                    ' items. The flag therefore never goes above 1, and the later = 1 check works
                    ' as a yes/no test.
                    If intC1 = 0 Then
                        ' Substring(3, 4) reads characters 3 to 6 (zero-based) of ItemCode. A code
                        ' shorter than 7 characters throws ArgumentOutOfRangeException, and a
                        ' Nothing code throws NullReferenceException.
                        If .Turbochargers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "TC01" Then
                            intC1 += 1
                        End If
                    End If
                    ' Checked independently of intC1, so one pass finds both codes whatever order
                    ' they appear in.
                    If intC2 = 0 Then
                        If .Turbochargers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "TC02" Then
                            intC2 += 1
                        End If
                    End If
                Next

                ' The "Turbocharger 1" caption is drawn when a TC01 item occurs.
                If intC1 = 1 Then
                    'Header
                    fltLeft = 0
                    ' Cards on this row start at 118.66. Only two fit before the air cooler
                    ' caption at x 350: the second card ends at 323.66.
                    Dim repitem_ As New DevExpress.XtraReports.UI.XRSubreport
                    repitem_.CanShrink = True
                    ' Uses Q1 rather than fltTop, so this row sits one 90 step below the bearing
                    ' row however many speed governors were drawn.
                    repitem_.TopF = fltTopQ1
                    repitem_.LeftF = fltLeft
                    Dim report_ As New repEngineReportDetailCaption("Turbocharger 1")
                    repitem_.ReportSource = report_
                    repitem_.WidthF = 108.66
                    repitem_.HeightF = 83.86
                    ' The computed 118.66 is used here as it stands. Unlike the part groups, no
                    ' literal reset follows the caption, so changing the caption width here does
                    ' move these cards.
                    fltLeft = fltLeft + repitem_.WidthF + 10
                    Me.Bands.Item("Detail").Controls.Add(repitem_)

                    'Items
                    For i = 0 To .Turbochargers.Count - 1
                        ' Only TC01 items go on this row. Every other code is skipped here.
                        If .Turbochargers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "TC01" Then
                            Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                            repsubitem_.CanShrink = True
                            repsubitem_.TopF = fltTopQ1
                            ' fltLeft moves only when a TC01 card is placed, so skipped items
                            ' leave no gaps. Example: TC01 items at indexes 0 and 2 of the
                            ' collection land at 118.66 and 223.66.
                            repsubitem_.LeftF = fltLeft
                            Dim rel_ As clsEREngineReportItem = .Turbochargers.ElementAt(i).Value
                            Dim report2_ As New repEngineReportDetail(rel_)
                            repsubitem_.ReportSource = report2_
                            repsubitem_.WidthF = 100
                            repsubitem_.HeightF = 83.86
                            fltLeft = fltLeft + repsubitem_.WidthF + 5
                            Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                        End If
                    Next
                End If

                ' Drawn when a TC02 item exists.
                If intC2 = 1 Then
                    'Header
                    fltLeft = 0

                    ' fltLeft is reset to 0 so that this row lines up under the first turbocharger
                    ' row.
                    Dim repitem_ As New DevExpress.XtraReports.UI.XRSubreport
                    repitem_.CanShrink = True
                    ' Q2 is used even when no TC01 row was drawn. An engine with only TC02 items
                    ' therefore leaves the left side of the Q1 row empty.
                    repitem_.TopF = fltTopQ2
                    repitem_.LeftF = fltLeft
                    Dim report_ As New repEngineReportDetailCaption("Turbocharger 2")
                    repitem_.ReportSource = report_
                    repitem_.WidthF = 108.66
                    repitem_.HeightF = 83.86
                    ' Uses the same 118.66 card start as the first turbocharger row, so TC01 and
                    ' TC02 cards share columns.
                    fltLeft = fltLeft + repitem_.WidthF + 10
                    Me.Bands.Item("Detail").Controls.Add(repitem_)

                    'Items
                    For i = 0 To .Turbochargers.Count - 1
                        ' Only TC02 items go on this row.
                        If .Turbochargers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "TC02" Then
                            Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                            repsubitem_.CanShrink = True
                            repsubitem_.TopF = fltTopQ2
                            repsubitem_.LeftF = fltLeft
                            ' Items whose code is neither TC01 nor TC02 pass the filter in neither
                            ' loop and get no card in this section. A turbocharger collection
                            ' holding only such items draws no turbocharger caption at all.
                            Dim rel2_ As clsEREngineReportItem = .Turbochargers.ElementAt(i).Value
                            Dim report2_ As New repEngineReportDetail(rel2_)
                            repsubitem_.ReportSource = report2_
                            repsubitem_.WidthF = 100
                            repsubitem_.HeightF = 83.86
                            fltLeft = fltLeft + repsubitem_.WidthF + 5
                            Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                        End If
                    Next
                End If

            End If

            'Aircoolers
            If .AirCoolers.Count <> 0 Then

                ' Same presence flags as for turbochargers, one for each unit code.
                Dim intC1 As Integer = 0
                Dim intC2 As Integer = 0
                ' The flags here are new locals scoped to this block and see nothing from the
                ' turbocharger scan. Placement here does not depend on which turbocharger rows
                ' were drawn; the two blocks share only fltTopQ1 and fltTopQ2.
                For i As Integer = 0 To .AirCoolers.Count - 1
                    If intC1 = 0 Then
                        ' Same Substring(3, 4) rule: codes shorter than 7 characters throw.
                        If .AirCoolers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "AC01" Then
                            intC1 += 1
                        End If
                    End If
                    If intC2 = 0 Then
                        If .AirCoolers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "AC02" Then
                            intC2 += 1
                        End If
                    End If
                Next

                ' The "Air cooler 1" caption is drawn when an AC01 item occurs.
                If intC1 = 1 Then
                    'Header
                    fltLeft = 35 * 10

                    ' Placed at x 350 on the same row as Turbocharger 1. Its cards start at 350 +
                    ' 118.66 = 468.66.
                    Dim repitem_ As New DevExpress.XtraReports.UI.XRSubreport
                    repitem_.CanShrink = True
                    repitem_.TopF = fltTopQ1
                    repitem_.LeftF = fltLeft
                    Dim report_ As New repEngineReportDetailCaption("Air cooler 1")
                    repitem_.ReportSource = report_
                    repitem_.WidthF = 108.66
                    repitem_.HeightF = 83.86
                    ' Three AC01 cards end at 468.66 + 3 * 105 - 5 = 778.66.
                    fltLeft = fltLeft + repitem_.WidthF + 10
                    Me.Bands.Item("Detail").Controls.Add(repitem_)

                    'Items
                    For i = 0 To .AirCoolers.Count - 1
                        ' Only AC01 items go on this row.
                        If .AirCoolers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "AC01" Then
                            Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                            repsubitem_.CanShrink = True
                            repsubitem_.TopF = fltTopQ1
                            ' As with the turbochargers, x advances only when an AC01 card is
                            ' placed, so items with other codes leave no gaps in this row.
                            repsubitem_.LeftF = fltLeft
                            Dim rel_ As clsEREngineReportItem = .AirCoolers.ElementAt(i).Value
                            Dim report2_ As New repEngineReportDetail(rel_)
                            repsubitem_.ReportSource = report2_
                            repsubitem_.WidthF = 100
                            repsubitem_.HeightF = 83.86
                            fltLeft = fltLeft + repsubitem_.WidthF + 5
                            Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                        End If
                    Next
                End If

                ' Drawn when an AC02 item exists.
                If intC2 = 1 Then
                    'Header
                    fltLeft = 35 * 10

                    ' Placed at x 350 on the same row as Turbocharger 2.
                    Dim repitem_ As New DevExpress.XtraReports.UI.XRSubreport
                    repitem_.CanShrink = True
                    ' Drawn at Q2 even when no AC01 row exists. In that case the Q1 row stays
                    ' empty from x 350 rightward.
                    repitem_.TopF = fltTopQ2
                    repitem_.LeftF = fltLeft
                    Dim report_ As New repEngineReportDetailCaption("Air cooler 2")
                    repitem_.ReportSource = report_
                    repitem_.WidthF = 108.66
                    repitem_.HeightF = 83.86
                    ' Uses the same 468.66 card start as the AC01 row, so AC01 and AC02 cards line
                    ' up in columns.
                    fltLeft = fltLeft + repitem_.WidthF + 10
                    Me.Bands.Item("Detail").Controls.Add(repitem_)

                    'Items
                    For i = 0 To .AirCoolers.Count - 1
                        ' Only AC02 items go on this row.
                        If .AirCoolers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "AC02" Then
                            Dim repsubitem_ As New DevExpress.XtraReports.UI.XRSubreport
                            repsubitem_.CanShrink = True
                            repsubitem_.TopF = fltTopQ2
                            repsubitem_.LeftF = fltLeft
                            ' Items coded neither AC01 nor AC02 get no card. An air cooler
                            ' collection holding only such items draws no air cooler caption at
                            ' all.
                            Dim rel_ As clsEREngineReportItem = .AirCoolers.ElementAt(i).Value
                            Dim report2_ As New repEngineReportDetail(rel_)
                            repsubitem_.ReportSource = report2_
                            repsubitem_.WidthF = 100
                            repsubitem_.HeightF = 83.86
                            ' Advances along the Q2 row by the usual 105 step. Like the governor
                            ' row, a long AC02 list extends to the right without wrapping.
                            fltLeft = fltLeft + repsubitem_.WidthF + 5
                            Me.Bands.Item("Detail").Controls.Add(repsubitem_)
                        End If
                    Next
                End If

            End If

        End With

    End Sub
End Class
