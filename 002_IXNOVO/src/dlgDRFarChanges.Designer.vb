<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDRFarChanges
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgDRFarChanges))
        Me.dbgDRFarChanges = New DevExpress.XtraGrid.GridControl()
        Me.ClsDRFarChangesItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.agviewMain = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colDRFarChangesItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colElementItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDailyReportNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDailyReportDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colElementNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colElementDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDaysSpan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogDateTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogUserNamePosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogUserPosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFromValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colToValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogPicture = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cbtPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.spinFarChangesDaysSpan = New DevExpress.XtraEditors.SpinEdit()
        Me.lblDays = New DevExpress.XtraEditors.LabelControl()
        Me.cbtRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me.imlLogPictures = New System.Windows.Forms.ImageList(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        CType(Me.dbgDRFarChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsDRFarChangesItemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.agviewMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinFarChangesDaysSpan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dbgDRFarChanges
        '
        Me.tabpanBase.SetColumn(Me.dbgDRFarChanges, 0)
        Me.dbgDRFarChanges.DataSource = Me.ClsDRFarChangesItemBindingSource
        Me.dbgDRFarChanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgDRFarChanges.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgDRFarChanges.Location = New System.Drawing.Point(4, 44)
        Me.dbgDRFarChanges.MainView = Me.agviewMain
        Me.dbgDRFarChanges.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgDRFarChanges.Name = "dbgDRFarChanges"
        Me.tabpanBase.SetRow(Me.dbgDRFarChanges, 1)
        Me.dbgDRFarChanges.Size = New System.Drawing.Size(967, 521)
        Me.dbgDRFarChanges.TabIndex = 0
        Me.dbgDRFarChanges.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.agviewMain})
        '
        'agviewMain
        '
        Me.agviewMain.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDRFarChangesItemStamp, Me.colElementItemStamp, Me.colDailyReportNumber, Me.colDailyReportDate, Me.colElementNumber, Me.colElementDescription, Me.colDaysSpan, Me.colLogDateTime, Me.colLogUserNamePosition, Me.colLogUserPosition, Me.colFromValue, Me.colToValue, Me.colLogPicture})
        Me.agviewMain.DetailHeight = 431
        Me.agviewMain.GridControl = Me.dbgDRFarChanges
        Me.agviewMain.GroupCount = 1
        Me.agviewMain.Name = "agviewMain"
        Me.agviewMain.OptionsBehavior.AutoExpandAllGroups = True
        Me.agviewMain.OptionsBehavior.Editable = False
        Me.agviewMain.OptionsBehavior.ReadOnly = True
        Me.agviewMain.OptionsCustomization.AllowColumnMoving = False
        Me.agviewMain.OptionsCustomization.AllowQuickHideColumns = False
        Me.agviewMain.OptionsCustomization.AllowRowSizing = True
        Me.agviewMain.OptionsFind.AlwaysVisible = True
        Me.agviewMain.OptionsPrint.ExpandAllDetails = True
        Me.agviewMain.OptionsPrint.PrintDetails = True
        Me.agviewMain.OptionsPrint.PrintPreview = True
        Me.agviewMain.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colDailyReportNumber, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colDRFarChangesItemStamp
        '
        Me.colDRFarChangesItemStamp.FieldName = "DRFarChangesItemStamp"
        Me.colDRFarChangesItemStamp.MinWidth = 24
        Me.colDRFarChangesItemStamp.Name = "colDRFarChangesItemStamp"
        Me.colDRFarChangesItemStamp.Width = 87
        '
        'colElementItemStamp
        '
        Me.colElementItemStamp.FieldName = "ElementItemStamp"
        Me.colElementItemStamp.MinWidth = 24
        Me.colElementItemStamp.Name = "colElementItemStamp"
        Me.colElementItemStamp.Width = 87
        '
        'colDailyReportNumber
        '
        Me.colDailyReportNumber.Caption = "Daily report"
        Me.colDailyReportNumber.FieldName = "DailyReportNumber"
        Me.colDailyReportNumber.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colDailyReportNumber.MinWidth = 116
        Me.colDailyReportNumber.Name = "colDailyReportNumber"
        Me.colDailyReportNumber.OptionsColumn.FixedWidth = True
        Me.colDailyReportNumber.Visible = True
        Me.colDailyReportNumber.VisibleIndex = 0
        Me.colDailyReportNumber.Width = 116
        '
        'colDailyReportDate
        '
        Me.colDailyReportDate.Caption = "Report date"
        Me.colDailyReportDate.FieldName = "DailyReportDate"
        Me.colDailyReportDate.MinWidth = 146
        Me.colDailyReportDate.Name = "colDailyReportDate"
        Me.colDailyReportDate.OptionsColumn.FixedWidth = True
        Me.colDailyReportDate.Visible = True
        Me.colDailyReportDate.VisibleIndex = 0
        Me.colDailyReportDate.Width = 171
        '
        'colElementNumber
        '
        Me.colElementNumber.Caption = "Element number"
        Me.colElementNumber.FieldName = "ElementNumber"
        Me.colElementNumber.MinWidth = 116
        Me.colElementNumber.Name = "colElementNumber"
        Me.colElementNumber.OptionsColumn.FixedWidth = True
        Me.colElementNumber.Visible = True
        Me.colElementNumber.VisibleIndex = 1
        Me.colElementNumber.Width = 116
        '
        'colElementDescription
        '
        Me.colElementDescription.Caption = "Element description"
        Me.colElementDescription.FieldName = "ElementDescription"
        Me.colElementDescription.MinWidth = 70
        Me.colElementDescription.Name = "colElementDescription"
        Me.colElementDescription.Visible = True
        Me.colElementDescription.VisibleIndex = 2
        Me.colElementDescription.Width = 129
        '
        'colDaysSpan
        '
        Me.colDaysSpan.Caption = "Days"
        Me.colDaysSpan.FieldName = "DaysSpan"
        Me.colDaysSpan.MinWidth = 41
        Me.colDaysSpan.Name = "colDaysSpan"
        Me.colDaysSpan.OptionsColumn.FixedWidth = True
        Me.colDaysSpan.Visible = True
        Me.colDaysSpan.VisibleIndex = 3
        Me.colDaysSpan.Width = 41
        '
        'colLogDateTime
        '
        Me.colLogDateTime.Caption = "Logging date"
        Me.colLogDateTime.FieldName = "LogDateTime"
        Me.colLogDateTime.MinWidth = 81
        Me.colLogDateTime.Name = "colLogDateTime"
        Me.colLogDateTime.OptionsColumn.FixedWidth = True
        Me.colLogDateTime.Visible = True
        Me.colLogDateTime.VisibleIndex = 4
        Me.colLogDateTime.Width = 81
        '
        'colLogUserNamePosition
        '
        Me.colLogUserNamePosition.Caption = "User name, position"
        Me.colLogUserNamePosition.FieldName = "LogUserNamePosition"
        Me.colLogUserNamePosition.MinWidth = 186
        Me.colLogUserNamePosition.Name = "colLogUserNamePosition"
        Me.colLogUserNamePosition.OptionsColumn.FixedWidth = True
        Me.colLogUserNamePosition.Visible = True
        Me.colLogUserNamePosition.VisibleIndex = 5
        Me.colLogUserNamePosition.Width = 186
        '
        'colLogUserPosition
        '
        Me.colLogUserPosition.Caption = "User position"
        Me.colLogUserPosition.FieldName = "LogUserPosition"
        Me.colLogUserPosition.MinWidth = 76
        Me.colLogUserPosition.Name = "colLogUserPosition"
        Me.colLogUserPosition.OptionsColumn.FixedWidth = True
        Me.colLogUserPosition.Visible = True
        Me.colLogUserPosition.VisibleIndex = 6
        Me.colLogUserPosition.Width = 76
        '
        'colFromValue
        '
        Me.colFromValue.Caption = "From value"
        Me.colFromValue.FieldName = "FromValue"
        Me.colFromValue.MinWidth = 70
        Me.colFromValue.Name = "colFromValue"
        Me.colFromValue.OptionsColumn.FixedWidth = True
        Me.colFromValue.Visible = True
        Me.colFromValue.VisibleIndex = 7
        Me.colFromValue.Width = 70
        '
        'colToValue
        '
        Me.colToValue.Caption = "To value"
        Me.colToValue.FieldName = "ToValue"
        Me.colToValue.MinWidth = 70
        Me.colToValue.Name = "colToValue"
        Me.colToValue.OptionsColumn.FixedWidth = True
        Me.colToValue.Visible = True
        Me.colToValue.VisibleIndex = 8
        Me.colToValue.Width = 70
        '
        'colLogPicture
        '
        Me.colLogPicture.AppearanceCell.ForeColor = System.Drawing.SystemColors.Window
        Me.colLogPicture.AppearanceCell.Options.UseForeColor = True
        Me.colLogPicture.Caption = " "
        Me.colLogPicture.FieldName = "LogPicture"
        Me.colLogPicture.MaxWidth = 35
        Me.colLogPicture.MinWidth = 35
        Me.colLogPicture.Name = "colLogPicture"
        Me.colLogPicture.OptionsColumn.FixedWidth = True
        Me.colLogPicture.OptionsFilter.AllowFilter = False
        Me.colLogPicture.Visible = True
        Me.colLogPicture.VisibleIndex = 9
        Me.colLogPicture.Width = 35
        '
        'cbtPrint
        '
        Me.cbtPrint.AllowFocus = False
        Me.cbtPrint.ImageOptions.Image = CType(resources.GetObject("cbtPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtPrint.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtPrint.Location = New System.Drawing.Point(238, 3)
        Me.cbtPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrint.Name = "cbtPrint"
        Me.cbtPrint.Size = New System.Drawing.Size(29, 27)
        Me.cbtPrint.TabIndex = 4
        '
        'cbtHelp
        '
        Me.cbtHelp.AllowFocus = False
        Me.cbtHelp.ImageOptions.Image = CType(resources.GetObject("cbtHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtHelp.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtHelp.Location = New System.Drawing.Point(201, 3)
        Me.cbtHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtHelp.Name = "cbtHelp"
        Me.cbtHelp.Size = New System.Drawing.Size(29, 27)
        Me.cbtHelp.TabIndex = 3
        '
        'spinFarChangesDaysSpan
        '
        Me.spinFarChangesDaysSpan.EditValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.spinFarChangesDaysSpan.Location = New System.Drawing.Point(44, 5)
        Me.spinFarChangesDaysSpan.Margin = New System.Windows.Forms.Padding(4)
        Me.spinFarChangesDaysSpan.Name = "spinFarChangesDaysSpan"
        Me.spinFarChangesDaysSpan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinFarChangesDaysSpan.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.spinFarChangesDaysSpan.Size = New System.Drawing.Size(63, 24)
        Me.spinFarChangesDaysSpan.TabIndex = 5
        Me.spinFarChangesDaysSpan.ToolTip = "Days time span between original date and change date."
        Me.spinFarChangesDaysSpan.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'lblDays
        '
        Me.lblDays.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDays.Location = New System.Drawing.Point(4, 9)
        Me.lblDays.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(32, 16)
        Me.lblDays.TabIndex = 6
        Me.lblDays.Text = "Days:"
        '
        'cbtRefresh
        '
        Me.cbtRefresh.Location = New System.Drawing.Point(115, 4)
        Me.cbtRefresh.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtRefresh.Name = "cbtRefresh"
        Me.cbtRefresh.Size = New System.Drawing.Size(78, 25)
        Me.cbtRefresh.TabIndex = 7
        Me.cbtRefresh.Text = "Refresh"
        '
        'imlLogPictures
        '
        Me.imlLogPictures.ImageStream = CType(resources.GetObject("imlLogPictures.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlLogPictures.TransparentColor = System.Drawing.Color.Transparent
        Me.imlLogPictures.Images.SetKeyName(0, "LogChangesEdit_32.png")
        Me.imlLogPictures.Images.SetKeyName(1, "LogChangesDelete_32.png")
        '
        'FormAssistant1
        '
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Controls.Add(Me.dbgDRFarChanges)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(975, 569)
        Me.tabpanBase.TabIndex = 8
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.lblDays)
        Me.StackPanel2.Controls.Add(Me.spinFarChangesDaysSpan)
        Me.StackPanel2.Controls.Add(Me.cbtRefresh)
        Me.StackPanel2.Controls.Add(Me.cbtHelp)
        Me.StackPanel2.Controls.Add(Me.cbtPrint)
        Me.StackPanel2.Location = New System.Drawing.Point(3, 3)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 0)
        Me.StackPanel2.Size = New System.Drawing.Size(969, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'dlgDRFarChanges
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(975, 569)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("dlgDRFarChanges.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(977, 605)
        Me.Name = "dlgDRFarChanges"
        Me.Text = "Far changes"
        CType(Me.dbgDRFarChanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsDRFarChangesItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.agviewMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinFarChangesDaysSpan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dbgDRFarChanges As DevExpress.XtraGrid.GridControl
    Friend WithEvents agviewMain As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ClsDRFarChangesItemBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colDRFarChangesItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDailyReportNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDailyReportDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colElementItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colElementNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colElementDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDaysSpan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLogDateTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLogUserNamePosition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLogUserPosition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFromValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colToValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLogPicture As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents cbtPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents spinFarChangesDaysSpan As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lblDays As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbtRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlLogPictures As System.Windows.Forms.ImageList
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
End Class
