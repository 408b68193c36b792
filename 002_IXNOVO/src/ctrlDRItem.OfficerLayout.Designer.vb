Partial Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.txtCOFreeDWT.TabIndex = 16
        Me.txtCOFreeDWT.Tag = "E"
        Me.txtCOFreeDWT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(0, 340)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(141, 22)
        Me.Label8.TabIndex = 99
        Me.Label8.Text = "Cargo on board [t]:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCOTotalCargoOnBoard
        '
        Me.lblCOTotalCargoOnBoard.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCOTotalCargoOnBoard.Location = New System.Drawing.Point(141, 340)
        Me.lblCOTotalCargoOnBoard.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOTotalCargoOnBoard.Name = "lblCOTotalCargoOnBoard"
        Me.lblCOTotalCargoOnBoard.Size = New System.Drawing.Size(93, 22)
        Me.lblCOTotalCargoOnBoard.TabIndex = 101
        Me.lblCOTotalCargoOnBoard.Tag = "V"
        Me.lblCOTotalCargoOnBoard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'flpanStoppages
        '
        Me.flpanStoppages.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flpanStoppages.Controls.Add(Me.cbtNewStoppage)
        Me.flpanStoppages.Controls.Add(Me.cbtEditStoppage)
        Me.flpanStoppages.Controls.Add(Me.cbtDeleteStoppage)
        Me.flpanStoppages.Location = New System.Drawing.Point(699, 242)
        Me.flpanStoppages.Margin = New System.Windows.Forms.Padding(4)
        Me.flpanStoppages.Name = "flpanStoppages"
        Me.flpanStoppages.Size = New System.Drawing.Size(264, 48)
        Me.flpanStoppages.TabIndex = 95
        '
        'cbtNewStoppage
        '
        Me.cbtNewStoppage.ImageOptions.ImageIndex = 9
        Me.cbtNewStoppage.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtNewStoppage.Location = New System.Drawing.Point(3, 0)
        Me.cbtNewStoppage.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.cbtNewStoppage.Name = "cbtNewStoppage"
        Me.cbtNewStoppage.Size = New System.Drawing.Size(80, 29)
        Me.cbtNewStoppage.TabIndex = 82
        Me.cbtNewStoppage.TabStop = False
        Me.cbtNewStoppage.Tag = "E"
        Me.cbtNewStoppage.Text = "New"
        Me.cbtNewStoppage.ToolTip = "New cargo operations stoppage"
        '
        'cbtEditStoppage
        '
        Me.cbtEditStoppage.ImageOptions.ImageIndex = 3
        Me.cbtEditStoppage.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtEditStoppage.Location = New System.Drawing.Point(89, 0)
        Me.cbtEditStoppage.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.cbtEditStoppage.Name = "cbtEditStoppage"
        Me.cbtEditStoppage.Size = New System.Drawing.Size(80, 29)
        Me.cbtEditStoppage.TabIndex = 80
        Me.cbtEditStoppage.TabStop = False
        Me.cbtEditStoppage.Tag = "E"
        Me.cbtEditStoppage.Text = "Edit"
        Me.cbtEditStoppage.ToolTip = "Edit cargo operations stoppage"
        '
        'cbtDeleteStoppage
        '
        Me.cbtDeleteStoppage.ImageOptions.ImageIndex = 4
        Me.cbtDeleteStoppage.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtDeleteStoppage.Location = New System.Drawing.Point(175, 0)
        Me.cbtDeleteStoppage.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.cbtDeleteStoppage.Name = "cbtDeleteStoppage"
        Me.cbtDeleteStoppage.Size = New System.Drawing.Size(80, 29)
        Me.cbtDeleteStoppage.TabIndex = 81
        Me.cbtDeleteStoppage.TabStop = False
        Me.cbtDeleteStoppage.Tag = "E"
        Me.cbtDeleteStoppage.Text = "Delete"
        Me.cbtDeleteStoppage.ToolTip = "Delete cargo operations stoppage"
        '
        'gboxStoppages
        '
        Me.gboxStoppages.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gboxStoppages.Controls.Add(Me.dbgStoppages)
        Me.gboxStoppages.Location = New System.Drawing.Point(37, 222)
        Me.gboxStoppages.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxStoppages.Name = "gboxStoppages"
        Me.gboxStoppages.Padding = New System.Windows.Forms.Padding(4)
        Me.gboxStoppages.Size = New System.Drawing.Size(660, 113)
        Me.gboxStoppages.TabIndex = 13
        Me.gboxStoppages.TabStop = False
        Me.gboxStoppages.Text = "Operations stoppages"
        '
        'dbgStoppages
        '
        Me.dbgStoppages.AllowUserToAddRows = False
        Me.dbgStoppages.AllowUserToDeleteRows = False
        Me.dbgStoppages.AllowUserToResizeColumns = False
        Me.dbgStoppages.AllowUserToResizeRows = False
        Me.dbgStoppages.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgStoppages.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgStoppages.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgStoppages.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dbgStoppages.ColumnHeadersHeight = 29
        Me.dbgStoppages.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgStoppages.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StoppageStamp, Me.StoppageType, Me.StoppageHourFrom, Me.StoppageHourTo, Me.StoppageComments})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgStoppages.DefaultCellStyle = DataGridViewCellStyle2
        Me.dbgStoppages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgStoppages.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dbgStoppages.Location = New System.Drawing.Point(4, 19)
        Me.dbgStoppages.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgStoppages.MultiSelect = False
        Me.dbgStoppages.Name = "dbgStoppages"
        Me.dbgStoppages.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgStoppages.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dbgStoppages.RowHeadersVisible = False
        Me.dbgStoppages.RowHeadersWidth = 51
        Me.dbgStoppages.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgStoppages.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgStoppages.Size = New System.Drawing.Size(652, 90)
        Me.dbgStoppages.TabIndex = 0
        '
        'StoppageStamp
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.StoppageStamp.DefaultCellStyle = DataGridViewCellStyle4
        Me.StoppageStamp.FillWeight = 70.0!
        Me.StoppageStamp.Frozen = True
        Me.StoppageStamp.HeaderText = "ItemStamp"
        Me.StoppageStamp.MinimumWidth = 6
        Me.StoppageStamp.Name = "StoppageStamp"
        Me.StoppageStamp.ReadOnly = True
        Me.StoppageStamp.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StoppageStamp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.StoppageStamp.Visible = False
        Me.StoppageStamp.Width = 70
        '
        'StoppageType
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.StoppageType.DefaultCellStyle = DataGridViewCellStyle5
        Me.StoppageType.Frozen = True
        Me.StoppageType.HeaderText = "Stoppage"
        Me.StoppageType.MinimumWidth = 6
        Me.StoppageType.Name = "StoppageType"
        Me.StoppageType.ReadOnly = True
        Me.StoppageType.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StoppageType.Width = 125
        '
        'StoppageHourFrom
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StoppageHourFrom.DefaultCellStyle = DataGridViewCellStyle6
        Me.StoppageHourFrom.FillWeight = 60.0!
        Me.StoppageHourFrom.Frozen = True
        Me.StoppageHourFrom.HeaderText = "From (LT)"
        Me.StoppageHourFrom.MaxInputLength = 5
        Me.StoppageHourFrom.MinimumWidth = 6
        Me.StoppageHourFrom.Name = "StoppageHourFrom"
        Me.StoppageHourFrom.ReadOnly = True
        Me.StoppageHourFrom.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StoppageHourFrom.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.StoppageHourFrom.Width = 60
        '
        'StoppageHourTo
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.StoppageHourTo.DefaultCellStyle = DataGridViewCellStyle7
        Me.StoppageHourTo.FillWeight = 60.0!
        Me.StoppageHourTo.Frozen = True
        Me.StoppageHourTo.HeaderText = "To (LT)"
        Me.StoppageHourTo.MaxInputLength = 5
        Me.StoppageHourTo.MinimumWidth = 6
        Me.StoppageHourTo.Name = "StoppageHourTo"
        Me.StoppageHourTo.ReadOnly = True
        Me.StoppageHourTo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StoppageHourTo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.StoppageHourTo.Width = 60
        '
        'StoppageComments
        '
        Me.StoppageComments.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.StoppageComments.DefaultCellStyle = DataGridViewCellStyle8
        Me.StoppageComments.FillWeight = 200.0!
        Me.StoppageComments.HeaderText = "Comments"
        Me.StoppageComments.MaxInputLength = 8000
        Me.StoppageComments.MinimumWidth = 6
        Me.StoppageComments.Name = "StoppageComments"
        Me.StoppageComments.ReadOnly = True
        Me.StoppageComments.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'txtCODraftAFT
        '
        Me.txtCODraftAFT.Location = New System.Drawing.Point(424, 373)
        Me.txtCODraftAFT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCODraftAFT.MaxLength = 6
        Me.txtCODraftAFT.Name = "txtCODraftAFT"
        Me.txtCODraftAFT.Size = New System.Drawing.Size(61, 22)
        Me.txtCODraftAFT.TabIndex = 20
        Me.txtCODraftAFT.Tag = "E"
        Me.txtCODraftAFT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCODraftFWD
        '
        Me.txtCODraftFWD.Location = New System.Drawing.Point(664, 373)
        Me.txtCODraftFWD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCODraftFWD.MaxLength = 6
        Me.txtCODraftFWD.Name = "txtCODraftFWD"
        Me.txtCODraftFWD.Size = New System.Drawing.Size(61, 22)
        Me.txtCODraftFWD.TabIndex = 22
        Me.txtCODraftFWD.Tag = "E"
        Me.txtCODraftFWD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(545, 373)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(117, 22)
        Me.Label36.TabIndex = 21
        Me.Label36.Text = "FWD draft [m]:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(313, 373)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(110, 22)
        Me.Label37.TabIndex = 19
        Me.Label37.Text = "AFT draft [m]:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCODraftAFT
        '
        Me.lblCODraftAFT.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCODraftAFT.Location = New System.Drawing.Point(424, 373)
        Me.lblCODraftAFT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCODraftAFT.Name = "lblCODraftAFT"
        Me.lblCODraftAFT.Size = New System.Drawing.Size(63, 22)
        Me.lblCODraftAFT.TabIndex = 90
        Me.lblCODraftAFT.Tag = "V"
        Me.lblCODraftAFT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCODraftFWD
        '
        Me.lblCODraftFWD.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCODraftFWD.Location = New System.Drawing.Point(667, 373)
        Me.lblCODraftFWD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCODraftFWD.Name = "lblCODraftFWD"
        Me.lblCODraftFWD.Size = New System.Drawing.Size(63, 22)
        Me.lblCODraftFWD.TabIndex = 93
        Me.lblCODraftFWD.Tag = "V"
        Me.lblCODraftFWD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCOFreeVolume
        '
        Me.txtCOFreeVolume.Location = New System.Drawing.Point(664, 340)
        Me.txtCOFreeVolume.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCOFreeVolume.MaxLength = 9
        Me.txtCOFreeVolume.Name = "txtCOFreeVolume"
        Me.txtCOFreeVolume.Size = New System.Drawing.Size(92, 22)
        Me.txtCOFreeVolume.TabIndex = 18
        Me.txtCOFreeVolume.Tag = "E"
        Me.txtCOFreeVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(528, 340)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(135, 22)
        Me.Label29.TabIndex = 17
        Me.Label29.Text = "Free volume [cbft]:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(316, 340)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(107, 22)
        Me.Label31.TabIndex = 15
        Me.Label31.Text = "Free DWT [t]:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCOFreeDWT
        '
        Me.lblCOFreeDWT.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCOFreeDWT.Location = New System.Drawing.Point(429, 340)
        Me.lblCOFreeDWT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOFreeDWT.Name = "lblCOFreeDWT"
        Me.lblCOFreeDWT.Size = New System.Drawing.Size(93, 22)
        Me.lblCOFreeDWT.TabIndex = 84
        Me.lblCOFreeDWT.Tag = "V"
        Me.lblCOFreeDWT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCOFreeVolume
        '
        Me.lblCOFreeVolume.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCOFreeVolume.Location = New System.Drawing.Point(664, 340)
        Me.lblCOFreeVolume.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOFreeVolume.Name = "lblCOFreeVolume"
        Me.lblCOFreeVolume.Size = New System.Drawing.Size(93, 22)
        Me.lblCOFreeVolume.TabIndex = 87
        Me.lblCOFreeVolume.Tag = "V"
        Me.lblCOFreeVolume.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCOFWOnBoard
        '
        Me.txtCOFWOnBoard.Location = New System.Drawing.Point(396, 196)
        Me.txtCOFWOnBoard.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCOFWOnBoard.MaxLength = 6
        Me.txtCOFWOnBoard.Name = "txtCOFWOnBoard"
        Me.txtCOFWOnBoard.Size = New System.Drawing.Size(61, 22)
        Me.txtCOFWOnBoard.TabIndex = 10
        Me.txtCOFWOnBoard.Tag = "E"
        Me.txtCOFWOnBoard.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(253, 197)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(135, 22)
        Me.Label16.TabIndex = 65
        Me.Label16.Text = "FW on board [m3]:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'flpanLoad
        '
        Me.flpanLoad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flpanLoad.Controls.Add(Me.cbtExpandLoad)
        Me.flpanLoad.Controls.Add(Me.gboxLoaded)
        Me.flpanLoad.Location = New System.Drawing.Point(479, 170)
        Me.flpanLoad.Margin = New System.Windows.Forms.Padding(4)
        Me.flpanLoad.Name = "flpanLoad"
        Me.flpanLoad.Padding = New System.Windows.Forms.Padding(1)
        Me.flpanLoad.Size = New System.Drawing.Size(484, 52)
        Me.flpanLoad.TabIndex = 12
        '
        'cbtExpandLoad
        '
        Me.cbtExpandLoad.AutoSize = True
        Me.cbtExpandLoad.ImageOptions.ImageIndex = 0
        Me.cbtExpandLoad.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtExpandLoad.Location = New System.Drawing.Point(2, 2)
        Me.cbtExpandLoad.Margin = New System.Windows.Forms.Padding(1)
        Me.cbtExpandLoad.Name = "cbtExpandLoad"
        Me.cbtExpandLoad.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cbtExpandLoad.Size = New System.Drawing.Size(22, 27)
        Me.cbtExpandLoad.TabIndex = 42
        '
        'gboxLoaded
        '
        Me.gboxLoaded.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gboxLoaded.Controls.Add(Me.dbgCargoesLoaded)
        Me.gboxLoaded.Location = New System.Drawing.Point(29, 5)
        Me.gboxLoaded.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxLoaded.Name = "gboxLoaded"
        Me.gboxLoaded.Padding = New System.Windows.Forms.Padding(4)
        Me.gboxLoaded.Size = New System.Drawing.Size(445, 123)
        Me.gboxLoaded.TabIndex = 5
        Me.gboxLoaded.TabStop = False
        Me.gboxLoaded.Text = "Loaded"
        '
        'dbgCargoesLoaded
        '
        Me.dbgCargoesLoaded.AllowUserToAddRows = False
        Me.dbgCargoesLoaded.AllowUserToDeleteRows = False
        Me.dbgCargoesLoaded.AllowUserToResizeColumns = False
        Me.dbgCargoesLoaded.AllowUserToResizeRows = False
        Me.dbgCargoesLoaded.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgCargoesLoaded.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgCargoesLoaded.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dbgCargoesLoaded.ColumnHeadersHeight = 29
        Me.dbgCargoesLoaded.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgCargoesLoaded.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LoadedName, Me.LoadedUnit, Me.LoadedQuantity, Me.LoadedComments})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgCargoesLoaded.DefaultCellStyle = DataGridViewCellStyle10
        Me.dbgCargoesLoaded.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgCargoesLoaded.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dbgCargoesLoaded.Location = New System.Drawing.Point(4, 19)
        Me.dbgCargoesLoaded.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgCargoesLoaded.MultiSelect = False
        Me.dbgCargoesLoaded.Name = "dbgCargoesLoaded"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgCargoesLoaded.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dbgCargoesLoaded.RowHeadersVisible = False
        Me.dbgCargoesLoaded.RowHeadersWidth = 51
        Me.dbgCargoesLoaded.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgCargoesLoaded.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dbgCargoesLoaded.Size = New System.Drawing.Size(437, 100)
        Me.dbgCargoesLoaded.TabIndex = 0
        '
        'LoadedName
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.LoadedName.DefaultCellStyle = DataGridViewCellStyle12
        Me.LoadedName.FillWeight = 110.0!
        Me.LoadedName.Frozen = True
        Me.LoadedName.HeaderText = "Cargo name"
        Me.LoadedName.MinimumWidth = 6
        Me.LoadedName.Name = "LoadedName"
        Me.LoadedName.ReadOnly = True
        Me.LoadedName.Width = 110
        '
        'LoadedUnit
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LoadedUnit.DefaultCellStyle = DataGridViewCellStyle13
        Me.LoadedUnit.FillWeight = 50.0!
        Me.LoadedUnit.HeaderText = "Unit"
        Me.LoadedUnit.MaxInputLength = 200
        Me.LoadedUnit.MinimumWidth = 6
        Me.LoadedUnit.Name = "LoadedUnit"
        Me.LoadedUnit.ReadOnly = True
        Me.LoadedUnit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LoadedUnit.Width = 50
        '
        'LoadedQuantity
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LoadedQuantity.DefaultCellStyle = DataGridViewCellStyle14
        Me.LoadedQuantity.FillWeight = 60.0!
        Me.LoadedQuantity.HeaderText = "Quantity"
        Me.LoadedQuantity.MinimumWidth = 6
        Me.LoadedQuantity.Name = "LoadedQuantity"
        Me.LoadedQuantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LoadedQuantity.Width = 60
        '
        'LoadedComments
        '
        Me.LoadedComments.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LoadedComments.DefaultCellStyle = DataGridViewCellStyle15
        Me.LoadedComments.FillWeight = 200.0!
        Me.LoadedComments.HeaderText = "Comments"
        Me.LoadedComments.MaxInputLength = 8000
        Me.LoadedComments.MinimumWidth = 6
        Me.LoadedComments.Name = "LoadedComments"
        Me.LoadedComments.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'flpanDischarge
        '
        Me.flpanDischarge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flpanDischarge.Controls.Add(Me.cbtExpandDischarge)
        Me.flpanDischarge.Controls.Add(Me.gboxDischarged)
        Me.flpanDischarge.Location = New System.Drawing.Point(479, 34)
        Me.flpanDischarge.Margin = New System.Windows.Forms.Padding(4)
        Me.flpanDischarge.Name = "flpanDischarge"
        Me.flpanDischarge.Padding = New System.Windows.Forms.Padding(1)
        Me.flpanDischarge.Size = New System.Drawing.Size(484, 133)
        Me.flpanDischarge.TabIndex = 11
        '
        'cbtExpandDischarge
        '
        Me.cbtExpandDischarge.AutoSize = True
        Me.cbtExpandDischarge.ImageOptions.ImageIndex = 1
        Me.cbtExpandDischarge.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtExpandDischarge.Location = New System.Drawing.Point(2, 2)
        Me.cbtExpandDischarge.Margin = New System.Windows.Forms.Padding(1)
        Me.cbtExpandDischarge.Name = "cbtExpandDischarge"
        Me.cbtExpandDischarge.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cbtExpandDischarge.Size = New System.Drawing.Size(22, 27)
        Me.cbtExpandDischarge.TabIndex = 5
        '
        'gboxDischarged
        '
        Me.gboxDischarged.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gboxDischarged.Controls.Add(Me.dbgCargoesDischarged)
        Me.gboxDischarged.Location = New System.Drawing.Point(29, 5)
        Me.gboxDischarged.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDischarged.Name = "gboxDischarged"
        Me.gboxDischarged.Padding = New System.Windows.Forms.Padding(4)
        Me.gboxDischarged.Size = New System.Drawing.Size(445, 123)
        Me.gboxDischarged.TabIndex = 4
        Me.gboxDischarged.TabStop = False
        Me.gboxDischarged.Text = "Discharged"
        '
        'dbgCargoesDischarged
        '
        Me.dbgCargoesDischarged.AllowUserToAddRows = False
        Me.dbgCargoesDischarged.AllowUserToDeleteRows = False
        Me.dbgCargoesDischarged.AllowUserToResizeColumns = False
        Me.dbgCargoesDischarged.AllowUserToResizeRows = False
        Me.dbgCargoesDischarged.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgCargoesDischarged.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgCargoesDischarged.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgCargoesDischarged.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dbgCargoesDischarged.ColumnHeadersHeight = 29
        Me.dbgCargoesDischarged.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgCargoesDischarged.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DischargedName, Me.DischargedUnit, Me.DischargedQuantity, Me.DischargedComments})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgCargoesDischarged.DefaultCellStyle = DataGridViewCellStyle17
        Me.dbgCargoesDischarged.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgCargoesDischarged.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dbgCargoesDischarged.Location = New System.Drawing.Point(4, 19)
        Me.dbgCargoesDischarged.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgCargoesDischarged.MultiSelect = False
        Me.dbgCargoesDischarged.Name = "dbgCargoesDischarged"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgCargoesDischarged.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dbgCargoesDischarged.RowHeadersVisible = False
        Me.dbgCargoesDischarged.RowHeadersWidth = 51
        Me.dbgCargoesDischarged.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgCargoesDischarged.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dbgCargoesDischarged.Size = New System.Drawing.Size(437, 100)
        Me.dbgCargoesDischarged.TabIndex = 0
        '
        'DischargedName
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.DischargedName.DefaultCellStyle = DataGridViewCellStyle19
        Me.DischargedName.FillWeight = 110.0!
        Me.DischargedName.Frozen = True
        Me.DischargedName.HeaderText = "Cargo name"
        Me.DischargedName.MinimumWidth = 6
        Me.DischargedName.Name = "DischargedName"
        Me.DischargedName.ReadOnly = True
        Me.DischargedName.Width = 110
        '
        'DischargedUnit
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DischargedUnit.DefaultCellStyle = DataGridViewCellStyle20
        Me.DischargedUnit.FillWeight = 50.0!
        Me.DischargedUnit.HeaderText = "Unit"
        Me.DischargedUnit.MaxInputLength = 200
        Me.DischargedUnit.MinimumWidth = 6
        Me.DischargedUnit.Name = "DischargedUnit"
        Me.DischargedUnit.ReadOnly = True
        Me.DischargedUnit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DischargedUnit.Width = 50
        '
        'DischargedQuantity
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DischargedQuantity.DefaultCellStyle = DataGridViewCellStyle21
        Me.DischargedQuantity.FillWeight = 60.0!
        Me.DischargedQuantity.HeaderText = "Quantity"
        Me.DischargedQuantity.MinimumWidth = 6
        Me.DischargedQuantity.Name = "DischargedQuantity"
        Me.DischargedQuantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DischargedQuantity.Width = 60
        '
        'DischargedComments
        '
        Me.DischargedComments.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DischargedComments.DefaultCellStyle = DataGridViewCellStyle22
        Me.DischargedComments.FillWeight = 200.0!
        Me.DischargedComments.HeaderText = "Comments"
        Me.DischargedComments.MaxInputLength = 8000
        Me.DischargedComments.MinimumWidth = 6
        Me.DischargedComments.Name = "DischargedComments"
        Me.DischargedComments.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(11, 407)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(89, 26)
        Me.Label33.TabIndex = 68
        Me.Label33.Text = "Comments:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCOGarbage
        '
        Me.txtCOGarbage.Location = New System.Drawing.Point(183, 164)
        Me.txtCOGarbage.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCOGarbage.MaxLength = 5
        Me.txtCOGarbage.Name = "txtCOGarbage"
        Me.txtCOGarbage.Size = New System.Drawing.Size(61, 22)
        Me.txtCOGarbage.TabIndex = 8
        Me.txtCOGarbage.Tag = "E"
        Me.txtCOGarbage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(3, 164)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(175, 22)
        Me.Label26.TabIndex = 61
        Me.Label26.Text = "Garbage discharged [m3]:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCOGarbage
        '
        Me.lblCOGarbage.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCOGarbage.Location = New System.Drawing.Point(183, 162)
        Me.lblCOGarbage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOGarbage.Name = "lblCOGarbage"
        Me.lblCOGarbage.Size = New System.Drawing.Size(63, 25)
        Me.lblCOGarbage.TabIndex = 67
        Me.lblCOGarbage.Tag = "V"
        Me.lblCOGarbage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCOFW
        '
        Me.txtCOFW.Location = New System.Drawing.Point(183, 196)
        Me.txtCOFW.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCOFW.MaxLength = 6
        Me.txtCOFW.Name = "txtCOFW"
        Me.txtCOFW.Size = New System.Drawing.Size(61, 22)
        Me.txtCOFW.TabIndex = 9
        Me.txtCOFW.Tag = "E"
        Me.txtCOFW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(40, 196)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(135, 22)
        Me.Label27.TabIndex = 63
        Me.Label27.Text = "FW supplied [m3]:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCOLoadCmpCaption
        '
        Me.lblCOLoadCmpCaption.AutoSize = True
        Me.lblCOLoadCmpCaption.Location = New System.Drawing.Point(331, 137)
        Me.lblCOLoadCmpCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOLoadCmpCaption.Name = "lblCOLoadCmpCaption"
        Me.lblCOLoadCmpCaption.Size = New System.Drawing.Size(59, 16)
        Me.lblCOLoadCmpCaption.TabIndex = 59
        Me.lblCOLoadCmpCaption.Text = "at (CET):"
        Me.lblCOLoadCmpCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCOLoadCompHour
        '
        Me.txtCOLoadCompHour.Location = New System.Drawing.Point(407, 133)
        Me.txtCOLoadCompHour.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCOLoadCompHour.Mask = "00:00"
        Me.txtCOLoadCompHour.Name = "txtCOLoadCompHour"
        Me.txtCOLoadCompHour.Size = New System.Drawing.Size(51, 22)
        Me.txtCOLoadCompHour.TabIndex = 7
        Me.txtCOLoadCompHour.Tag = "E"
        Me.txtCOLoadCompHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtCOLoadCompHour, "Hour of period end")
        Me.txtCOLoadCompHour.ValidatingType = GetType(Date)
        '
        'lblCOLoadCompHour
        '
        Me.lblCOLoadCompHour.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCOLoadCompHour.Location = New System.Drawing.Point(407, 132)
        Me.lblCOLoadCompHour.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOLoadCompHour.Name = "lblCOLoadCompHour"
        Me.lblCOLoadCompHour.Size = New System.Drawing.Size(52, 25)
        Me.lblCOLoadCompHour.TabIndex = 60
        Me.lblCOLoadCompHour.Tag = "V"
        Me.lblCOLoadCompHour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(5, 133)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(172, 23)
        Me.Label25.TabIndex = 56
        Me.Label25.Text = "Loading completed:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpCOLoadComp
        '
        Me.dtpCOLoadComp.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpCOLoadComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpCOLoadComp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCOLoadComp.Location = New System.Drawing.Point(183, 133)
        Me.dtpCOLoadComp.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpCOLoadComp.Name = "dtpCOLoadComp"
        Me.dtpCOLoadComp.Size = New System.Drawing.Size(139, 23)
        Me.dtpCOLoadComp.TabIndex = 6
        Me.dtpCOLoadComp.Tag = "E"
        Me.ttInfo.SetToolTip(Me.dtpCOLoadComp, "Date of period begin")
        '
        'lblCOLoadComCaption
        '
        Me.lblCOLoadComCaption.AutoSize = True
        Me.lblCOLoadComCaption.Location = New System.Drawing.Point(331, 105)
        Me.lblCOLoadComCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOLoadComCaption.Name = "lblCOLoadComCaption"
        Me.lblCOLoadComCaption.Size = New System.Drawing.Size(59, 16)
        Me.lblCOLoadComCaption.TabIndex = 53
        Me.lblCOLoadComCaption.Text = "at (CET):"
        Me.lblCOLoadComCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCOLoadComeHour
        '
        Me.txtCOLoadComeHour.Location = New System.Drawing.Point(407, 101)
        Me.txtCOLoadComeHour.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCOLoadComeHour.Mask = "00:00"
        Me.txtCOLoadComeHour.Name = "txtCOLoadComeHour"
        Me.txtCOLoadComeHour.Size = New System.Drawing.Size(51, 22)
        Me.txtCOLoadComeHour.TabIndex = 5
        Me.txtCOLoadComeHour.Tag = "E"
        Me.txtCOLoadComeHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtCOLoadComeHour, "Hour of period end")
        Me.txtCOLoadComeHour.ValidatingType = GetType(Date)
        '
        'lblCOLoadComeHour
        '
        Me.lblCOLoadComeHour.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCOLoadComeHour.Location = New System.Drawing.Point(407, 100)
        Me.lblCOLoadComeHour.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOLoadComeHour.Name = "lblCOLoadComeHour"
        Me.lblCOLoadComeHour.Size = New System.Drawing.Size(52, 25)
        Me.lblCOLoadComeHour.TabIndex = 54
        Me.lblCOLoadComeHour.Tag = "V"
        Me.lblCOLoadComeHour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(5, 101)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(172, 23)
        Me.Label22.TabIndex = 50
        Me.Label22.Text = "Loading commenced:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpCOLoadCome
        '
        Me.dtpCOLoadCome.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpCOLoadCome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpCOLoadCome.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCOLoadCome.Location = New System.Drawing.Point(183, 101)
        Me.dtpCOLoadCome.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpCOLoadCome.Name = "dtpCOLoadCome"
        Me.dtpCOLoadCome.Size = New System.Drawing.Size(139, 23)
        Me.dtpCOLoadCome.TabIndex = 4
        Me.dtpCOLoadCome.Tag = "E"
        Me.ttInfo.SetToolTip(Me.dtpCOLoadCome, "Date of period begin")
        '
        'lblCODisCmpCaption
        '
        Me.lblCODisCmpCaption.AutoSize = True
        Me.lblCODisCmpCaption.Location = New System.Drawing.Point(331, 70)
        Me.lblCODisCmpCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCODisCmpCaption.Name = "lblCODisCmpCaption"
        Me.lblCODisCmpCaption.Size = New System.Drawing.Size(59, 16)
        Me.lblCODisCmpCaption.TabIndex = 47
        Me.lblCODisCmpCaption.Text = "at (CET):"
        Me.lblCODisCmpCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCODisCompHour
        '
        Me.txtCODisCompHour.Location = New System.Drawing.Point(407, 66)
        Me.txtCODisCompHour.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCODisCompHour.Mask = "00:00"
        Me.txtCODisCompHour.Name = "txtCODisCompHour"
        Me.txtCODisCompHour.Size = New System.Drawing.Size(51, 22)
        Me.txtCODisCompHour.TabIndex = 3
        Me.txtCODisCompHour.Tag = "E"
        Me.txtCODisCompHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtCODisCompHour, "Hour of period end")
        Me.txtCODisCompHour.ValidatingType = GetType(Date)
        '
        'lblCODisCompHour
        '
        Me.lblCODisCompHour.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCODisCompHour.Location = New System.Drawing.Point(407, 65)
        Me.lblCODisCompHour.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCODisCompHour.Name = "lblCODisCompHour"
        Me.lblCODisCompHour.Size = New System.Drawing.Size(52, 25)
        Me.lblCODisCompHour.TabIndex = 48
        Me.lblCODisCompHour.Tag = "V"
        Me.lblCODisCompHour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(5, 66)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(172, 23)
        Me.Label19.TabIndex = 44
        Me.Label19.Text = "Discharging completed:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpCODisComp
        '
        Me.dtpCODisComp.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpCODisComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpCODisComp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCODisComp.Location = New System.Drawing.Point(183, 68)
        Me.dtpCODisComp.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpCODisComp.Name = "dtpCODisComp"
        Me.dtpCODisComp.Size = New System.Drawing.Size(139, 23)
        Me.dtpCODisComp.TabIndex = 2
        Me.dtpCODisComp.Tag = "E"
        Me.ttInfo.SetToolTip(Me.dtpCODisComp, "Date of period begin")
        '
        'lblCODisComCaption
        '
        Me.lblCODisComCaption.AutoSize = True
        Me.lblCODisComCaption.Location = New System.Drawing.Point(331, 38)
        Me.lblCODisComCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCODisComCaption.Name = "lblCODisComCaption"
        Me.lblCODisComCaption.Size = New System.Drawing.Size(59, 16)
        Me.lblCODisComCaption.TabIndex = 41
        Me.lblCODisComCaption.Text = "at (CET):"
        Me.lblCODisComCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCODisComeHour
        '
        Me.txtCODisComeHour.Location = New System.Drawing.Point(407, 34)
        Me.txtCODisComeHour.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCODisComeHour.Mask = "00:00"
        Me.txtCODisComeHour.Name = "txtCODisComeHour"
        Me.txtCODisComeHour.Size = New System.Drawing.Size(51, 22)
        Me.txtCODisComeHour.TabIndex = 1
        Me.txtCODisComeHour.Tag = "E"
        Me.txtCODisComeHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtCODisComeHour, "Hour of period end")
        Me.txtCODisComeHour.ValidatingType = GetType(Date)
        '
        'lblCODisComeHour
        '
        Me.lblCODisComeHour.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCODisComeHour.Location = New System.Drawing.Point(407, 33)
        Me.lblCODisComeHour.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCODisComeHour.Name = "lblCODisComeHour"
        Me.lblCODisComeHour.Size = New System.Drawing.Size(52, 25)
        Me.lblCODisComeHour.TabIndex = 42
        Me.lblCODisComeHour.Tag = "V"
        Me.lblCODisComeHour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(5, 34)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(172, 23)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Discharging commenced:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpCODisCome
        '
        Me.dtpCODisCome.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpCODisCome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpCODisCome.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCODisCome.Location = New System.Drawing.Point(183, 34)
        Me.dtpCODisCome.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpCODisCome.Name = "dtpCODisCome"
        Me.dtpCODisCome.Size = New System.Drawing.Size(139, 23)
        Me.dtpCODisCome.TabIndex = 0
        Me.dtpCODisCome.Tag = "E"
        Me.ttInfo.SetToolTip(Me.dtpCODisCome, "Date of period begin")
        '
        'tlpanCO
        '
        Me.tlpanCO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpanCO.AutoSize = True
        Me.tlpanCO.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpanCO.BackColor = System.Drawing.Color.Silver
        Me.tlpanCO.ColumnCount = 5
        Me.tlpanCO.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.tlpanCO.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.tlpanCO.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanCO.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpanCO.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tlpanCO.Controls.Add(Me.tlpanpicDRItemCOEnablePicture, 2, 0)
        Me.tlpanCO.Controls.Add(Me.tlpanpicDRItemCOStatusPicture, 1, 0)
        Me.tlpanCO.Controls.Add(Me.tlpanChkCOCompleted, 3, 0)
        Me.tlpanCO.Controls.Add(Me.lblCO, 0, 0)
        Me.tlpanCO.Location = New System.Drawing.Point(0, 0)
        Me.tlpanCO.Margin = New System.Windows.Forms.Padding(4)
        Me.tlpanCO.Name = "tlpanCO"
        Me.tlpanCO.RowCount = 1
        Me.tlpanCO.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpanCO.Size = New System.Drawing.Size(969, 27)
        Me.tlpanCO.TabIndex = 6
        Me.tlpanCO.TabStop = True
        '
        'tlpanpicDRItemCOEnablePicture
        '
        Me.tlpanpicDRItemCOEnablePicture.Dock = System.Windows.Forms.DockStyle.Left
        Me.tlpanpicDRItemCOEnablePicture.Location = New System.Drawing.Point(213, 0)
        Me.tlpanpicDRItemCOEnablePicture.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanpicDRItemCOEnablePicture.Name = "tlpanpicDRItemCOEnablePicture"
        Me.tlpanpicDRItemCOEnablePicture.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.tlpanpicDRItemCOEnablePicture.Properties.Appearance.Options.UseBackColor = True
        Me.tlpanpicDRItemCOEnablePicture.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tlpanpicDRItemCOEnablePicture.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.tlpanpicDRItemCOEnablePicture.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.tlpanpicDRItemCOEnablePicture.Size = New System.Drawing.Size(29, 27)
        Me.tlpanpicDRItemCOEnablePicture.TabIndex = 43
        '
        'tlpanpicDRItemCOStatusPicture
        '
        Me.tlpanpicDRItemCOStatusPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanpicDRItemCOStatusPicture.EditValue = My.Resources.Resources.WaitAnim_16_new
        Me.tlpanpicDRItemCOStatusPicture.Location = New System.Drawing.Point(180, 0)
        Me.tlpanpicDRItemCOStatusPicture.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanpicDRItemCOStatusPicture.Name = "tlpanpicDRItemCOStatusPicture"
        Me.tlpanpicDRItemCOStatusPicture.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.tlpanpicDRItemCOStatusPicture.Properties.Appearance.Options.UseBackColor = True
        Me.tlpanpicDRItemCOStatusPicture.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    End Sub

End Class
