Partial Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        '
        'EmptySpaceItem12
        '
        Me.EmptySpaceItem12.Location = New System.Drawing.Point(180, 126)
        Me.EmptySpaceItem12.Name = "EmptySpaceItem12"
        Me.EmptySpaceItem12.Size = New System.Drawing.Size(109, 63)
        Me.EmptySpaceItem12.Text = "EmptySpaceItem12"
        Me.EmptySpaceItem12.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem18
        '
        Me.EmptySpaceItem18.AllowHotTrack = False
        Me.EmptySpaceItem18.CustomizationFormText = "EmptySpaceItem18"
        Me.EmptySpaceItem18.Location = New System.Drawing.Point(89, 102)
        Me.EmptySpaceItem18.Name = "EmptySpaceItem18"
        Me.EmptySpaceItem18.Size = New System.Drawing.Size(13, 24)
        Me.EmptySpaceItem18.Text = "EmptySpaceItem18"
        Me.EmptySpaceItem18.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem51
        '
        Me.LayoutControlItem51.Control = Me.btnCompletedBy
        Me.LayoutControlItem51.CustomizationFormText = "LayoutControlItem51"
        Me.LayoutControlItem51.Location = New System.Drawing.Point(367, 24)
        Me.LayoutControlItem51.Name = "LayoutControlItem51"
        Me.LayoutControlItem51.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem51.Text = "LayoutControlItem51"
        Me.LayoutControlItem51.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem51.TextToControlDistance = 0
        Me.LayoutControlItem51.TextVisible = False
        '
        'LayoutControlItem52
        '
        Me.LayoutControlItem52.Control = Me.btnInspectedBy
        Me.LayoutControlItem52.CustomizationFormText = "LayoutControlItem52"
        Me.LayoutControlItem52.Location = New System.Drawing.Point(368, 50)
        Me.LayoutControlItem52.Name = "LayoutControlItem52"
        Me.LayoutControlItem52.Size = New System.Drawing.Size(99, 26)
        Me.LayoutControlItem52.Text = "LayoutControlItem52"
        Me.LayoutControlItem52.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem52.TextToControlDistance = 0
        Me.LayoutControlItem52.TextVisible = False
        '
        'EmptySpaceItem23
        '
        Me.EmptySpaceItem23.AllowHotTrack = False
        Me.EmptySpaceItem23.CustomizationFormText = "EmptySpaceItem23"
        Me.EmptySpaceItem23.Location = New System.Drawing.Point(235, 0)
        Me.EmptySpaceItem23.Name = "EmptySpaceItem23"
        Me.EmptySpaceItem23.Size = New System.Drawing.Size(232, 24)
        Me.EmptySpaceItem23.Text = "EmptySpaceItem23"
        Me.EmptySpaceItem23.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem53
        '
        Me.LayoutControlItem53.Control = Me.btnGetMeter
        Me.LayoutControlItem53.CustomizationFormText = "LayoutControlItem53"
        Me.LayoutControlItem53.Location = New System.Drawing.Point(209, 76)
        Me.LayoutControlItem53.Name = "LayoutControlItem53"
        Me.LayoutControlItem53.Size = New System.Drawing.Size(129, 26)
        Me.LayoutControlItem53.Text = "LayoutControlItem53"
        Me.LayoutControlItem53.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem53.TextToControlDistance = 0
        Me.LayoutControlItem53.TextVisible = False
        '
        'LayoutControlItem57
        '
        Me.LayoutControlItem57.Control = Me.btnSetMeter
        Me.LayoutControlItem57.CustomizationFormText = "LayoutControlItem57"
        Me.LayoutControlItem57.Location = New System.Drawing.Point(338, 76)
        Me.LayoutControlItem57.Name = "LayoutControlItem57"
        Me.LayoutControlItem57.Size = New System.Drawing.Size(129, 26)
        Me.LayoutControlItem57.Text = "LayoutControlItem57"
        Me.LayoutControlItem57.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem57.TextToControlDistance = 0
        Me.LayoutControlItem57.TextVisible = False
        '
        'groupStatus
        '
        Me.groupStatus.CustomizationFormText = "Work Order Status"
        Me.groupStatus.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem22, Me.LayoutControlItem50, Me.lblStatus, Me.LayoutControlItem60, Me.EmptySpaceItem31})
        Me.groupStatus.Location = New System.Drawing.Point(491, 0)
        Me.groupStatus.Name = "groupStatus"
        Me.groupStatus.Size = New System.Drawing.Size(491, 91)
        Me.groupStatus.Text = "Work Order Status"
        '
        'EmptySpaceItem22
        '
        Me.EmptySpaceItem22.AllowHotTrack = False
        Me.EmptySpaceItem22.CustomizationFormText = "EmptySpaceItem22"
        Me.EmptySpaceItem22.Location = New System.Drawing.Point(257, 0)
        Me.EmptySpaceItem22.Name = "EmptySpaceItem22"
        Me.EmptySpaceItem22.Size = New System.Drawing.Size(71, 48)
        Me.EmptySpaceItem22.Text = "EmptySpaceItem22"
        Me.EmptySpaceItem22.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem50
        '
        Me.LayoutControlItem50.Control = Me.btnSendStatus
        Me.LayoutControlItem50.CustomizationFormText = "LayoutControlItem50"
        Me.LayoutControlItem50.Location = New System.Drawing.Point(328, 0)
        Me.LayoutControlItem50.Name = "LayoutControlItem50"
        Me.LayoutControlItem50.Size = New System.Drawing.Size(139, 48)
        Me.LayoutControlItem50.Text = "LayoutControlItem50"
        Me.LayoutControlItem50.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem50.TextToControlDistance = 0
        Me.LayoutControlItem50.TextVisible = False
        '
        'lblStatus
        '
        Me.lblStatus.Control = Me.cboStatus
        Me.lblStatus.CustomizationFormText = "LayoutControlItem60"
        Me.lblStatus.Location = New System.Drawing.Point(0, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(257, 24)
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextSize = New System.Drawing.Size(90, 13)
        '
        'LayoutControlItem60
        '
        Me.LayoutControlItem60.Control = Me.SpinPercentage
        Me.LayoutControlItem60.CustomizationFormText = "% Completed"
        Me.LayoutControlItem60.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem60.Name = "LayoutControlItem60"
        Me.LayoutControlItem60.Size = New System.Drawing.Size(174, 24)
        Me.LayoutControlItem60.Text = "% Completed"
        Me.LayoutControlItem60.TextSize = New System.Drawing.Size(90, 13)
        '
        'EmptySpaceItem31
        '
        Me.EmptySpaceItem31.AllowHotTrack = False
        Me.EmptySpaceItem31.CustomizationFormText = "EmptySpaceItem31"
        Me.EmptySpaceItem31.Location = New System.Drawing.Point(174, 24)
        Me.EmptySpaceItem31.Name = "EmptySpaceItem31"
        Me.EmptySpaceItem31.Size = New System.Drawing.Size(83, 24)
        Me.EmptySpaceItem31.Text = "EmptySpaceItem31"
        Me.EmptySpaceItem31.TextSize = New System.Drawing.Size(0, 0)
        '
        'groupCosts
        '
        Me.groupCosts.CustomizationFormText = "Work Order Costs"
        Me.groupCosts.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblCostLabor, Me.lblCostParts, Me.lblCostContractor, Me.lblCostTaxes, Me.lblCostOther, Me.lblCostTotal, Me.LayoutControlItem40, Me.EmptySpaceItem30})
        Me.groupCosts.Location = New System.Drawing.Point(491, 91)
        Me.groupCosts.Name = "groupCosts"
        Me.groupCosts.Size = New System.Drawing.Size(491, 141)
        Me.groupCosts.Text = "Work Order Costs"
        '
        'lblCostLabor
        '
        Me.lblCostLabor.Control = Me.txtCostLabor
        Me.lblCostLabor.CustomizationFormText = "Labor Costs"
        Me.lblCostLabor.Location = New System.Drawing.Point(0, 0)
        Me.lblCostLabor.Name = "lblCostLabor"
        Me.lblCostLabor.Size = New System.Drawing.Size(200, 24)
        Me.lblCostLabor.Text = "Labor Costs"
        Me.lblCostLabor.TextSize = New System.Drawing.Size(90, 13)
        '
        'lblCostParts
        '
        Me.lblCostParts.Control = Me.txtCostParts
        Me.lblCostParts.CustomizationFormText = "Materials Costs"
        Me.lblCostParts.Location = New System.Drawing.Point(272, 0)
        Me.lblCostParts.Name = "lblCostParts"
        Me.lblCostParts.Size = New System.Drawing.Size(195, 24)
        Me.lblCostParts.Text = "Materials Costs"
        Me.lblCostParts.TextSize = New System.Drawing.Size(90, 13)
        '
        'lblCostContractor
        '
        Me.lblCostContractor.Control = Me.txtCostContractor
        Me.lblCostContractor.CustomizationFormText = "Contractor/Vendor"
        Me.lblCostContractor.Location = New System.Drawing.Point(0, 24)
        Me.lblCostContractor.Name = "lblCostContractor"
        Me.lblCostContractor.Size = New System.Drawing.Size(200, 24)
        Me.lblCostContractor.Text = "Contractor/Vendor"
        Me.lblCostContractor.TextSize = New System.Drawing.Size(90, 13)
        '
        'lblCostTaxes
        '
        Me.lblCostTaxes.Control = Me.txtCostTax
        Me.lblCostTaxes.CustomizationFormText = "Taxes/Permits"
        Me.lblCostTaxes.Location = New System.Drawing.Point(272, 24)
        Me.lblCostTaxes.Name = "lblCostTaxes"
        Me.lblCostTaxes.Size = New System.Drawing.Size(195, 24)
        Me.lblCostTaxes.Text = "Taxes/Permits"
        Me.lblCostTaxes.TextSize = New System.Drawing.Size(90, 13)
        '
        'lblCostOther
        '
        Me.lblCostOther.Control = Me.txtCostOther
        Me.lblCostOther.CustomizationFormText = "Other Costs"
        Me.lblCostOther.Location = New System.Drawing.Point(0, 48)
        Me.lblCostOther.Name = "lblCostOther"
        Me.lblCostOther.Size = New System.Drawing.Size(200, 24)
        Me.lblCostOther.Text = "Other Costs"
        Me.lblCostOther.TextSize = New System.Drawing.Size(90, 13)
        '
        'lblCostTotal
        '
        Me.lblCostTotal.Control = Me.txtTotalCosts
        Me.lblCostTotal.CustomizationFormText = "TOTAL COSTS"
        Me.lblCostTotal.Location = New System.Drawing.Point(272, 48)
        Me.lblCostTotal.Name = "lblCostTotal"
        Me.lblCostTotal.Size = New System.Drawing.Size(195, 50)
        Me.lblCostTotal.Text = "TOTAL COSTS"
        Me.lblCostTotal.TextSize = New System.Drawing.Size(90, 13)
        '
        'LayoutControlItem40
        '
        Me.LayoutControlItem40.Control = Me.btnCalculateCosts
        Me.LayoutControlItem40.CustomizationFormText = "LayoutControlItem40"
        Me.LayoutControlItem40.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem40.Name = "LayoutControlItem40"
        Me.LayoutControlItem40.Size = New System.Drawing.Size(272, 26)
        Me.LayoutControlItem40.Text = "LayoutControlItem40"
        Me.LayoutControlItem40.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem40.TextToControlDistance = 0
        Me.LayoutControlItem40.TextVisible = False
        '
        'EmptySpaceItem30
        '
        Me.EmptySpaceItem30.AllowHotTrack = False
        Me.EmptySpaceItem30.CustomizationFormText = "EmptySpaceItem30"
        Me.EmptySpaceItem30.Location = New System.Drawing.Point(200, 0)
        Me.EmptySpaceItem30.Name = "EmptySpaceItem30"
        Me.EmptySpaceItem30.Size = New System.Drawing.Size(72, 72)
        Me.EmptySpaceItem30.Text = "EmptySpaceItem30"
        Me.EmptySpaceItem30.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup9
        '
        Me.LayoutControlGroup9.CustomizationFormText = "Completion Notes and Delays"
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem49, Me.LayoutControlItem61})
        Me.LayoutControlGroup9.Location = New System.Drawing.Point(0, 232)
        Me.LayoutControlGroup9.Name = "LayoutControlGroup9"
        Me.LayoutControlGroup9.Size = New System.Drawing.Size(982, 225)
        Me.LayoutControlGroup9.Text = "Completion Notes and Delays"
        '
        'LayoutControlItem49
        '
        Me.LayoutControlItem49.Control = Me.btnEditDelays
        Me.LayoutControlItem49.CustomizationFormText = "LayoutControlItem49"
        Me.LayoutControlItem49.Location = New System.Drawing.Point(863, 0)
        Me.LayoutControlItem49.Name = "LayoutControlItem49"
        Me.LayoutControlItem49.Size = New System.Drawing.Size(95, 182)
        Me.LayoutControlItem49.Text = "LayoutControlItem49"
        Me.LayoutControlItem49.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem49.TextToControlDistance = 0
        Me.LayoutControlItem49.TextVisible = False
        '
        'LayoutControlItem61
        '
        Me.LayoutControlItem61.Control = Me.txtDelays
        Me.LayoutControlItem61.CustomizationFormText = "LayoutControlItem61"
        Me.LayoutControlItem61.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem61.Name = "LayoutControlItem61"
        Me.LayoutControlItem61.Size = New System.Drawing.Size(863, 182)
        Me.LayoutControlItem61.Text = "LayoutControlItem61"
        Me.LayoutControlItem61.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem61.TextToControlDistance = 0
        Me.LayoutControlItem61.TextVisible = False
        '
        'taWorkOrders
        '
        Me.taWorkOrders.ClearBeforeFill = True
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup2, Me.RibbonPageGroup3, Me.RibbonPageGroup4, Me.RibbonPageGroup5, Me.RibbonPageGroup6, Me.RibbonPageGroup7})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Home"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem1)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem2)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem3)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.ShowCaptionButton = False
        Me.RibbonPageGroup1.Text = "Clipboard"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Paste"
        Me.BarButtonItem1.Id = 1
        Me.BarButtonItem1.LargeImageIndex = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Cut"
        Me.BarButtonItem2.Id = 2
        Me.BarButtonItem2.ImageIndex = 1
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Copy"
        Me.BarButtonItem3.Id = 3
        Me.BarButtonItem3.ImageIndex = 0
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarButtonItem4)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.ShowCaptionButton = False
        Me.RibbonPageGroup2.Text = "Refresh"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Refresh"
        Me.BarButtonItem4.Id = 27
        Me.BarButtonItem4.LargeImageIndex = 15
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem5)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarSubItem1)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.ShowCaptionButton = False
        Me.RibbonPageGroup3.Text = "Work Generation"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Generate Today"
        Me.BarButtonItem5.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.BarButtonItem5.Id = 4
        Me.BarButtonItem5.LargeImageIndex = 1
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Generation Options"
        Me.BarSubItem1.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.BarSubItem1.Id = 5
        Me.BarSubItem1.LargeImageIndex = 2
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Generate by Dates"
        Me.BarButtonItem6.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.BarButtonItem6.Id = 7
        Me.BarButtonItem6.ImageIndex = 8
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Generate by Classification"
        Me.BarButtonItem7.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.BarButtonItem7.Id = 8
        Me.BarButtonItem7.ImageIndex = 4
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "Generate by Location"
        Me.BarButtonItem8.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.BarButtonItem8.Id = 9
        Me.BarButtonItem8.ImageIndex = 5
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarButtonItem9)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarButtonItem10)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.ShowCaptionButton = False
        Me.RibbonPageGroup4.Text = "Work Resources"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "Materials"
        Me.BarButtonItem9.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.BarButtonItem9.Id = 10
        Me.BarButtonItem9.LargeImageIndex = 5
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "Work Labor"
        Me.BarButtonItem10.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.BarButtonItem10.Id = 11
        Me.BarButtonItem10.LargeImageIndex = 4
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarSubItem2)
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.ShowCaptionButton = False
        Me.RibbonPageGroup5.Text = "Recurring"
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Caption = "Recur"
        Me.BarSubItem2.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.BarSubItem2.Id = 12
        Me.BarSubItem2.LargeImageIndex = 3
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem12)})
        Me.BarSubItem2.MenuCaption = "Recur"
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Caption = "Set Next Meter"
        Me.BarButtonItem11.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.BarButtonItem11.Id = 13
        Me.BarButtonItem11.ImageIndex = 7
        Me.BarButtonItem11.Name = "BarButtonItem11"
        '
        'BarButtonItem12
        '
        Me.BarButtonItem12.Caption = "Change 'Do Not Generate' Flag"
        Me.BarButtonItem12.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.BarButtonItem12.Id = 14
        Me.BarButtonItem12.ImageIndex = 6
        Me.BarButtonItem12.Name = "BarButtonItem12"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BarButtonItem13)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.ShowCaptionButton = False
        Me.RibbonPageGroup6.Text = "Send"
        '
        'BarButtonItem13
        '
        Me.BarButtonItem13.Caption = "Mail Work Order"
        Me.BarButtonItem13.Id = 38
        Me.BarButtonItem13.LargeImageIndex = 16
        Me.BarButtonItem13.Name = "BarButtonItem13"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BarButtonItem14)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BarButtonItem15)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.ShowCaptionButton = False
        Me.RibbonPageGroup7.Text = "Duplicate"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "Copy Work Order"
        Me.BarButtonItem14.Id = 39
        Me.BarButtonItem14.LargeImageIndex = 17
        Me.BarButtonItem14.Name = "BarButtonItem14"
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Caption = "Paste Work Order"
        Me.BarButtonItem15.Enabled = False
        Me.BarButtonItem15.Id = 40
        Me.BarButtonItem15.LargeImageIndex = 18
        Me.BarButtonItem15.Name = "BarButtonItem15"
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup8, Me.RibbonPageGroup9, Me.RibbonPageGroup10})
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "Go"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarButtonItem16)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarButtonItem17)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarButtonItem18)
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.ShowCaptionButton = False
        Me.RibbonPageGroup8.Text = "Resources"
        '
        'BarButtonItem16
        '
        Me.BarButtonItem16.Caption = "Mechanics Database"
        Me.BarButtonItem16.Id = 41
        Me.BarButtonItem16.LargeImageIndex = 27
        Me.BarButtonItem16.Name = "BarButtonItem16"
        '
        'BarButtonItem17
        '
        Me.BarButtonItem17.Caption = "Inventory Database"
        Me.BarButtonItem17.Id = 42
        Me.BarButtonItem17.LargeImageIndex = 20
        Me.BarButtonItem17.Name = "BarButtonItem17"
        '
        'BarButtonItem18
        '
        Me.BarButtonItem18.Caption = "Assets Database"
        Me.BarButtonItem18.Id = 43
        Me.BarButtonItem18.LargeImageIndex = 19
        Me.BarButtonItem18.Name = "BarButtonItem18"
        '
        'RibbonPageGroup9
        '
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BarButtonItem19)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BarButtonItem20)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BarButtonItem21)
        Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
        Me.RibbonPageGroup9.ShowCaptionButton = False
        Me.RibbonPageGroup9.Text = "Work Orders"
        '
        'BarButtonItem19
        '
        Me.BarButtonItem19.Caption = "Planner"
        Me.BarButtonItem19.Id = 44
        Me.BarButtonItem19.LargeImageIndex = 23
        Me.BarButtonItem19.Name = "BarButtonItem19"
        '
        'BarButtonItem20
        '
        Me.BarButtonItem20.Caption = "Calendar"
        Me.BarButtonItem20.Id = 45
        Me.BarButtonItem20.LargeImageIndex = 22
        Me.BarButtonItem20.Name = "BarButtonItem20"
        '
        'BarButtonItem21
        '
        Me.BarButtonItem21.Caption = "PM Groups"
        Me.BarButtonItem21.Id = 46
        Me.BarButtonItem21.LargeImageIndex = 26
        Me.BarButtonItem21.Name = "BarButtonItem21"
        '
        'RibbonPageGroup10
        '
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem22)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem23)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem24)
        Me.RibbonPageGroup10.Name = "RibbonPageGroup10"
        Me.RibbonPageGroup10.ShowCaptionButton = False
        Me.RibbonPageGroup10.Text = "Support Tools"
        '
        'BarButtonItem22
        '
        Me.BarButtonItem22.Caption = "Budgets"
        Me.BarButtonItem22.Id = 47
        Me.BarButtonItem22.LargeImageIndex = 21
        Me.BarButtonItem22.Name = "BarButtonItem22"
        '
        'BarButtonItem23
        '
        Me.BarButtonItem23.Caption = "E-Mail Composer"
        Me.BarButtonItem23.Id = 49
        Me.BarButtonItem23.LargeImageIndex = 24
        Me.BarButtonItem23.Name = "BarButtonItem23"
        '
        'BarButtonItem24
        '
        Me.BarButtonItem24.Caption = "Maintenance Documents"
        Me.BarButtonItem24.Id = 48
        Me.BarButtonItem24.LargeImageIndex = 25
        Me.BarButtonItem24.Name = "BarButtonItem24"
        '
        'RibbonPage3
        '
        Me.RibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup11, Me.RibbonPageGroup12, Me.RibbonPageGroup13, Me.RibbonPageGroup14, Me.RibbonPageGroup15, Me.RibbonPageGroup16})
        Me.RibbonPage3.Name = "RibbonPage3"
        Me.RibbonPage3.Text = "Filters"
        '
        'RibbonPageGroup11
        '
        Me.RibbonPageGroup11.ItemLinks.Add(Me.BarButtonItem25)
        Me.RibbonPageGroup11.Name = "RibbonPageGroup11"
        Me.RibbonPageGroup11.ShowCaptionButton = False
        Me.RibbonPageGroup11.Text = "Requests"
        '
        'BarButtonItem25
        '
        Me.BarButtonItem25.Caption = "Work Requests"
        Me.BarButtonItem25.Id = 50
        Me.BarButtonItem25.LargeImageIndex = 28
        Me.BarButtonItem25.Name = "BarButtonItem25"
        '
        'RibbonPageGroup12
        '
        Me.RibbonPageGroup12.ItemLinks.Add(Me.BarButtonItem26)
        Me.RibbonPageGroup12.Name = "RibbonPageGroup12"
        Me.RibbonPageGroup12.ShowCaptionButton = False
        Me.RibbonPageGroup12.Text = "Date/Time"
        '
        'BarButtonItem26
        '
        Me.BarButtonItem26.Caption = "Past Due"
        Me.BarButtonItem26.Id = 53
        Me.BarButtonItem26.LargeImageIndex = 31
        Me.BarButtonItem26.Name = "BarButtonItem26"
        '
        'RibbonPageGroup13
        '
        Me.RibbonPageGroup13.ItemLinks.Add(Me.BarButtonItem27)
        Me.RibbonPageGroup13.Name = "RibbonPageGroup13"
        Me.RibbonPageGroup13.ShowCaptionButton = False
        Me.RibbonPageGroup13.Text = "Wizard"
        '
        'BarButtonItem27
        '
        Me.BarButtonItem27.Caption = "Custom Filter"
        Me.BarButtonItem27.Id = 72
        Me.BarButtonItem27.LargeImageIndex = 40
        Me.BarButtonItem27.Name = "BarButtonItem27"
        '
        'RibbonPageGroup14
        '
        Me.RibbonPageGroup14.ItemLinks.Add(Me.BarButtonItem28)
        Me.RibbonPageGroup14.ItemLinks.Add(Me.BarButtonItem29)
        Me.RibbonPageGroup14.ItemLinks.Add(Me.BarButtonItem30)
        Me.RibbonPageGroup14.ItemLinks.Add(Me.BarButtonItem31)
        Me.RibbonPageGroup14.Name = "RibbonPageGroup14"
        Me.RibbonPageGroup14.ShowCaptionButton = False
        Me.RibbonPageGroup14.Text = "General Filters"
        '
        'BarButtonItem28
        '
        Me.BarButtonItem28.Caption = "Default Filter"
        Me.BarButtonItem28.Id = 51
        Me.BarButtonItem28.LargeImageIndex = 29
        Me.BarButtonItem28.Name = "BarButtonItem28"
        '
        'BarButtonItem29
        '
        Me.BarButtonItem29.Caption = "Show All Work Orders"
        Me.BarButtonItem29.Id = 52
        Me.BarButtonItem29.LargeImageIndex = 30
        Me.BarButtonItem29.Name = "BarButtonItem29"
        '
        'BarButtonItem30
        '
        Me.BarButtonItem30.Caption = "Open All Dates"
        Me.BarButtonItem30.Id = 54
        Me.BarButtonItem30.LargeImageIndex = 32
        Me.BarButtonItem30.Name = "BarButtonItem30"
        '
        'BarButtonItem31
        '
        Me.BarButtonItem31.Caption = "On-Hold"
        Me.BarButtonItem31.Id = 55
        Me.BarButtonItem31.LargeImageIndex = 33
        Me.BarButtonItem31.Name = "BarButtonItem31"
        '
        'RibbonPageGroup15
        '
        Me.RibbonPageGroup15.ItemLinks.Add(Me.BarButtonItem32)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.BarSubItem3)
        Me.RibbonPageGroup15.Name = "RibbonPageGroup15"
        Me.RibbonPageGroup15.ShowCaptionButton = False
        Me.RibbonPageGroup15.Text = "Recurring Work Orders"
        '
        'BarButtonItem32
        '
        Me.BarButtonItem32.Caption = "Set to Regenerate"
        Me.BarButtonItem32.Id = 56
        Me.BarButtonItem32.LargeImageIndex = 34
        Me.BarButtonItem32.Name = "BarButtonItem32"
        '
        'BarSubItem3
        '
        Me.BarSubItem3.Caption = "With Current Description"
        Me.BarSubItem3.Id = 58
        Me.BarSubItem3.LargeImageIndex = 35
        Me.BarSubItem3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem33), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem34), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem35), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem36)})
        Me.BarSubItem3.Name = "BarSubItem3"
        '
        'BarButtonItem33
        '
        Me.BarButtonItem33.Caption = "Show All Records"
        Me.BarButtonItem33.Id = 60
        Me.BarButtonItem33.Name = "BarButtonItem33"
        '
        'BarButtonItem34
        '
        Me.BarButtonItem34.Caption = "Open Records Only"
        Me.BarButtonItem34.Id = 61
        Me.BarButtonItem34.Name = "BarButtonItem34"
        '
        'BarButtonItem35
        '
        Me.BarButtonItem35.Caption = "Closed Records Only"
        Me.BarButtonItem35.Id = 62
        Me.BarButtonItem35.Name = "BarButtonItem35"
        '
        'BarButtonItem36
        '
        Me.BarButtonItem36.Caption = "Set to Regenerate"
        Me.BarButtonItem36.Id = 63
        Me.BarButtonItem36.Name = "BarButtonItem36"
        '
        'RibbonPageGroup16
        '
        Me.RibbonPageGroup16.ItemLinks.Add(Me.BarSubItem4)
        Me.RibbonPageGroup16.Name = "RibbonPageGroup16"
        Me.RibbonPageGroup16.ShowCaptionButton = False
        Me.RibbonPageGroup16.Text = "Assignments"
        '
        'BarSubItem4
        '
        Me.BarSubItem4.Caption = "Assignment"
        Me.BarSubItem4.Id = 65
        Me.BarSubItem4.LargeImageIndex = 36
        Me.BarSubItem4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem37), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem38), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem39), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem40)})
        Me.BarSubItem4.Name = "BarSubItem4"
        '
        'BarButtonItem37
        '
        Me.BarButtonItem37.Caption = "Mechanics"
        Me.BarButtonItem37.Id = 64
        Me.BarButtonItem37.Name = "BarButtonItem37"
        '
        'BarButtonItem38
        '
        Me.BarButtonItem38.Caption = "Assets/Machines"
        Me.BarButtonItem38.Id = 66
        Me.BarButtonItem38.Name = "BarButtonItem38"
        '
        'BarButtonItem39
        '
        Me.BarButtonItem39.Caption = "Classifications"
        Me.BarButtonItem39.Id = 67
        Me.BarButtonItem39.Name = "BarButtonItem39"
        '
        'BarButtonItem40
        '
        Me.BarButtonItem40.Caption = "Locations"
        Me.BarButtonItem40.Id = 68
        Me.BarButtonItem40.Name = "BarButtonItem40"
        '
        'RibbonPage4
        '
        Me.RibbonPage4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup17})
        Me.RibbonPage4.Name = "RibbonPage4"
        Me.RibbonPage4.Text = "Instructions"
        '
        'RibbonPageGroup17
        '
        Me.RibbonPageGroup17.ItemLinks.Add(Me.BarButtonItem41)
        Me.RibbonPageGroup17.ItemLinks.Add(Me.BarButtonItem42)
        Me.RibbonPageGroup17.ItemLinks.Add(Me.BarButtonItem43)
        Me.RibbonPageGroup17.Name = "RibbonPageGroup17"
        Me.RibbonPageGroup17.ShowCaptionButton = False
        Me.RibbonPageGroup17.Text = "Add and Edit Instructions"
        '
        'BarButtonItem41
        '
        Me.BarButtonItem41.Caption = "Safety Instructions"
        Me.BarButtonItem41.Id = 69
        Me.BarButtonItem41.LargeImageIndex = 37
        Me.BarButtonItem41.Name = "BarButtonItem41"
        '
        'BarButtonItem42
        '
        Me.BarButtonItem42.Caption = "Recurring (PM) Instructions"
        Me.BarButtonItem42.Id = 70
        Me.BarButtonItem42.LargeImageIndex = 38
        Me.BarButtonItem42.Name = "BarButtonItem42"
        '
        'BarButtonItem43
        '
        Me.BarButtonItem43.Caption = "Work and Comments"
        Me.BarButtonItem43.Id = 71
        Me.BarButtonItem43.LargeImageIndex = 39
        Me.BarButtonItem43.Name = "BarButtonItem43"
        '
        'RibbonPage5
        '
        Me.RibbonPage5.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup18, Me.RibbonPageGroup19, Me.RibbonPageGroup20, Me.RibbonPageGroup21, Me.RibbonPageGroup22})
        Me.RibbonPage5.Name = "RibbonPage5"
        Me.RibbonPage5.Text = "Reports"
        '
        'RibbonPageGroup18
        '
        Me.RibbonPageGroup18.ItemLinks.Add(Me.BarSubItem5)
        Me.RibbonPageGroup18.Name = "RibbonPageGroup18"
        Me.RibbonPageGroup18.ShowCaptionButton = False
        Me.RibbonPageGroup18.Text = "Wizards"
        '
        'BarSubItem5
        '
        Me.BarSubItem5.Caption = "Main Wizards"
        Me.BarSubItem5.Id = 73
        Me.BarSubItem5.LargeImageIndex = 41
        Me.BarSubItem5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem44), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem45), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem46)})
        Me.BarSubItem5.Name = "BarSubItem5"
        '
        'BarButtonItem44
        '
        Me.BarButtonItem44.Caption = "Main Summary"
        Me.BarButtonItem44.Id = 75
        Me.BarButtonItem44.Name = "BarButtonItem44"
        '
        'BarButtonItem45
        '
        Me.BarButtonItem45.Caption = "Work Orders Costs"
        Me.BarButtonItem45.Id = 76
        Me.BarButtonItem45.Name = "BarButtonItem45"
        '
        'BarButtonItem46
        '
        Me.BarButtonItem46.Caption = "Down Time Wizard"
        Me.BarButtonItem46.Id = 77
        Me.BarButtonItem46.Name = "BarButtonItem46"
        '
        'RibbonPageGroup19
        '
        Me.RibbonPageGroup19.ItemLinks.Add(Me.BarSubItem6)
        Me.RibbonPageGroup19.Name = "RibbonPageGroup19"
        Me.RibbonPageGroup19.ShowCaptionButton = False
        Me.RibbonPageGroup19.Text = "Current"
        '
        'BarSubItem6
        '
        Me.BarSubItem6.Caption = "Current W.O."
        Me.BarSubItem6.Id = 74
        Me.BarSubItem6.LargeImageIndex = 42
        Me.BarSubItem6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem47), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem48), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem49)})
        Me.BarSubItem6.Name = "BarSubItem6"
        '
        'BarButtonItem47
        '
        Me.BarButtonItem47.Caption = "Work Order Details"
        Me.BarButtonItem47.Id = 78
        Me.BarButtonItem47.Name = "BarButtonItem47"
        '
        'BarButtonItem48
        '
        Me.BarButtonItem48.Caption = "Parts Inventory"
        Me.BarButtonItem48.Id = 79
        Me.BarButtonItem48.Name = "BarButtonItem48"
        '
        'BarButtonItem49
        '
        Me.BarButtonItem49.Caption = "Estimated Costs"
        Me.BarButtonItem49.Id = 80
        Me.BarButtonItem49.Name = "BarButtonItem49"
        '
        'RibbonPageGroup20
        '
        Me.RibbonPageGroup20.ItemLinks.Add(Me.BarSubItem7)
        Me.RibbonPageGroup20.ItemLinks.Add(Me.BarSubItem8)
        Me.RibbonPageGroup20.Name = "RibbonPageGroup20"
        Me.RibbonPageGroup20.ShowCaptionButton = False
        Me.RibbonPageGroup20.Text = "Completed"
        '
        'BarSubItem7
        '
        Me.BarSubItem7.Caption = "Completed WOs"
        Me.BarSubItem7.Id = 81
        Me.BarSubItem7.LargeImageIndex = 43
        Me.BarSubItem7.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem50), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem51)})
        Me.BarSubItem7.Name = "BarSubItem7"
        '
        'BarButtonItem50
        '
        Me.BarButtonItem50.Caption = "Completion Analysis"
        Me.BarButtonItem50.Id = 83
        Me.BarButtonItem50.Name = "BarButtonItem50"
        '
        'BarButtonItem51
        '
        Me.BarButtonItem51.Caption = "Repair Codes"
        Me.BarButtonItem51.Id = 84
        Me.BarButtonItem51.Name = "BarButtonItem51"
        '
        'BarSubItem8
        '
        Me.BarSubItem8.Caption = "Summary Reports"
        Me.BarSubItem8.Id = 82
        Me.BarSubItem8.LargeImageIndex = 44
        Me.BarSubItem8.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem52), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem53)})
        Me.BarSubItem8.Name = "BarSubItem8"
        '
        'BarButtonItem52
        '
        Me.BarButtonItem52.Caption = "Equipment Summary"
        Me.BarButtonItem52.Id = 85
        Me.BarButtonItem52.Name = "BarButtonItem52"
        '
        'BarButtonItem53
        '
        Me.BarButtonItem53.Caption = "Completion Summary"
        Me.BarButtonItem53.Id = 86
        Me.BarButtonItem53.Name = "BarButtonItem53"
        '
        'RibbonPageGroup21
        '
        Me.RibbonPageGroup21.ItemLinks.Add(Me.BarSubItem9)
        Me.RibbonPageGroup21.ItemLinks.Add(Me.BarSubItem10)
        Me.RibbonPageGroup21.Name = "RibbonPageGroup21"
        Me.RibbonPageGroup21.ShowCaptionButton = False
        Me.RibbonPageGroup21.Text = "Mechanics and Labor"
        '
        'BarSubItem9
        '
        Me.BarSubItem9.Caption = "Labor Resources"
        Me.BarSubItem9.Id = 88
        Me.BarSubItem9.LargeImageIndex = 4
        Me.BarSubItem9.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem54), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem55)})
    End Sub

End Class
