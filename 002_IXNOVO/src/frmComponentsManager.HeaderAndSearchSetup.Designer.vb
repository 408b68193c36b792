Partial Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComponentsManager))
        Me.colComponentNumberWO.MinWidth = 129
        Me.colComponentNumberWO.Name = "colComponentNumberWO"
        Me.colComponentNumberWO.OptionsColumn.AllowEdit = False
        Me.colComponentNumberWO.OptionsColumn.AllowFocus = False
        Me.colComponentNumberWO.OptionsColumn.AllowMove = False
        Me.colComponentNumberWO.OptionsColumn.FixedWidth = True
        Me.colComponentNumberWO.OptionsColumn.ReadOnly = True
        Me.colComponentNumberWO.Visible = True
        Me.colComponentNumberWO.VisibleIndex = 12
        Me.colComponentNumberWO.Width = 129
        '
        'colGeneralDepartmentWO
        '
        Me.colGeneralDepartmentWO.FieldName = "GeneralDepartment"
        Me.colGeneralDepartmentWO.MinWidth = 129
        Me.colGeneralDepartmentWO.Name = "colGeneralDepartmentWO"
        Me.colGeneralDepartmentWO.OptionsColumn.AllowEdit = False
        Me.colGeneralDepartmentWO.OptionsColumn.AllowFocus = False
        Me.colGeneralDepartmentWO.OptionsColumn.AllowMove = False
        Me.colGeneralDepartmentWO.OptionsColumn.FixedWidth = True
        Me.colGeneralDepartmentWO.OptionsColumn.ReadOnly = True
        Me.colGeneralDepartmentWO.Visible = True
        Me.colGeneralDepartmentWO.VisibleIndex = 13
        Me.colGeneralDepartmentWO.Width = 129
        '
        'colItemStampWO
        '
        Me.colItemStampWO.FieldName = "ItemStamp"
        Me.colItemStampWO.MinWidth = 24
        Me.colItemStampWO.Name = "colItemStampWO"
        Me.colItemStampWO.Width = 87
        '
        'colIsDeletedWO
        '
        Me.colIsDeletedWO.FieldName = "IsDeleted"
        Me.colIsDeletedWO.MinWidth = 24
        Me.colIsDeletedWO.Name = "colIsDeletedWO"
        Me.colIsDeletedWO.Width = 87
        '
        'colIsUrgentWO
        '
        Me.colIsUrgentWO.FieldName = "IsUrgent"
        Me.colIsUrgentWO.MinWidth = 24
        Me.colIsUrgentWO.Name = "colIsUrgentWO"
        Me.colIsUrgentWO.Width = 87
        '
        'colIsTechnicalDataEnclosedWO
        '
        Me.colIsTechnicalDataEnclosedWO.FieldName = "IsTechnicalDataEnclosed"
        Me.colIsTechnicalDataEnclosedWO.MinWidth = 24
        Me.colIsTechnicalDataEnclosedWO.Name = "colIsTechnicalDataEnclosedWO"
        Me.colIsTechnicalDataEnclosedWO.Width = 87
        '
        'colCountWO
        '
        Me.colCountWO.FieldName = "Count"
        Me.colCountWO.MinWidth = 24
        Me.colCountWO.Name = "colCountWO"
        Me.colCountWO.Width = 87
        '
        'colLanguageWO
        '
        Me.colLanguageWO.FieldName = "Language"
        Me.colLanguageWO.MinWidth = 24
        Me.colLanguageWO.Name = "colLanguageWO"
        Me.colLanguageWO.Width = 87
        '
        'colWorkOrderJobSourceWO
        '
        Me.colWorkOrderJobSourceWO.FieldName = "WorkOrderJobSource"
        Me.colWorkOrderJobSourceWO.MinWidth = 24
        Me.colWorkOrderJobSourceWO.Name = "colWorkOrderJobSourceWO"
        Me.colWorkOrderJobSourceWO.Width = 24
        '
        'colWorkTypeWO
        '
        Me.colWorkTypeWO.FieldName = "WorkType"
        Me.colWorkTypeWO.MinWidth = 24
        Me.colWorkTypeWO.Name = "colWorkTypeWO"
        Me.colWorkTypeWO.Width = 24
        '
        'colWorkOrderGroupTitleWO
        '
        Me.colWorkOrderGroupTitleWO.FieldName = "WorkOrderGroupTitle"
        Me.colWorkOrderGroupTitleWO.MinWidth = 24
        Me.colWorkOrderGroupTitleWO.Name = "colWorkOrderGroupTitleWO"
        Me.colWorkOrderGroupTitleWO.Width = 24
        '
        'colCompanyDepartmentWO
        '
        Me.colCompanyDepartmentWO.FieldName = "CompanyDepartment"
        Me.colCompanyDepartmentWO.MinWidth = 24
        Me.colCompanyDepartmentWO.Name = "colCompanyDepartmentWO"
        Me.colCompanyDepartmentWO.Width = 24
        '
        'colComponentTreeWO
        '
        Me.colComponentTreeWO.FieldName = "ComponentTree"
        Me.colComponentTreeWO.MinWidth = 24
        Me.colComponentTreeWO.Name = "colComponentTreeWO"
        Me.colComponentTreeWO.Width = 24
        '
        'colCreatedBySingatureWO
        '
        Me.colCreatedBySingatureWO.FieldName = "CreatedBySingature"
        Me.colCreatedBySingatureWO.MinWidth = 24
        Me.colCreatedBySingatureWO.Name = "colCreatedBySingatureWO"
        Me.colCreatedBySingatureWO.Width = 24
        '
        'colDateIssueWO
        '
        Me.colDateIssueWO.FieldName = "DateIssue"
        Me.colDateIssueWO.MinWidth = 24
        Me.colDateIssueWO.Name = "colDateIssueWO"
        Me.colDateIssueWO.Width = 24
        '
        'colDateDueBeginWO
        '
        Me.colDateDueBeginWO.FieldName = "DateDueBegin"
        Me.colDateDueBeginWO.MinWidth = 24
        Me.colDateDueBeginWO.Name = "colDateDueBeginWO"
        Me.colDateDueBeginWO.Width = 24
        '
        'colDateDueEndWO
        '
        Me.colDateDueEndWO.FieldName = "DateDueEnd"
        Me.colDateDueEndWO.MinWidth = 24
        Me.colDateDueEndWO.Name = "colDateDueEndWO"
        Me.colDateDueEndWO.Width = 24
        '
        'colDateRangeWO
        '
        Me.colDateRangeWO.FieldName = "DateRange"
        Me.colDateRangeWO.MinWidth = 24
        Me.colDateRangeWO.Name = "colDateRangeWO"
        Me.colDateRangeWO.Width = 24
        '
        'colReschedulingBeginWO
        '
        Me.colReschedulingBeginWO.FieldName = "ReschedulingBegin"
        Me.colReschedulingBeginWO.MinWidth = 24
        Me.colReschedulingBeginWO.Name = "colReschedulingBeginWO"
        Me.colReschedulingBeginWO.Width = 24
        '
        'colReschedulingEndWO
        '
        Me.colReschedulingEndWO.FieldName = "ReschedulingEnd"
        Me.colReschedulingEndWO.MinWidth = 24
        Me.colReschedulingEndWO.Name = "colReschedulingEndWO"
        Me.colReschedulingEndWO.Width = 24
        '
        'colReschedulingReasonWO
        '
        Me.colReschedulingReasonWO.FieldName = "ReschedulingReason"
        Me.colReschedulingReasonWO.MinWidth = 24
        Me.colReschedulingReasonWO.Name = "colReschedulingReasonWO"
        Me.colReschedulingReasonWO.Width = 24
        '
        'colStatusNewEditWO
        '
        Me.colStatusNewEditWO.FieldName = "StatusNewEdit"
        Me.colStatusNewEditWO.MinWidth = 24
        Me.colStatusNewEditWO.Name = "colStatusNewEditWO"
        Me.colStatusNewEditWO.Width = 24
        '
        'colStatusGeneralWO
        '
        Me.colStatusGeneralWO.FieldName = "StatusGeneral"
        Me.colStatusGeneralWO.MinWidth = 24
        Me.colStatusGeneralWO.Name = "colStatusGeneralWO"
        Me.colStatusGeneralWO.Width = 24
        '
        'colStatusCompletionWO
        '
        Me.colStatusCompletionWO.FieldName = "StatusCompletion"
        Me.colStatusCompletionWO.MinWidth = 24
        Me.colStatusCompletionWO.Name = "colStatusCompletionWO"
        Me.colStatusCompletionWO.Width = 24
        '
        'colStatusDueWO
        '
        Me.colStatusDueWO.FieldName = "StatusDue"
        Me.colStatusDueWO.MinWidth = 24
        Me.colStatusDueWO.Name = "colStatusDueWO"
        Me.colStatusDueWO.Width = 24
        '
        'colWorkDescriptionWO
        '
        Me.colWorkDescriptionWO.FieldName = "WorkDescription"
        Me.colWorkDescriptionWO.MinWidth = 24
        Me.colWorkDescriptionWO.Name = "colWorkDescriptionWO"
        Me.colWorkDescriptionWO.Width = 24
        '
        'colRemarksWO
        '
        Me.colRemarksWO.FieldName = "Remarks"
        Me.colRemarksWO.MinWidth = 24
        Me.colRemarksWO.Name = "colRemarksWO"
        Me.colRemarksWO.Width = 24
        '
        'colNotesWO
        '
        Me.colNotesWO.FieldName = "Notes"
        Me.colNotesWO.MinWidth = 24
        Me.colNotesWO.Name = "colNotesWO"
        Me.colNotesWO.Width = 24
        '
        'colContractorItemStampWO
        '
        Me.colContractorItemStampWO.FieldName = "ContractorItemStamp"
        Me.colContractorItemStampWO.MinWidth = 24
        Me.colContractorItemStampWO.Name = "colContractorItemStampWO"
        Me.colContractorItemStampWO.Width = 24
        '
        'colContractorCardWO
        '
        Me.colContractorCardWO.FieldName = "ContractorCard"
        Me.colContractorCardWO.MinWidth = 24
        Me.colContractorCardWO.Name = "colContractorCardWO"
        Me.colContractorCardWO.Width = 24
        '
        'colTechnicalManagerItemStampWO
        '
        Me.colTechnicalManagerItemStampWO.FieldName = "TechnicalManagerItemStamp"
        Me.colTechnicalManagerItemStampWO.MinWidth = 24
        Me.colTechnicalManagerItemStampWO.Name = "colTechnicalManagerItemStampWO"
        Me.colTechnicalManagerItemStampWO.Width = 24
        '
        'colTechnicalManagerCardWO
        '
        Me.colTechnicalManagerCardWO.FieldName = "TechnicalManagerCard"
        Me.colTechnicalManagerCardWO.MinWidth = 24
        Me.colTechnicalManagerCardWO.Name = "colTechnicalManagerCardWO"
        Me.colTechnicalManagerCardWO.Width = 24
        '
        'colManufacturerItemStampWO
        '
        Me.colManufacturerItemStampWO.FieldName = "ManufacturerItemStamp"
        Me.colManufacturerItemStampWO.MinWidth = 24
        Me.colManufacturerItemStampWO.Name = "colManufacturerItemStampWO"
        Me.colManufacturerItemStampWO.Width = 24
        '
        'colManufacturerCardWO
        '
        Me.colManufacturerCardWO.FieldName = "ManufacturerCard"
        Me.colManufacturerCardWO.MinWidth = 24
        Me.colManufacturerCardWO.Name = "colManufacturerCardWO"
        Me.colManufacturerCardWO.Width = 24
        '
        'colConnectionStringWO
        '
        Me.colConnectionStringWO.FieldName = "ConnectionString"
        Me.colConnectionStringWO.MinWidth = 24
        Me.colConnectionStringWO.Name = "colConnectionStringWO"
        Me.colConnectionStringWO.Width = 24
        '
        'colVesselsConnectionStringWO
        '
        Me.colVesselsConnectionStringWO.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionStringWO.MinWidth = 24
        Me.colVesselsConnectionStringWO.Name = "colVesselsConnectionStringWO"
        Me.colVesselsConnectionStringWO.Width = 24
        '
        'colIsMonitWO
        '
        Me.colIsMonitWO.Caption = "Is Monit"
        Me.colIsMonitWO.FieldName = "IsMonit"
        Me.colIsMonitWO.MinWidth = 25
        Me.colIsMonitWO.Name = "colIsMonitWO"
        Me.colIsMonitWO.Width = 94
        '
        'gboxComponentHeader
        '
        Me.TablePanel5.SetColumn(Me.gboxComponentHeader, 0)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl16)
        Me.gboxComponentHeader.Controls.Add(Me.txtComponentType)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl15)
        Me.gboxComponentHeader.Controls.Add(Me.txtManufacturer)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl14)
        Me.gboxComponentHeader.Controls.Add(Me.chkIsSpareComponent)
        Me.gboxComponentHeader.Controls.Add(Me.txtDevice)
        Me.gboxComponentHeader.Controls.Add(Me.chkCriticalEquipment)
        Me.gboxComponentHeader.Controls.Add(Me.txtComponentNumber)
        Me.gboxComponentHeader.Controls.Add(Me.cbtRunHours)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl1)
        Me.gboxComponentHeader.Controls.Add(Me.txtRunHours)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl2)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl6)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl3)
        Me.gboxComponentHeader.Controls.Add(Me.memoComponentTitleEng)
        Me.gboxComponentHeader.Controls.Add(Me.txtCodeNumber)
        Me.gboxComponentHeader.Controls.Add(Me.memoComponentTitleUni)
        Me.gboxComponentHeader.Controls.Add(Me.txtOwnerNumber)
        Me.gboxComponentHeader.Controls.Add(Me.richNotes)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl5)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl8)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl4)
        Me.gboxComponentHeader.Controls.Add(Me.richTechnicalDescription)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl7)
        Me.gboxComponentHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxComponentHeader.Location = New System.Drawing.Point(4, 1)
        Me.gboxComponentHeader.Margin = New System.Windows.Forms.Padding(4, 1, 4, 2)
        Me.gboxComponentHeader.Name = "gboxComponentHeader"
        Me.TablePanel5.SetRow(Me.gboxComponentHeader, 0)
        Me.gboxComponentHeader.Size = New System.Drawing.Size(487, 562)
        Me.gboxComponentHeader.TabIndex = 0
        Me.gboxComponentHeader.Text = "General"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.Location = New System.Drawing.Point(7, 398)
        Me.LabelControl16.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(112, 21)
        Me.LabelControl16.TabIndex = 28
        Me.LabelControl16.Text = "Component type:"
        '
        'txtComponentType
        '
        Me.txtComponentType.Location = New System.Drawing.Point(125, 396)
        Me.txtComponentType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComponentType.Name = "txtComponentType"
        Me.txtComponentType.Properties.ReadOnly = True
        Me.txtComponentType.Size = New System.Drawing.Size(353, 22)
        Me.txtComponentType.TabIndex = 29
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.Location = New System.Drawing.Point(6, 336)
        Me.LabelControl15.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl15.TabIndex = 26
        Me.LabelControl15.Text = "Manufacturer:"
        '
        'txtManufacturer
        '
        Me.txtManufacturer.Location = New System.Drawing.Point(94, 332)
        Me.txtManufacturer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.Properties.ReadOnly = True
        Me.txtManufacturer.Size = New System.Drawing.Size(384, 22)
        Me.txtManufacturer.TabIndex = 27
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(-1, 366)
        Me.LabelControl14.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(88, 21)
        Me.LabelControl14.TabIndex = 24
        Me.LabelControl14.Text = "Device/label:"
        '
        'chkIsSpareComponent
        '
        Me.chkIsSpareComponent.Location = New System.Drawing.Point(344, 530)
        Me.chkIsSpareComponent.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsSpareComponent.Name = "chkIsSpareComponent"
        Me.chkIsSpareComponent.Properties.Caption = "Spare component"
        Me.chkIsSpareComponent.Properties.ReadOnly = True
        Me.chkIsSpareComponent.Size = New System.Drawing.Size(133, 24)
        Me.chkIsSpareComponent.TabIndex = 3
        '
        'txtDevice
        '
        Me.txtDevice.Location = New System.Drawing.Point(94, 364)
        Me.txtDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDevice.Name = "txtDevice"
        Me.txtDevice.Properties.ReadOnly = True
        Me.txtDevice.Size = New System.Drawing.Size(384, 22)
        Me.txtDevice.TabIndex = 25
        '
        'chkCriticalEquipment
        '
        Me.chkCriticalEquipment.Location = New System.Drawing.Point(91, 529)
        Me.chkCriticalEquipment.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCriticalEquipment.Name = "chkCriticalEquipment"
        Me.chkCriticalEquipment.Properties.Caption = "Critical equipment component"
        Me.chkCriticalEquipment.Properties.ReadOnly = True
        Me.chkCriticalEquipment.Size = New System.Drawing.Size(204, 24)
        Me.chkCriticalEquipment.TabIndex = 2
        '
        'txtComponentNumber
        '
        Me.txtComponentNumber.Location = New System.Drawing.Point(94, 30)
        Me.txtComponentNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComponentNumber.Name = "txtComponentNumber"
        Me.txtComponentNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtComponentNumber.Properties.Appearance.Options.UseFont = True
        Me.txtComponentNumber.Properties.ReadOnly = True
        Me.txtComponentNumber.Size = New System.Drawing.Size(189, 24)
        Me.txtComponentNumber.TabIndex = 2
        '
        'cbtRunHours
        '
        Me.cbtRunHours.ImageOptions.Image = Global.IXNOVO.My.Resources.Resources.Counter_16
        Me.cbtRunHours.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtRunHours.Location = New System.Drawing.Point(449, 27)
        Me.cbtRunHours.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtRunHours.Name = "cbtRunHours"
        Me.cbtRunHours.Size = New System.Drawing.Size(28, 28)
        Me.cbtRunHours.TabIndex = 12
        Me.cbtRunHours.ToolTip = "Change component/subcomponents run hours"
        Me.cbtRunHours.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(3, 33)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Number:"
        '
        'txtRunHours
        '
        Me.txtRunHours.EditValue = ""
        Me.txtRunHours.Location = New System.Drawing.Point(374, 30)
        Me.txtRunHours.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRunHours.Name = "txtRunHours"
        Me.txtRunHours.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtRunHours.Properties.Appearance.Options.UseFont = True
        Me.txtRunHours.Properties.Appearance.Options.UseTextOptions = True
        Me.txtRunHours.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtRunHours.Properties.ReadOnly = True
        Me.txtRunHours.Size = New System.Drawing.Size(70, 24)
        Me.txtRunHours.TabIndex = 11
        Me.txtRunHours.ToolTip = "Selected component run hours"
        Me.txtRunHours.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(3, 65)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(84, 18)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Reference:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(284, 33)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl6.TabIndex = 10
        Me.LabelControl6.Text = "Run hours:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(284, 65)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Company no:"
        '
        'memoComponentTitleEng
        '
        Me.memoComponentTitleEng.EditValue = ""
        Me.memoComponentTitleEng.Location = New System.Drawing.Point(94, 144)
        Me.memoComponentTitleEng.Margin = New System.Windows.Forms.Padding(4)
        Me.memoComponentTitleEng.Name = "memoComponentTitleEng"
        Me.memoComponentTitleEng.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.memoComponentTitleEng.Properties.Appearance.Options.UseFont = True
        Me.memoComponentTitleEng.Properties.ReadOnly = True
        Me.memoComponentTitleEng.Size = New System.Drawing.Size(384, 46)
        Me.memoComponentTitleEng.TabIndex = 9
        '
        'txtCodeNumber
        '
        Me.txtCodeNumber.Location = New System.Drawing.Point(94, 62)
        Me.txtCodeNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodeNumber.Name = "txtCodeNumber"
        Me.txtCodeNumber.Properties.ReadOnly = True
        Me.txtCodeNumber.Size = New System.Drawing.Size(189, 22)
        Me.txtCodeNumber.TabIndex = 4
        '
        'memoComponentTitleUni
        '
        Me.memoComponentTitleUni.Location = New System.Drawing.Point(94, 94)
        Me.memoComponentTitleUni.Margin = New System.Windows.Forms.Padding(4)
        Me.memoComponentTitleUni.Name = "memoComponentTitleUni"
        Me.memoComponentTitleUni.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.memoComponentTitleUni.Properties.Appearance.Options.UseFont = True
        Me.memoComponentTitleUni.Properties.ReadOnly = True
        Me.memoComponentTitleUni.Size = New System.Drawing.Size(384, 42)
        Me.memoComponentTitleUni.TabIndex = 8
        '
        'txtOwnerNumber
        '
        Me.txtOwnerNumber.Location = New System.Drawing.Point(374, 62)
        Me.txtOwnerNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOwnerNumber.Name = "txtOwnerNumber"
        Me.txtOwnerNumber.Properties.ReadOnly = True
        Me.txtOwnerNumber.Size = New System.Drawing.Size(102, 22)
        Me.txtOwnerNumber.TabIndex = 5
        '
        'richNotes
        '
        Me.richNotes.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.richNotes.Appearance.Text.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richNotes.Appearance.Text.Options.UseFont = True
        Me.richNotes.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.richNotes.Location = New System.Drawing.Point(94, 428)
        Me.richNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.richNotes.Name = "richNotes"
        Me.richNotes.ReadOnly = True
        Me.richNotes.ShowCaretInReadOnly = False
        Me.richNotes.Size = New System.Drawing.Size(384, 95)
        Me.richNotes.TabIndex = 10
        Me.richNotes.Views.DraftView.Padding = New DevExpress.Portable.PortablePadding(2, 4, 2, 0)
        Me.richNotes.Views.SimpleView.Padding = New DevExpress.Portable.PortablePadding(2, 4, 2, 0)
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(3, 148)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl5.TabIndex = 7
        Me.LabelControl5.Text = "Title english:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(6, 428)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(80, 20)
        Me.LabelControl8.TabIndex = 9
        Me.LabelControl8.Text = "Notes:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(3, 97)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(84, 17)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Title:"
        '
        'richTechnicalDescription
        '
        Me.richTechnicalDescription.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.richTechnicalDescription.Appearance.Text.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richTechnicalDescription.Appearance.Text.Options.UseFont = True
        Me.richTechnicalDescription.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.richTechnicalDescription.Location = New System.Drawing.Point(94, 197)
        Me.richTechnicalDescription.Margin = New System.Windows.Forms.Padding(4)
        Me.richTechnicalDescription.Name = "richTechnicalDescription"
        Me.richTechnicalDescription.ReadOnly = True
        Me.richTechnicalDescription.ShowCaretInReadOnly = False
        Me.richTechnicalDescription.Size = New System.Drawing.Size(384, 129)
        Me.richTechnicalDescription.TabIndex = 8
        Me.richTechnicalDescription.Unit = DevExpress.Office.DocumentUnit.Centimeter
        Me.richTechnicalDescription.Views.DraftView.Padding = New DevExpress.Portable.PortablePadding(2, 4, 2, 0)
        Me.richTechnicalDescription.Views.SimpleView.Padding = New DevExpress.Portable.PortablePadding(2, 4, 2, 0)
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(3, 201)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(84, 17)
        Me.LabelControl7.TabIndex = 7
        Me.LabelControl7.Text = "Description:"
        '
        'txtOrdered
        '
        Me.txtOrdered.EditValue = "0"
        Me.txtOrdered.Location = New System.Drawing.Point(81, 6)
        Me.txtOrdered.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOrdered.Name = "txtOrdered"
        Me.txtOrdered.Properties.AdvancedModeOptions.Label = "Ordered"
        Me.txtOrdered.Properties.AdvancedModeOptions.LabelAppearance.Options.UseFont = True
        Me.txtOrdered.Properties.AdvancedModeOptions.ShiftedLabelAppearance.Options.UseFont = True
        Me.txtOrdered.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtOrdered.Properties.Appearance.Options.UseFont = True
        Me.txtOrdered.Properties.Appearance.Options.UseTextOptions = True
        Me.txtOrdered.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtOrdered.Properties.ReadOnly = True
        Me.txtOrdered.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtOrdered.Size = New System.Drawing.Size(67, 40)
        Me.txtOrdered.TabIndex = 1
        '
        'txtTransfered
        '
        Me.txtTransfered.EditValue = "0"
        Me.txtTransfered.Location = New System.Drawing.Point(231, 6)
        Me.txtTransfered.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTransfered.Name = "txtTransfered"
        Me.txtTransfered.Properties.AdvancedModeOptions.Label = "Transfered"
        Me.txtTransfered.Properties.AdvancedModeOptions.LabelAppearance.Options.UseFont = True
        Me.txtTransfered.Properties.AdvancedModeOptions.LabelAppearance.Options.UseTextOptions = True
        Me.txtTransfered.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTransfered.Properties.Appearance.Options.UseFont = True
        Me.txtTransfered.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTransfered.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTransfered.Properties.ReadOnly = True
        Me.txtTransfered.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtTransfered.Size = New System.Drawing.Size(75, 40)
        Me.txtTransfered.TabIndex = 21
        '
        'gridSearch
        '
        Me.gridSearch.DataSource = Me.ClsSearchItemBindingSource
        Me.gridSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSearch.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridSearch.Location = New System.Drawing.Point(0, 0)
        Me.gridSearch.MainView = Me.BandedGridViewSearch
        Me.gridSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.gridSearch.Name = "gridSearch"
        Me.gridSearch.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.RepositoryItemPictureEdit4})
        Me.gridSearch.Size = New System.Drawing.Size(1114, 175)
        Me.gridSearch.TabIndex = 1
        Me.gridSearch.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.BandedGridViewSearch})
        '
        'ClsSearchItemBindingSource
        '
        Me.ClsSearchItemBindingSource.DataSource = GetType(IXNOVO.clsSearchItem)
        '
        'BandedGridViewSearch
        '
        Me.BandedGridViewSearch.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBandHeader})
        Me.BandedGridViewSearch.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.colItemStampSearch, Me.mycolItemType, Me.colType, Me.colField, Me.colNumber, Me.colTitle})
        Me.BandedGridViewSearch.DetailHeight = 431
        Me.BandedGridViewSearch.GridControl = Me.gridSearch
        Me.BandedGridViewSearch.Images = Me.IMLTV
        Me.BandedGridViewSearch.Name = "BandedGridViewSearch"
        Me.BandedGridViewSearch.OptionsMenu.EnableColumnMenu = False
        Me.BandedGridViewSearch.OptionsMenu.EnableFooterMenu = False
        Me.BandedGridViewSearch.OptionsMenu.EnableGroupPanelMenu = False
        Me.BandedGridViewSearch.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.BandedGridViewSearch.OptionsView.ShowGroupPanel = False
        Me.BandedGridViewSearch.OptionsView.ShowIndicator = False
        '
        'GridBandHeader
        '
        Me.GridBandHeader.AppearanceHeader.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridBandHeader.AppearanceHeader.Options.UseFont = True
        Me.GridBandHeader.Caption = "Search results"
        Me.GridBandHeader.Columns.Add(Me.colItemStampSearch)
        Me.GridBandHeader.Columns.Add(Me.mycolItemType)
        Me.GridBandHeader.Columns.Add(Me.colType)
        Me.GridBandHeader.Columns.Add(Me.colField)
        Me.GridBandHeader.Columns.Add(Me.colNumber)
        Me.GridBandHeader.Columns.Add(Me.colTitle)
        Me.GridBandHeader.ImageOptions.Alignment = System.Drawing.StringAlignment.Far
        Me.GridBandHeader.ImageOptions.ImageIndex = 14
        Me.GridBandHeader.MinWidth = 11
        Me.GridBandHeader.Name = "GridBandHeader"
        Me.GridBandHeader.OptionsBand.AllowMove = False
        Me.GridBandHeader.ToolTip = "To close search list select X on search button"
        Me.GridBandHeader.VisibleIndex = 0
        Me.GridBandHeader.Width = 853
        '
        'colItemStampSearch
        '
        Me.colItemStampSearch.FieldName = "ItemStamp"
        Me.colItemStampSearch.MinWidth = 24
        Me.colItemStampSearch.Name = "colItemStampSearch"
        Me.colItemStampSearch.Width = 87
        '
        'mycolItemType
        '
        Me.mycolItemType.Caption = " "
        Me.mycolItemType.ColumnEdit = Me.RepositoryItemPictureEdit4
        Me.mycolItemType.FieldName = "mycolItemType"
        Me.mycolItemType.MinWidth = 29
        Me.mycolItemType.Name = "mycolItemType"
        Me.mycolItemType.OptionsColumn.AllowEdit = False
        Me.mycolItemType.OptionsColumn.AllowFocus = False
        Me.mycolItemType.OptionsColumn.AllowMove = False
        Me.mycolItemType.OptionsColumn.AllowShowHide = False
        Me.mycolItemType.OptionsColumn.AllowSize = False
        Me.mycolItemType.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolItemType.OptionsColumn.FixedWidth = True
        Me.mycolItemType.OptionsColumn.ReadOnly = True
        Me.mycolItemType.OptionsColumn.ShowCaption = False
        Me.mycolItemType.OptionsColumn.TabStop = False
        Me.mycolItemType.OptionsFilter.AllowAutoFilter = False
        Me.mycolItemType.OptionsFilter.AllowFilter = False
        Me.mycolItemType.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolItemType.Visible = True
        Me.mycolItemType.Width = 29
        '
        'RepositoryItemPictureEdit4
        '
        Me.RepositoryItemPictureEdit4.Name = "RepositoryItemPictureEdit4"
        '
        'colType
        '
        Me.colType.Caption = "Item type"
        Me.colType.FieldName = "Type"
        Me.colType.MinWidth = 116
        Me.colType.Name = "colType"
        Me.colType.OptionsColumn.AllowEdit = False
        Me.colType.OptionsColumn.AllowFocus = False
        Me.colType.OptionsColumn.AllowMove = False
        Me.colType.OptionsColumn.AllowShowHide = False
        Me.colType.OptionsColumn.AllowSize = False
        Me.colType.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colType.OptionsColumn.FixedWidth = True
        Me.colType.OptionsColumn.ReadOnly = True
        Me.colType.OptionsColumn.TabStop = False
        Me.colType.Visible = True
        Me.colType.Width = 116
        '
        'colField
        '
        Me.colField.FieldName = "Field"
        Me.colField.MinWidth = 116
        Me.colField.Name = "colField"
        Me.colField.OptionsColumn.AllowEdit = False
        Me.colField.OptionsColumn.AllowFocus = False
        Me.colField.OptionsColumn.AllowMove = False
        Me.colField.OptionsColumn.AllowShowHide = False
        Me.colField.OptionsColumn.AllowSize = False
        Me.colField.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colField.OptionsColumn.FixedWidth = True
        Me.colField.OptionsColumn.ReadOnly = True
        Me.colField.OptionsColumn.TabStop = False
        Me.colField.Width = 116
        '
        'colNumber
        '
        Me.colNumber.FieldName = "Number"
        Me.colNumber.MinWidth = 116
        Me.colNumber.Name = "colNumber"
        Me.colNumber.OptionsColumn.AllowEdit = False
        Me.colNumber.OptionsColumn.AllowFocus = False
        Me.colNumber.OptionsColumn.AllowMove = False
        Me.colNumber.OptionsColumn.AllowShowHide = False
        Me.colNumber.OptionsColumn.AllowSize = False
        Me.colNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNumber.OptionsColumn.FixedWidth = True
        Me.colNumber.OptionsColumn.ReadOnly = True
        Me.colNumber.OptionsColumn.TabStop = False
        Me.colNumber.Visible = True
        Me.colNumber.Width = 116
        '
        'colTitle
        '
        Me.colTitle.FieldName = "Title"
        Me.colTitle.MinWidth = 24
        Me.colTitle.Name = "colTitle"
        Me.colTitle.OptionsColumn.AllowEdit = False
        Me.colTitle.OptionsColumn.AllowFocus = False
        Me.colTitle.OptionsColumn.AllowMove = False
        Me.colTitle.OptionsColumn.AllowShowHide = False
        Me.colTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTitle.OptionsColumn.ReadOnly = True
        Me.colTitle.OptionsColumn.TabStop = False
        Me.colTitle.Visible = True
        Me.colTitle.Width = 592
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'printsysComponentsTree
        '
        Me.printsysComponentsTree.Links.AddRange(New Object() {Me.PrintableComponentComponentsTree})
        Me.PrintableComponentComponentsTree.Component = Me.treelistComponents
        Me.PrintableComponentComponentsTree.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentComponentsTree.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentComponentsTree.ImageCollection.InsertImage(Global.IXNOVO.My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(Global.IXNOVO.My.Resources.Resources), 0)
        Me.PrintableComponentComponentsTree.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentComponentsTree.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentComponentsTree.PrintingSystemBase = Me.printsysComponentsTree
        '
        'TablePanel3
        '
        Me.TablePanel3.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 165.2001!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 48.07!)})
        Me.TablePanel3.Controls.Add(Me.splitComponentHolder)
        Me.TablePanel3.Controls.Add(Me.gboxCommands)
        Me.TablePanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel3.Location = New System.Drawing.Point(0, 28)
        Me.TablePanel3.Name = "TablePanel3"
        Me.TablePanel3.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel3.Size = New System.Drawing.Size(1285, 1107)
        Me.TablePanel3.TabIndex = 4
        '
        'splitComponentHolder
        '
        Me.TablePanel3.SetColumn(Me.splitComponentHolder, 1)
        Me.splitComponentHolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitComponentHolder.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.splitComponentHolder.Horizontal = False
        Me.splitComponentHolder.Location = New System.Drawing.Point(168, 3)
        Me.splitComponentHolder.Name = "splitComponentHolder"
        '
        'splitComponentHolder.Panel1
        '
        Me.splitComponentHolder.Panel1.Controls.Add(Me.TablePanel4)
        Me.splitComponentHolder.Panel1.Text = "Panel1"
        '
        'splitComponentHolder.Panel2
        '
        Me.splitComponentHolder.Panel2.Controls.Add(Me.gridSearch)
        Me.splitComponentHolder.Panel2.Text = "Panel2"
        Me.TablePanel3.SetRow(Me.splitComponentHolder, 0)
        Me.splitComponentHolder.Size = New System.Drawing.Size(1114, 1101)
        Me.splitComponentHolder.SplitterPosition = 175
        Me.splitComponentHolder.TabIndex = 1
        '
        'TablePanel4
        '
        Me.TablePanel4.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 6.2!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 495.0!)})
        Me.TablePanel4.Controls.Add(Me.splitComponentsTree)
        Me.TablePanel4.Controls.Add(Me.TablePanel5)
        Me.TablePanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel4.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel4.Name = "TablePanel4"
        Me.TablePanel4.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel4.Size = New System.Drawing.Size(1114, 914)
        Me.TablePanel4.TabIndex = 0
        '
        'TablePanel5
        '
        Me.TablePanel4.SetColumn(Me.TablePanel5, 1)
        Me.TablePanel5.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel5.Controls.Add(Me.TableLayoutPanel1)
        Me.TablePanel5.Controls.Add(Me.panPartDetails)
        Me.TablePanel5.Controls.Add(Me.gboxComponentHeader)
        Me.TablePanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel5.Location = New System.Drawing.Point(619, 0)
        Me.TablePanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel5.Name = "TablePanel5"
        Me.TablePanel4.SetRow(Me.TablePanel5, 0)
    End Sub

End Class
