Partial Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComponentsManager))
        TablePanel5.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 565.3998!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 232.0003!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 286.7998!)})
        TablePanel5.Size = New System.Drawing.Size(495, 914)
        TablePanel5.TabIndex = 0
        TablePanel5.SetColumn(TableLayoutPanel1, 0)
        TableLayoutPanel1.ColumnCount = 1
        TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.Controls.Add(Me.cmbDrawing, 0, 0)
        TableLayoutPanel1.Controls.Add(Me.scrolComponentDetails, 0, 1)
        TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        TableLayoutPanel1.Location = New System.Drawing.Point(3, 800)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TablePanel5.SetRow(TableLayoutPanel1, 2)
        TableLayoutPanel1.RowCount = 2
        TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 99.99999!))
        TableLayoutPanel1.Size = New System.Drawing.Size(489, 111)
        TableLayoutPanel1.TabIndex = 0
        TablePanel5.SetColumn(panPartDetails, 0)
        panPartDetails.Controls.Add(txtTransfered)
        panPartDetails.Controls.Add(txtInStock)
        panPartDetails.Controls.Add(txtCatalogueNumber)
        panPartDetails.Controls.Add(txtOrdered)
        panPartDetails.Controls.Add(memoCatalogueDetails)
        panPartDetails.Controls.Add(txtMinInStock)
        panPartDetails.Controls.Add(txtLocation)
        panPartDetails.Controls.Add(dtpExpiry)
        panPartDetails.Controls.Add(txtRequired)
        panPartDetails.Controls.Add(txtMaxInStock)
        panPartDetails.Controls.Add(txtCataloguePrice)
        panPartDetails.Controls.Add(txtUnit)
        panPartDetails.Controls.Add(chkExpiry)
        panPartDetails.Dock = System.Windows.Forms.DockStyle.Fill
        panPartDetails.Location = New System.Drawing.Point(3, 568)
        panPartDetails.Name = "panPartDetails"
        TablePanel5.SetRow(panPartDetails, 1)
        panPartDetails.Size = New System.Drawing.Size(489, 226)
        panPartDetails.TabIndex = 1
        '
        'CopyComponentCOM
        '
        CopyComponentCOM.Name = "CopyComponentCOM"
        CopyComponentCOM.Size = New System.Drawing.Size(242, 26)
        CopyComponentCOM.Text = "Copy component"
        '
        'PasteComponentCOM
        '
        PasteComponentCOM.Name = "PasteComponentCOM"
        PasteComponentCOM.Size = New System.Drawing.Size(242, 26)
        PasteComponentCOM.Text = "Paste component"
        '
        'ToolStripSeparator4
        '
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New System.Drawing.Size(239, 6)
        '
        'frmComponentsManager
        '
        AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(1285, 1135)
        Controls.Add(TablePanel3)
        Controls.Add(mnuComponentsManager)
        DoubleBuffered = True
        IconOptions.Icon = CType(resources.GetObject("frmComponentsManager.IconOptions.Icon"), System.Drawing.Icon)
        MainMenuStrip = mnuComponentsManager
        Margin = New System.Windows.Forms.Padding(4)
        MinimumSize = New System.Drawing.Size(1287, 789)
        Name = "frmComponentsManager"
        Text = "frmComponents"
        mnuComponentsManager.ResumeLayout(False)
        mnuComponentsManager.PerformLayout()
        CType(IMLTV, System.ComponentModel.ISupportInitialize).EndInit()
        scrolComponentDetails.ResumeLayout(False)
        CType(Me.picDrawing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDrawing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMADrawingListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInStock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoCatalogueDetails.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinInStock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpExpiry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpExpiry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxInStock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCataloguePrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExpiry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRequired.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(gboxCommands, System.ComponentModel.ISupportInitialize).EndInit()
        gboxCommands.ResumeLayout(False)
        CType(StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        StackPanel1.ResumeLayout(False)
        CType(PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        PanelControl2.ResumeLayout(False)
        CType(StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        StackPanel2.ResumeLayout(False)
        CType(splitComponentsTree.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        splitComponentsTree.Panel1.ResumeLayout(False)
        CType(splitComponentsTree.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        splitComponentsTree.Panel2.ResumeLayout(False)
        CType(splitComponentsTree, System.ComponentModel.ISupportInitialize).EndInit()
        splitComponentsTree.ResumeLayout(False)
        splitTree.Panel1.ResumeLayout(False)
        splitTree.Panel2.ResumeLayout(False)
        CType(splitTree, System.ComponentModel.ISupportInitialize).EndInit()
        splitTree.ResumeLayout(False)
        CType(tabpanFind, System.ComponentModel.ISupportInitialize).EndInit()
        tabpanFind.ResumeLayout(False)
        tabpanFind.PerformLayout()
        CType(TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        TablePanel1.ResumeLayout(False)
        CType(cmbFindComponentJob.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        TablePanel2.ResumeLayout(False)
        CType(chkFindCriteria.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(treelistComponents, System.ComponentModel.ISupportInitialize).EndInit()
        popmnuComponents.ResumeLayout(False)
        CType(splitTables.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        splitTables.Panel1.ResumeLayout(False)
        CType(splitTables.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        splitTables.Panel2.ResumeLayout(False)
        CType(splitTables, System.ComponentModel.ISupportInitialize).EndInit()
        splitTables.ResumeLayout(False)
        CType(gridJobs, System.ComponentModel.ISupportInitialize).EndInit()
        popmnuJobs.ResumeLayout(False)
        CType(ClsMAJobBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(gviewMainViewJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(tabOrders, System.ComponentModel.ISupportInitialize).EndInit()
        tabOrders.ResumeLayout(False)
        CType(IMLTABS, System.ComponentModel.ISupportInitialize).EndInit()
        tabItemSP.ResumeLayout(False)
        CType(gridParts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(gviewMainViewParts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemPictureEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        tabitemRO.ResumeLayout(False)
        CType(gridRequisitionOrders, System.ComponentModel.ISupportInitialize).EndInit()
        popmnuRequisitionOrders.ResumeLayout(False)
        CType(gviewMainViewRequisitionOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemPictureEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        tabitemWO.ResumeLayout(False)
        CType(gridWorkOrders, System.ComponentModel.ISupportInitialize).EndInit()
        popmnuWorkOrders.ResumeLayout(False)
        CType(gviewMainViewWorkOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(gboxComponentHeader, System.ComponentModel.ISupportInitialize).EndInit()
        gboxComponentHeader.ResumeLayout(False)
        CType(Me.txtComponentType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtManufacturer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsSpareComponent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDevice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCriticalEquipment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComponentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRunHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoComponentTitleEng.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodeNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoComponentTitleUni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnerNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrdered.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransfered.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(gridSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsSearchItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(BandedGridViewSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemPictureEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(printsysComponentsTree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PrintableComponentComponentsTree.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TablePanel3, System.ComponentModel.ISupportInitialize).EndInit()
        TablePanel3.ResumeLayout(False)
        CType(splitComponentHolder.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        splitComponentHolder.Panel1.ResumeLayout(False)
        CType(splitComponentHolder.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        splitComponentHolder.Panel2.ResumeLayout(False)
        CType(splitComponentHolder, System.ComponentModel.ISupportInitialize).EndInit()
        splitComponentHolder.ResumeLayout(False)
        CType(TablePanel4, System.ComponentModel.ISupportInitialize).EndInit()
        TablePanel4.ResumeLayout(False)
        CType(TablePanel5, System.ComponentModel.ISupportInitialize).EndInit()
        TablePanel5.ResumeLayout(False)
        TableLayoutPanel1.ResumeLayout(False)
        CType(panPartDetails, System.ComponentModel.ISupportInitialize).EndInit()
        panPartDetails.ResumeLayout(False)
        ResumeLayout(False)
        PerformLayout()

    End Sub

End Class
