Partial Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim ToolTipTitleItem214 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem214 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip214 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem215 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem215 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip215 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem216 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem216 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip216 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem217 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem217 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip217 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem218 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem218 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip218 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem219 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem219 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip219 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem220 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem220 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip220 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem221 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem221 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip221 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem222 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem222 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip222 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem223 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem223 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip223 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem224 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem224 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip224 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem225 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem225 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip225 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem226 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem226 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip226 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem227 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem227 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip227 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem228 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem228 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip228 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem229 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem229 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip229 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem230 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem230 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip230 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem231 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem231 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip231 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem232 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem232 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip232 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem233 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem233 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip233 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem234 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem234 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip234 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem235 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem235 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip235 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem236 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem236 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip236 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem237 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem237 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip237 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem238 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem238 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip238 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem239 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem239 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip239 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem240 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem240 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip240 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem241 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem241 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip241 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem242 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem242 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip242 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem243 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem243 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip243 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem244 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem244 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip244 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem245 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem245 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip245 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem246 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem246 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip246 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem247 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem247 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip247 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem248 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem248 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip248 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem249 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem249 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip249 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem250 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem250 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip250 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem251 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem251 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip251 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim _CLSID As System.Guid
        Dim links15() As DevExpress.XtraBars.LinkPersistInfo
        '
        'rbGenerateClasses
        '
        CType(Me.rbGenerateClasses, DevExpress.XtraBars.BarItem).Name = "rbGenerateClasses"
        '
        'rbGenerateLocation
        '
        Me.rbGenerateLocation.Caption = "Generate by Location"
        _CLSID = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.rbGenerateLocation.CategoryGuid = _CLSID
        CType(Me.rbGenerateLocation, DevExpress.XtraBars.BarItem).Id = 9
        Me.rbGenerateLocation.ImageIndex = 5
        CType(Me.rbGenerateLocation, DevExpress.XtraBars.BarItem).Name = "rbGenerateLocation"
        '
        'rbWorkParts
        '
        Me.rbWorkParts.Caption = "Materials"
        _CLSID = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.rbWorkParts.CategoryGuid = _CLSID
        CType(Me.rbWorkParts, DevExpress.XtraBars.BarItem).Id = 10
        Me.rbWorkParts.ImageIndex = 17
        CType(Me.rbWorkParts, DevExpress.XtraBars.BarItem).ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.M Or System.Windows.Forms.Keys.Control)
        Me.rbWorkParts.LargeImageIndex = 5
        CType(Me.rbWorkParts, DevExpress.XtraBars.BarItem).Name = "rbWorkParts"
        ToolTipTitleItem214.Text = "Materials (Ctrl+M)"
        ToolTipItem214.LeftIndent = 6
        ToolTipItem214.Text = "Allows you to assign and track inventory items needed and used for the work order" & _
    " completion"
        SuperToolTip214.Items.Add(ToolTipTitleItem214)
        SuperToolTip214.Items.Add(ToolTipItem214)
        Me.rbWorkParts.SuperTip = SuperToolTip214
        '
        'rbWorkLabor
        '
        Me.rbWorkLabor.Caption = "Work Labor"
        _CLSID = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.rbWorkLabor.CategoryGuid = _CLSID
        CType(Me.rbWorkLabor, DevExpress.XtraBars.BarItem).Id = 11
        Me.rbWorkLabor.ImageIndex = 27
        CType(Me.rbWorkLabor, DevExpress.XtraBars.BarItem).ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.L Or System.Windows.Forms.Keys.Control)
        Me.rbWorkLabor.LargeImageIndex = 4
        CType(Me.rbWorkLabor, DevExpress.XtraBars.BarItem).Name = "rbWorkLabor"
        ToolTipTitleItem215.Text = "Work Labor"
        ToolTipItem215.LeftIndent = 6
        ToolTipItem215.Text = "Allows you to assign mechanics’  estimated and actual times needed in the work or" & _
    "der completion."
        SuperToolTip215.Items.Add(ToolTipTitleItem215)
        SuperToolTip215.Items.Add(ToolTipItem215)
        Me.rbWorkLabor.SuperTip = SuperToolTip215
        '
        'rmRecur
        '
        CType(Me.rmRecur, DevExpress.XtraBars.BarItem).Caption = "Recur"
        _CLSID = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.rmRecur.CategoryGuid = _CLSID
        CType(Me.rmRecur, DevExpress.XtraBars.BarItem).Id = 12
        CType(Me.rmRecur, DevExpress.XtraBars.BarItem).ImageIndex = 37
        CType(Me.rmRecur, DevExpress.XtraBars.BarItem).LargeImageIndex = 3
        links15 = New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRecurMeter, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbAddToCurrent, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRecurChangeGenerated, DevExpress.XtraBars.BarItem))}
        Me.rmRecur.LinksPersistInfo.AddRange(links15)
        Me.rmRecur.MenuCaption = "Recur"
        CType(Me.rmRecur, DevExpress.XtraBars.BarItem).Name = "rmRecur"
        ToolTipTitleItem216.Text = "Recur"
        ToolTipItem216.LeftIndent = 6
        ToolTipItem216.Text = "Provides options for recurring work order types"
        SuperToolTip216.Items.Add(ToolTipTitleItem216)
        SuperToolTip216.Items.Add(ToolTipItem216)
        CType(Me.rmRecur, DevExpress.XtraBars.BarItem).SuperTip = SuperToolTip216
        '
        'rbRecurMeter
        '
        Me.rbRecurMeter.Caption = "Set Next Meter"
        _CLSID = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.rbRecurMeter.CategoryGuid = _CLSID
        CType(Me.rbRecurMeter, DevExpress.XtraBars.BarItem).Id = 13
        Me.rbRecurMeter.ImageIndex = 7
        CType(Me.rbRecurMeter, DevExpress.XtraBars.BarItem).Name = "rbRecurMeter"
        '
        'rbAddToCurrent
        '
        CType(Me.rbAddToCurrent, DevExpress.XtraBars.BarItem).Caption = "Add XX Criteria to Current Meter when Done"
        _CLSID = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbAddToCurrent.CategoryGuid = _CLSID
        Me.rbAddToCurrent.Checked = True
        CType(Me.rbAddToCurrent, DevExpress.XtraBars.BarItem).Id = 140
        CType(Me.rbAddToCurrent, DevExpress.XtraBars.BarItem).ImageIndex = 7
        CType(Me.rbAddToCurrent, DevExpress.XtraBars.BarItem).ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.M Or System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift)
        CType(Me.rbAddToCurrent, DevExpress.XtraBars.BarItem).Name = "rbAddToCurrent"
        '
        'rbRecurChangeGenerated
        '
        Me.rbRecurChangeGenerated.Caption = "Change 'Do Not Generate' Flag"
        _CLSID = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.rbRecurChangeGenerated.CategoryGuid = _CLSID
        CType(Me.rbRecurChangeGenerated, DevExpress.XtraBars.BarItem).Id = 14
        Me.rbRecurChangeGenerated.ImageIndex = 6
        CType(Me.rbRecurChangeGenerated, DevExpress.XtraBars.BarItem).Name = "rbRecurChangeGenerated"
        '
        'BarCurrentRecord
        '
        CType(Me.BarCurrentRecord, DevExpress.XtraBars.BarItem).Caption = "No Current Record"
        _CLSID = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.BarCurrentRecord.CategoryGuid = _CLSID
        CType(Me.BarCurrentRecord, DevExpress.XtraBars.BarItem).Id = 15
        CType(Me.BarCurrentRecord, DevExpress.XtraBars.BarItem).Name = "BarCurrentRecord"
        Me.BarCurrentRecord.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'rbRefresh
        '
        Me.rbRefresh.Caption = "Refresh"
        CType(Me.rbRefresh, DevExpress.XtraBars.BarItem).Id = 27
        Me.rbRefresh.ImageIndex = 36
        CType(Me.rbRefresh, DevExpress.XtraBars.BarItem).ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F5)
        Me.rbRefresh.LargeImageIndex = 15
        CType(Me.rbRefresh, DevExpress.XtraBars.BarItem).Name = "rbRefresh"
        ToolTipTitleItem217.Text = "Refresh  (F5)"
        ToolTipItem217.LeftIndent = 6
        ToolTipItem217.Text = "Re-reads the databases and applies new or changed information"
        SuperToolTip217.Items.Add(ToolTipTitleItem217)
        SuperToolTip217.Items.Add(ToolTipItem217)
        Me.rbRefresh.SuperTip = SuperToolTip217
        '
        'rbDBMoveFirst
        '
        Me.rbDBMoveFirst.Caption = "Move First"
        CType(Me.rbDBMoveFirst, DevExpress.XtraBars.BarItem).Id = 29
        Me.rbDBMoveFirst.ImageIndex = 13
        CType(Me.rbDBMoveFirst, DevExpress.XtraBars.BarItem).ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F11 Or System.Windows.Forms.Keys.Shift)
        CType(Me.rbDBMoveFirst, DevExpress.XtraBars.BarItem).Name = "rbDBMoveFirst"
        ToolTipTitleItem218.Text = "Move First"
        ToolTipItem218.LeftIndent = 6
        ToolTipItem218.Text = "Moves to the first record"
        SuperToolTip218.Items.Add(ToolTipTitleItem218)
        SuperToolTip218.Items.Add(ToolTipItem218)
        Me.rbDBMoveFirst.SuperTip = SuperToolTip218
        '
        'rbDBMovePrevious
        '
        Me.rbDBMovePrevious.Caption = "Move Previous"
        CType(Me.rbDBMovePrevious, DevExpress.XtraBars.BarItem).Id = 30
        Me.rbDBMovePrevious.ImageIndex = 14
        CType(Me.rbDBMovePrevious, DevExpress.XtraBars.BarItem).ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F11)
        CType(Me.rbDBMovePrevious, DevExpress.XtraBars.BarItem).Name = "rbDBMovePrevious"
        ToolTipTitleItem219.Text = "Move previous"
        ToolTipItem219.LeftIndent = 6
        ToolTipItem219.Text = "Moves to the previous record"
        SuperToolTip219.Items.Add(ToolTipTitleItem219)
        SuperToolTip219.Items.Add(ToolTipItem219)
        Me.rbDBMovePrevious.SuperTip = SuperToolTip219
        '
        'rbDBMoveNext
        '
        Me.rbDBMoveNext.Caption = "Move Next"
        CType(Me.rbDBMoveNext, DevExpress.XtraBars.BarItem).Id = 31
        Me.rbDBMoveNext.ImageIndex = 15
        CType(Me.rbDBMoveNext, DevExpress.XtraBars.BarItem).ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F12)
        CType(Me.rbDBMoveNext, DevExpress.XtraBars.BarItem).Name = "rbDBMoveNext"
        ToolTipTitleItem220.Text = "Move Next"
        ToolTipItem220.LeftIndent = 6
        ToolTipItem220.Text = "Moves to the next record"
        SuperToolTip220.Items.Add(ToolTipTitleItem220)
        SuperToolTip220.Items.Add(ToolTipItem220)
        Me.rbDBMoveNext.SuperTip = SuperToolTip220
        '
        'rbDBMoveLast
        '
        Me.rbDBMoveLast.Caption = "Move Last"
        CType(Me.rbDBMoveLast, DevExpress.XtraBars.BarItem).Id = 32
        Me.rbDBMoveLast.ImageIndex = 16
        CType(Me.rbDBMoveLast, DevExpress.XtraBars.BarItem).ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F12 Or System.Windows.Forms.Keys.Shift)
        CType(Me.rbDBMoveLast, DevExpress.XtraBars.BarItem).Name = "rbDBMoveLast"
        ToolTipTitleItem221.Text = "Move last"
        ToolTipItem221.LeftIndent = 6
        ToolTipItem221.Text = "Moves to the last record"
        SuperToolTip221.Items.Add(ToolTipTitleItem221)
        SuperToolTip221.Items.Add(ToolTipItem221)
        Me.rbDBMoveLast.SuperTip = SuperToolTip221
        '
        'rbDBAddNew
        '
        Me.rbDBAddNew.Caption = "Add Record"
        CType(Me.rbDBAddNew, DevExpress.XtraBars.BarItem).Id = 33
        Me.rbDBAddNew.ImageIndex = 9
        CType(Me.rbDBAddNew, DevExpress.XtraBars.BarItem).ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.N Or System.Windows.Forms.Keys.Control)
        CType(Me.rbDBAddNew, DevExpress.XtraBars.BarItem).Name = "rbDBAddNew"
        ToolTipTitleItem222.Text = "Add  New Record   (Ctrl+N)"
        ToolTipItem222.LeftIndent = 6
        ToolTipItem222.Text = "Inserts a new record"
        SuperToolTip222.Items.Add(ToolTipTitleItem222)
        SuperToolTip222.Items.Add(ToolTipItem222)
        Me.rbDBAddNew.SuperTip = SuperToolTip222
        '
        'rbDBDeleteRecord
        '
        Me.rbDBDeleteRecord.Caption = "Delete Record"
        CType(Me.rbDBDeleteRecord, DevExpress.XtraBars.BarItem).Id = 34
        Me.rbDBDeleteRecord.ImageIndex = 10
        CType(Me.rbDBDeleteRecord, DevExpress.XtraBars.BarItem).Name = "rbDBDeleteRecord"
        ToolTipTitleItem223.Text = "Delete Record"
        ToolTipItem223.LeftIndent = 6
        ToolTipItem223.Text = "Removes the current record"
        SuperToolTip223.Items.Add(ToolTipTitleItem223)
        SuperToolTip223.Items.Add(ToolTipItem223)
        Me.rbDBDeleteRecord.SuperTip = SuperToolTip223
        '
        'rbDBPostChanges
        '
        Me.rbDBPostChanges.Caption = "Post (Save Changes)"
        CType(Me.rbDBPostChanges, DevExpress.XtraBars.BarItem).Id = 35
        Me.rbDBPostChanges.ImageIndex = 11
        CType(Me.rbDBPostChanges, DevExpress.XtraBars.BarItem).Name = "rbDBPostChanges"
        ToolTipTitleItem224.Text = "Post Changes "
        ToolTipItem224.LeftIndent = 6
        ToolTipItem224.Text = "Saves any recent changes back to the database"
        SuperToolTip224.Items.Add(ToolTipTitleItem224)
        SuperToolTip224.Items.Add(ToolTipItem224)
        Me.rbDBPostChanges.SuperTip = SuperToolTip224
        '
        'rbDBCancelEdit
        '
        Me.rbDBCancelEdit.Caption = "Cancel Edits"
        CType(Me.rbDBCancelEdit, DevExpress.XtraBars.BarItem).Id = 36
        Me.rbDBCancelEdit.ImageIndex = 12
        CType(Me.rbDBCancelEdit, DevExpress.XtraBars.BarItem).Name = "rbDBCancelEdit"
        ToolTipTitleItem225.Text = "Cancel Edits"
        ToolTipItem225.LeftIndent = 6
        ToolTipItem225.Text = "Cancels any editing and restores to after the last save. "
        SuperToolTip225.Items.Add(ToolTipTitleItem225)
        SuperToolTip225.Items.Add(ToolTipItem225)
        Me.rbDBCancelEdit.SuperTip = SuperToolTip225
        '
        'BarRecordxOfx
        '
        CType(Me.BarRecordxOfx, DevExpress.XtraBars.BarItem).Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        CType(Me.BarRecordxOfx, DevExpress.XtraBars.BarItem).Caption = "No Current Record"
        CType(Me.BarRecordxOfx, DevExpress.XtraBars.BarItem).Id = 37
        CType(Me.BarRecordxOfx, DevExpress.XtraBars.BarItem).Name = "BarRecordxOfx"
        Me.BarRecordxOfx.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'rbMailWorkOrder
        '
        Me.rbMailWorkOrder.Caption = "Mail Work Order"
        CType(Me.rbMailWorkOrder, DevExpress.XtraBars.BarItem).Id = 38
        Me.rbMailWorkOrder.ImageIndex = 39
        CType(Me.rbMailWorkOrder, DevExpress.XtraBars.BarItem).ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.S Or System.Windows.Forms.Keys.Alt)
        Me.rbMailWorkOrder.LargeImageIndex = 16
        CType(Me.rbMailWorkOrder, DevExpress.XtraBars.BarItem).Name = "rbMailWorkOrder"
        ToolTipTitleItem226.Text = "Mail Work Order  (ALT+S)"
        ToolTipItem226.LeftIndent = 6
        ToolTipItem226.Text = "Opens the Email Composer with current work order as an attachment"
        SuperToolTip226.Items.Add(ToolTipTitleItem226)
        SuperToolTip226.Items.Add(ToolTipItem226)
        Me.rbMailWorkOrder.SuperTip = SuperToolTip226
        '
        'rbCopyWorkOrder
        '
        Me.rbCopyWorkOrder.Caption = "Copy Work Order"
        CType(Me.rbCopyWorkOrder, DevExpress.XtraBars.BarItem).Id = 39
        Me.rbCopyWorkOrder.ImageIndex = 0
        Me.rbCopyWorkOrder.LargeImageIndex = 17
        CType(Me.rbCopyWorkOrder, DevExpress.XtraBars.BarItem).Name = "rbCopyWorkOrder"
        ToolTipTitleItem227.Text = "Copy Work Order"
        ToolTipItem227.LeftIndent = 6
        ToolTipItem227.Text = "Makes a copy of many of the current work order fields for re-insertion"
        SuperToolTip227.Items.Add(ToolTipTitleItem227)
        SuperToolTip227.Items.Add(ToolTipItem227)
        Me.rbCopyWorkOrder.SuperTip = SuperToolTip227
        '
        'rbPasteWorkOrder
        '
        Me.rbPasteWorkOrder.Caption = "Paste Work Order"
        CType(Me.rbPasteWorkOrder, DevExpress.XtraBars.BarItem).Enabled = False
        CType(Me.rbPasteWorkOrder, DevExpress.XtraBars.BarItem).Id = 40
        Me.rbPasteWorkOrder.ImageIndex = 38
        Me.rbPasteWorkOrder.LargeImageIndex = 18
        CType(Me.rbPasteWorkOrder, DevExpress.XtraBars.BarItem).Name = "rbPasteWorkOrder"
        ToolTipTitleItem228.Text = "Paste Work Order"
        ToolTipItem228.LeftIndent = 6
        ToolTipItem228.Text = "Pastes a previously copied work order over the currently selected one"
        SuperToolTip228.Items.Add(ToolTipTitleItem228)
        SuperToolTip228.Items.Add(ToolTipItem228)
        Me.rbPasteWorkOrder.SuperTip = SuperToolTip228
        '
        'rbGoToMechanics
        '
        Me.rbGoToMechanics.Caption = "Mechanics Database"
        CType(Me.rbGoToMechanics, DevExpress.XtraBars.BarItem).Id = 41
        Me.rbGoToMechanics.LargeImageIndex = 27
        CType(Me.rbGoToMechanics, DevExpress.XtraBars.BarItem).Name = "rbGoToMechanics"
        ToolTipTitleItem229.Text = "Mechanics Database"
        ToolTipItem229.LeftIndent = 6
        ToolTipItem229.Text = "Opens the Mechanics and Employee database."
        SuperToolTip229.Items.Add(ToolTipTitleItem229)
        SuperToolTip229.Items.Add(ToolTipItem229)
        Me.rbGoToMechanics.SuperTip = SuperToolTip229
        '
        'rbGoToInventory
        '
        Me.rbGoToInventory.Caption = "Inventory Database"
        CType(Me.rbGoToInventory, DevExpress.XtraBars.BarItem).Id = 42
        Me.rbGoToInventory.LargeImageIndex = 20
        CType(Me.rbGoToInventory, DevExpress.XtraBars.BarItem).Name = "rbGoToInventory"
        ToolTipTitleItem230.Text = "Inventory Database"
        ToolTipItem230.LeftIndent = 6
        ToolTipItem230.Text = "Opens the Parts and Inventory database (Lookup Screen)."
        SuperToolTip230.Items.Add(ToolTipTitleItem230)
        SuperToolTip230.Items.Add(ToolTipItem230)
        Me.rbGoToInventory.SuperTip = SuperToolTip230
        '
        'rbGoToAssets
        '
        Me.rbGoToAssets.Caption = "Assets Database"
        CType(Me.rbGoToAssets, DevExpress.XtraBars.BarItem).Id = 43
        Me.rbGoToAssets.LargeImageIndex = 19
        CType(Me.rbGoToAssets, DevExpress.XtraBars.BarItem).Name = "rbGoToAssets"
        ToolTipTitleItem231.Text = "Assets Database"
        ToolTipItem231.LeftIndent = 6
        ToolTipItem231.Text = "Opens the Equipment and Assets database (Lookup Screen)."
        SuperToolTip231.Items.Add(ToolTipTitleItem231)
        SuperToolTip231.Items.Add(ToolTipItem231)
        Me.rbGoToAssets.SuperTip = SuperToolTip231
        '
        'rbGoToWOPlanner
        '
        Me.rbGoToWOPlanner.Caption = "Planner"
        CType(Me.rbGoToWOPlanner, DevExpress.XtraBars.BarItem).Id = 44
        Me.rbGoToWOPlanner.LargeImageIndex = 23
        CType(Me.rbGoToWOPlanner, DevExpress.XtraBars.BarItem).Name = "rbGoToWOPlanner"
        ToolTipTitleItem232.Text = "Planner"
        ToolTipItem232.LeftIndent = 6
        ToolTipItem232.Text = "Branches to the Work Orders Planner view."
        SuperToolTip232.Items.Add(ToolTipTitleItem232)
        SuperToolTip232.Items.Add(ToolTipItem232)
        Me.rbGoToWOPlanner.SuperTip = SuperToolTip232
        '
        'rbGoToWOCalendar
        '
        Me.rbGoToWOCalendar.Caption = "Calendar"
        CType(Me.rbGoToWOCalendar, DevExpress.XtraBars.BarItem).Id = 45
        Me.rbGoToWOCalendar.LargeImageIndex = 22
        CType(Me.rbGoToWOCalendar, DevExpress.XtraBars.BarItem).Name = "rbGoToWOCalendar"
        ToolTipTitleItem233.Text = "Calendar"
        ToolTipItem233.LeftIndent = 6
        ToolTipItem233.Text = "Branches to the Work Orders Calendar (Outlook style) view."
        SuperToolTip233.Items.Add(ToolTipTitleItem233)
        SuperToolTip233.Items.Add(ToolTipItem233)
        Me.rbGoToWOCalendar.SuperTip = SuperToolTip233
        '
        'rbGoToPMGroups
        '
        Me.rbGoToPMGroups.Caption = "PM Groups"
        CType(Me.rbGoToPMGroups, DevExpress.XtraBars.BarItem).Id = 46
        Me.rbGoToPMGroups.LargeImageIndex = 26
        CType(Me.rbGoToPMGroups, DevExpress.XtraBars.BarItem).Name = "rbGoToPMGroups"
        ToolTipTitleItem234.Text = "PM Groups"
        ToolTipItem234.LeftIndent = 6
        ToolTipItem234.Text = "Manage PM Groups and their schedules."
        SuperToolTip234.Items.Add(ToolTipTitleItem234)
        SuperToolTip234.Items.Add(ToolTipItem234)
        Me.rbGoToPMGroups.SuperTip = SuperToolTip234
        '
        'rbGoToBudgets
        '
        Me.rbGoToBudgets.Caption = "Budgets"
        CType(Me.rbGoToBudgets, DevExpress.XtraBars.BarItem).Id = 47
        Me.rbGoToBudgets.LargeImageIndex = 21
        CType(Me.rbGoToBudgets, DevExpress.XtraBars.BarItem).Name = "rbGoToBudgets"
        ToolTipTitleItem235.Text = "Budgets"
        ToolTipItem235.LeftIndent = 6
        ToolTipItem235.Text = "Create and manage work order related budgets."
        SuperToolTip235.Items.Add(ToolTipTitleItem235)
        SuperToolTip235.Items.Add(ToolTipItem235)
        Me.rbGoToBudgets.SuperTip = SuperToolTip235
        '
        'rbGoToDocs
        '
        Me.rbGoToDocs.Caption = "Maintenance Documents"
        CType(Me.rbGoToDocs, DevExpress.XtraBars.BarItem).Id = 48
        Me.rbGoToDocs.LargeImageIndex = 25
        CType(Me.rbGoToDocs, DevExpress.XtraBars.BarItem).Name = "rbGoToDocs"
        ToolTipTitleItem236.Text = "Maintenance Documents"
        ToolTipItem236.LeftIndent = 6
        ToolTipItem236.Text = "Branches control to the Maintenance Documents (Management) database."
        SuperToolTip236.Items.Add(ToolTipTitleItem236)
        SuperToolTip236.Items.Add(ToolTipItem236)
        Me.rbGoToDocs.SuperTip = SuperToolTip236
        '
        'rbGoToMailComposer
        '
        Me.rbGoToMailComposer.Caption = "E-Mail Composer"
        CType(Me.rbGoToMailComposer, DevExpress.XtraBars.BarItem).Id = 49
        Me.rbGoToMailComposer.LargeImageIndex = 24
        CType(Me.rbGoToMailComposer, DevExpress.XtraBars.BarItem).Name = "rbGoToMailComposer"
        ToolTipTitleItem237.Text = "E-Mail Composer"
        ToolTipItem237.LeftIndent = 6
        ToolTipItem237.Text = "Opens the built-in email writer/composer dialog."
        SuperToolTip237.Items.Add(ToolTipTitleItem237)
        SuperToolTip237.Items.Add(ToolTipItem237)
        Me.rbGoToMailComposer.SuperTip = SuperToolTip237
        '
        'rbFilterRequests
        '
        Me.rbFilterRequests.Caption = "Work Requests"
        CType(Me.rbFilterRequests, DevExpress.XtraBars.BarItem).Id = 50
        Me.rbFilterRequests.LargeImageIndex = 28
        CType(Me.rbFilterRequests, DevExpress.XtraBars.BarItem).Name = "rbFilterRequests"
        ToolTipTitleItem238.Text = "Work Requests"
        ToolTipItem238.LeftIndent = 6
        ToolTipItem238.Text = "Filters the database to view only those records with a status of Work Request."
        SuperToolTip238.Items.Add(ToolTipTitleItem238)
        SuperToolTip238.Items.Add(ToolTipItem238)
        Me.rbFilterRequests.SuperTip = SuperToolTip238
        '
        'rbDefaultFilter
        '
        Me.rbDefaultFilter.Caption = "Default Filter"
        CType(Me.rbDefaultFilter, DevExpress.XtraBars.BarItem).Id = 51
        Me.rbDefaultFilter.LargeImageIndex = 29
        CType(Me.rbDefaultFilter, DevExpress.XtraBars.BarItem).Name = "rbDefaultFilter"
        ToolTipTitleItem239.Text = "Default Filter"
        ToolTipItem239.LeftIndent = 6
        ToolTipItem239.Text = "Removes custom filters and reapplies the default filter."
        SuperToolTip239.Items.Add(ToolTipTitleItem239)
        SuperToolTip239.Items.Add(ToolTipItem239)
        Me.rbDefaultFilter.SuperTip = SuperToolTip239
        '
        'rbShowAll
        '
        Me.rbShowAll.Caption = "Show All Work Orders"
        CType(Me.rbShowAll, DevExpress.XtraBars.BarItem).Id = 52
        Me.rbShowAll.ImageIndex = 23
        Me.rbShowAll.LargeImageIndex = 30
        CType(Me.rbShowAll, DevExpress.XtraBars.BarItem).Name = "rbShowAll"
        ToolTipTitleItem240.Text = "Show All Work Orders"
        ToolTipItem240.LeftIndent = 6
        ToolTipItem240.Text = " Removes all filters and returns every work order in the system."
        SuperToolTip240.Items.Add(ToolTipTitleItem240)
        SuperToolTip240.Items.Add(ToolTipItem240)
        Me.rbShowAll.SuperTip = SuperToolTip240
        '
        'rbFilterPastDue
        '
        Me.rbFilterPastDue.Caption = "Past Due"
        CType(Me.rbFilterPastDue, DevExpress.XtraBars.BarItem).Id = 53
        Me.rbFilterPastDue.ImageIndex = 28
        Me.rbFilterPastDue.LargeImageIndex = 31
        CType(Me.rbFilterPastDue, DevExpress.XtraBars.BarItem).Name = "rbFilterPastDue"
        ToolTipTitleItem241.Text = "Paste Due"
        ToolTipItem241.LeftIndent = 6
        ToolTipItem241.Text = "Filters the database by all records with scheduled completion date prior to today" & _
    "."
        SuperToolTip241.Items.Add(ToolTipTitleItem241)
        SuperToolTip241.Items.Add(ToolTipItem241)
        Me.rbFilterPastDue.SuperTip = SuperToolTip241
        '
        'rbAllOpen
        '
        Me.rbAllOpen.Caption = "Open All Dates"
        CType(Me.rbAllOpen, DevExpress.XtraBars.BarItem).Id = 54
        Me.rbAllOpen.ImageIndex = 28
        Me.rbAllOpen.LargeImageIndex = 32
        CType(Me.rbAllOpen, DevExpress.XtraBars.BarItem).Name = "rbAllOpen"
        ToolTipTitleItem242.Text = "Open All Dates"
        ToolTipItem242.LeftIndent = 6
        ToolTipItem242.Text = "Shows all work orders that have yet to be completed or closed."
        SuperToolTip242.Items.Add(ToolTipTitleItem242)
        SuperToolTip242.Items.Add(ToolTipItem242)
        Me.rbAllOpen.SuperTip = SuperToolTip242
        '
        'rbFilterOnHold
        '
        Me.rbFilterOnHold.Caption = "On-Hold"
        CType(Me.rbFilterOnHold, DevExpress.XtraBars.BarItem).Id = 55
        Me.rbFilterOnHold.ImageIndex = 31
        Me.rbFilterOnHold.LargeImageIndex = 33
        CType(Me.rbFilterOnHold, DevExpress.XtraBars.BarItem).Name = "rbFilterOnHold"
        ToolTipTitleItem243.Text = "On-Hold"
        ToolTipItem243.LeftIndent = 6
        ToolTipItem243.Text = "Filters the database to show all work orders with a status of ‘on-hold’, or waiti" & _
    "ng for something."
        SuperToolTip243.Items.Add(ToolTipTitleItem243)
        SuperToolTip243.Items.Add(ToolTipItem243)
        Me.rbFilterOnHold.SuperTip = SuperToolTip243
        '
        'rbFilterNoRegenerated
        '
        Me.rbFilterNoRegenerated.Caption = "Set to Regenerate"
        CType(Me.rbFilterNoRegenerated, DevExpress.XtraBars.BarItem).Id = 56
        Me.rbFilterNoRegenerated.ImageIndex = 6
        Me.rbFilterNoRegenerated.LargeImageIndex = 34
        CType(Me.rbFilterNoRegenerated, DevExpress.XtraBars.BarItem).Name = "rbFilterNoRegenerated"
        ToolTipTitleItem244.Text = "Set to Regenerate"
        ToolTipItem244.LeftIndent = 6
        ToolTipItem244.Text = "Shows all recurring type work orders  that have not regenerated, and do not have " & _
    "the ‘Do Not Regenerate’ flag set."
        SuperToolTip244.Items.Add(ToolTipTitleItem244)
        SuperToolTip244.Items.Add(ToolTipItem244)
        Me.rbFilterNoRegenerated.SuperTip = SuperToolTip244
        '
        'rbFilterSameName
        '
        CType(Me.rbFilterSameName, DevExpress.XtraBars.BarItem).Caption = "With Current Description"
        CType(Me.rbFilterSameName, DevExpress.XtraBars.BarItem).Id = 58
        CType(Me.rbFilterSameName, DevExpress.XtraBars.BarItem).LargeImageIndex = 35
        links15 = New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbSortSameAll, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbSortSameOpenOnly, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbSortSameClosed, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rnSortSameRegenerate, DevExpress.XtraBars.BarItem))}
        Me.rbFilterSameName.LinksPersistInfo.AddRange(links15)
        CType(Me.rbFilterSameName, DevExpress.XtraBars.BarItem).Name = "rbFilterSameName"
        ToolTipTitleItem245.Text = "With Current Description"
        ToolTipItem245.LeftIndent = 6
        ToolTipItem245.Text = "This is based on the subject field of the currently selected work order."
        SuperToolTip245.Items.Add(ToolTipTitleItem245)
        SuperToolTip245.Items.Add(ToolTipItem245)
        CType(Me.rbFilterSameName, DevExpress.XtraBars.BarItem).SuperTip = SuperToolTip245
        '
        'rbSortSameAll
        '
        Me.rbSortSameAll.Caption = "Show All Records"
        CType(Me.rbSortSameAll, DevExpress.XtraBars.BarItem).Id = 60
        Me.rbSortSameAll.ImageIndex = 23
        CType(Me.rbSortSameAll, DevExpress.XtraBars.BarItem).Name = "rbSortSameAll"
        '
        'rbSortSameOpenOnly
        '
        Me.rbSortSameOpenOnly.Caption = "Open Records Only"
        CType(Me.rbSortSameOpenOnly, DevExpress.XtraBars.BarItem).Id = 61
        Me.rbSortSameOpenOnly.ImageIndex = 28
        CType(Me.rbSortSameOpenOnly, DevExpress.XtraBars.BarItem).Name = "rbSortSameOpenOnly"
        '
        'rbSortSameClosed
        '
        Me.rbSortSameClosed.Caption = "Closed Records Only"
        CType(Me.rbSortSameClosed, DevExpress.XtraBars.BarItem).Id = 62
        Me.rbSortSameClosed.ImageIndex = 29
        CType(Me.rbSortSameClosed, DevExpress.XtraBars.BarItem).Name = "rbSortSameClosed"
        '
        'rnSortSameRegenerate
        '
        Me.rnSortSameRegenerate.Caption = "Set to Regenerate"
        CType(Me.rnSortSameRegenerate, DevExpress.XtraBars.BarItem).Id = 63
        Me.rnSortSameRegenerate.ImageIndex = 6
        CType(Me.rnSortSameRegenerate, DevExpress.XtraBars.BarItem).Name = "rnSortSameRegenerate"
        '
        'rbFilterMechanics
        '
        Me.rbFilterMechanics.Caption = "Mechanics"
        CType(Me.rbFilterMechanics, DevExpress.XtraBars.BarItem).Id = 64
        Me.rbFilterMechanics.ImageIndex = 27
        CType(Me.rbFilterMechanics, DevExpress.XtraBars.BarItem).Name = "rbFilterMechanics"
        '
        'rmFilterAssignments
        '
        CType(Me.rmFilterAssignments, DevExpress.XtraBars.BarItem).Caption = "Assignment"
        CType(Me.rmFilterAssignments, DevExpress.XtraBars.BarItem).Id = 65
        CType(Me.rmFilterAssignments, DevExpress.XtraBars.BarItem).ImageIndex = 26
        CType(Me.rmFilterAssignments, DevExpress.XtraBars.BarItem).LargeImageIndex = 36
        links15 = New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbFilterMechanics, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbFilterAssets, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbFilterClassifications, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbFilterLocations, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rmFilterPMGroups, DevExpress.XtraBars.BarItem))}
        Me.rmFilterAssignments.LinksPersistInfo.AddRange(links15)
        CType(Me.rmFilterAssignments, DevExpress.XtraBars.BarItem).Name = "rmFilterAssignments"
        ToolTipTitleItem246.Text = "Assignments"
        ToolTipItem246.LeftIndent = 6
        ToolTipItem246.Text = "This allows filter the database by various assignments"
        SuperToolTip246.Items.Add(ToolTipTitleItem246)
        SuperToolTip246.Items.Add(ToolTipItem246)
        CType(Me.rmFilterAssignments, DevExpress.XtraBars.BarItem).SuperTip = SuperToolTip246
        '
        'rbFilterAssets
        '
        Me.rbFilterAssets.Caption = "Assets/Machines"
        CType(Me.rbFilterAssets, DevExpress.XtraBars.BarItem).Id = 66
        Me.rbFilterAssets.ImageIndex = 26
        CType(Me.rbFilterAssets, DevExpress.XtraBars.BarItem).Name = "rbFilterAssets"
        '
        'rbFilterClassifications
        '
        Me.rbFilterClassifications.Caption = "Classifications"
        CType(Me.rbFilterClassifications, DevExpress.XtraBars.BarItem).Id = 67
        Me.rbFilterClassifications.ImageIndex = 4
        CType(Me.rbFilterClassifications, DevExpress.XtraBars.BarItem).Name = "rbFilterClassifications"
        '
        'rbFilterLocations
        '
        Me.rbFilterLocations.Caption = "Locations"
        CType(Me.rbFilterLocations, DevExpress.XtraBars.BarItem).Id = 68
        Me.rbFilterLocations.ImageIndex = 5
        CType(Me.rbFilterLocations, DevExpress.XtraBars.BarItem).Name = "rbFilterLocations"
        '
        'rmFilterPMGroups
        '
        CType(Me.rmFilterPMGroups, DevExpress.XtraBars.BarItem).Caption = "PM Group"
        _CLSID = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rmFilterPMGroups.CategoryGuid = _CLSID
        CType(Me.rmFilterPMGroups, DevExpress.XtraBars.BarItem).Id = 125
        CType(Me.rmFilterPMGroups, DevExpress.XtraBars.BarItem).ImageIndex = 53
        links15 = New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbFilterPMGroupOpen, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbFilterPMGroupAll, DevExpress.XtraBars.BarItem))}
        Me.rmFilterPMGroups.LinksPersistInfo.AddRange(links15)
        CType(Me.rmFilterPMGroups, DevExpress.XtraBars.BarItem).Name = "rmFilterPMGroups"
        '
        'rbFilterPMGroupOpen
        '
        Me.rbFilterPMGroupOpen.Caption = "Open Only"
        _CLSID = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbFilterPMGroupOpen.CategoryGuid = _CLSID
        CType(Me.rbFilterPMGroupOpen, DevExpress.XtraBars.BarItem).Id = 127
        Me.rbFilterPMGroupOpen.ImageIndex = 28
        CType(Me.rbFilterPMGroupOpen, DevExpress.XtraBars.BarItem).Name = "rbFilterPMGroupOpen"
        '
        'rbFilterPMGroupAll
        '
        Me.rbFilterPMGroupAll.Caption = "Show All"
        _CLSID = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbFilterPMGroupAll.CategoryGuid = _CLSID
        CType(Me.rbFilterPMGroupAll, DevExpress.XtraBars.BarItem).Id = 126
        Me.rbFilterPMGroupAll.ImageIndex = 53
        CType(Me.rbFilterPMGroupAll, DevExpress.XtraBars.BarItem).Name = "rbFilterPMGroupAll"
        '
        'rbInstructionSafety
        '
        Me.rbInstructionSafety.Caption = "Safety Instructions"
        CType(Me.rbInstructionSafety, DevExpress.XtraBars.BarItem).Id = 69
        Me.rbInstructionSafety.LargeImageIndex = 37
        CType(Me.rbInstructionSafety, DevExpress.XtraBars.BarItem).Name = "rbInstructionSafety"
        ToolTipTitleItem247.Text = "Safety Instructions"
        ToolTipItem247.LeftIndent = 6
        ToolTipItem247.Text = "Allows for the creation and editing of the Safety Instructions database."
        SuperToolTip247.Items.Add(ToolTipTitleItem247)
        SuperToolTip247.Items.Add(ToolTipItem247)
        Me.rbInstructionSafety.SuperTip = SuperToolTip247
        '
        'rbPMInstructions
        '
        Me.rbPMInstructions.Caption = "Recurring (PM) Instructions"
        CType(Me.rbPMInstructions, DevExpress.XtraBars.BarItem).Id = 70
        Me.rbPMInstructions.LargeImageIndex = 38
        CType(Me.rbPMInstructions, DevExpress.XtraBars.BarItem).Name = "rbPMInstructions"
        ToolTipTitleItem248.Text = "Recurring (PM) Instructions"
        ToolTipItem248.LeftIndent = 6
        ToolTipItem248.Text = "Allows for the creation and editing of the reusable, recurring tasks Instructions" & _
    " database."
        SuperToolTip248.Items.Add(ToolTipTitleItem248)
        SuperToolTip248.Items.Add(ToolTipItem248)
        Me.rbPMInstructions.SuperTip = SuperToolTip248
        '
        'rbCommentsInstructions
        '
        Me.rbCommentsInstructions.Caption = "Work and Comments"
        CType(Me.rbCommentsInstructions, DevExpress.XtraBars.BarItem).Id = 71
        Me.rbCommentsInstructions.LargeImageIndex = 39
        CType(Me.rbCommentsInstructions, DevExpress.XtraBars.BarItem).Name = "rbCommentsInstructions"
        ToolTipTitleItem249.Text = "Work and Comments"
        ToolTipItem249.LeftIndent = 6
        ToolTipItem249.Text = "Allows for the creation and editing of the work to be done/comments instructions " & _
    "database."
        SuperToolTip249.Items.Add(ToolTipTitleItem249)
        SuperToolTip249.Items.Add(ToolTipItem249)
        Me.rbCommentsInstructions.SuperTip = SuperToolTip249
        '
        'rbFilterWizard
        '
        Me.rbFilterWizard.Caption = "Custom Filter"
        CType(Me.rbFilterWizard, DevExpress.XtraBars.BarItem).Id = 72
        Me.rbFilterWizard.LargeImageIndex = 40
        CType(Me.rbFilterWizard, DevExpress.XtraBars.BarItem).Name = "rbFilterWizard"
        ToolTipTitleItem250.Text = "Custom Filter"
        ToolTipItem250.LeftIndent = 6
        ToolTipItem250.Text = "Launches the Custom Filter Wizard dialog that allows specific criteria to be setu" & _
    "p to filter the database by."
        SuperToolTip250.Items.Add(ToolTipTitleItem250)
        SuperToolTip250.Items.Add(ToolTipItem250)
        Me.rbFilterWizard.SuperTip = SuperToolTip250
        '
        'rmRptWizards
        '
        CType(Me.rmRptWizards, DevExpress.XtraBars.BarItem).Caption = "Main Wizards"
        CType(Me.rmRptWizards, DevExpress.XtraBars.BarItem).Id = 73
        CType(Me.rmRptWizards, DevExpress.XtraBars.BarItem).LargeImageIndex = 41
        links15 = New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptMainSummary, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbWOCostsWizard, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptDowntime, DevExpress.XtraBars.BarItem))}
        Me.rmRptWizards.LinksPersistInfo.AddRange(links15)
        CType(Me.rmRptWizards, DevExpress.XtraBars.BarItem).Name = "rmRptWizards"
        '
        'rbRptMainSummary
        '
        Me.rbRptMainSummary.Caption = "Main Summary"
        CType(Me.rbRptMainSummary, DevExpress.XtraBars.BarItem).Id = 75
        Me.rbRptMainSummary.LargeImageIndex = 41
        CType(Me.rbRptMainSummary, DevExpress.XtraBars.BarItem).Name = "rbRptMainSummary"
        '
        'rbWOCostsWizard
        '
        Me.rbWOCostsWizard.Caption = "Work Orders Costs"
        CType(Me.rbWOCostsWizard, DevExpress.XtraBars.BarItem).Id = 76
        Me.rbWOCostsWizard.ImageIndex = 19
        CType(Me.rbWOCostsWizard, DevExpress.XtraBars.BarItem).Name = "rbWOCostsWizard"
        '
        'rbRptDowntime
        '
        Me.rbRptDowntime.Caption = "Down Time Wizard"
        CType(Me.rbRptDowntime, DevExpress.XtraBars.BarItem).Id = 77
        Me.rbRptDowntime.ImageIndex = 18
        CType(Me.rbRptDowntime, DevExpress.XtraBars.BarItem).Name = "rbRptDowntime"
        '
        'rmRptCurrent
        '
        CType(Me.rmRptCurrent, DevExpress.XtraBars.BarItem).Caption = "Current W.O."
        CType(Me.rmRptCurrent, DevExpress.XtraBars.BarItem).Id = 74
        CType(Me.rmRptCurrent, DevExpress.XtraBars.BarItem).LargeImageIndex = 42
        links15 = New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptWODetails, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptWOInventory, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptWOEstimatedCosts, DevExpress.XtraBars.BarItem))}
        Me.rmRptCurrent.LinksPersistInfo.AddRange(links15)
        CType(Me.rmRptCurrent, DevExpress.XtraBars.BarItem).Name = "rmRptCurrent"
        '
        'rbRptWODetails
        '
        Me.rbRptWODetails.Caption = "Work Order Details"
        CType(Me.rbRptWODetails, DevExpress.XtraBars.BarItem).Id = 78
        Me.rbRptWODetails.ImageIndex = 25
        CType(Me.rbRptWODetails, DevExpress.XtraBars.BarItem).Name = "rbRptWODetails"
        '
        'rbRptWOInventory
        '
        Me.rbRptWOInventory.Caption = "Parts Inventory"
        CType(Me.rbRptWOInventory, DevExpress.XtraBars.BarItem).Id = 79
        Me.rbRptWOInventory.ImageIndex = 20
        CType(Me.rbRptWOInventory, DevExpress.XtraBars.BarItem).Name = "rbRptWOInventory"
        '
        'rbRptWOEstimatedCosts
        '
        Me.rbRptWOEstimatedCosts.Caption = "Estimated Costs"
        CType(Me.rbRptWOEstimatedCosts, DevExpress.XtraBars.BarItem).Id = 80
        Me.rbRptWOEstimatedCosts.ImageIndex = 24
        CType(Me.rbRptWOEstimatedCosts, DevExpress.XtraBars.BarItem).Name = "rbRptWOEstimatedCosts"
        '
        'rmCompletedWO
        '
        CType(Me.rmCompletedWO, DevExpress.XtraBars.BarItem).Caption = "Completed WOs"
        CType(Me.rmCompletedWO, DevExpress.XtraBars.BarItem).Id = 81
        CType(Me.rmCompletedWO, DevExpress.XtraBars.BarItem).ImageIndex = 41
        CType(Me.rmCompletedWO, DevExpress.XtraBars.BarItem).LargeImageIndex = 43
        links15 = New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbWOCostsWizard, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptDowntime, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptDoneAnalysis, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptRepairCodes, DevExpress.XtraBars.BarItem))}
        Me.rmCompletedWO.LinksPersistInfo.AddRange(links15)
        CType(Me.rmCompletedWO, DevExpress.XtraBars.BarItem).Name = "rmCompletedWO"
        '
        'rbRptDoneAnalysis
        '
        Me.rbRptDoneAnalysis.Caption = "Completion Analysis"
        CType(Me.rbRptDoneAnalysis, DevExpress.XtraBars.BarItem).Id = 83
        Me.rbRptDoneAnalysis.ImageIndex = 22
        CType(Me.rbRptDoneAnalysis, DevExpress.XtraBars.BarItem).Name = "rbRptDoneAnalysis"
        '
        'rbRptRepairCodes
        '
        Me.rbRptRepairCodes.Caption = "Repair Codes"
        CType(Me.rbRptRepairCodes, DevExpress.XtraBars.BarItem).Id = 84
        Me.rbRptRepairCodes.ImageIndex = 23
        CType(Me.rbRptRepairCodes, DevExpress.XtraBars.BarItem).Name = "rbRptRepairCodes"
        '
        'rmWOSummaryRpt
        '
        CType(Me.rmWOSummaryRpt, DevExpress.XtraBars.BarItem).Caption = "Summary Reports"
        CType(Me.rmWOSummaryRpt, DevExpress.XtraBars.BarItem).Id = 82
        CType(Me.rmWOSummaryRpt, DevExpress.XtraBars.BarItem).ImageIndex = 25
        CType(Me.rmWOSummaryRpt, DevExpress.XtraBars.BarItem).LargeImageIndex = 44
        links15 = New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptEquipmentSummary, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbAssetLocationReport, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptCompletionSummary, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbDatesSummany, DevExpress.XtraBars.BarItem))}
        Me.rmWOSummaryRpt.LinksPersistInfo.AddRange(links15)
        CType(Me.rmWOSummaryRpt, DevExpress.XtraBars.BarItem).Name = "rmWOSummaryRpt"
        '
        'rbRptEquipmentSummary
        '
        Me.rbRptEquipmentSummary.Caption = "Equipment Summary"
        CType(Me.rbRptEquipmentSummary, DevExpress.XtraBars.BarItem).Id = 85
        Me.rbRptEquipmentSummary.ImageIndex = 26
        CType(Me.rbRptEquipmentSummary, DevExpress.XtraBars.BarItem).Name = "rbRptEquipmentSummary"
        '
        'rbAssetLocationReport
        '
        Me.rbAssetLocationReport.Caption = "Asset by Locations Summary"
        _CLSID = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbAssetLocationReport.CategoryGuid = _CLSID
        CType(Me.rbAssetLocationReport, DevExpress.XtraBars.BarItem).Id = 138
        Me.rbAssetLocationReport.ImageIndex = 5
        CType(Me.rbAssetLocationReport, DevExpress.XtraBars.BarItem).Name = "rbAssetLocationReport"
        '
        'rbRptCompletionSummary
        '
        Me.rbRptCompletionSummary.Caption = "Completion Summary"
        CType(Me.rbRptCompletionSummary, DevExpress.XtraBars.BarItem).Id = 86
        Me.rbRptCompletionSummary.ImageIndex = 25
        CType(Me.rbRptCompletionSummary, DevExpress.XtraBars.BarItem).Name = "rbRptCompletionSummary"
        '
        'rbDatesSummany
        '
        Me.rbDatesSummany.Caption = "Dates Summaries"
        CType(Me.rbDatesSummany, DevExpress.XtraBars.BarItem).Id = 124
        Me.rbDatesSummany.ImageIndex = 8
        CType(Me.rbDatesSummany, DevExpress.XtraBars.BarItem).Name = "rbDatesSummany"
        '
        'rmRptResouces
        '
        CType(Me.rmRptResouces, DevExpress.XtraBars.BarItem).Caption = "Labor Resources"
        CType(Me.rmRptResouces, DevExpress.XtraBars.BarItem).Id = 88
        CType(Me.rmRptResouces, DevExpress.XtraBars.BarItem).ImageIndex = 27
        CType(Me.rmRptResouces, DevExpress.XtraBars.BarItem).LargeImageIndex = 4
        links15 = New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptOpenByMechanic, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptClosedByMechanic, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptMechanicOverdue, DevExpress.XtraBars.BarItem))}
        Me.rmRptResouces.LinksPersistInfo.AddRange(links15)
        CType(Me.rmRptResouces, DevExpress.XtraBars.BarItem).Name = "rmRptResouces"
        '
        'rbRptOpenByMechanic
        '
        Me.rbRptOpenByMechanic.Caption = "Open By Mechanic"
        CType(Me.rbRptOpenByMechanic, DevExpress.XtraBars.BarItem).Id = 91
        Me.rbRptOpenByMechanic.ImageIndex = 27
        CType(Me.rbRptOpenByMechanic, DevExpress.XtraBars.BarItem).Name = "rbRptOpenByMechanic"
        '
        'rbRptClosedByMechanic
        '
        Me.rbRptClosedByMechanic.Caption = "Closed by Mechanic"
        CType(Me.rbRptClosedByMechanic, DevExpress.XtraBars.BarItem).Id = 92
        Me.rbRptClosedByMechanic.ImageIndex = 29
        CType(Me.rbRptClosedByMechanic, DevExpress.XtraBars.BarItem).Name = "rbRptClosedByMechanic"
        '
        'rbRptMechanicOverdue
        '
        Me.rbRptMechanicOverdue.Caption = "Overdue by Mechanics"
        _CLSID = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbRptMechanicOverdue.CategoryGuid = _CLSID
        CType(Me.rbRptMechanicOverdue, DevExpress.XtraBars.BarItem).Id = 110
        Me.rbRptMechanicOverdue.ImageIndex = 44
        CType(Me.rbRptMechanicOverdue, DevExpress.XtraBars.BarItem).Name = "rbRptMechanicOverdue"
        '
        'rmRptLaborTime
        '
        CType(Me.rmRptLaborTime, DevExpress.XtraBars.BarItem).Caption = "Labor Time"
        CType(Me.rmRptLaborTime, DevExpress.XtraBars.BarItem).Id = 89
        CType(Me.rmRptLaborTime, DevExpress.XtraBars.BarItem).ImageIndex = 30
        CType(Me.rmRptLaborTime, DevExpress.XtraBars.BarItem).LargeImageIndex = 45
        links15 = New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptProjectManHours, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptActualManHours, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptManHoursCompare, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptTimeCard, DevExpress.XtraBars.BarItem))}
        Me.rmRptLaborTime.LinksPersistInfo.AddRange(links15)
        CType(Me.rmRptLaborTime, DevExpress.XtraBars.BarItem).Name = "rmRptLaborTime"
        '
        'rbRptProjectManHours
        '
        Me.rbRptProjectManHours.Caption = "Projected Man Hours"
        CType(Me.rbRptProjectManHours, DevExpress.XtraBars.BarItem).Id = 93
        Me.rbRptProjectManHours.ImageIndex = 24
        CType(Me.rbRptProjectManHours, DevExpress.XtraBars.BarItem).Name = "rbRptProjectManHours"
        '
        'rbRptActualManHours
        '
        Me.rbRptActualManHours.Caption = "Actual Man Hours"
        CType(Me.rbRptActualManHours, DevExpress.XtraBars.BarItem).Id = 94
        Me.rbRptActualManHours.ImageIndex = 30
        CType(Me.rbRptActualManHours, DevExpress.XtraBars.BarItem).Name = "rbRptActualManHours"
        '
        'rbRptManHoursCompare
        '
        Me.rbRptManHoursCompare.Caption = "Hours Comparison"
        CType(Me.rbRptManHoursCompare, DevExpress.XtraBars.BarItem).Id = 137
        CType(Me.rbRptManHoursCompare, DevExpress.XtraBars.BarItem).Name = "rbRptManHoursCompare"
        '
        'rbRptTimeCard
        '
        Me.rbRptTimeCard.Caption = "Time Card Reports"
        _CLSID = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbRptTimeCard.CategoryGuid = _CLSID
        CType(Me.rbRptTimeCard, DevExpress.XtraBars.BarItem).Id = 109
        Me.rbRptTimeCard.ImageIndex = 43
        CType(Me.rbRptTimeCard, DevExpress.XtraBars.BarItem).Name = "rbRptTimeCard"
        '
        'rmRptOpenWorkOrders
        '
        CType(Me.rmRptOpenWorkOrders, DevExpress.XtraBars.BarItem).Caption = "Open WOs"
        CType(Me.rmRptOpenWorkOrders, DevExpress.XtraBars.BarItem).Id = 90
        CType(Me.rmRptOpenWorkOrders, DevExpress.XtraBars.BarItem).LargeImageIndex = 46
        links15 = New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbOpenByAsset, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptOpenProjectedCosts, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptPastDue, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.rbRptWorkRequest, DevExpress.XtraBars.BarItem))}
        Me.rmRptOpenWorkOrders.LinksPersistInfo.AddRange(links15)
        CType(Me.rmRptOpenWorkOrders, DevExpress.XtraBars.BarItem).Name = "rmRptOpenWorkOrders"
        '
        'rbOpenByAsset
        '
        Me.rbOpenByAsset.Caption = "Open by Primary Asset"
        CType(Me.rbOpenByAsset, DevExpress.XtraBars.BarItem).Id = 95
        Me.rbOpenByAsset.ImageIndex = 26
        CType(Me.rbOpenByAsset, DevExpress.XtraBars.BarItem).Name = "rbOpenByAsset"
        '
        'rbRptOpenProjectedCosts
        '
        Me.rbRptOpenProjectedCosts.Caption = "Projected Costs"
        CType(Me.rbRptOpenProjectedCosts, DevExpress.XtraBars.BarItem).Id = 96
        Me.rbRptOpenProjectedCosts.ImageIndex = 24
        CType(Me.rbRptOpenProjectedCosts, DevExpress.XtraBars.BarItem).Name = "rbRptOpenProjectedCosts"
        '
        'rbRptPastDue
        '
        Me.rbRptPastDue.Caption = "Past Due Work Orders"
        CType(Me.rbRptPastDue, DevExpress.XtraBars.BarItem).Id = 97
        Me.rbRptPastDue.ImageIndex = 44
        CType(Me.rbRptPastDue, DevExpress.XtraBars.BarItem).Name = "rbRptPastDue"
        '
        'rbRptWorkRequest
        '
        Me.rbRptWorkRequest.Caption = "Open Work Requests"
        CType(Me.rbRptWorkRequest, DevExpress.XtraBars.BarItem).Id = 98
        Me.rbRptWorkRequest.ImageIndex = 32
        CType(Me.rbRptWorkRequest, DevExpress.XtraBars.BarItem).Name = "rbRptWorkRequest"
        '
        'rbBatchActions
        '
        Me.rbBatchActions.Caption = "Batch Actions"
        CType(Me.rbBatchActions, DevExpress.XtraBars.BarItem).Id = 100
        Me.rbBatchActions.LargeImageIndex = 47
        CType(Me.rbBatchActions, DevExpress.XtraBars.BarItem).Name = "rbBatchActions"
        ToolTipTitleItem251.Text = "Batch Actions"
        ToolTipItem251.LeftIndent = 6
        ToolTipItem251.Text = "Opens the Work Orders Batch Actions routines."
        SuperToolTip251.Items.Add(ToolTipTitleItem251)
        SuperToolTip251.Items.Add(ToolTipItem251)
        Me.rbBatchActions.SuperTip = SuperToolTip251
        '
        'rbAddNew
        '
        Me.rbAddNew.Caption = "Add New"
        CType(Me.rbAddNew, DevExpress.XtraBars.BarItem).Id = 101
        Me.rbAddNew.ImageIndex = 33
        CType(Me.rbAddNew, DevExpress.XtraBars.BarItem).ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.N Or System.Windows.Forms.Keys.Control)
        Me.rbAddNew.LargeImageIndex = 48
        CType(Me.rbAddNew, DevExpress.XtraBars.BarItem).Name = "rbAddNew"

    End Sub

End Class
