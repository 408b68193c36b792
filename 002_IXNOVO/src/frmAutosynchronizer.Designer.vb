<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAutosynchronizer
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAutosynchronizer))
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.dbgSyncProgress = New System.Windows.Forms.DataGridView()
        Me.ItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VesselName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SyncProgress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SyncProgressStatus = New System.Windows.Forms.DataGridViewImageColumn()
        Me.imlSyncStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.timAutosynchronizationCheck = New System.Windows.Forms.Timer(Me.components)
        Me.sbarStatus = New System.Windows.Forms.StatusStrip()
        Me.itmLastSynchronization = New System.Windows.Forms.ToolStripStatusLabel()
        Me.itmSynchronization = New System.Windows.Forms.ToolStripDropDownButton()
        Me.itmEnforceSynchronization = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgSyncProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sbarStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'panHeader
        '
        Me.panHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.panHeader.ColumnCount = 3
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.panHeader.Controls.Add(Me.panCaptions, 1, 0)
        Me.panHeader.Controls.Add(Me.picHeader, 0, 0)
        Me.panHeader.Controls.Add(Me.btnHelp, 2, 0)
        Me.panHeader.Location = New System.Drawing.Point(0, 0)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(644, 55)
        Me.panHeader.TabIndex = 16
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCaptions.ColumnCount = 1
        Me.panCaptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Controls.Add(Me.lblSubheader, 0, 1)
        Me.panCaptions.Controls.Add(Me.lblHeader, 0, 0)
        Me.panCaptions.Location = New System.Drawing.Point(52, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(551, 55)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 27)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(543, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Internet connection required"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(543, 17)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Databases autosynchronization"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Synchronize_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 5)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Image = My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(607, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'dbgSyncProgress
        '
        Me.dbgSyncProgress.AllowUserToAddRows = False
        Me.dbgSyncProgress.AllowUserToDeleteRows = False
        Me.dbgSyncProgress.AllowUserToResizeColumns = False
        Me.dbgSyncProgress.AllowUserToResizeRows = False
        Me.dbgSyncProgress.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbgSyncProgress.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgSyncProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dbgSyncProgress.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgSyncProgress.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dbgSyncProgress.ColumnHeadersHeight = 21
        Me.dbgSyncProgress.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgSyncProgress.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemStamp, Me.VesselName, Me.SyncProgress, Me.SyncProgressStatus})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgSyncProgress.DefaultCellStyle = DataGridViewCellStyle2
        Me.dbgSyncProgress.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dbgSyncProgress.Location = New System.Drawing.Point(0, 59)
        Me.dbgSyncProgress.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgSyncProgress.MultiSelect = False
        Me.dbgSyncProgress.Name = "dbgSyncProgress"
        Me.dbgSyncProgress.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgSyncProgress.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dbgSyncProgress.RowHeadersVisible = False
        Me.dbgSyncProgress.RowHeadersWidth = 51
        Me.dbgSyncProgress.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgSyncProgress.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dbgSyncProgress.RowTemplate.Height = 18
        Me.dbgSyncProgress.RowTemplate.ReadOnly = True
        Me.dbgSyncProgress.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgSyncProgress.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgSyncProgress.Size = New System.Drawing.Size(644, 394)
        Me.dbgSyncProgress.TabIndex = 17
        Me.dbgSyncProgress.TabStop = False
        '
        'ItemStamp
        '
        Me.ItemStamp.HeaderText = ""
        Me.ItemStamp.MinimumWidth = 6
        Me.ItemStamp.Name = "ItemStamp"
        Me.ItemStamp.ReadOnly = True
        Me.ItemStamp.Visible = False
        Me.ItemStamp.Width = 125
        '
        'VesselName
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VesselName.DefaultCellStyle = DataGridViewCellStyle4
        Me.VesselName.FillWeight = 140.0!
        Me.VesselName.HeaderText = "Vessel"
        Me.VesselName.MinimumWidth = 6
        Me.VesselName.Name = "VesselName"
        Me.VesselName.ReadOnly = True
        Me.VesselName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.VesselName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.VesselName.Width = 140
        '
        'SyncProgress
        '
        Me.SyncProgress.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SyncProgress.DefaultCellStyle = DataGridViewCellStyle5
        Me.SyncProgress.FillWeight = 350.0!
        Me.SyncProgress.HeaderText = "Synchronization progress"
        Me.SyncProgress.MinimumWidth = 6
        Me.SyncProgress.Name = "SyncProgress"
        Me.SyncProgress.ReadOnly = True
        Me.SyncProgress.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SyncProgress.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SyncProgressStatus
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle6.NullValue = CType(resources.GetObject("DataGridViewCellStyle4.NullValue"), Object)
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(1)
        Me.SyncProgressStatus.DefaultCellStyle = DataGridViewCellStyle6
        Me.SyncProgressStatus.FillWeight = 30.0!
        Me.SyncProgressStatus.HeaderText = ""
        Me.SyncProgressStatus.MinimumWidth = 6
        Me.SyncProgressStatus.Name = "SyncProgressStatus"
        Me.SyncProgressStatus.ReadOnly = True
        Me.SyncProgressStatus.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SyncProgressStatus.Width = 30
        '
        'imlSyncStatus
        '
        Me.imlSyncStatus.ImageStream = CType(resources.GetObject("imlSyncStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlSyncStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.imlSyncStatus.Images.SetKeyName(0, "Transparent_48.png")
        Me.imlSyncStatus.Images.SetKeyName(1, "WaitAnim_32_1.gif")
        Me.imlSyncStatus.Images.SetKeyName(2, "Ok_16.png")
        Me.imlSyncStatus.Images.SetKeyName(3, "Cross_16.png")
        Me.imlSyncStatus.Images.SetKeyName(4, "StopRed_16_1.png")
        '
        'timAutosynchronizationCheck
        '
        Me.timAutosynchronizationCheck.Interval = 59000
        '
        'sbarStatus
        '
        Me.sbarStatus.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.sbarStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.itmLastSynchronization, Me.itmSynchronization})
        Me.sbarStatus.Location = New System.Drawing.Point(0, 456)
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Padding = New System.Windows.Forms.Padding(1, 0, 17, 0)
        Me.sbarStatus.Size = New System.Drawing.Size(645, 26)
        Me.sbarStatus.TabIndex = 18
        Me.sbarStatus.Text = "StatusStrip1"
        '
        'itmLastSynchronization
        '
        Me.itmLastSynchronization.Name = "itmLastSynchronization"
        Me.itmLastSynchronization.Size = New System.Drawing.Size(161, 20)
        Me.itmLastSynchronization.Text = "Next synchronization - "
        '
        'itmSynchronization
        '
        Me.itmSynchronization.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.itmEnforceSynchronization})
        Me.itmSynchronization.Image = My.Resources.Resources.Synchronize_32
        Me.itmSynchronization.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.itmSynchronization.Name = "itmSynchronization"
        Me.itmSynchronization.Size = New System.Drawing.Size(199, 24)
        Me.itmSynchronization.Text = "Manual synchronization"
        '
        'itmEnforceSynchronization
        '
        Me.itmEnforceSynchronization.Name = "itmEnforceSynchronization"
        Me.itmEnforceSynchronization.Size = New System.Drawing.Size(249, 26)
        Me.itmEnforceSynchronization.Text = "Enforce synchronization"
        '
        'frmAutosynchronizer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 482)
        Me.ControlBox = False
        Me.Controls.Add(Me.sbarStatus)
        Me.Controls.Add(Me.dbgSyncProgress)
        Me.Controls.Add(Me.panHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Icon = CType(resources.GetObject("frmAutosynchronizer.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmAutosynchronizer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Autosynchronization"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgSyncProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sbarStatus.ResumeLayout(False)
        Me.sbarStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Public WithEvents dbgSyncProgress As System.Windows.Forms.DataGridView
    Public WithEvents imlSyncStatus As System.Windows.Forms.ImageList
    Friend WithEvents timAutosynchronizationCheck As System.Windows.Forms.Timer
    Friend WithEvents sbarStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents itmLastSynchronization As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents itmSynchronization As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents itmEnforceSynchronization As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemStamp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VesselName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SyncProgress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SyncProgressStatus As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
