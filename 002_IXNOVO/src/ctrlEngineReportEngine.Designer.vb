<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlEngineReportEngine
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlEngineReportEngine))
        Me.EngineName = New DevExpress.XtraEditors.LabelControl()
        Me.NumberBlocks = New DevExpress.XtraEditors.SpinEdit()
        Me.gboxBase = New DevExpress.XtraEditors.GroupControl()
        Me.ComponentNumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.NumberAirCoolers = New DevExpress.XtraEditors.SpinEdit()
        Me.NumberTurbochargers = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.NumberMainBearings = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.NumberCrankpinBearings = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.NumberCrossheadBearings = New DevExpress.XtraEditors.SpinEdit()
        Me.IsFlyWheelBearing = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.NumberFuelPumps = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.NumberExhaustValves = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.NumberInjectionValves = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.NumberPistonCranks = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.NumberCylinderLiners = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.NumberCylinderCovers = New DevExpress.XtraEditors.SpinEdit()
        Me.CylinderCountType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.EngineType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.imlEngines = New DevExpress.Utils.ImageCollection(Me.components)
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.NumberBlocks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxBase.SuspendLayout()
        CType(Me.ComponentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberAirCoolers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberTurbochargers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberMainBearings.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberCrankpinBearings.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberCrossheadBearings.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IsFlyWheelBearing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberFuelPumps.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberExhaustValves.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberInjectionValves.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberPistonCranks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberCylinderLiners.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberCylinderCovers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CylinderCountType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EngineType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlEngines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EngineName
        '
        Me.EngineName.Appearance.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.EngineName.Location = New System.Drawing.Point(3, 3)
        Me.EngineName.Name = "EngineName"
        Me.EngineName.Size = New System.Drawing.Size(30, 22)
        Me.EngineName.TabIndex = 0
        Me.EngineName.Text = "ME"
        '
        'NumberBlocks
        '
        Me.NumberBlocks.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberBlocks.Location = New System.Drawing.Point(173, 111)
        Me.NumberBlocks.Name = "NumberBlocks"
        Me.NumberBlocks.Properties.Appearance.Options.UseTextOptions = True
        Me.NumberBlocks.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumberBlocks.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumberBlocks.Properties.IsFloatValue = False
        Me.NumberBlocks.Properties.Mask.EditMask = "N00"
        Me.NumberBlocks.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumberBlocks.Size = New System.Drawing.Size(46, 20)
        Me.NumberBlocks.TabIndex = 1
        '
        'gboxBase
        '
        Me.gboxBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gboxBase.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxBase.AppearanceCaption.Options.UseFont = True
        Me.gboxBase.Controls.Add(Me.ComponentNumber)
        Me.gboxBase.Controls.Add(Me.LabelControl15)
        Me.gboxBase.Controls.Add(Me.LabelControl14)
        Me.gboxBase.Controls.Add(Me.LabelControl13)
        Me.gboxBase.Controls.Add(Me.NumberAirCoolers)
        Me.gboxBase.Controls.Add(Me.NumberTurbochargers)
        Me.gboxBase.Controls.Add(Me.LabelControl12)
        Me.gboxBase.Controls.Add(Me.NumberMainBearings)
        Me.gboxBase.Controls.Add(Me.LabelControl11)
        Me.gboxBase.Controls.Add(Me.NumberCrankpinBearings)
        Me.gboxBase.Controls.Add(Me.LabelControl10)
        Me.gboxBase.Controls.Add(Me.NumberCrossheadBearings)
        Me.gboxBase.Controls.Add(Me.IsFlyWheelBearing)
        Me.gboxBase.Controls.Add(Me.LabelControl9)
        Me.gboxBase.Controls.Add(Me.NumberFuelPumps)
        Me.gboxBase.Controls.Add(Me.LabelControl8)
        Me.gboxBase.Controls.Add(Me.NumberExhaustValves)
        Me.gboxBase.Controls.Add(Me.LabelControl7)
        Me.gboxBase.Controls.Add(Me.NumberInjectionValves)
        Me.gboxBase.Controls.Add(Me.LabelControl6)
        Me.gboxBase.Controls.Add(Me.NumberPistonCranks)
        Me.gboxBase.Controls.Add(Me.LabelControl5)
        Me.gboxBase.Controls.Add(Me.NumberCylinderLiners)
        Me.gboxBase.Controls.Add(Me.LabelControl4)
        Me.gboxBase.Controls.Add(Me.NumberCylinderCovers)
        Me.gboxBase.Controls.Add(Me.CylinderCountType)
        Me.gboxBase.Controls.Add(Me.LabelControl3)
        Me.gboxBase.Controls.Add(Me.EngineType)
        Me.gboxBase.Controls.Add(Me.LabelControl2)
        Me.gboxBase.Controls.Add(Me.LabelControl1)
        Me.gboxBase.Controls.Add(Me.NumberBlocks)
        Me.gboxBase.Location = New System.Drawing.Point(3, 31)
        Me.gboxBase.Name = "gboxBase"
        Me.gboxBase.Size = New System.Drawing.Size(224, 447)
        Me.gboxBase.TabIndex = 2
        Me.gboxBase.Text = "Engine components"
        '
        'ComponentNumber
        '
        Me.ComponentNumber.Location = New System.Drawing.Point(108, 82)
        Me.ComponentNumber.Name = "ComponentNumber"
        Me.ComponentNumber.Properties.MaxLength = 50
        Me.ComponentNumber.Properties.NullValuePrompt = "Component number"
        Me.ComponentNumber.Properties.NullValuePromptShowForEmptyValue = True
        Me.ComponentNumber.Size = New System.Drawing.Size(95, 20)
        Me.ComponentNumber.TabIndex = 31
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.Location = New System.Drawing.Point(5, 82)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(97, 20)
        Me.LabelControl15.TabIndex = 30
        Me.LabelControl15.Text = "Component number"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(5, 422)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(164, 20)
        Me.LabelControl14.TabIndex = 29
        Me.LabelControl14.Text = "Air coolers number"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.Location = New System.Drawing.Point(5, 396)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(164, 20)
        Me.LabelControl13.TabIndex = 28
        Me.LabelControl13.Text = "Turbochargers number"
        '
        'NumberAirCoolers
        '
        Me.NumberAirCoolers.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberAirCoolers.Location = New System.Drawing.Point(173, 422)
        Me.NumberAirCoolers.Name = "NumberAirCoolers"
        Me.NumberAirCoolers.Properties.Appearance.Options.UseTextOptions = True
        Me.NumberAirCoolers.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumberAirCoolers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumberAirCoolers.Properties.IsFloatValue = False
        Me.NumberAirCoolers.Properties.Mask.EditMask = "N00"
        Me.NumberAirCoolers.Properties.MaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumberAirCoolers.Size = New System.Drawing.Size(46, 20)
        Me.NumberAirCoolers.TabIndex = 27
        '
        'NumberTurbochargers
        '
        Me.NumberTurbochargers.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberTurbochargers.Location = New System.Drawing.Point(173, 396)
        Me.NumberTurbochargers.Name = "NumberTurbochargers"
        Me.NumberTurbochargers.Properties.Appearance.Options.UseTextOptions = True
        Me.NumberTurbochargers.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumberTurbochargers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumberTurbochargers.Properties.IsFloatValue = False
        Me.NumberTurbochargers.Properties.Mask.EditMask = "N00"
        Me.NumberTurbochargers.Properties.MaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumberTurbochargers.Size = New System.Drawing.Size(46, 20)
        Me.NumberTurbochargers.TabIndex = 26
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(5, 370)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(164, 20)
        Me.LabelControl12.TabIndex = 25
        Me.LabelControl12.Text = "Main bearings number"
        '
        'NumberMainBearings
        '
        Me.NumberMainBearings.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberMainBearings.Location = New System.Drawing.Point(173, 370)
        Me.NumberMainBearings.Name = "NumberMainBearings"
        Me.NumberMainBearings.Properties.Appearance.Options.UseTextOptions = True
        Me.NumberMainBearings.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumberMainBearings.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumberMainBearings.Properties.IsFloatValue = False
        Me.NumberMainBearings.Properties.Mask.EditMask = "N00"
        Me.NumberMainBearings.Properties.MaxValue = New Decimal(New Integer() {11, 0, 0, 0})
        Me.NumberMainBearings.Size = New System.Drawing.Size(46, 20)
        Me.NumberMainBearings.TabIndex = 24
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(5, 344)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(164, 20)
        Me.LabelControl11.TabIndex = 23
        Me.LabelControl11.Text = "Crankpin bearings number"
        '
        'NumberCrankpinBearings
        '
        Me.NumberCrankpinBearings.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberCrankpinBearings.Location = New System.Drawing.Point(173, 344)
        Me.NumberCrankpinBearings.Name = "NumberCrankpinBearings"
        Me.NumberCrankpinBearings.Properties.Appearance.Options.UseTextOptions = True
        Me.NumberCrankpinBearings.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumberCrankpinBearings.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumberCrankpinBearings.Properties.IsFloatValue = False
        Me.NumberCrankpinBearings.Properties.Mask.EditMask = "N00"
        Me.NumberCrankpinBearings.Properties.MaxValue = New Decimal(New Integer() {11, 0, 0, 0})
        Me.NumberCrankpinBearings.Size = New System.Drawing.Size(46, 20)
        Me.NumberCrankpinBearings.TabIndex = 22
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(5, 318)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(162, 20)
        Me.LabelControl10.TabIndex = 21
        Me.LabelControl10.Text = "Crosshead bearings number"
        '
        'NumberCrossheadBearings
        '
        Me.NumberCrossheadBearings.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberCrossheadBearings.Location = New System.Drawing.Point(173, 318)
        Me.NumberCrossheadBearings.Name = "NumberCrossheadBearings"
        Me.NumberCrossheadBearings.Properties.Appearance.Options.UseTextOptions = True
        Me.NumberCrossheadBearings.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumberCrossheadBearings.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumberCrossheadBearings.Properties.IsFloatValue = False
        Me.NumberCrossheadBearings.Properties.Mask.EditMask = "N00"
        Me.NumberCrossheadBearings.Properties.MaxValue = New Decimal(New Integer() {11, 0, 0, 0})
        Me.NumberCrossheadBearings.Size = New System.Drawing.Size(46, 20)
        Me.NumberCrossheadBearings.TabIndex = 20
        '
        'IsFlyWheelBearing
        '
        Me.IsFlyWheelBearing.Location = New System.Drawing.Point(0, 293)
        Me.IsFlyWheelBearing.Name = "IsFlyWheelBearing"
        Me.IsFlyWheelBearing.Properties.Appearance.Options.UseTextOptions = True
        Me.IsFlyWheelBearing.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.IsFlyWheelBearing.Properties.Caption = "Flywheel bearing"
        Me.IsFlyWheelBearing.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.IsFlyWheelBearing.Size = New System.Drawing.Size(221, 19)
        Me.IsFlyWheelBearing.TabIndex = 19
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(5, 267)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(162, 20)
        Me.LabelControl9.TabIndex = 18
        Me.LabelControl9.Text = "Fuel pumps number"
        '
        'NumberFuelPumps
        '
        Me.NumberFuelPumps.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberFuelPumps.Location = New System.Drawing.Point(173, 267)
        Me.NumberFuelPumps.Name = "NumberFuelPumps"
        Me.NumberFuelPumps.Properties.Appearance.Options.UseTextOptions = True
        Me.NumberFuelPumps.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumberFuelPumps.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumberFuelPumps.Properties.IsFloatValue = False
        Me.NumberFuelPumps.Properties.Mask.EditMask = "N00"
        Me.NumberFuelPumps.Properties.MaxValue = New Decimal(New Integer() {16, 0, 0, 0})
        Me.NumberFuelPumps.Size = New System.Drawing.Size(46, 20)
        Me.NumberFuelPumps.TabIndex = 17
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(5, 241)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(164, 20)
        Me.LabelControl8.TabIndex = 16
        Me.LabelControl8.Text = "Exhaust valves number"
        '
        'NumberExhaustValves
        '
        Me.NumberExhaustValves.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberExhaustValves.Location = New System.Drawing.Point(173, 241)
        Me.NumberExhaustValves.Name = "NumberExhaustValves"
        Me.NumberExhaustValves.Properties.Appearance.Options.UseTextOptions = True
        Me.NumberExhaustValves.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumberExhaustValves.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumberExhaustValves.Properties.IsFloatValue = False
        Me.NumberExhaustValves.Properties.Mask.EditMask = "N00"
        Me.NumberExhaustValves.Properties.MaxValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.NumberExhaustValves.Size = New System.Drawing.Size(46, 20)
        Me.NumberExhaustValves.TabIndex = 15
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(5, 215)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(162, 20)
        Me.LabelControl7.TabIndex = 14
        Me.LabelControl7.Text = "Injection valves number"
        '
        'NumberInjectionValves
        '
        Me.NumberInjectionValves.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberInjectionValves.Location = New System.Drawing.Point(173, 215)
        Me.NumberInjectionValves.Name = "NumberInjectionValves"
        Me.NumberInjectionValves.Properties.Appearance.Options.UseTextOptions = True
        Me.NumberInjectionValves.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumberInjectionValves.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumberInjectionValves.Properties.IsFloatValue = False
        Me.NumberInjectionValves.Properties.Mask.EditMask = "N00"
        Me.NumberInjectionValves.Properties.MaxValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.NumberInjectionValves.Size = New System.Drawing.Size(46, 20)
        Me.NumberInjectionValves.TabIndex = 13
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(5, 189)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(164, 20)
        Me.LabelControl6.TabIndex = 12
        Me.LabelControl6.Text = "Pistons and cranks number"
        '
        'NumberPistonCranks
        '
        Me.NumberPistonCranks.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberPistonCranks.Location = New System.Drawing.Point(173, 189)
        Me.NumberPistonCranks.Name = "NumberPistonCranks"
        Me.NumberPistonCranks.Properties.Appearance.Options.UseTextOptions = True
        Me.NumberPistonCranks.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumberPistonCranks.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumberPistonCranks.Properties.IsFloatValue = False
        Me.NumberPistonCranks.Properties.Mask.EditMask = "N00"
        Me.NumberPistonCranks.Properties.MaxValue = New Decimal(New Integer() {16, 0, 0, 0})
        Me.NumberPistonCranks.Size = New System.Drawing.Size(46, 20)
        Me.NumberPistonCranks.TabIndex = 11
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(5, 163)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(162, 20)
        Me.LabelControl5.TabIndex = 10
        Me.LabelControl5.Text = "Cylinder liners number"
        '
        'NumberCylinderLiners
        '
        Me.NumberCylinderLiners.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberCylinderLiners.Location = New System.Drawing.Point(173, 163)
        Me.NumberCylinderLiners.Name = "NumberCylinderLiners"
        Me.NumberCylinderLiners.Properties.Appearance.Options.UseTextOptions = True
        Me.NumberCylinderLiners.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumberCylinderLiners.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumberCylinderLiners.Properties.IsFloatValue = False
        Me.NumberCylinderLiners.Properties.Mask.EditMask = "N00"
        Me.NumberCylinderLiners.Properties.MaxValue = New Decimal(New Integer() {16, 0, 0, 0})
        Me.NumberCylinderLiners.Size = New System.Drawing.Size(46, 20)
        Me.NumberCylinderLiners.TabIndex = 9
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(5, 137)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(162, 20)
        Me.LabelControl4.TabIndex = 8
        Me.LabelControl4.Text = "Cylinders number"
        '
        'NumberCylinderCovers
        '
        Me.NumberCylinderCovers.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberCylinderCovers.Location = New System.Drawing.Point(173, 137)
        Me.NumberCylinderCovers.Name = "NumberCylinderCovers"
        Me.NumberCylinderCovers.Properties.Appearance.Options.UseTextOptions = True
        Me.NumberCylinderCovers.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumberCylinderCovers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumberCylinderCovers.Properties.IsFloatValue = False
        Me.NumberCylinderCovers.Properties.Mask.EditMask = "N00"
        Me.NumberCylinderCovers.Properties.MaxValue = New Decimal(New Integer() {16, 0, 0, 0})
        Me.NumberCylinderCovers.Size = New System.Drawing.Size(46, 20)
        Me.NumberCylinderCovers.TabIndex = 7
        '
        'CylinderCountType
        '
        Me.CylinderCountType.Location = New System.Drawing.Point(108, 58)
        Me.CylinderCountType.Name = "CylinderCountType"
        Me.CylinderCountType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CylinderCountType.Properties.Items.AddRange(New Object() {"Unspecified", "1,2,3,4,5,6...", "1P,1S,2P,2S..."})
        Me.CylinderCountType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.CylinderCountType.Size = New System.Drawing.Size(111, 20)
        Me.CylinderCountType.TabIndex = 6
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(5, 59)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(97, 17)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "Cyliner count rype"
        '
        'EngineType
        '
        Me.EngineType.Location = New System.Drawing.Point(81, 32)
        Me.EngineType.Name = "EngineType"
        Me.EngineType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.EngineType.Properties.Items.AddRange(New Object() {"Unspecified", "In-line slow revolution", "In-line medium revolution", "V-type medium revolution"})
        Me.EngineType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.EngineType.Size = New System.Drawing.Size(138, 20)
        Me.EngineType.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(5, 33)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(70, 17)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Engine type"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(5, 111)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(164, 20)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Blocks number"
        '
        'imlEngines
        '
        Me.imlEngines.ImageStream = CType(resources.GetObject("imlEngines.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlEngines.Images.SetKeyName(0, "Engine_16_Blue.png")
        Me.imlEngines.Images.SetKeyName(1, "Engine_16_Red.png")
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'ctrlEngineReportEngine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gboxBase)
        Me.Controls.Add(Me.EngineName)
        Me.Name = "ctrlEngineReportEngine"
        Me.Size = New System.Drawing.Size(230, 481)
        CType(Me.NumberBlocks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxBase.ResumeLayout(False)
        CType(Me.ComponentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberAirCoolers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberTurbochargers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberMainBearings.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberCrankpinBearings.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberCrossheadBearings.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IsFlyWheelBearing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberFuelPumps.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberExhaustValves.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberInjectionValves.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberPistonCranks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberCylinderLiners.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberCylinderCovers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CylinderCountType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EngineType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlEngines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EngineName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumberBlocks As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents gboxBase As DevExpress.XtraEditors.GroupControl
    Friend WithEvents imlEngines As DevExpress.Utils.ImageCollection
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents EngineType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CylinderCountType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumberCylinderCovers As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumberCylinderLiners As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumberPistonCranks As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumberInjectionValves As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumberExhaustValves As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents IsFlyWheelBearing As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumberFuelPumps As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents NumberCrossheadBearings As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumberCrankpinBearings As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumberMainBearings As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumberAirCoolers As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents NumberTurbochargers As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ComponentNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents provErrEntry As System.Windows.Forms.ErrorProvider

End Class
