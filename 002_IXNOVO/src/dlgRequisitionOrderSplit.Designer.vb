<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgRequisitionOrderSplit
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panHeader = New System.Windows.Forms.Panel()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.gboxSplit = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtRequisitionOrderNumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtComponentTitle = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOrderItemStatus = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtQuantities = New DevExpress.XtraEditors.TextEdit()
        Me.chkNewRequisitionOrder = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbRequisitionOrders = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.panButtons = New System.Windows.Forms.Panel()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSplit.SuspendLayout()
        CType(Me.txtRequisitionOrderNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComponentTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrderItemStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantities.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNewRequisitionOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRequisitionOrders.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panButtons.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panHeader
        '
        Me.panHeader.Controls.Add(Me.picHeader)
        Me.panHeader.Controls.Add(Me.lblHeader)
        Me.panHeader.Controls.Add(Me.lblSubheader)
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.panHeader.Location = New System.Drawing.Point(0, 0)
        Me.panHeader.Size = New System.Drawing.Size(460, 55)
        Me.panHeader.TabIndex = 20
        Me.panHeader.Name = "panHeader"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.ROItemSplit_32
        Me.picHeader.Location = New System.Drawing.Point(8, 8)
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        Me.picHeader.Name = "picHeader"
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(56, 8)
        Me.lblHeader.Size = New System.Drawing.Size(396, 17)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Split requisition order item"
        Me.lblHeader.Name = "lblHeader"
        '
        'lblSubheader
        '
        Me.lblSubheader.Location = New System.Drawing.Point(56, 28)
        Me.lblSubheader.Size = New System.Drawing.Size(396, 22)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Move the item, or the quantity still expected, to another requisition order"
        Me.lblSubheader.Name = "lblSubheader"
        '
        'gboxSplit
        '
        Me.gboxSplit.Controls.Add(Me.LabelControl1)
        Me.gboxSplit.Controls.Add(Me.txtRequisitionOrderNumber)
        Me.gboxSplit.Controls.Add(Me.LabelControl2)
        Me.gboxSplit.Controls.Add(Me.txtComponentTitle)
        Me.gboxSplit.Controls.Add(Me.LabelControl3)
        Me.gboxSplit.Controls.Add(Me.txtOrderItemStatus)
        Me.gboxSplit.Controls.Add(Me.LabelControl4)
        Me.gboxSplit.Controls.Add(Me.txtQuantities)
        Me.gboxSplit.Controls.Add(Me.chkNewRequisitionOrder)
        Me.gboxSplit.Controls.Add(Me.LabelControl5)
        Me.gboxSplit.Controls.Add(Me.cmbRequisitionOrders)
        Me.gboxSplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxSplit.Location = New System.Drawing.Point(0, 55)
        Me.gboxSplit.Size = New System.Drawing.Size(460, 231)
        Me.gboxSplit.TabIndex = 0
        Me.gboxSplit.Text = "Split item"
        Me.gboxSplit.Name = "gboxSplit"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(6, 33)
        Me.LabelControl1.Size = New System.Drawing.Size(130, 16)
        Me.LabelControl1.TabIndex = 101
        Me.LabelControl1.Text = "Requisition order:"
        Me.LabelControl1.Name = "LabelControl1"
        '
        'txtRequisitionOrderNumber
        '
        Me.txtRequisitionOrderNumber.Location = New System.Drawing.Point(142, 30)
        Me.txtRequisitionOrderNumber.Size = New System.Drawing.Size(300, 22)
        Me.txtRequisitionOrderNumber.TabIndex = 0
        Me.txtRequisitionOrderNumber.Properties.ReadOnly = True
        Me.txtRequisitionOrderNumber.TabStop = False
        Me.txtRequisitionOrderNumber.Name = "txtRequisitionOrderNumber"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(6, 61)
        Me.LabelControl2.Size = New System.Drawing.Size(130, 16)
        Me.LabelControl2.TabIndex = 102
        Me.LabelControl2.Text = "Item:"
        Me.LabelControl2.Name = "LabelControl2"
        '
        'txtComponentTitle
        '
        Me.txtComponentTitle.Location = New System.Drawing.Point(142, 58)
        Me.txtComponentTitle.Size = New System.Drawing.Size(300, 22)
        Me.txtComponentTitle.TabIndex = 1
        Me.txtComponentTitle.Properties.ReadOnly = True
        Me.txtComponentTitle.TabStop = False
        Me.txtComponentTitle.Name = "txtComponentTitle"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(6, 89)
        Me.LabelControl3.Size = New System.Drawing.Size(130, 16)
        Me.LabelControl3.TabIndex = 103
        Me.LabelControl3.Text = "Status:"
        Me.LabelControl3.Name = "LabelControl3"
        '
        'txtOrderItemStatus
        '
        Me.txtOrderItemStatus.Location = New System.Drawing.Point(142, 86)
        Me.txtOrderItemStatus.Size = New System.Drawing.Size(300, 22)
        Me.txtOrderItemStatus.TabIndex = 2
        Me.txtOrderItemStatus.Properties.ReadOnly = True
        Me.txtOrderItemStatus.TabStop = False
        Me.txtOrderItemStatus.Name = "txtOrderItemStatus"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(6, 117)
        Me.LabelControl4.Size = New System.Drawing.Size(130, 16)
        Me.LabelControl4.TabIndex = 104
        Me.LabelControl4.Text = "Ordered / received:"
        Me.LabelControl4.Name = "LabelControl4"
        '
        'txtQuantities
        '
        Me.txtQuantities.Location = New System.Drawing.Point(142, 114)
        Me.txtQuantities.Size = New System.Drawing.Size(300, 22)
        Me.txtQuantities.TabIndex = 3
        Me.txtQuantities.Properties.ReadOnly = True
        Me.txtQuantities.TabStop = False
        Me.txtQuantities.Name = "txtQuantities"
        '
        'chkNewRequisitionOrder
        '
        Me.chkNewRequisitionOrder.Location = New System.Drawing.Point(142, 142)
        Me.chkNewRequisitionOrder.Size = New System.Drawing.Size(300, 22)
        Me.chkNewRequisitionOrder.TabIndex = 4
        Me.chkNewRequisitionOrder.Properties.Caption = "Split to a new requisition order"
        Me.chkNewRequisitionOrder.Name = "chkNewRequisitionOrder"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(6, 173)
        Me.LabelControl5.Size = New System.Drawing.Size(130, 16)
        Me.LabelControl5.TabIndex = 105
        Me.LabelControl5.Text = "Split to order:"
        Me.LabelControl5.Name = "LabelControl5"
        '
        'cmbRequisitionOrders
        '
        Me.cmbRequisitionOrders.Location = New System.Drawing.Point(142, 170)
        Me.cmbRequisitionOrders.Size = New System.Drawing.Size(300, 22)
        Me.cmbRequisitionOrders.TabIndex = 5
        Me.cmbRequisitionOrders.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRequisitionOrders.Name = "cmbRequisitionOrders"
        '
        'panButtons
        '
        Me.panButtons.Controls.Add(Me.cbtOK)
        Me.panButtons.Controls.Add(Me.cbtCancel)
        Me.panButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panButtons.Location = New System.Drawing.Point(0, 0)
        Me.panButtons.Size = New System.Drawing.Size(460, 44)
        Me.panButtons.TabIndex = 18
        Me.panButtons.Name = "panButtons"
        '
        'cbtOK
        '
        Me.cbtOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtOK.Location = New System.Drawing.Point(270, 9)
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Split"
        Me.cbtOK.Name = "cbtOK"
        '
        'cbtCancel
        '
        Me.cbtCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(364, 9)
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        Me.cbtCancel.Name = "cbtCancel"
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgRequisitionOrderSplit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cbtCancel
        Me.ClientSize = New System.Drawing.Size(460, 330)
        Me.Controls.Add(Me.gboxSplit)
        Me.Controls.Add(Me.panButtons)
        Me.Controls.Add(Me.panHeader)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgRequisitionOrderSplit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Split requisition order item"
        Me.panHeader.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSplit.ResumeLayout(False)
        CType(Me.txtRequisitionOrderNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComponentTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderItemStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantities.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNewRequisitionOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRequisitionOrders.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panButtons.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panHeader As System.Windows.Forms.Panel
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents gboxSplit As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRequisitionOrderNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtComponentTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOrderItemStatus As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtQuantities As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkNewRequisitionOrder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbRequisitionOrders As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents panButtons As System.Windows.Forms.Panel
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
