Partial Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Me.EmptySpaceItem1.Text = "EmptySpaceItem1"
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.lblLocation.Control = Me.cboLocation
        Me.lblLocation.CustomizationFormText = "Location"
        Me.lblLocation.Location = New System.Drawing.Point(0, 50)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(233, 26)
        Me.lblLocation.Text = "Location"
        Me.lblLocation.TextSize = New System.Drawing.Size(66, 13)
        Me.groupRecurrance.CustomizationFormText = "Work Order Recurrance"
        Me.groupRecurrance.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblFrequency, Me.lblRecurXX, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.EmptySpaceItem8, Me.EmptySpaceItem9})
        Me.groupRecurrance.Location = New System.Drawing.Point(329, 119)
        Me.groupRecurrance.Name = "groupRecurrance"
        Me.groupRecurrance.Size = New System.Drawing.Size(308, 115)
        Me.groupRecurrance.Text = "Work Order Recurrence"
        Me.lblFrequency.Control = Me.cboFrequency
        Me.lblFrequency.CustomizationFormText = "Frequency"
        Me.lblFrequency.Location = New System.Drawing.Point(0, 0)
        Me.lblFrequency.Name = "lblFrequency"
        Me.lblFrequency.Size = New System.Drawing.Size(239, 24)
        Me.lblFrequency.Text = "Frequency"
        Me.lblFrequency.TextSize = New System.Drawing.Size(66, 13)
        Me.lblRecurXX.Control = Me.txtRecurXX
        Me.lblRecurXX.CustomizationFormText = "XX Criteria"
        Me.lblRecurXX.Location = New System.Drawing.Point(0, 24)
        Me.lblRecurXX.Name = "lblRecurXX"
        Me.lblRecurXX.Size = New System.Drawing.Size(130, 24)
        Me.lblRecurXX.Text = "XX Criteria"
        Me.lblRecurXX.TextSize = New System.Drawing.Size(66, 13)
        Me.LayoutControlItem4.Control = Me.ckGenerateWhenDone
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(160, 24)
        Me.LayoutControlItem4.Text = "LayoutControlItem4"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        Me.LayoutControlItem5.Control = Me.ckGenerated
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(160, 48)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(124, 24)
        Me.LayoutControlItem5.Text = "LayoutControlItem5"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        Me.EmptySpaceItem8.AllowHotTrack = False
        Me.EmptySpaceItem8.CustomizationFormText = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Location = New System.Drawing.Point(130, 24)
        Me.EmptySpaceItem8.Name = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Size = New System.Drawing.Size(154, 24)
        Me.EmptySpaceItem8.Text = "EmptySpaceItem8"
        Me.EmptySpaceItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.EmptySpaceItem9.AllowHotTrack = False
        Me.EmptySpaceItem9.CustomizationFormText = "EmptySpaceItem9"
        Me.EmptySpaceItem9.Location = New System.Drawing.Point(239, 0)
        Me.EmptySpaceItem9.Name = "EmptySpaceItem9"
        Me.EmptySpaceItem9.Size = New System.Drawing.Size(45, 24)
        Me.EmptySpaceItem9.Text = "EmptySpaceItem9"
        Me.EmptySpaceItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.groupRequester.CustomizationFormText = "Work Requested By"
        Me.groupRequester.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblRequester, Me.lblRequesterEmail, Me.lblRequesterPhone, Me.LayoutControlItem6, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.EmptySpaceItem6})
        Me.groupRequester.Location = New System.Drawing.Point(637, 119)
        Me.groupRequester.Name = "groupRequester"
        Me.groupRequester.Size = New System.Drawing.Size(345, 119)
        Me.groupRequester.Text = "Work Requested By"
        Me.lblRequester.Control = Me.txtRequesterName
        Me.lblRequester.CustomizationFormText = "Requester"
        Me.lblRequester.Location = New System.Drawing.Point(0, 0)
        Me.lblRequester.Name = "lblRequester"
        Me.lblRequester.Size = New System.Drawing.Size(248, 24)
        Me.lblRequester.Text = "Requester"
        Me.lblRequester.TextSize = New System.Drawing.Size(66, 13)
        Me.lblRequesterEmail.Control = Me.txtRequestMail
        Me.lblRequesterEmail.CustomizationFormText = "Email"
        Me.lblRequesterEmail.Location = New System.Drawing.Point(0, 24)
        Me.lblRequesterEmail.Name = "lblRequesterEmail"
        Me.lblRequesterEmail.Size = New System.Drawing.Size(248, 28)
        Me.lblRequesterEmail.Text = "Email"
        Me.lblRequesterEmail.TextSize = New System.Drawing.Size(66, 13)
        Me.lblRequesterPhone.Control = Me.txtRequesterPhone
        Me.lblRequesterPhone.CustomizationFormText = "Phone"
        Me.lblRequesterPhone.Location = New System.Drawing.Point(0, 52)
        Me.lblRequesterPhone.Name = "lblRequesterPhone"
        Me.lblRequesterPhone.Size = New System.Drawing.Size(166, 24)
        Me.lblRequesterPhone.Text = "Phone"
        Me.lblRequesterPhone.TextSize = New System.Drawing.Size(66, 13)
        Me.LayoutControlItem6.Control = Me.ckSendNotice
        Me.LayoutControlItem6.CustomizationFormText = "LayoutControlItem6"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(166, 52)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(155, 24)
        Me.LayoutControlItem6.Text = "LayoutControlItem6"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextToControlDistance = 0
        Me.LayoutControlItem6.TextVisible = False
        Me.LayoutControlItem8.Control = Me.btnRequester
        Me.LayoutControlItem8.CustomizationFormText = "LayoutControlItem8"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(263, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(58, 26)
        Me.LayoutControlItem8.Text = "LayoutControlItem8"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextToControlDistance = 0
        Me.LayoutControlItem8.TextVisible = False
        Me.LayoutControlItem9.Control = Me.btnMailRequester
        Me.LayoutControlItem9.CustomizationFormText = "LayoutControlItem9"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(263, 26)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(58, 26)
        Me.LayoutControlItem9.Text = "LayoutControlItem9"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextToControlDistance = 0
        Me.LayoutControlItem9.TextVisible = False
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.CustomizationFormText = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(248, 0)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(15, 52)
        Me.EmptySpaceItem6.Text = "EmptySpaceItem6"
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.groupWOSettings.CustomizationFormText = "Work Order Settings"
        Me.groupWOSettings.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblTaskType, Me.lblPriority, Me.lblEstMins, Me.LayoutControlItem3, Me.EmptySpaceItem2, Me.EmptySpaceItem3, Me.LayoutControlItem15, Me.EmptySpaceItem4, Me.EmptySpaceItem5})
        Me.groupWOSettings.Location = New System.Drawing.Point(637, 0)
        Me.groupWOSettings.Name = "groupWOSettings"
        Me.groupWOSettings.Size = New System.Drawing.Size(345, 119)
        Me.groupWOSettings.Text = "Work Order Settings"
        Me.lblTaskType.Control = Me.cboTaskType
        Me.lblTaskType.CustomizationFormText = "Task Type"
        Me.lblTaskType.Location = New System.Drawing.Point(0, 0)
        Me.lblTaskType.Name = "lblTaskType"
        Me.lblTaskType.Size = New System.Drawing.Size(228, 24)
        Me.lblTaskType.Text = "Task Type"
        Me.lblTaskType.TextSize = New System.Drawing.Size(66, 13)
        Me.lblPriority.Control = Me.cboPriority
        Me.lblPriority.CustomizationFormText = "Priority"
        Me.lblPriority.Location = New System.Drawing.Point(0, 24)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(227, 24)
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.TextSize = New System.Drawing.Size(66, 13)
        Me.lblEstMins.Control = Me.cboEstTimeMinutes
        Me.lblEstMins.CustomizationFormText = "Mins"
        Me.lblEstMins.Location = New System.Drawing.Point(196, 48)
        Me.lblEstMins.Name = "lblEstMins"
        Me.lblEstMins.Size = New System.Drawing.Size(114, 28)
        Me.lblEstMins.Text = "Mins"
        Me.lblEstMins.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lblEstMins.TextLocation = DevExpress.Utils.Locations.Left
        Me.lblEstMins.TextSize = New System.Drawing.Size(50, 20)
        Me.lblEstMins.TextToControlDistance = 5
        Me.LayoutControlItem3.Control = Me.LabelControl1
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(106, 28)
        Me.LayoutControlItem3.Text = "LayoutControlItem3"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(227, 24)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(94, 24)
        Me.EmptySpaceItem2.Text = "EmptySpaceItem2"
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(310, 48)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(11, 28)
        Me.EmptySpaceItem3.Text = "EmptySpaceItem3"
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.Control = Me.cboEstTimeHours
        Me.LayoutControlItem15.CustomizationFormText = "Hrs"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(106, 48)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem15.Text = "Hrs"
        Me.LayoutControlItem15.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem15.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(16, 13)
        Me.LayoutControlItem15.TextToControlDistance = 5
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.CustomizationFormText = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(185, 48)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(11, 28)
        Me.EmptySpaceItem4.Text = "EmptySpaceItem4"
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.CustomizationFormText = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(228, 0)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(93, 24)
        Me.EmptySpaceItem5.Text = "EmptySpaceItem5"
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.groupAssets.CustomizationFormText = "Asset Assignments"
        Me.groupAssets.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem11, Me.LayoutControlItem7, Me.LayoutControlItem44, Me.LayoutControlItem45, Me.LayoutControlItem46, Me.EmptySpaceItem20, Me.lblPrimaryAsset, Me.EmptySpaceItem24})
        Me.groupAssets.Location = New System.Drawing.Point(0, 234)
        Me.groupAssets.Name = "groupAssets"
        Me.groupAssets.Size = New System.Drawing.Size(637, 223)
        Me.groupAssets.Text = "Asset Assignments"
        Me.LayoutControlItem11.Control = Me.dataWOAssets
        Me.LayoutControlItem11.CustomizationFormText = "LayoutControlItem11"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 130)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(262, 26)
        Me.LayoutControlItem11.Text = "LayoutControlItem11"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextToControlDistance = 0
        Me.LayoutControlItem11.TextVisible = False
        Me.LayoutControlItem7.Control = Me.GridControl1
        Me.LayoutControlItem7.CustomizationFormText = "LayoutControlItem7"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(613, 130)
        Me.LayoutControlItem7.Text = "LayoutControlItem7"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextToControlDistance = 0
        Me.LayoutControlItem7.TextVisible = False
        Me.LayoutControlItem44.Control = Me.btnSetPrimaryAsset
        Me.LayoutControlItem44.CustomizationFormText = "LayoutControlItem44"
        Me.LayoutControlItem44.Location = New System.Drawing.Point(504, 130)
        Me.LayoutControlItem44.Name = "LayoutControlItem44"
        Me.LayoutControlItem44.Size = New System.Drawing.Size(109, 26)
        Me.LayoutControlItem44.Text = "LayoutControlItem44"
        Me.LayoutControlItem44.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem44.TextToControlDistance = 0
        Me.LayoutControlItem44.TextVisible = False
        Me.LayoutControlItem45.Control = Me.btnViewAsset
        Me.LayoutControlItem45.CustomizationFormText = "LayoutControlItem45"
        Me.LayoutControlItem45.Location = New System.Drawing.Point(425, 130)
        Me.LayoutControlItem45.Name = "LayoutControlItem45"
        Me.LayoutControlItem45.Size = New System.Drawing.Size(79, 26)
        Me.LayoutControlItem45.Text = "LayoutControlItem45"
        Me.LayoutControlItem45.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem45.TextToControlDistance = 0
        Me.LayoutControlItem45.TextVisible = False
        Me.LayoutControlItem46.Control = Me.btnAssetAutoSubject
        Me.LayoutControlItem46.CustomizationFormText = "LayoutControlItem46"
        Me.LayoutControlItem46.Location = New System.Drawing.Point(342, 130)
        Me.LayoutControlItem46.Name = "LayoutControlItem46"
        Me.LayoutControlItem46.Size = New System.Drawing.Size(83, 26)
        Me.LayoutControlItem46.Text = "LayoutControlItem46"
        Me.LayoutControlItem46.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem46.TextToControlDistance = 0
        Me.LayoutControlItem46.TextVisible = False
        Me.EmptySpaceItem20.AllowHotTrack = False
        Me.EmptySpaceItem20.CustomizationFormText = "EmptySpaceItem20"
        Me.EmptySpaceItem20.Location = New System.Drawing.Point(262, 130)
        Me.EmptySpaceItem20.Name = "EmptySpaceItem20"
        Me.EmptySpaceItem20.Size = New System.Drawing.Size(80, 26)
        Me.EmptySpaceItem20.Text = "EmptySpaceItem20"
        Me.EmptySpaceItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.lblPrimaryAsset.Control = Me.txtPrimaryAsset
        Me.lblPrimaryAsset.CustomizationFormText = "LayoutControlItem58"
        Me.lblPrimaryAsset.Location = New System.Drawing.Point(0, 156)
        Me.lblPrimaryAsset.Name = "lblPrimaryAsset"
        Me.lblPrimaryAsset.Size = New System.Drawing.Size(312, 24)
        Me.lblPrimaryAsset.Text = "Primary Asset"
        Me.lblPrimaryAsset.TextSize = New System.Drawing.Size(66, 13)
        Me.EmptySpaceItem24.AllowHotTrack = False
        Me.EmptySpaceItem24.CustomizationFormText = "EmptySpaceItem24"
        Me.EmptySpaceItem24.Location = New System.Drawing.Point(312, 156)
        Me.EmptySpaceItem24.Name = "EmptySpaceItem24"
        Me.EmptySpaceItem24.Size = New System.Drawing.Size(301, 24)
        Me.EmptySpaceItem24.Text = "EmptySpaceItem24"
        Me.EmptySpaceItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.groupAssignments.CustomizationFormText = "Primary Work Assignments"
        Me.groupAssignments.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblAssign1, Me.lblAssign2, Me.lblAssign3, Me.lbiManger, Me.LayoutControlItem10, Me.LayoutControlItem12, Me.LayoutControlItem13, Me.LayoutControlItem14})
        Me.groupAssignments.Location = New System.Drawing.Point(637, 238)
        Me.groupAssignments.Name = "groupAssignments"
        Me.groupAssignments.Size = New System.Drawing.Size(345, 219)
        Me.groupAssignments.Text = "Primary Work Assignments"
        Me.lblAssign1.Control = Me.txtAssign1
        Me.lblAssign1.CustomizationFormText = "Assignment 1"
        Me.lblAssign1.Location = New System.Drawing.Point(0, 0)
        Me.lblAssign1.Name = "lblAssign1"
        Me.lblAssign1.Size = New System.Drawing.Size(263, 26)
        Me.lblAssign1.Text = "Assignment 1"
        Me.lblAssign1.TextSize = New System.Drawing.Size(66, 13)
        Me.lblAssign2.Control = Me.txtAssign2
        Me.lblAssign2.CustomizationFormText = "Assignment 2"
        Me.lblAssign2.Location = New System.Drawing.Point(0, 26)
        Me.lblAssign2.Name = "lblAssign2"
        Me.lblAssign2.Size = New System.Drawing.Size(263, 26)
        Me.lblAssign2.Text = "Assignment 2"
        Me.lblAssign2.TextSize = New System.Drawing.Size(66, 13)
        Me.lblAssign3.Control = Me.txtAssign3
        Me.lblAssign3.CustomizationFormText = "Assignment 3"
        Me.lblAssign3.Location = New System.Drawing.Point(0, 52)
        Me.lblAssign3.Name = "lblAssign3"
        Me.lblAssign3.Size = New System.Drawing.Size(263, 26)
        Me.lblAssign3.Text = "Assignment 3"
        Me.lblAssign3.TextSize = New System.Drawing.Size(66, 13)
        Me.lbiManger.Control = Me.txtManager
        Me.lbiManger.CustomizationFormText = "Manager"
        Me.lbiManger.Location = New System.Drawing.Point(0, 78)
        Me.lbiManger.Name = "lbiManger"
        Me.lbiManger.Size = New System.Drawing.Size(263, 98)
        Me.lbiManger.Text = "Manager"
        Me.lbiManger.TextSize = New System.Drawing.Size(66, 13)
        Me.LayoutControlItem10.Control = Me.btnAssign1
        Me.LayoutControlItem10.CustomizationFormText = "LayoutControlItem10"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(263, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(58, 26)
        Me.LayoutControlItem10.Text = "LayoutControlItem10"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextToControlDistance = 0
        Me.LayoutControlItem10.TextVisible = False
        Me.LayoutControlItem12.Control = Me.btnAssign2
        Me.LayoutControlItem12.CustomizationFormText = "LayoutControlItem12"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(263, 26)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(58, 26)
        Me.LayoutControlItem12.Text = "LayoutControlItem12"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextToControlDistance = 0
        Me.LayoutControlItem12.TextVisible = False
        Me.LayoutControlItem13.Control = Me.btnAssign3
        Me.LayoutControlItem13.CustomizationFormText = "LayoutControlItem13"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(263, 52)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(58, 26)
        Me.LayoutControlItem13.Text = "LayoutControlItem13"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextToControlDistance = 0
        Me.LayoutControlItem13.TextVisible = False
        Me.LayoutControlItem14.Control = Me.btnManager
        Me.LayoutControlItem14.CustomizationFormText = "LayoutControlItem14"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(263, 78)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(58, 98)
        Me.LayoutControlItem14.Text = "LayoutControlItem14"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextToControlDistance = 0
        Me.LayoutControlItem14.TextVisible = False
        Me.groupScheduling.CustomizationFormText = "Work Order Scheduling"
        Me.groupScheduling.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblDateCreated, Me.lbldateStart, Me.lblStartTime, Me.lblDateEnd, Me.lblEndTime})
        Me.groupScheduling.Location = New System.Drawing.Point(0, 119)
        Me.groupScheduling.Name = "groupScheduling"
        Me.groupScheduling.Size = New System.Drawing.Size(329, 115)
        Me.groupScheduling.Text = "Work Order Scheduling"
        Me.lblDateCreated.Control = Me.txtDateCreated
        Me.lblDateCreated.CustomizationFormText = "Created"
        Me.lblDateCreated.Location = New System.Drawing.Point(0, 0)
        Me.lblDateCreated.Name = "lblDateCreated"
        Me.lblDateCreated.Size = New System.Drawing.Size(305, 24)
        Me.lblDateCreated.Text = "Created"
        Me.lblDateCreated.TextSize = New System.Drawing.Size(66, 13)
        Me.lbldateStart.Control = Me.dateStart
        Me.lbldateStart.CustomizationFormText = "Start Date"
        Me.lbldateStart.Location = New System.Drawing.Point(0, 24)
        Me.lbldateStart.Name = "lbldateStart"
        Me.lbldateStart.Size = New System.Drawing.Size(151, 24)
        Me.lbldateStart.Text = "Start Date"
        Me.lbldateStart.TextSize = New System.Drawing.Size(66, 13)
        Me.lblStartTime.Control = Me.cboStartTime
        Me.lblStartTime.CustomizationFormText = "Start Time"
        Me.lblStartTime.Location = New System.Drawing.Point(151, 24)
        Me.lblStartTime.Name = "lblStartTime"
        Me.lblStartTime.Size = New System.Drawing.Size(154, 24)
        Me.lblStartTime.Text = "Start Time"
        Me.lblStartTime.TextSize = New System.Drawing.Size(66, 13)
        Me.lblDateEnd.Control = Me.dateEnd
        Me.lblDateEnd.CustomizationFormText = "End Date"
        Me.lblDateEnd.Location = New System.Drawing.Point(0, 48)
        Me.lblDateEnd.Name = "lblDateEnd"
        Me.lblDateEnd.Size = New System.Drawing.Size(151, 24)
        Me.lblDateEnd.Text = "End Date"
        Me.lblDateEnd.TextSize = New System.Drawing.Size(66, 13)
        Me.lblEndTime.Control = Me.cboEndTime
        Me.lblEndTime.CustomizationFormText = "End Time"
        Me.lblEndTime.Location = New System.Drawing.Point(151, 48)
        Me.lblEndTime.Name = "lblEndTime"
        Me.lblEndTime.Size = New System.Drawing.Size(154, 24)
        Me.lblEndTime.Text = "End Time"
        Me.lblEndTime.TextSize = New System.Drawing.Size(66, 13)
        Me.pageOptions.Controls.Add(Me.LayoutControl2)
        Me.pageOptions.Name = "pageOptions"
        Me.pageOptions.Size = New System.Drawing.Size(1002, 477)
        Me.pageOptions.Text = "Options"
        Me.LayoutControl2.Controls.Add(Me.dataVendors)
        Me.LayoutControl2.Controls.Add(Me.gridVendors)
        Me.LayoutControl2.Controls.Add(Me.btnTimeTracker)
        Me.LayoutControl2.Controls.Add(Me.btnEmailList)
        Me.LayoutControl2.Controls.Add(Me.cboProject)
        Me.LayoutControl2.Controls.Add(Me.btnSetVendor)
        Me.LayoutControl2.Controls.Add(Me.txtContractor)
        Me.LayoutControl2.Controls.Add(Me.btnOpenLink)
        Me.LayoutControl2.Controls.Add(Me.btnEditLink)
        Me.LayoutControl2.Controls.Add(Me.btnWOParts)
        Me.LayoutControl2.Controls.Add(Me.dataAttachments)
        Me.LayoutControl2.Controls.Add(Me.btnLaborResources)
        Me.LayoutControl2.Controls.Add(Me.txtValue2)
        Me.LayoutControl2.Controls.Add(Me.txtCaption2)
        Me.LayoutControl2.Controls.Add(Me.txtValue1)
        Me.LayoutControl2.Controls.Add(Me.txtCaption1)
        Me.LayoutControl2.Controls.Add(Me.btnRepairCode)
        Me.LayoutControl2.Controls.Add(Me.btnJoinGroup)
        Me.LayoutControl2.Controls.Add(Me.btnGetSchedule)
        Me.LayoutControl2.Controls.Add(Me.txtPMGroup)
        Me.LayoutControl2.Controls.Add(Me.txtRepairCode)
        Me.LayoutControl2.Controls.Add(Me.ckEmailSent)
        Me.LayoutControl2.Controls.Add(Me.ckUseAutoEmail)
        Me.LayoutControl2.Controls.Add(Me.btnPerformAudit)
        Me.LayoutControl2.Controls.Add(Me.btnSelectAudit)
        Me.LayoutControl2.Controls.Add(Me.btnClearAudit)
        Me.LayoutControl2.Controls.Add(Me.btnProject)
        Me.LayoutControl2.Controls.Add(Me.btnAccount)
        Me.LayoutControl2.Controls.Add(Me.btnClassification)
        Me.LayoutControl2.Controls.Add(Me.ckPMGroupMember)
        Me.LayoutControl2.Controls.Add(Me.txtAuditGroup)
        Me.LayoutControl2.Controls.Add(Me.GridControl2)
        Me.LayoutControl2.Controls.Add(Me.cboClassification)
        Me.LayoutControl2.Controls.Add(Me.cboAccount)
        Me.LayoutControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl2.Name = "LayoutControl2"
        Me.LayoutControl2.Root = Me.LayoutControlGroup2
        Me.LayoutControl2.Size = New System.Drawing.Size(1002, 477)
        Me.LayoutControl2.TabIndex = 0
        Me.LayoutControl2.Text = "LayoutControl2"
        Me.dataVendors.DataSource = Me.bsWOVendors
        Me.dataVendors.Location = New System.Drawing.Point(236, 395)
        Me.dataVendors.Name = "dataVendors"
        Me.dataVendors.Size = New System.Drawing.Size(248, 19)
        Me.dataVendors.StyleController = Me.LayoutControl2
        Me.dataVendors.TabIndex = 34
        Me.dataVendors.Text = "DataNavigator1"
        Me.bsWOVendors.DataMember = "WOVendors"
        Me.bsWOVendors.DataSource = Me.SyraTia
        Me.gridVendors.DataSource = Me.bsWOVendors
        Me.gridVendors.Location = New System.Drawing.Point(236, 289)
        Me.gridVendors.MainView = Me.GridView5
        Me.gridVendors.MenuManager = Me.RibbonControl1
        Me.gridVendors.Name = "gridVendors"
        Me.gridVendors.Size = New System.Drawing.Size(551, 102)
    End Sub

End Class
