<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPictiresWORO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgPictiresWORO))
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.lstimgPictures = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.imlPictures = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtRemovePicture = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtAddPicture = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxPreview = New DevExpress.XtraEditors.GroupControl()
        Me.picPicturePreview = New DevExpress.XtraEditors.PictureEdit()
        Me.dlgEncloseFile = New System.Windows.Forms.OpenFileDialog()
        Me.gboxDrawings = New DevExpress.XtraEditors.GroupControl()
        Me.chklstDrawings = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.ClsMADrawingListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.lstimgPictures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlPictures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxPreview.SuspendLayout()
        CType(Me.picPicturePreview.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDrawings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDrawings.SuspendLayout()
        CType(Me.chklstDrawings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.ClsMADrawingListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(320, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(412, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'gboxGeneral
        '
        Me.gboxGeneral.Controls.Add(Me.lstimgPictures)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.gboxGeneral.Size = New System.Drawing.Size(314, 192)
        Me.gboxGeneral.TabIndex = 3
        Me.gboxGeneral.Text = "Pictures list"
        '
        'lstimgPictures
        '
        Me.lstimgPictures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstimgPictures.ImageList = Me.imlPictures
        Me.lstimgPictures.Location = New System.Drawing.Point(2, 28)
        Me.lstimgPictures.Margin = New System.Windows.Forms.Padding(4)
        Me.lstimgPictures.Name = "lstimgPictures"
        Me.lstimgPictures.Size = New System.Drawing.Size(310, 162)
        Me.lstimgPictures.TabIndex = 0
        '
        'imlPictures
        '
        Me.imlPictures.ImageSize = New System.Drawing.Size(48, 48)
        Me.imlPictures.ImageStream = CType(resources.GetObject("imlPictures.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'cbtRemovePicture
        '
        Me.cbtRemovePicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtRemovePicture.Location = New System.Drawing.Point(171, 10)
        Me.cbtRemovePicture.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtRemovePicture.Name = "cbtRemovePicture"
        Me.cbtRemovePicture.Size = New System.Drawing.Size(145, 28)
        Me.cbtRemovePicture.TabIndex = 2
        Me.cbtRemovePicture.Text = "Remove picture"
        '
        'cbtAddPicture
        '
        Me.cbtAddPicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtAddPicture.Location = New System.Drawing.Point(3, 10)
        Me.cbtAddPicture.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtAddPicture.Name = "cbtAddPicture"
        Me.cbtAddPicture.Size = New System.Drawing.Size(162, 28)
        Me.cbtAddPicture.TabIndex = 1
        Me.cbtAddPicture.Text = "Add picture..."
        '
        'gboxPreview
        '
        Me.gboxPreview.Controls.Add(Me.picPicturePreview)
        Me.gboxPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxPreview.Location = New System.Drawing.Point(326, 4)
        Me.gboxPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxPreview.Name = "gboxPreview"
        Me.gboxPreview.Size = New System.Drawing.Size(499, 467)
        Me.gboxPreview.TabIndex = 4
        Me.gboxPreview.Text = "Picture preview"
        '
        'picPicturePreview
        '
        Me.picPicturePreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPicturePreview.Location = New System.Drawing.Point(2, 28)
        Me.picPicturePreview.Margin = New System.Windows.Forms.Padding(4)
        Me.picPicturePreview.Name = "picPicturePreview"
        Me.picPicturePreview.Properties.ReadOnly = True
        Me.picPicturePreview.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.picPicturePreview.Size = New System.Drawing.Size(495, 437)
        Me.picPicturePreview.TabIndex = 0
        '
        'dlgEncloseFile
        '
        Me.dlgEncloseFile.FileName = "Enclose picture file"
        Me.dlgEncloseFile.Filter = "Image Files(*.BMP;*.JPG;*.GIF;*.PNG;*.WMF)|*.BMP;*.JPG;*.GIF;*.PNG;*.WMF"
        Me.dlgEncloseFile.RestoreDirectory = True
        '
        'gboxDrawings
        '
        Me.gboxDrawings.Controls.Add(Me.chklstDrawings)
        Me.gboxDrawings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDrawings.Location = New System.Drawing.Point(4, 4)
        Me.gboxDrawings.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDrawings.Name = "gboxDrawings"
        Me.gboxDrawings.Size = New System.Drawing.Size(314, 218)
        Me.gboxDrawings.TabIndex = 5
        Me.gboxDrawings.Text = "Components drawings list"
        '
        'chklstDrawings
        '
        Me.chklstDrawings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chklstDrawings.HotTrackSelectMode = DevExpress.XtraEditors.HotTrackSelectMode.SelectItemOnClick
        Me.chklstDrawings.Location = New System.Drawing.Point(2, 28)
        Me.chklstDrawings.Margin = New System.Windows.Forms.Padding(4)
        Me.chklstDrawings.Name = "chklstDrawings"
        Me.chklstDrawings.Size = New System.Drawing.Size(310, 188)
        Me.chklstDrawings.TabIndex = 0
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 322.1997!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 50.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.gboxPreview)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(829, 525)
        Me.tabpanBase.TabIndex = 6
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.TablePanel2)
        Me.TablePanel1.Controls.Add(Me.gboxDrawings)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 226.0001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 205.2002!)})
        Me.TablePanel1.Size = New System.Drawing.Size(322, 475)
        Me.TablePanel1.TabIndex = 5
        '
        'TablePanel2
        '
        Me.TablePanel1.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.StackPanel2)
        Me.TablePanel2.Controls.Add(Me.gboxGeneral)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 226)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel1.SetRow(Me.TablePanel2, 1)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 200.4002!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(322, 249)
        Me.TablePanel2.TabIndex = 6
        '
        'StackPanel2
        '
        Me.TablePanel2.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtAddPicture)
        Me.StackPanel2.Controls.Add(Me.cbtRemovePicture)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.Location = New System.Drawing.Point(0, 200)
        Me.StackPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel2.Name = "StackPanel2"
        Me.TablePanel2.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(322, 49)
        Me.StackPanel2.TabIndex = 0
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 1)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(322, 475)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(507, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'ClsMADrawingListBindingSource
        '
        Me.ClsMADrawingListBindingSource.DataSource = GetType(IXNOVO.clsMADrawingList)
        '
        'dlgPictiresWORO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 525)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPictiresWORO"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Enclosed pictures"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.lstimgPictures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlPictures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxPreview.ResumeLayout(False)
        CType(Me.picPicturePreview.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDrawings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDrawings.ResumeLayout(False)
        CType(Me.chklstDrawings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.ClsMADrawingListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxPreview As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstimgPictures As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents cbtRemovePicture As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtAddPicture As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPicturePreview As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents imlPictures As DevExpress.Utils.ImageCollection
    Friend WithEvents dlgEncloseFile As OpenFileDialog
    Friend WithEvents gboxDrawings As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chklstDrawings As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents ClsMADrawingListBindingSource As BindingSource
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
