Partial Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        '
        'BarSubItem9
        '
        Me.BarSubItem9.Name = "BarSubItem9"
        '
        'BarButtonItem54
        '
        Me.BarButtonItem54.Caption = "Open By Mechanic"
        Me.BarButtonItem54.Id = 91
        Me.BarButtonItem54.Name = "BarButtonItem54"
        '
        'BarButtonItem55
        '
        Me.BarButtonItem55.Caption = "Closed by Mechanic"
        Me.BarButtonItem55.Id = 92
        Me.BarButtonItem55.Name = "BarButtonItem55"
        '
        'BarSubItem10
        '
        Me.BarSubItem10.Caption = "Labor Hours"
        Me.BarSubItem10.Id = 89
        Me.BarSubItem10.LargeImageIndex = 45
        Me.BarSubItem10.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem56), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem57)})
        Me.BarSubItem10.Name = "BarSubItem10"
        '
        'BarButtonItem56
        '
        Me.BarButtonItem56.Caption = "Projected Man Hours"
        Me.BarButtonItem56.Id = 93
        Me.BarButtonItem56.Name = "BarButtonItem56"
        '
        'BarButtonItem57
        '
        Me.BarButtonItem57.Caption = "Actual Man Hours"
        Me.BarButtonItem57.Id = 94
        Me.BarButtonItem57.Name = "BarButtonItem57"
        '
        'RibbonPageGroup22
        '
        Me.RibbonPageGroup22.ItemLinks.Add(Me.BarSubItem11)
        Me.RibbonPageGroup22.Name = "RibbonPageGroup22"
        Me.RibbonPageGroup22.ShowCaptionButton = False
        Me.RibbonPageGroup22.Text = "Opened"
        '
        'BarSubItem11
        '
        Me.BarSubItem11.Caption = "Open WOs"
        Me.BarSubItem11.Id = 90
        Me.BarSubItem11.LargeImageIndex = 46
        Me.BarSubItem11.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem58), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem59), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem60), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem61)})
        Me.BarSubItem11.Name = "BarSubItem11"
        '
        'BarButtonItem58
        '
        Me.BarButtonItem58.Caption = "Open by Primary Asset"
        Me.BarButtonItem58.Id = 95
        Me.BarButtonItem58.Name = "BarButtonItem58"
        '
        'BarButtonItem59
        '
        Me.BarButtonItem59.Caption = "Projected Costs"
        Me.BarButtonItem59.Id = 96
        Me.BarButtonItem59.Name = "BarButtonItem59"
        '
        'BarButtonItem60
        '
        Me.BarButtonItem60.Caption = "Past Due Work Orders"
        Me.BarButtonItem60.Id = 97
        Me.BarButtonItem60.Name = "BarButtonItem60"
        '
        'BarButtonItem61
        '
        Me.BarButtonItem61.Caption = "Open Work Requests"
        Me.BarButtonItem61.Id = 98
        Me.BarButtonItem61.Name = "BarButtonItem61"
        '
        'BarButtonItem62
        '
        Me.BarButtonItem62.Caption = "Work Orders Setup"
        Me.BarButtonItem62.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.BarButtonItem62.Description = "Setup various work order options"
        Me.BarButtonItem62.Id = 16
        Me.BarButtonItem62.LargeImageIndex = 6
        Me.BarButtonItem62.Name = "BarButtonItem62"
        '
        'BarButtonItem63
        '
        Me.BarButtonItem63.Caption = "Exit"
        Me.BarButtonItem63.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.BarButtonItem63.Description = "Exit and close the module"
        Me.BarButtonItem63.Id = 17
        Me.BarButtonItem63.LargeImageIndex = 7
        Me.BarButtonItem63.Name = "BarButtonItem63"
        '
        'BarButtonItem64
        '
        Me.BarButtonItem64.Caption = "Save Lookup Grid Layout"
        Me.BarButtonItem64.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.BarButtonItem64.Description = "Saves the current layout to be reopened on next load"
        Me.BarButtonItem64.Id = 18
        Me.BarButtonItem64.LargeImageIndex = 10
        Me.BarButtonItem64.Name = "BarButtonItem64"
        '
        'BarButtonItem65
        '
        Me.BarButtonItem65.Caption = "Print Lookup Grid"
        Me.BarButtonItem65.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.BarButtonItem65.Description = "Provides a print preview of the current Lookup grid"
        Me.BarButtonItem65.Id = 19
        Me.BarButtonItem65.LargeImageIndex = 9
        Me.BarButtonItem65.Name = "BarButtonItem65"
        '
        'BarSubItem12
        '
        Me.BarSubItem12.Caption = "Main Lookup Grid Options"
        Me.BarSubItem12.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.BarSubItem12.Description = "Allows you save the current layout or print the grid"
        Me.BarSubItem12.Id = 21
        Me.BarSubItem12.LargeImageIndex = 8
        Me.BarSubItem12.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem64), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem65)})
        Me.BarSubItem12.Name = "BarSubItem12"
        '
        'BarSubItem13
        '
        Me.BarSubItem13.Caption = "Print"
        Me.BarSubItem13.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.BarSubItem13.Description = "Provides various print options"
        Me.BarSubItem13.Id = 22
        Me.BarSubItem13.LargeImageIndex = 11
        Me.BarSubItem13.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem66), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem67), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem68)})
        Me.BarSubItem13.Name = "BarSubItem13"
        '
        'BarButtonItem66
        '
        Me.BarButtonItem66.Caption = "Print Work Order"
        Me.BarButtonItem66.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.BarButtonItem66.Description = "Select a printer, number of copies, and other printing options before printing"
        Me.BarButtonItem66.Hint = "Ctrl+P"
        Me.BarButtonItem66.Id = 23
        Me.BarButtonItem66.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys))
        Me.BarButtonItem66.LargeImageIndex = 11
        Me.BarButtonItem66.Name = "BarButtonItem66"
        Me.BarButtonItem66.ShortcutKeyDisplayString = "Ctrl+P"
        '
        'BarButtonItem67
        '
        Me.BarButtonItem67.Caption = "&Quick Print"
        Me.BarButtonItem67.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.BarButtonItem67.Description = "Send the current work order to the default printer."
        Me.BarButtonItem67.Id = 25
        Me.BarButtonItem67.LargeImageIndex = 13
        Me.BarButtonItem67.Name = "BarButtonItem67"
        '
        'BarButtonItem68
        '
        Me.BarButtonItem68.Caption = "Print Preview"
        Me.BarButtonItem68.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.BarButtonItem68.Description = "Preview and make changes to pages before printing"
        Me.BarButtonItem68.Id = 24
        Me.BarButtonItem68.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys))
        Me.BarButtonItem68.LargeImageIndex = 12
        Me.BarButtonItem68.Name = "BarButtonItem68"
        Me.BarButtonItem68.ShortcutKeyDisplayString = "Ctrl+F2"
        '
        'BarButtonItem69
        '
        Me.BarButtonItem69.Caption = "Export Work Order"
        Me.BarButtonItem69.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.BarButtonItem69.Description = "Provides various export options for the current work order"
        Me.BarButtonItem69.Id = 26
        Me.BarButtonItem69.LargeImageIndex = 14
        Me.BarButtonItem69.Name = "BarButtonItem69"
        '
        'BarButtonItem70
        '
        Me.BarButtonItem70.Caption = "Move First"
        Me.BarButtonItem70.Id = 29
        Me.BarButtonItem70.ImageIndex = 13
        Me.BarButtonItem70.Name = "BarButtonItem70"
        ToolTipTitleItem1.Text = "Move First"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Moves to the first record"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.BarButtonItem70.SuperTip = SuperToolTip1
        '
        'BarButtonItem71
        '
        Me.BarButtonItem71.Caption = "Move Previous"
        Me.BarButtonItem71.Id = 30
        Me.BarButtonItem71.ImageIndex = 14
        Me.BarButtonItem71.Name = "BarButtonItem71"
        ToolTipTitleItem2.Text = "Move previous"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Moves to the previous record"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.BarButtonItem71.SuperTip = SuperToolTip2
        '
        'BarButtonItem72
        '
        Me.BarButtonItem72.Caption = "Move Next"
        Me.BarButtonItem72.Id = 31
        Me.BarButtonItem72.ImageIndex = 15
        Me.BarButtonItem72.Name = "BarButtonItem72"
        ToolTipTitleItem3.Text = "Move Next"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Moves to the next record"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.BarButtonItem72.SuperTip = SuperToolTip3
        '
        'BarButtonItem73
        '
        Me.BarButtonItem73.Caption = "Move Last"
        Me.BarButtonItem73.Id = 32
        Me.BarButtonItem73.ImageIndex = 16
        Me.BarButtonItem73.Name = "BarButtonItem73"
        ToolTipTitleItem4.Text = "Move last"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Moves to the last record"
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.BarButtonItem73.SuperTip = SuperToolTip4
        '
        'BarButtonItem74
        '
        Me.BarButtonItem74.Caption = "Add Record"
        Me.BarButtonItem74.Id = 33
        Me.BarButtonItem74.ImageIndex = 9
        Me.BarButtonItem74.Name = "BarButtonItem74"
        ToolTipTitleItem5.Text = "Add  Record"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Inserts a new record"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.BarButtonItem74.SuperTip = SuperToolTip5
        '
        'BarButtonItem75
        '
        Me.BarButtonItem75.Caption = "Delete Record"
        Me.BarButtonItem75.Id = 34
        Me.BarButtonItem75.ImageIndex = 10
        Me.BarButtonItem75.Name = "BarButtonItem75"
        ToolTipTitleItem6.Text = "Delete Record"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Removes the current record"
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.BarButtonItem75.SuperTip = SuperToolTip6
        '
        'BarButtonItem76
        '
        Me.BarButtonItem76.Caption = "Post (Save Changes)"
        Me.BarButtonItem76.Id = 35
        Me.BarButtonItem76.ImageIndex = 11
        Me.BarButtonItem76.Name = "BarButtonItem76"
        ToolTipTitleItem7.Text = "Post Changes"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Saves any recent changes back to the database"
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.BarButtonItem76.SuperTip = SuperToolTip7
        '
        'BarButtonItem77
        '
        Me.BarButtonItem77.Caption = "Cancel Edits"
        Me.BarButtonItem77.Id = 36
        Me.BarButtonItem77.ImageIndex = 12
        Me.BarButtonItem77.Name = "BarButtonItem77"
        ToolTipTitleItem8.Text = "Cancel Edits"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Cancels any editing and restores to after the last save. "
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.BarButtonItem77.SuperTip = SuperToolTip8
        '
        'taWOAssets
        '
        Me.taWOAssets.ClearBeforeFill = True
        '
        'taWOAttachments
        '
        Me.taWOAttachments.ClearBeforeFill = True
        '
        'taWOInstructions
        '
        Me.taWOInstructions.ClearBeforeFill = True
        '
        'ckDoNotRegenerate
        '
        Me.ckDoNotRegenerate.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsWorkOrders, "Generated", True))
        Me.ckDoNotRegenerate.Enabled = False
        Me.ckDoNotRegenerate.Location = New System.Drawing.Point(494, 212)
        Me.ckDoNotRegenerate.Name = "ckDoNotRegenerate"
        Me.ckDoNotRegenerate.Properties.Caption = "Do Not Regenerate"
        Me.ckDoNotRegenerate.Size = New System.Drawing.Size(113, 15)
        Me.ckDoNotRegenerate.StyleController = Me.LayoutControl1
        Me.ckDoNotRegenerate.TabIndex = 22
        '
        'richNotes
        '
        Me.richNotes.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.richNotes.EnableToolTips = True
        Me.richNotes.Location = New System.Drawing.Point(24, 256)
        Me.richNotes.MenuManager = Me.RibbonControl1
        Me.richNotes.Name = "richNotes"
        Me.richNotes.Options.CopyPaste.MaintainDocumentSectionSettings = False
        Me.richNotes.Options.Fields.UseCurrentCultureDateTimeFormat = False
        Me.richNotes.Options.MailMerge.KeepLastParagraph = False
        Me.richNotes.Size = New System.Drawing.Size(820, 163)
        Me.richNotes.TabIndex = 21
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnCkeckID
        '
        Me.btnCkeckID.Location = New System.Drawing.Point(248, 68)
        Me.btnCkeckID.Name = "btnCkeckID"
        Me.btnCkeckID.Size = New System.Drawing.Size(78, 22)
        Me.btnCkeckID.StyleController = Me.LayoutControl1
        Me.btnCkeckID.TabIndex = 7
        Me.btnCkeckID.Text = "Check"
        '
        'taWOVendors
        '
        Me.taWOVendors.ClearBeforeFill = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'gridPopup
        '
        Me.gridPopup.ItemLinks.Add(Me.rbOpenWizard)
        Me.gridPopup.ItemLinks.Add(Me.rbCompleteWorkOrder)
        Me.gridPopup.ItemLinks.Add(Me.rbPrintPreview)
        Me.gridPopup.ItemLinks.Add(Me.rbEditCreationDate)
        Me.gridPopup.ItemLinks.Add(Me.rbOpenRelatedWO)
        Me.gridPopup.Name = "gridPopup"
        Me.gridPopup.Ribbon = Me.RibbonControl1
        '
        'taEmployees1
        '
        Me.taEmployees1.ClearBeforeFill = True
        '
        'PopupMenu1
        '
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu1.Ribbon = Me.RibbonControl1
        '
        'ucScheduler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Name = "ucScheduler"
        Me.Size = New System.Drawing.Size(1008, 674)
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.tabLookup.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.ckShowGrouping.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckFilterRow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarcodeFind.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridLookup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsWorkOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SyraTia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryTaskTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBoxPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmployLookUpEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsEmployees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MCMainDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridcboTaskTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetails.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.cboLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsWOAssets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEstTimeHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSendNotice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRequesterPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRequestMail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRequesterName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckGenerated.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckGenerateWhenDone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFrequency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEndTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStartTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateCreated.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEstTimeMinutes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTaskType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRecurXX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAssign1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAssign2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAssign3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPriority.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrimaryAsset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpIdentification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaskID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupRecurrance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRecurXX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupRequester, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRequester, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRequesterEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRequesterPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupWOSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaskType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEstMins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupAssets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrimaryAsset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupAssignments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAssign1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAssign2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAssign3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbiManger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupScheduling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateCreated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbldateStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStartTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageOptions.ResumeLayout(False)
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        CType(Me.bsWOVendors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridVendors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContractor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsWOAttach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValue2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaption2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValue1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaption1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPMGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRepairCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckEmailSent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckUseAutoEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPMGroupMember.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuditGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboClassification.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblClassification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAuditGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupPMGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPMGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupRepairCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRepairCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupCustomFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCaption1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblValue1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCaption2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblValue2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupWorkResources, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgrpLaborParts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpContractor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblContractor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupMailList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layTabAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageInstructions.ResumeLayout(False)
        CType(Me.LayoutControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl3.ResumeLayout(False)
        CType(Me.txtInstructions.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridInstructions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsWOInstructions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSafetyIns.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupSafetyInstructions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupWorkToPerform, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageStatus.ResumeLayout(False)
        CType(Me.LayoutControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl4.ResumeLayout(False)
        CType(Me.SpinPercentage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDelays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboActHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboActMinutes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMeter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInspectedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompletedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateCompleted.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateCompleted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCostLabor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCostContractor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCostOther.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCostParts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCostTax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalCosts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupCompletion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateCompleted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompletedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInspectedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMeterValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboActualMins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboActualHrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupCosts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCostLabor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCostParts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCostContractor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCostTaxes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCostOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCostTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckDoNotRegenerate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridPopup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
