Partial Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlDRItem))
        Me.txtMANOR.ValidatingType = GetType(Date)
        Me.lblMANORCaption.Location = New System.Drawing.Point(412, 60)
        Me.lblMANORCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMANORCaption.Name = "lblMANORCaption"
        Me.lblMANORCaption.Size = New System.Drawing.Size(85, 16)
        Me.lblMANORCaption.TabIndex = 52
        Me.lblMANORCaption.Text = "NOR (CET):"
        Me.lblMANORCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbMAAnchorOperation
        '
        Me.cmbMAAnchorOperation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMAAnchorOperation.FormattingEnabled = True
        Me.cmbMAAnchorOperation.Items.AddRange(New Object() {"-none-", "Anchor dropped", "Anchor up"})
        Me.cmbMAAnchorOperation.Location = New System.Drawing.Point(297, 90)
        Me.cmbMAAnchorOperation.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMAAnchorOperation.Name = "cmbMAAnchorOperation"
        Me.cmbMAAnchorOperation.Size = New System.Drawing.Size(125, 24)
        Me.cmbMAAnchorOperation.TabIndex = 55
        Me.cmbMAAnchorOperation.Tag = "E"
        '
        'lblMANOR
        '
        Me.lblMANOR.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMANOR.Location = New System.Drawing.Point(503, 57)
        Me.lblMANOR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMANOR.Name = "lblMANOR"
        Me.lblMANOR.Size = New System.Drawing.Size(52, 25)
        Me.lblMANOR.TabIndex = 53
        Me.lblMANOR.Tag = "V"
        Me.lblMANOR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(583, 60)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 16)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "Tugs no:"
        '
        'lblDailyDistanceCaption
        '
        Me.lblDailyDistanceCaption.Location = New System.Drawing.Point(389, 26)
        Me.lblDailyDistanceCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDailyDistanceCaption.Name = "lblDailyDistanceCaption"
        Me.lblDailyDistanceCaption.Size = New System.Drawing.Size(108, 22)
        Me.lblDailyDistanceCaption.TabIndex = 33
        Me.lblDailyDistanceCaption.Text = "Distance gone:"
        Me.lblDailyDistanceCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(581, 30)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 16)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "Pilots no:"
        '
        'lblMADistance
        '
        Me.lblMADistance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMADistance.Location = New System.Drawing.Point(503, 25)
        Me.lblMADistance.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMADistance.Name = "lblMADistance"
        Me.lblMADistance.Size = New System.Drawing.Size(63, 25)
        Me.lblMADistance.TabIndex = 51
        Me.lblMADistance.Tag = "V"
        Me.lblMADistance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtMAUnberthed)
        Me.Panel2.Controls.Add(Me.lblMAUnberthedCaption)
        Me.Panel2.Controls.Add(Me.txtMACOSP)
        Me.Panel2.Controls.Add(Me.lblMACOSPCaption)
        Me.Panel2.Controls.Add(Me.lblMAUnberthed)
        Me.Panel2.Controls.Add(Me.lblMACOSP)
        Me.Panel2.Location = New System.Drawing.Point(8, 50)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(375, 32)
        Me.Panel2.TabIndex = 41
        '
        'txtMAUnberthed
        '
        Me.txtMAUnberthed.Location = New System.Drawing.Point(295, 5)
        Me.txtMAUnberthed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMAUnberthed.Mask = "00:00"
        Me.txtMAUnberthed.Name = "txtMAUnberthed"
        Me.txtMAUnberthed.Size = New System.Drawing.Size(51, 22)
        Me.txtMAUnberthed.TabIndex = 40
        Me.txtMAUnberthed.Tag = "E"
        Me.txtMAUnberthed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtMAUnberthed, "Time of unberthing")
        Me.txtMAUnberthed.ValidatingType = GetType(Date)
        '
        'lblMAUnberthedCaption
        '
        Me.lblMAUnberthedCaption.Location = New System.Drawing.Point(175, 9)
        Me.lblMAUnberthedCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAUnberthedCaption.Name = "lblMAUnberthedCaption"
        Me.lblMAUnberthedCaption.Size = New System.Drawing.Size(120, 16)
        Me.lblMAUnberthedCaption.TabIndex = 41
        Me.lblMAUnberthedCaption.Text = "Unberthed (CET):"
        Me.lblMAUnberthedCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMACOSP
        '
        Me.txtMACOSP.Location = New System.Drawing.Point(101, 4)
        Me.txtMACOSP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMACOSP.Mask = "00:00"
        Me.txtMACOSP.Name = "txtMACOSP"
        Me.txtMACOSP.Size = New System.Drawing.Size(51, 22)
        Me.txtMACOSP.TabIndex = 36
        Me.txtMACOSP.Tag = "E"
        Me.txtMACOSP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtMACOSP, "Commence Of Sea Passage time")
        Me.txtMACOSP.ValidatingType = GetType(Date)
        '
        'lblMACOSPCaption
        '
        Me.lblMACOSPCaption.Location = New System.Drawing.Point(5, 7)
        Me.lblMACOSPCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMACOSPCaption.Name = "lblMACOSPCaption"
        Me.lblMACOSPCaption.Size = New System.Drawing.Size(92, 16)
        Me.lblMACOSPCaption.TabIndex = 37
        Me.lblMACOSPCaption.Text = "COSP (CET):"
        Me.lblMACOSPCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMAUnberthed
        '
        Me.lblMAUnberthed.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMAUnberthed.Location = New System.Drawing.Point(295, 4)
        Me.lblMAUnberthed.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAUnberthed.Name = "lblMAUnberthed"
        Me.lblMAUnberthed.Size = New System.Drawing.Size(52, 25)
        Me.lblMAUnberthed.TabIndex = 43
        Me.lblMAUnberthed.Tag = "V"
        Me.lblMAUnberthed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMACOSP
        '
        Me.lblMACOSP.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMACOSP.Location = New System.Drawing.Point(101, 2)
        Me.lblMACOSP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMACOSP.Name = "lblMACOSP"
        Me.lblMACOSP.Size = New System.Drawing.Size(52, 25)
        Me.lblMACOSP.TabIndex = 42
        Me.lblMACOSP.Tag = "V"
        Me.lblMACOSP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtMABerthed)
        Me.Panel1.Controls.Add(Me.txtMAEOSP)
        Me.Panel1.Controls.Add(Me.lblMABerthedCaption)
        Me.Panel1.Controls.Add(Me.lblMAEOSPCaption)
        Me.Panel1.Controls.Add(Me.lblMABerthed)
        Me.Panel1.Controls.Add(Me.lblMAEOSP)
        Me.Panel1.Location = New System.Drawing.Point(8, 18)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(375, 32)
        Me.Panel1.TabIndex = 40
        '
        'txtMABerthed
        '
        Me.txtMABerthed.Location = New System.Drawing.Point(295, 4)
        Me.txtMABerthed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMABerthed.Mask = "00:00"
        Me.txtMABerthed.Name = "txtMABerthed"
        Me.txtMABerthed.Size = New System.Drawing.Size(51, 22)
        Me.txtMABerthed.TabIndex = 38
        Me.txtMABerthed.Tag = "E"
        Me.txtMABerthed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtMABerthed, "Time of berthing")
        Me.txtMABerthed.ValidatingType = GetType(Date)
        '
        'txtMAEOSP
        '
        Me.txtMAEOSP.Location = New System.Drawing.Point(101, 4)
        Me.txtMAEOSP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMAEOSP.Mask = "00:00"
        Me.txtMAEOSP.Name = "txtMAEOSP"
        Me.txtMAEOSP.Size = New System.Drawing.Size(51, 22)
        Me.txtMAEOSP.TabIndex = 38
        Me.txtMAEOSP.Tag = "E"
        Me.txtMAEOSP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtMAEOSP, "End Of Sea Passage")
        Me.txtMAEOSP.ValidatingType = GetType(Date)
        '
        'lblMABerthedCaption
        '
        Me.lblMABerthedCaption.Location = New System.Drawing.Point(192, 7)
        Me.lblMABerthedCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMABerthedCaption.Name = "lblMABerthedCaption"
        Me.lblMABerthedCaption.Size = New System.Drawing.Size(103, 16)
        Me.lblMABerthedCaption.TabIndex = 39
        Me.lblMABerthedCaption.Text = "Berthed (CET):"
        Me.lblMABerthedCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMAEOSPCaption
        '
        Me.lblMAEOSPCaption.Location = New System.Drawing.Point(5, 7)
        Me.lblMAEOSPCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAEOSPCaption.Name = "lblMAEOSPCaption"
        Me.lblMAEOSPCaption.Size = New System.Drawing.Size(92, 16)
        Me.lblMAEOSPCaption.TabIndex = 39
        Me.lblMAEOSPCaption.Text = "EOSP (CET):"
        Me.lblMAEOSPCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ttInfo.SetToolTip(Me.lblMAEOSPCaption, "End Of Sea Passage time")
        '
        'lblMABerthed
        '
        Me.lblMABerthed.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMABerthed.Location = New System.Drawing.Point(295, 4)
        Me.lblMABerthed.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMABerthed.Name = "lblMABerthed"
        Me.lblMABerthed.Size = New System.Drawing.Size(52, 25)
        Me.lblMABerthed.TabIndex = 41
        Me.lblMABerthed.Tag = "V"
        Me.lblMABerthed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMAEOSP
        '
        Me.lblMAEOSP.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMAEOSP.Location = New System.Drawing.Point(101, 4)
        Me.lblMAEOSP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAEOSP.Name = "lblMAEOSP"
        Me.lblMAEOSP.Size = New System.Drawing.Size(52, 25)
        Me.lblMAEOSP.TabIndex = 40
        Me.lblMAEOSP.Tag = "V"
        Me.lblMAEOSP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMAAnchorOperation
        '
        Me.lblMAAnchorOperation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMAAnchorOperation.Location = New System.Drawing.Point(297, 90)
        Me.lblMAAnchorOperation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAAnchorOperation.Name = "lblMAAnchorOperation"
        Me.lblMAAnchorOperation.Size = New System.Drawing.Size(127, 25)
        Me.lblMAAnchorOperation.TabIndex = 56
        Me.lblMAAnchorOperation.Tag = "V"
        Me.lblMAAnchorOperation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panMANextPort
        '
        Me.panMANextPort.Controls.Add(Me.Label9)
        Me.panMANextPort.Controls.Add(Me.cmbMANextPort)
        Me.panMANextPort.Controls.Add(Me.txtMADistanceNextPort)
        Me.panMANextPort.Controls.Add(Me.Label28)
        Me.panMANextPort.Controls.Add(Me.Label21)
        Me.panMANextPort.Controls.Add(Me.lblMADistanceNextPort)
        Me.panMANextPort.Controls.Add(Me.lblMANextPort)
        Me.panMANextPort.Controls.Add(Me.Label24)
        Me.panMANextPort.Controls.Add(Me.dtpMAETANextPort)
        Me.panMANextPort.Controls.Add(Me.lblMAETANextPort)
        Me.panMANextPort.Location = New System.Drawing.Point(697, 22)
        Me.panMANextPort.Margin = New System.Windows.Forms.Padding(4)
        Me.panMANextPort.Name = "panMANextPort"
        Me.panMANextPort.Size = New System.Drawing.Size(253, 98)
        Me.panMANextPort.TabIndex = 78
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(211, 69)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 22)
        Me.Label9.TabIndex = 72
        Me.Label9.Text = "[NM]"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbMANextPort
        '
        Me.cmbMANextPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbMANextPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMANextPort.FormattingEnabled = True
        Me.provInformation.SetIconAlignment(Me.cmbMANextPort, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.provErrEntry.SetIconAlignment(Me.cmbMANextPort, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.provMessage.SetIconAlignment(Me.cmbMANextPort, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.cmbMANextPort.Items.AddRange(New Object() {"Santa Cruz de Tenerife"})
        Me.cmbMANextPort.Location = New System.Drawing.Point(81, 4)
        Me.cmbMANextPort.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMANextPort.Name = "cmbMANextPort"
        Me.cmbMANextPort.Size = New System.Drawing.Size(167, 24)
        Me.cmbMANextPort.TabIndex = 62
        Me.cmbMANextPort.Tag = "E"
        '
        'txtMADistanceNextPort
        '
        Me.txtMADistanceNextPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMADistanceNextPort.Location = New System.Drawing.Point(144, 69)
        Me.txtMADistanceNextPort.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMADistanceNextPort.MaxLength = 6
        Me.txtMADistanceNextPort.Name = "txtMADistanceNextPort"
        Me.txtMADistanceNextPort.Size = New System.Drawing.Size(61, 22)
        Me.txtMADistanceNextPort.TabIndex = 68
        Me.txtMADistanceNextPort.Tag = "E"
        Me.txtMADistanceNextPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.Location = New System.Drawing.Point(17, 68)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(126, 22)
        Me.Label28.TabIndex = 67
        Me.Label28.Text = "Dist. to next port:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.Location = New System.Drawing.Point(0, 9)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 17)
        Me.Label21.TabIndex = 61
        Me.Label21.Text = "Next port:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMADistanceNextPort
        '
        Me.lblMADistanceNextPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMADistanceNextPort.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMADistanceNextPort.Location = New System.Drawing.Point(145, 68)
        Me.lblMADistanceNextPort.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMADistanceNextPort.Name = "lblMADistanceNextPort"
        Me.lblMADistanceNextPort.Size = New System.Drawing.Size(63, 25)
        Me.lblMADistanceNextPort.TabIndex = 69
        Me.lblMADistanceNextPort.Tag = "V"
        Me.lblMADistanceNextPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMANextPort
        '
        Me.lblMANextPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMANextPort.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMANextPort.Location = New System.Drawing.Point(81, 4)
        Me.lblMANextPort.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMANextPort.Name = "lblMANextPort"
        Me.lblMANextPort.Size = New System.Drawing.Size(168, 25)
        Me.lblMANextPort.TabIndex = 63
        Me.lblMANextPort.Tag = "V"
        Me.lblMANextPort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.Location = New System.Drawing.Point(-1, 38)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(110, 16)
        Me.Label24.TabIndex = 66
        Me.Label24.Text = "ETA next port:"
        '
        'dtpMAETANextPort
        '
        Me.dtpMAETANextPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpMAETANextPort.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpMAETANextPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpMAETANextPort.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMAETANextPort.Location = New System.Drawing.Point(109, 36)
        Me.dtpMAETANextPort.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpMAETANextPort.Name = "dtpMAETANextPort"
        Me.dtpMAETANextPort.Size = New System.Drawing.Size(139, 23)
        Me.dtpMAETANextPort.TabIndex = 64
        Me.dtpMAETANextPort.Tag = "E"
        Me.ttInfo.SetToolTip(Me.dtpMAETANextPort, "Date of period begin")
        '
        'lblMAETANextPort
        '
        Me.lblMAETANextPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMAETANextPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMAETANextPort.Image = Global.IXNOVO.My.Resources.Resources.CalendarMonth_16
        Me.lblMAETANextPort.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMAETANextPort.Location = New System.Drawing.Point(109, 33)
        Me.lblMAETANextPort.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAETANextPort.Name = "lblMAETANextPort"
        Me.lblMAETANextPort.Size = New System.Drawing.Size(140, 25)
        Me.lblMAETANextPort.TabIndex = 70
        Me.lblMAETANextPort.Tag = "V"
        Me.lblMAETANextPort.Text = "2010-01-01"
        Me.lblMAETANextPort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(485, 91)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 22)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "Drafts A/F [m]:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCommentsCaption
        '
        Me.lblCommentsCaption.Location = New System.Drawing.Point(5, 388)
        Me.lblCommentsCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCommentsCaption.Name = "lblCommentsCaption"
        Me.lblCommentsCaption.Size = New System.Drawing.Size(152, 26)
        Me.lblCommentsCaption.TabIndex = 38
        Me.lblCommentsCaption.Text = "Comments/difficulties:"
        Me.lblCommentsCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gboxMAWeather
        '
        Me.gboxMAWeather.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gboxMAWeather.Controls.Add(Me.cmbMAHullDirection)
        Me.gboxMAWeather.Controls.Add(Me.Label18)
        Me.gboxMAWeather.Controls.Add(Me.Label6)
        Me.gboxMAWeather.Controls.Add(Me.cmbMASeaState)
        Me.gboxMAWeather.Controls.Add(Me.Label5)
        Me.gboxMAWeather.Controls.Add(Me.cmbMAWindForce)
        Me.gboxMAWeather.Controls.Add(Me.cmbMAWindDirection)
        Me.gboxMAWeather.Controls.Add(Me.lblMAWindCaption)
        Me.gboxMAWeather.Controls.Add(Me.cmbMAWeatherGeneral)
        Me.gboxMAWeather.Controls.Add(Me.lblMAWeatherGeneralCaption)
        Me.gboxMAWeather.Controls.Add(Me.lblMASeaState)
        Me.gboxMAWeather.Controls.Add(Me.lblMAWindForce)
        Me.gboxMAWeather.Controls.Add(Me.lblMAWeatherGeneral)
        Me.gboxMAWeather.Controls.Add(Me.lblMAWindDirection)
        Me.gboxMAWeather.Controls.Add(Me.lblMAHullDirection)
        Me.gboxMAWeather.Location = New System.Drawing.Point(577, 34)
        Me.gboxMAWeather.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxMAWeather.Name = "gboxMAWeather"
        Me.gboxMAWeather.Padding = New System.Windows.Forms.Padding(4)
        Me.gboxMAWeather.Size = New System.Drawing.Size(385, 117)
        Me.gboxMAWeather.TabIndex = 2
        Me.gboxMAWeather.TabStop = False
        Me.gboxMAWeather.Text = "Weather"
        '
        'cmbMAHullDirection
        '
        Me.cmbMAHullDirection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMAHullDirection.FormattingEnabled = True
        Me.cmbMAHullDirection.Items.AddRange(New Object() {"-", "F", "FS", "S", "AS", "A", "AP", "P", "FP"})
        Me.cmbMAHullDirection.Location = New System.Drawing.Point(161, 84)
        Me.cmbMAHullDirection.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMAHullDirection.Name = "cmbMAHullDirection"
        Me.cmbMAHullDirection.Size = New System.Drawing.Size(57, 24)
        Me.cmbMAHullDirection.TabIndex = 40
        Me.cmbMAHullDirection.Tag = "E"
        Me.ttInfo.SetToolTip(Me.cmbMAHullDirection, "Hull relative direction of the wind:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F - from forward" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "P - from port" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A - from astern" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "S- from starboard")
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(1, 84)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(156, 23)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Hull relative direction:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(220, 84)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 23)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Sea state:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMASeaState
        '
        Me.cmbMASeaState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMASeaState.FormattingEnabled = True
        Me.cmbMASeaState.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmbMASeaState.Location = New System.Drawing.Point(299, 84)
        Me.cmbMASeaState.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMASeaState.Name = "cmbMASeaState"
        Me.cmbMASeaState.Size = New System.Drawing.Size(57, 24)
        Me.cmbMASeaState.TabIndex = 31
        Me.cmbMASeaState.Tag = "E"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(241, 50)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 23)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Force:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMAWindForce
        '
        Me.cmbMAWindForce.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMAWindForce.FormattingEnabled = True
        Me.cmbMAWindForce.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14"})
        Me.cmbMAWindForce.Location = New System.Drawing.Point(299, 50)
        Me.cmbMAWindForce.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMAWindForce.Name = "cmbMAWindForce"
        Me.cmbMAWindForce.Size = New System.Drawing.Size(57, 24)
        Me.cmbMAWindForce.TabIndex = 29
        Me.cmbMAWindForce.Tag = "E"
        '
        'cmbMAWindDirection
        '
        Me.cmbMAWindDirection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMAWindDirection.FormattingEnabled = True
        Me.cmbMAWindDirection.Items.AddRange(New Object() {"-", "VA", "N", "NE", "E", "SE", "S", "SW", "W", "NW"})
        Me.cmbMAWindDirection.Location = New System.Drawing.Point(161, 50)
        Me.cmbMAWindDirection.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMAWindDirection.Name = "cmbMAWindDirection"
        Me.cmbMAWindDirection.Size = New System.Drawing.Size(57, 24)
        Me.cmbMAWindDirection.TabIndex = 28
        Me.cmbMAWindDirection.Tag = "E"
        '
        'lblMAWindCaption
        '
        Me.lblMAWindCaption.Location = New System.Drawing.Point(108, 53)
        Me.lblMAWindCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.lblMAWindCaption.Name = "lblMAWindCaption"
        Me.lblMAWindCaption.Size = New System.Drawing.Size(49, 23)
        Me.lblMAWindCaption.TabIndex = 27
        Me.lblMAWindCaption.Text = "Wind:"
        Me.lblMAWindCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMAWeatherGeneral
        '
        Me.cmbMAWeatherGeneral.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMAWeatherGeneral.FormattingEnabled = True
        Me.cmbMAWeatherGeneral.Items.AddRange(New Object() {"-", "Bluesky", "Claudy", "Full claudy", "Drizzle", "Rain", "Snow", "Fog"})
        Me.cmbMAWeatherGeneral.Location = New System.Drawing.Point(241, 21)
        Me.cmbMAWeatherGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMAWeatherGeneral.Name = "cmbMAWeatherGeneral"
        Me.cmbMAWeatherGeneral.Size = New System.Drawing.Size(115, 24)
        Me.cmbMAWeatherGeneral.TabIndex = 26
        Me.cmbMAWeatherGeneral.Tag = "E"
        '
        'lblMAWeatherGeneralCaption
        '
        Me.lblMAWeatherGeneralCaption.Location = New System.Drawing.Point(82, 21)
        Me.lblMAWeatherGeneralCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.lblMAWeatherGeneralCaption.Name = "lblMAWeatherGeneralCaption"
        Me.lblMAWeatherGeneralCaption.Size = New System.Drawing.Size(151, 23)
        Me.lblMAWeatherGeneralCaption.TabIndex = 25
        Me.lblMAWeatherGeneralCaption.Text = "Weather general:"
        Me.lblMAWeatherGeneralCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMASeaState
        '
        Me.lblMASeaState.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMASeaState.Location = New System.Drawing.Point(295, 82)
        Me.lblMASeaState.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMASeaState.Name = "lblMASeaState"
        Me.lblMASeaState.Size = New System.Drawing.Size(59, 25)
        Me.lblMASeaState.TabIndex = 36
        Me.lblMASeaState.Tag = "V"
        Me.lblMASeaState.Text = "0"
        Me.lblMASeaState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMAWindForce
        '
        Me.lblMAWindForce.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMAWindForce.Location = New System.Drawing.Point(295, 49)
        Me.lblMAWindForce.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAWindForce.Name = "lblMAWindForce"
        Me.lblMAWindForce.Size = New System.Drawing.Size(59, 25)
        Me.lblMAWindForce.TabIndex = 35
        Me.lblMAWindForce.Tag = "V"
        Me.lblMAWindForce.Text = "0"
        Me.lblMAWindForce.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMAWeatherGeneral
        '
        Me.lblMAWeatherGeneral.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMAWeatherGeneral.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMAWeatherGeneral.ImageOptions.ImageIndex = 0
        Me.lblMAWeatherGeneral.ImageOptions.Images = Me.imlWeatherGeneralDX
        Me.lblMAWeatherGeneral.Location = New System.Drawing.Point(240, 21)
        Me.lblMAWeatherGeneral.Name = "lblMAWeatherGeneral"
        Me.lblMAWeatherGeneral.Size = New System.Drawing.Size(116, 22)
        Me.lblMAWeatherGeneral.TabIndex = 41
        Me.lblMAWeatherGeneral.Tag = "V"
        Me.lblMAWeatherGeneral.Text = "-"
        '
        'imlWeatherGeneralDX
        '
        Me.imlWeatherGeneralDX.ImageStream = CType(resources.GetObject("imlWeatherGeneralDX.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlWeatherGeneralDX.Images.SetKeyName(0, "Transparent_48.png")
        Me.imlWeatherGeneralDX.Images.SetKeyName(1, "WED_Bluesky_16.png")
        Me.imlWeatherGeneralDX.Images.SetKeyName(2, "WED_Claudy_16.png")
        Me.imlWeatherGeneralDX.Images.SetKeyName(3, "WED_FullClaudy_16.png")
        Me.imlWeatherGeneralDX.Images.SetKeyName(4, "WED_Drizzle_16.png")
        Me.imlWeatherGeneralDX.Images.SetKeyName(5, "WED_Rain_16.png")
        Me.imlWeatherGeneralDX.Images.SetKeyName(6, "WED_Snow_16.png")
        Me.imlWeatherGeneralDX.Images.SetKeyName(7, "WED_Fog_16.png")
        '
        'lblMAWindDirection
        '
        Me.lblMAWindDirection.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMAWindDirection.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.RightCenter
        Me.lblMAWindDirection.ImageOptions.ImageIndex = 0
        Me.lblMAWindDirection.ImageOptions.Images = Me.imlWindDirectionDX
        Me.lblMAWindDirection.Location = New System.Drawing.Point(161, 51)
        Me.lblMAWindDirection.Name = "lblMAWindDirection"
        Me.lblMAWindDirection.Size = New System.Drawing.Size(57, 25)
        Me.lblMAWindDirection.TabIndex = 42
        Me.lblMAWindDirection.Tag = "V"
        Me.lblMAWindDirection.Text = "-"
        '
        'imlWindDirectionDX
        '
        Me.imlWindDirectionDX.ImageStream = CType(resources.GetObject("imlWindDirectionDX.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlWindDirectionDX.Images.SetKeyName(0, "Transparent_48.png")
        Me.imlWindDirectionDX.Images.SetKeyName(1, "WIN_N_16.png")
        Me.imlWindDirectionDX.Images.SetKeyName(2, "WIN_NE_16.png")
        Me.imlWindDirectionDX.Images.SetKeyName(3, "WIN_E_16.png")
        Me.imlWindDirectionDX.Images.SetKeyName(4, "WIN_SE_16.png")
        Me.imlWindDirectionDX.Images.SetKeyName(5, "WIN_S_16.png")
        Me.imlWindDirectionDX.Images.SetKeyName(6, "WIN_SW_16.png")
        Me.imlWindDirectionDX.Images.SetKeyName(7, "WIN_W_16.png")
        Me.imlWindDirectionDX.Images.SetKeyName(8, "WIN_NW_16.png")
        Me.imlWindDirectionDX.Images.SetKeyName(9, "WIN_VA_16.png")
        '
        'lblMAHullDirection
        '
        Me.lblMAHullDirection.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMAHullDirection.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.RightCenter
        Me.lblMAHullDirection.ImageOptions.ImageIndex = 0
        Me.lblMAHullDirection.ImageOptions.Images = Me.imlHullDirectionDX
        Me.lblMAHullDirection.Location = New System.Drawing.Point(161, 83)
        Me.lblMAHullDirection.Name = "lblMAHullDirection"
        Me.lblMAHullDirection.Size = New System.Drawing.Size(57, 25)
        Me.lblMAHullDirection.TabIndex = 43
        Me.lblMAHullDirection.Tag = "V"
        Me.lblMAHullDirection.Text = "-"
        '
        'imlHullDirectionDX
        '
        Me.imlHullDirectionDX.ImageStream = CType(resources.GetObject("imlHullDirectionDX.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlHullDirectionDX.Images.SetKeyName(0, "Transparent_48.png")
        Me.imlHullDirectionDX.Images.SetKeyName(1, "HULL_E_16.png")
        Me.imlHullDirectionDX.Images.SetKeyName(2, "HULL_SE_16.png")
        Me.imlHullDirectionDX.Images.SetKeyName(3, "HULL_S_16.png")
        Me.imlHullDirectionDX.Images.SetKeyName(4, "HULL_SW_16.png")
        Me.imlHullDirectionDX.Images.SetKeyName(5, "HULL_W_16.png")
        Me.imlHullDirectionDX.Images.SetKeyName(6, "HULL_NW_16.png")
        Me.imlHullDirectionDX.Images.SetKeyName(7, "HULL_N_16.png")
        Me.imlHullDirectionDX.Images.SetKeyName(8, "HULL_NE_16.png")
        '
        'gboxMAGeneral
        '
        Me.gboxMAGeneral.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gboxMAGeneral.Controls.Add(Me.dtpMADateBegin)
        Me.gboxMAGeneral.Controls.Add(Me.lblMADateBegin)
        Me.gboxMAGeneral.Controls.Add(Me.Label30)
        Me.gboxMAGeneral.Controls.Add(Me.txtMAChartererVoyageDayNo)
        Me.gboxMAGeneral.Controls.Add(Me.txtMAOwnerVoyageDayNo)
        Me.gboxMAGeneral.Controls.Add(Me.cmbMATimeZone)
        Me.gboxMAGeneral.Controls.Add(Me.lblMATimeZone)
        Me.gboxMAGeneral.Controls.Add(Me.lblMAChartererVoyageDayNoCaption)
        Me.gboxMAGeneral.Controls.Add(Me.lblMAOwnerVoyageDayNoCaption)
        Me.gboxMAGeneral.Controls.Add(Me.lblMAToCaption)
        Me.gboxMAGeneral.Controls.Add(Me.lblMAFromCaption)
        Me.gboxMAGeneral.Controls.Add(Me.txtMAToUTC)
        Me.gboxMAGeneral.Controls.Add(Me.txtMAFromUTC)
        Me.gboxMAGeneral.Controls.Add(Me.lblMADateEndCaption)
        Me.gboxMAGeneral.Controls.Add(Me.lblMADateBeginCaption)
        Me.gboxMAGeneral.Controls.Add(Me.lblMAOwnerVoyageDayNo)
        Me.gboxMAGeneral.Controls.Add(Me.lblMAChartererVoyageDayNo)
        Me.gboxMAGeneral.Controls.Add(Me.lblMAToUTC)
        Me.gboxMAGeneral.Controls.Add(Me.lblMAFromUTC)
        Me.gboxMAGeneral.Controls.Add(Me.dtpMADateEnd)
        Me.gboxMAGeneral.Controls.Add(Me.lblMADateEnd)
        Me.gboxMAGeneral.Location = New System.Drawing.Point(7, 34)
        Me.gboxMAGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxMAGeneral.Name = "gboxMAGeneral"
        Me.gboxMAGeneral.Padding = New System.Windows.Forms.Padding(4)
        Me.gboxMAGeneral.Size = New System.Drawing.Size(563, 117)
        Me.gboxMAGeneral.TabIndex = 1
        Me.gboxMAGeneral.TabStop = False
        Me.gboxMAGeneral.Text = "General"
        '
        'dtpMADateBegin
        '
        Me.dtpMADateBegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpMADateBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMADateBegin.Location = New System.Drawing.Point(109, 23)
        Me.dtpMADateBegin.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpMADateBegin.Name = "dtpMADateBegin"
        Me.dtpMADateBegin.Size = New System.Drawing.Size(139, 23)
        Me.dtpMADateBegin.TabIndex = 23
        Me.dtpMADateBegin.Tag = "E"
        Me.ttInfo.SetToolTip(Me.dtpMADateBegin, "Date of period begin")
        '
        'lblMADateBegin
        '
        Me.lblMADateBegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMADateBegin.Image = Global.IXNOVO.My.Resources.Resources.CalendarMonth_16
        Me.lblMADateBegin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMADateBegin.Location = New System.Drawing.Point(109, 22)
        Me.lblMADateBegin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMADateBegin.Name = "lblMADateBegin"
        Me.lblMADateBegin.Size = New System.Drawing.Size(140, 25)
        Me.lblMADateBegin.TabIndex = 45
        Me.lblMADateBegin.Tag = "V"
        Me.lblMADateBegin.Text = "2010-01-01"
        Me.lblMADateBegin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(13, 89)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 16)
        Me.Label30.TabIndex = 43
        Me.Label30.Text = "Time Zone:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMAChartererVoyageDayNo
        '
        Me.txtMAChartererVoyageDayNo.Location = New System.Drawing.Point(475, 53)
        Me.txtMAChartererVoyageDayNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMAChartererVoyageDayNo.MaxLength = 3
        Me.txtMAChartererVoyageDayNo.Name = "txtMAChartererVoyageDayNo"
        Me.txtMAChartererVoyageDayNo.Size = New System.Drawing.Size(51, 22)
        Me.txtMAChartererVoyageDayNo.TabIndex = 35
        Me.txtMAChartererVoyageDayNo.Tag = "E"
        Me.txtMAChartererVoyageDayNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMAOwnerVoyageDayNo
        '
        Me.txtMAOwnerVoyageDayNo.Location = New System.Drawing.Point(475, 25)
        Me.txtMAOwnerVoyageDayNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMAOwnerVoyageDayNo.MaxLength = 3
        Me.txtMAOwnerVoyageDayNo.Name = "txtMAOwnerVoyageDayNo"
        Me.txtMAOwnerVoyageDayNo.Size = New System.Drawing.Size(51, 22)
        Me.txtMAOwnerVoyageDayNo.TabIndex = 34
        Me.txtMAOwnerVoyageDayNo.Tag = "E"
        Me.txtMAOwnerVoyageDayNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbMATimeZone
        '
        Me.cmbMATimeZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMATimeZone.FormattingEnabled = True
        Me.cmbMATimeZone.Items.AddRange(New Object() {"-12", "-11", "-10", "-9", "-8", "-7", "-6", "-5", "-4", "-3", "-2", "-1", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmbMATimeZone.Location = New System.Drawing.Point(109, 84)
        Me.cmbMATimeZone.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMATimeZone.Name = "cmbMATimeZone"
        Me.cmbMATimeZone.Size = New System.Drawing.Size(60, 24)
        Me.cmbMATimeZone.TabIndex = 42
        Me.cmbMATimeZone.Tag = "E"
        '
        'lblMATimeZone
        '
        Me.lblMATimeZone.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMATimeZone.Location = New System.Drawing.Point(109, 84)
        Me.lblMATimeZone.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMATimeZone.Name = "lblMATimeZone"
        Me.lblMATimeZone.Size = New System.Drawing.Size(61, 25)
        Me.lblMATimeZone.TabIndex = 44
        Me.lblMATimeZone.Tag = "V"
        Me.lblMATimeZone.Text = "0"
        Me.lblMATimeZone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMAChartererVoyageDayNoCaption
        '
        Me.lblMAChartererVoyageDayNoCaption.Location = New System.Drawing.Point(297, 57)
        Me.lblMAChartererVoyageDayNoCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAChartererVoyageDayNoCaption.Name = "lblMAChartererVoyageDayNoCaption"
        Me.lblMAChartererVoyageDayNoCaption.Size = New System.Drawing.Size(168, 16)
        Me.lblMAChartererVoyageDayNoCaption.TabIndex = 33
        Me.lblMAChartererVoyageDayNoCaption.Text = "Charterer voyage day no:"
        '
        'lblMAOwnerVoyageDayNoCaption
        '
        Me.lblMAOwnerVoyageDayNoCaption.Location = New System.Drawing.Point(313, 30)
        Me.lblMAOwnerVoyageDayNoCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAOwnerVoyageDayNoCaption.Name = "lblMAOwnerVoyageDayNoCaption"
        Me.lblMAOwnerVoyageDayNoCaption.Size = New System.Drawing.Size(152, 16)
        Me.lblMAOwnerVoyageDayNoCaption.TabIndex = 32
        Me.lblMAOwnerVoyageDayNoCaption.Text = "Owner voyage day no:"
        '
        'lblMAToCaption
        '
        Me.lblMAToCaption.Location = New System.Drawing.Point(395, 89)
        Me.lblMAToCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAToCaption.Name = "lblMAToCaption"
        Me.lblMAToCaption.Size = New System.Drawing.Size(71, 16)
        Me.lblMAToCaption.TabIndex = 30
        Me.lblMAToCaption.Text = "To (CET):"
        Me.lblMAToCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMAFromCaption
        '
        Me.lblMAFromCaption.Location = New System.Drawing.Point(209, 89)
        Me.lblMAFromCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAFromCaption.Name = "lblMAFromCaption"
        Me.lblMAFromCaption.Size = New System.Drawing.Size(84, 16)
        Me.lblMAFromCaption.TabIndex = 28
        Me.lblMAFromCaption.Text = "From (CET):"
        Me.lblMAFromCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMAToUTC
        '
        Me.txtMAToUTC.Location = New System.Drawing.Point(475, 84)
        Me.txtMAToUTC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMAToUTC.Mask = "00:00"
        Me.txtMAToUTC.Name = "txtMAToUTC"
        Me.txtMAToUTC.Size = New System.Drawing.Size(51, 22)
        Me.txtMAToUTC.TabIndex = 29
        Me.txtMAToUTC.Tag = "E"
        Me.txtMAToUTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtMAToUTC, "Hour of period end")
        Me.txtMAToUTC.ValidatingType = GetType(Date)
        '
        'txtMAFromUTC
        '
        Me.txtMAFromUTC.Location = New System.Drawing.Point(301, 85)
        Me.txtMAFromUTC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMAFromUTC.Mask = "00:00"
        Me.txtMAFromUTC.Name = "txtMAFromUTC"
        Me.txtMAFromUTC.Size = New System.Drawing.Size(51, 22)
        Me.txtMAFromUTC.TabIndex = 27
        Me.txtMAFromUTC.Tag = "E"
        Me.txtMAFromUTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtMAFromUTC, "Hour of period begin")
        Me.txtMAFromUTC.ValidatingType = GetType(Date)
        '
        'lblMADateEndCaption
        '
        Me.lblMADateEndCaption.Location = New System.Drawing.Point(3, 53)
        Me.lblMADateEndCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.lblMADateEndCaption.Name = "lblMADateEndCaption"
        Me.lblMADateEndCaption.Size = New System.Drawing.Size(99, 23)
        Me.lblMADateEndCaption.TabIndex = 26
        Me.lblMADateEndCaption.Text = "End Date:"
        Me.lblMADateEndCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMADateBeginCaption
        '
        Me.lblMADateBeginCaption.Location = New System.Drawing.Point(3, 23)
        Me.lblMADateBeginCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.lblMADateBeginCaption.Name = "lblMADateBeginCaption"
        Me.lblMADateBeginCaption.Size = New System.Drawing.Size(99, 23)
        Me.lblMADateBeginCaption.TabIndex = 24
        Me.lblMADateBeginCaption.Text = "Begin Date:"
        Me.lblMADateBeginCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAOwnerVoyageDayNo
        '
        Me.lblMAOwnerVoyageDayNo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMAOwnerVoyageDayNo.Location = New System.Drawing.Point(475, 25)
        Me.lblMAOwnerVoyageDayNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAOwnerVoyageDayNo.Name = "lblMAOwnerVoyageDayNo"
        Me.lblMAOwnerVoyageDayNo.Size = New System.Drawing.Size(52, 25)
        Me.lblMAOwnerVoyageDayNo.TabIndex = 41
        Me.lblMAOwnerVoyageDayNo.Tag = "V"
        Me.lblMAOwnerVoyageDayNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMAChartererVoyageDayNo
        '
        Me.lblMAChartererVoyageDayNo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMAChartererVoyageDayNo.Location = New System.Drawing.Point(475, 52)
        Me.lblMAChartererVoyageDayNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAChartererVoyageDayNo.Name = "lblMAChartererVoyageDayNo"
        Me.lblMAChartererVoyageDayNo.Size = New System.Drawing.Size(52, 25)
        Me.lblMAChartererVoyageDayNo.TabIndex = 40
        Me.lblMAChartererVoyageDayNo.Tag = "V"
        Me.lblMAChartererVoyageDayNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMAToUTC
        '
        Me.lblMAToUTC.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMAToUTC.Location = New System.Drawing.Point(475, 84)
        Me.lblMAToUTC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAToUTC.Name = "lblMAToUTC"
        Me.lblMAToUTC.Size = New System.Drawing.Size(52, 25)
        Me.lblMAToUTC.TabIndex = 39
        Me.lblMAToUTC.Tag = "V"
        Me.lblMAToUTC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMAFromUTC
        '
        Me.lblMAFromUTC.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMAFromUTC.Location = New System.Drawing.Point(303, 84)
        Me.lblMAFromUTC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAFromUTC.Name = "lblMAFromUTC"
        Me.lblMAFromUTC.Size = New System.Drawing.Size(52, 25)
        Me.lblMAFromUTC.TabIndex = 38
        Me.lblMAFromUTC.Tag = "V"
        Me.lblMAFromUTC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpMADateEnd
        '
        Me.dtpMADateEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpMADateEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMADateEnd.Location = New System.Drawing.Point(109, 53)
        Me.dtpMADateEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpMADateEnd.Name = "dtpMADateEnd"
        Me.dtpMADateEnd.Size = New System.Drawing.Size(139, 23)
        Me.dtpMADateEnd.TabIndex = 25
        Me.dtpMADateEnd.Tag = "E"
        Me.ttInfo.SetToolTip(Me.dtpMADateEnd, "Date of period end")
        '
        'lblMADateEnd
        '
        Me.lblMADateEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMADateEnd.Image = Global.IXNOVO.My.Resources.Resources.CalendarMonth_16
        Me.lblMADateEnd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMADateEnd.Location = New System.Drawing.Point(109, 52)
        Me.lblMADateEnd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMADateEnd.Name = "lblMADateEnd"
        Me.lblMADateEnd.Size = New System.Drawing.Size(140, 25)
        Me.lblMADateEnd.TabIndex = 46
        Me.lblMADateEnd.Tag = "V"
        Me.lblMADateEnd.Text = "2010-01-01"
        Me.lblMADateEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlpanMA
        '
        Me.tlpanMA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpanMA.AutoSize = True
        Me.tlpanMA.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpanMA.BackColor = System.Drawing.Color.Silver
        Me.tlpanMA.ColumnCount = 5
        Me.tlpanMA.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.tlpanMA.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.tlpanMA.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanMA.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpanMA.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tlpanMA.Controls.Add(Me.tlpanpicDRItemMAEnablePicture, 2, 0)
        Me.tlpanMA.Controls.Add(Me.tlpanpicDRItemMAStatusPicture, 1, 0)
        Me.tlpanMA.Controls.Add(Me.tlpanChkMACompleted, 3, 0)
        Me.tlpanMA.Controls.Add(Me.lblMaster, 0, 0)
        Me.tlpanMA.Location = New System.Drawing.Point(0, 0)
        Me.tlpanMA.Margin = New System.Windows.Forms.Padding(4)
        Me.tlpanMA.Name = "tlpanMA"
        Me.tlpanMA.RowCount = 1
        Me.tlpanMA.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpanMA.Size = New System.Drawing.Size(969, 27)
        Me.tlpanMA.TabIndex = 6
        Me.tlpanMA.TabStop = True
        '
        'tlpanpicDRItemMAEnablePicture
        '
        Me.tlpanpicDRItemMAEnablePicture.Dock = System.Windows.Forms.DockStyle.Left
        Me.tlpanpicDRItemMAEnablePicture.Location = New System.Drawing.Point(213, 0)
        Me.tlpanpicDRItemMAEnablePicture.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanpicDRItemMAEnablePicture.Name = "tlpanpicDRItemMAEnablePicture"
        Me.tlpanpicDRItemMAEnablePicture.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.tlpanpicDRItemMAEnablePicture.Properties.Appearance.Options.UseBackColor = True
        Me.tlpanpicDRItemMAEnablePicture.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tlpanpicDRItemMAEnablePicture.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.tlpanpicDRItemMAEnablePicture.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.tlpanpicDRItemMAEnablePicture.Size = New System.Drawing.Size(29, 27)
        Me.tlpanpicDRItemMAEnablePicture.TabIndex = 43
        '
        'tlpanpicDRItemMAStatusPicture
        '
        Me.tlpanpicDRItemMAStatusPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanpicDRItemMAStatusPicture.EditValue = Global.IXNOVO.My.Resources.Resources.WaitAnim_16_new
        Me.tlpanpicDRItemMAStatusPicture.Location = New System.Drawing.Point(180, 0)
        Me.tlpanpicDRItemMAStatusPicture.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanpicDRItemMAStatusPicture.Name = "tlpanpicDRItemMAStatusPicture"
        Me.tlpanpicDRItemMAStatusPicture.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.tlpanpicDRItemMAStatusPicture.Properties.Appearance.Options.UseBackColor = True
        Me.tlpanpicDRItemMAStatusPicture.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tlpanpicDRItemMAStatusPicture.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.tlpanpicDRItemMAStatusPicture.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.tlpanpicDRItemMAStatusPicture.Size = New System.Drawing.Size(33, 27)
        Me.tlpanpicDRItemMAStatusPicture.TabIndex = 41
        Me.tlpanpicDRItemMAStatusPicture.ToolTip = "Completion status:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- waiting for completion" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- completed"
        '
        'tlpanChkMACompleted
        '
        Me.tlpanChkMACompleted.AutoSize = True
        Me.tlpanChkMACompleted.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpanChkMACompleted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanChkMACompleted.ForeColor = System.Drawing.Color.White
        Me.tlpanChkMACompleted.Location = New System.Drawing.Point(787, 0)
        Me.tlpanChkMACompleted.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanChkMACompleted.Name = "tlpanChkMACompleted"
        Me.tlpanChkMACompleted.Size = New System.Drawing.Size(126, 27)
        Me.tlpanChkMACompleted.TabIndex = 0
        Me.tlpanChkMACompleted.Text = "Entry completed"
        Me.tlpanChkMACompleted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpanChkMACompleted.UseVisualStyleBackColor = True
        '
        'lblMaster
        '
        Me.lblMaster.BackColor = System.Drawing.Color.Silver
        Me.lblMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaster.ForeColor = System.Drawing.Color.White
        Me.lblMaster.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMaster.Location = New System.Drawing.Point(4, 0)
        Me.lblMaster.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMaster.Name = "lblMaster"
        Me.lblMaster.Size = New System.Drawing.Size(172, 27)
        Me.lblMaster.TabIndex = 1
        Me.lblMaster.Text = "     Master"
        Me.lblMaster.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panItemBodyCE
        '
        Me.panItemBodyCE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panItemBodyCE.BackColor = System.Drawing.SystemColors.Window
        Me.panItemBodyCE.Controls.Add(Me.cbtDeleteSurvey)
        Me.panItemBodyCE.Controls.Add(Me.cbtEditSurvey)
        Me.panItemBodyCE.Controls.Add(Me.cbtNewSurvey)
        Me.panItemBodyCE.Controls.Add(Me.txtCEItemComments)
        Me.panItemBodyCE.Controls.Add(Me.Label32)
        Me.panItemBodyCE.Controls.Add(Me.flpanDelivery)
        Me.panItemBodyCE.Controls.Add(Me.flpanConsumption)
        Me.panItemBodyCE.Controls.Add(Me.tlpanCE)
        Me.panItemBodyCE.Location = New System.Drawing.Point(64, 471)
        Me.panItemBodyCE.Margin = New System.Windows.Forms.Padding(4)
        Me.panItemBodyCE.Name = "panItemBodyCE"
        Me.panItemBodyCE.Size = New System.Drawing.Size(969, 405)
        Me.panItemBodyCE.TabIndex = 4
        '
        'cbtDeleteSurvey
        '
        Me.cbtDeleteSurvey.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtDeleteSurvey.ImageOptions.ImageIndex = 4
        Me.cbtDeleteSurvey.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtDeleteSurvey.Location = New System.Drawing.Point(875, 373)
        Me.cbtDeleteSurvey.Margin = New System.Windows.Forms.Padding(3, 12, 3, 3)
        Me.cbtDeleteSurvey.Name = "cbtDeleteSurvey"
        Me.cbtDeleteSurvey.Size = New System.Drawing.Size(80, 29)
        Me.cbtDeleteSurvey.TabIndex = 82
        Me.cbtDeleteSurvey.TabStop = False
        Me.cbtDeleteSurvey.Tag = "E"
        Me.cbtDeleteSurvey.Text = "Delete"
        Me.cbtDeleteSurvey.ToolTip = "Delete fuel or oil survey"
        '
        'cbtEditSurvey
        '
        Me.cbtEditSurvey.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtEditSurvey.ImageOptions.ImageIndex = 3
        Me.cbtEditSurvey.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtEditSurvey.Location = New System.Drawing.Point(789, 373)
        Me.cbtEditSurvey.Margin = New System.Windows.Forms.Padding(3, 12, 3, 3)
        Me.cbtEditSurvey.Name = "cbtEditSurvey"
        Me.cbtEditSurvey.Size = New System.Drawing.Size(80, 29)
        Me.cbtEditSurvey.TabIndex = 81
        Me.cbtEditSurvey.TabStop = False
        Me.cbtEditSurvey.Tag = "E"
        Me.cbtEditSurvey.Text = "Edit"
        Me.cbtEditSurvey.ToolTip = "Edit fuel or oil survey"
        '
        'cbtNewSurvey
        '
        Me.cbtNewSurvey.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtNewSurvey.ImageOptions.ImageIndex = 8
        Me.cbtNewSurvey.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtNewSurvey.Location = New System.Drawing.Point(704, 373)
        Me.cbtNewSurvey.Margin = New System.Windows.Forms.Padding(3, 12, 3, 3)
        Me.cbtNewSurvey.Name = "cbtNewSurvey"
        Me.cbtNewSurvey.Size = New System.Drawing.Size(80, 29)
        Me.cbtNewSurvey.TabIndex = 82
        Me.cbtNewSurvey.TabStop = False
        Me.cbtNewSurvey.Tag = "E"
        Me.cbtNewSurvey.Text = "New"
        Me.cbtNewSurvey.ToolTip = "New fuel or oil survey"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(9, 372)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(84, 26)
        Me.Label32.TabIndex = 40
        Me.Label32.Text = "Comments:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'flpanDelivery
        '
        Me.flpanDelivery.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    End Sub
End Class
