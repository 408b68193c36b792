Partial Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlDRItem))
        Me.tlpanpicDRItemCOStatusPicture.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.tlpanpicDRItemCOStatusPicture.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.tlpanpicDRItemCOStatusPicture.Size = New System.Drawing.Size(33, 27)
        Me.tlpanpicDRItemCOStatusPicture.TabIndex = 43
        Me.tlpanpicDRItemCOStatusPicture.ToolTip = "Completion status:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- waiting for completion" &
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- completed"
        '
        'tlpanChkCOCompleted
        '
        Me.tlpanChkCOCompleted.AutoSize = True
        Me.tlpanChkCOCompleted.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpanChkCOCompleted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanChkCOCompleted.ForeColor = System.Drawing.Color.White
        Me.tlpanChkCOCompleted.Location = New System.Drawing.Point(787, 0)
        Me.tlpanChkCOCompleted.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanChkCOCompleted.Name = "tlpanChkCOCompleted"
        Me.tlpanChkCOCompleted.Size = New System.Drawing.Size(126, 27)
        Me.tlpanChkCOCompleted.TabIndex = 0
        Me.tlpanChkCOCompleted.Text = "Entry completed"
        Me.tlpanChkCOCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpanChkCOCompleted.UseVisualStyleBackColor = True
        '
        'lblCO
        '
        Me.lblCO.BackColor = System.Drawing.Color.Silver
        Me.lblCO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCO.ForeColor = System.Drawing.Color.White
        Me.lblCO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCO.Location = New System.Drawing.Point(4, 0)
        Me.lblCO.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCO.Name = "lblCO"
        Me.lblCO.Size = New System.Drawing.Size(172, 27)
        Me.lblCO.TabIndex = 1
        Me.lblCO.Text = "     C/Officer"
        Me.lblCO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCOFW
        '
        Me.lblCOFW.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCOFW.Location = New System.Drawing.Point(183, 196)
        Me.lblCOFW.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOFW.Name = "lblCOFW"
        Me.lblCOFW.Size = New System.Drawing.Size(63, 25)
        Me.lblCOFW.TabIndex = 64
        Me.lblCOFW.Tag = "V"
        Me.lblCOFW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCODisCome
        '
        Me.lblCODisCome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCODisCome.Image = My.Resources.Resources.CalendarMonth_16
        Me.lblCODisCome.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCODisCome.Location = New System.Drawing.Point(183, 34)
        Me.lblCODisCome.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCODisCome.Name = "lblCODisCome"
        Me.lblCODisCome.Size = New System.Drawing.Size(140, 25)
        Me.lblCODisCome.TabIndex = 75
        Me.lblCODisCome.Tag = "V"
        Me.lblCODisCome.Text = "2010-01-01"
        Me.lblCODisCome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCODisComp
        '
        Me.lblCODisComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCODisComp.Image = My.Resources.Resources.CalendarMonth_16
        Me.lblCODisComp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCODisComp.Location = New System.Drawing.Point(183, 65)
        Me.lblCODisComp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCODisComp.Name = "lblCODisComp"
        Me.lblCODisComp.Size = New System.Drawing.Size(140, 25)
        Me.lblCODisComp.TabIndex = 76
        Me.lblCODisComp.Tag = "V"
        Me.lblCODisComp.Text = "2010-01-01"
        Me.lblCODisComp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCOLoadCome
        '
        Me.lblCOLoadCome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCOLoadCome.Image = My.Resources.Resources.CalendarMonth_16
        Me.lblCOLoadCome.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCOLoadCome.Location = New System.Drawing.Point(183, 100)
        Me.lblCOLoadCome.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOLoadCome.Name = "lblCOLoadCome"
        Me.lblCOLoadCome.Size = New System.Drawing.Size(140, 25)
        Me.lblCOLoadCome.TabIndex = 77
        Me.lblCOLoadCome.Tag = "V"
        Me.lblCOLoadCome.Text = "2010-01-01"
        Me.lblCOLoadCome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCOLoadComp
        '
        Me.lblCOLoadComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCOLoadComp.Image = My.Resources.Resources.CalendarMonth_16
        Me.lblCOLoadComp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCOLoadComp.Location = New System.Drawing.Point(183, 132)
        Me.lblCOLoadComp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOLoadComp.Name = "lblCOLoadComp"
        Me.lblCOLoadComp.Size = New System.Drawing.Size(140, 25)
        Me.lblCOLoadComp.TabIndex = 78
        Me.lblCOLoadComp.Tag = "V"
        Me.lblCOLoadComp.Text = "2010-01-01"
        Me.lblCOLoadComp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCOFWOnBoard
        '
        Me.lblCOFWOnBoard.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCOFWOnBoard.Location = New System.Drawing.Point(396, 197)
        Me.lblCOFWOnBoard.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOFWOnBoard.Name = "lblCOFWOnBoard"
        Me.lblCOFWOnBoard.Size = New System.Drawing.Size(63, 25)
        Me.lblCOFWOnBoard.TabIndex = 81
        Me.lblCOFWOnBoard.Tag = "V"
        Me.lblCOFWOnBoard.Text = "0000"
        Me.lblCOFWOnBoard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ttInfo
        '
        Me.ttInfo.StripAmpersands = True
        Me.ttInfo.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttInfo.ToolTipTitle = "Daily report item"
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'provMessage
        '
        Me.provMessage.ContainerControl = Me
        Me.provMessage.Icon = CType(resources.GetObject("provMessage.Icon"), System.Drawing.Icon)
        '
        'provInformation
        '
        Me.provInformation.ContainerControl = Me
        Me.provInformation.Icon = CType(resources.GetObject("provInformation.Icon"), System.Drawing.Icon)
        '
        'imlStatusDX
        '
        Me.imlStatusDX.ImageStream = CType(resources.GetObject("imlStatusDX.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlStatusDX.Images.SetKeyName(0, "WaitAnim_16_new.gif")
        Me.imlStatusDX.Images.SetKeyName(1, "AccessKey_24.png")
        Me.imlStatusDX.Images.SetKeyName(2, "Ok_24.png")
        Me.imlStatusDX.Images.SetKeyName(3, "Empty_16.png")
        '
        'txtCOItemComments
        '
        Me.txtCOItemComments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCOItemComments.Location = New System.Drawing.Point(105, 407)
        Me.txtCOItemComments.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCOItemComments.Name = "txtCOItemComments"
        Me.txtCOItemComments.Padding = New System.Windows.Forms.Padding(1)
        Me.txtCOItemComments.Size = New System.Drawing.Size(852, 26)
        Me.txtCOItemComments.TabIndex = 26
        Me.txtCOItemComments.Tag = ""
        '
        'txtCEItemComments
        '
        Me.txtCEItemComments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCEItemComments.Location = New System.Drawing.Point(97, 373)
        Me.txtCEItemComments.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCEItemComments.Name = "txtCEItemComments"
        Me.txtCEItemComments.Padding = New System.Windows.Forms.Padding(1)
        Me.txtCEItemComments.Size = New System.Drawing.Size(595, 26)
        Me.txtCEItemComments.TabIndex = 41
        Me.txtCEItemComments.Tag = ""
        '
        'ClsPortLocalBindingSource
        '
        Me.ClsPortLocalBindingSource.DataSource = GetType(IXNOVO.clsPortLocal)
        '
        'txtMAItemComments
        '
        Me.txtMAItemComments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMAItemComments.Location = New System.Drawing.Point(164, 389)
        Me.txtMAItemComments.Margin = New System.Windows.Forms.Padding(0)
        Me.txtMAItemComments.Name = "txtMAItemComments"
        Me.txtMAItemComments.Padding = New System.Windows.Forms.Padding(1)
        Me.txtMAItemComments.Size = New System.Drawing.Size(791, 26)
        Me.txtMAItemComments.TabIndex = 39
        Me.txtMAItemComments.Tag = ""
        '
        'ctrlDRItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.panItemBodyCO)
        Me.Controls.Add(Me.panItemBodyCE)
        Me.Controls.Add(Me.panItemBodyMA)
        Me.Controls.Add(Me.tlpanItemHeader)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1037, 884)
        Me.Name = "ctrlDRItem"
        Me.Size = New System.Drawing.Size(1037, 1323)
        Me.Tag = "DRI"
        Me.tlpanItemHeader.ResumeLayout(False)
        Me.tlpanItemHeader.PerformLayout()
        Me.tlpanDate.ResumeLayout(False)
        Me.tlpanStatus.ResumeLayout(False)
        CType(Me.tlpanpicDRItemStatusPicture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlItemPicturesDX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panItemBodyMA.ResumeLayout(False)
        Me.panItemBodyMA.PerformLayout()
        Me.flpanMADocuments.ResumeLayout(False)
        CType(Me.dbgDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlExpandsDX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxMAOperational.ResumeLayout(False)
        Me.gboxMAOperational.PerformLayout()
        CType(Me.cmbMAPortsLocal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panMANextPort.ResumeLayout(False)
        Me.panMANextPort.PerformLayout()
        Me.gboxMAWeather.ResumeLayout(False)
        CType(Me.imlWeatherGeneralDX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlWindDirectionDX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlHullDirectionDX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxMAGeneral.ResumeLayout(False)
        Me.gboxMAGeneral.PerformLayout()
        Me.tlpanMA.ResumeLayout(False)
        Me.tlpanMA.PerformLayout()
        CType(Me.tlpanpicDRItemMAEnablePicture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tlpanpicDRItemMAStatusPicture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panItemBodyCE.ResumeLayout(False)
        Me.panItemBodyCE.PerformLayout()
        Me.flpanDelivery.ResumeLayout(False)
        Me.flpanDelivery.PerformLayout()
        Me.gboxDeliveries.ResumeLayout(False)
        CType(Me.dbgDeliveries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flpanConsumption.ResumeLayout(False)
        Me.flpanConsumption.PerformLayout()
        CType(Me.splitConsumptionsEngine.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitConsumptionsEngine.Panel1.ResumeLayout(False)
        CType(Me.splitConsumptionsEngine.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitConsumptionsEngine.Panel2.ResumeLayout(False)
        CType(Me.splitConsumptionsEngine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitConsumptionsEngine.ResumeLayout(False)
        Me.gboxFuelConsumption.ResumeLayout(False)
        CType(Me.dbgItemFuelConsumption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOilConsumption.ResumeLayout(False)
        CType(Me.dbgItemOilConsumption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpanCE.ResumeLayout(False)
        Me.tlpanCE.PerformLayout()
        CType(Me.tlpanpicDRItemCEEnablePicture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tlpanpicDRItemCEStatusPicture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panItemBodyCO.ResumeLayout(False)
        Me.panItemBodyCO.PerformLayout()
        Me.flpanStoppages.ResumeLayout(False)
        Me.gboxStoppages.ResumeLayout(False)
        CType(Me.dbgStoppages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flpanLoad.ResumeLayout(False)
        Me.flpanLoad.PerformLayout()
        Me.gboxLoaded.ResumeLayout(False)
        CType(Me.dbgCargoesLoaded, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flpanDischarge.ResumeLayout(False)
        Me.flpanDischarge.PerformLayout()
        Me.gboxDischarged.ResumeLayout(False)
        CType(Me.dbgCargoesDischarged, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpanCO.ResumeLayout(False)
        Me.tlpanCO.PerformLayout()
        CType(Me.tlpanpicDRItemCOEnablePicture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tlpanpicDRItemCOStatusPicture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provInformation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlStatusDX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsPortLocalBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
