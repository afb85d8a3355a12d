Partial Public Class V8Pref
    Inherits DisplayWin.DisplayWin


    Private Sub InitializeComponentPart2()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserName")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Working Folder")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Password Protected")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Password")
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("UserName")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Working Folder")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Password Protected")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Password")
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance

        'UltraLabel43
        '
        Me.UltraLabel43.Name = "UltraLabel43"
        Me.UltraLabel43.Size = New System.Drawing.Size(77, 20)
        Me.UltraLabel43.TabIndex = 30
        Me.UltraLabel43.Text = "Link Name:"
        '
        'txtLinkName
        '
        Me.txtLinkName.Location = New System.Drawing.Point(397, 176)
        Me.txtLinkName.Name = "txtLinkName"
        Me.txtLinkName.Size = New System.Drawing.Size(127, 21)
        Me.txtLinkName.TabIndex = 29
        '
        'UltraLabel37
        '
        Appearance57.BackColor = System.Drawing.Color.Transparent
        Appearance57.ForeColor = System.Drawing.Color.White
        Me.UltraLabel37.Appearance = Appearance57
        Me.UltraLabel37.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel37.Location = New System.Drawing.Point(33, 269)
        Me.UltraLabel37.Name = "UltraLabel37"
        Me.UltraLabel37.Size = New System.Drawing.Size(141, 20)
        Me.UltraLabel37.TabIndex = 28
        Me.UltraLabel37.Text = "Quick Add Mode"
        '
        'UOptQuickAdd
        '
        Me.UOptQuickAdd.BackColor = System.Drawing.Color.Transparent
        Me.UOptQuickAdd.BackColorInternal = System.Drawing.Color.Transparent
        Me.UOptQuickAdd.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UOptQuickAdd.CheckedIndex = 0
        Appearance68.FontData.SizeInPoints = 10.0!
        Appearance68.ForeColor = System.Drawing.Color.White
        Me.UOptQuickAdd.ItemAppearance = Appearance68
        UltraListItem1.CheckState = System.Windows.Forms.CheckState.Checked
        UltraListItem1.DataValue = "Default Item"
        UltraListItem1.DisplayText = "Do not ask, add"
        UltraListItem2.DataValue = "ValueListItem1"
        UltraListItem2.DisplayText = "Do not Ask, do not add"
        UltraListItem3.DataValue = "ValueListItem2"
        UltraListItem3.DisplayText = "Always ask"
        Me.UOptQuickAdd.Items.AddRange(New Infragistics.Win.ValueListItem() {UltraListItem1, _
                UltraListItem2, UltraListItem3})
        Me.UOptQuickAdd.Location = New System.Drawing.Point(187, 265)
        Me.UOptQuickAdd.Name = "UOptQuickAdd"
        Me.UOptQuickAdd.Size = New System.Drawing.Size(173, 58)
        Me.UOptQuickAdd.TabIndex = 27
        Me.UOptQuickAdd.Text = "Do not ask, add"
        '
        'txtChoiceName
        '
        Me.txtChoiceName.Location = New System.Drawing.Point(166, 174)
        Me.txtChoiceName.Name = "txtChoiceName"
        Me.txtChoiceName.Size = New System.Drawing.Size(127, 21)
        Me.txtChoiceName.TabIndex = 26
        '
        'UltraLabel16
        '
        Appearance53.BackColor = System.Drawing.Color.Transparent
        Appearance53.ForeColor = System.Drawing.Color.White
        Me.UltraLabel16.Appearance = Appearance53
        Me.UltraLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel16.Location = New System.Drawing.Point(44, 201)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(115, 20)
        Me.UltraLabel16.TabIndex = 25
        Me.UltraLabel16.Text = "Choice Sort Value"
        '
        'UBModifyChoice
        '
        Me.UBModifyChoice.Location = New System.Drawing.Point(251, 226)
        Me.UBModifyChoice.Name = "UBModifyChoice"
        Me.UBModifyChoice.Size = New System.Drawing.Size(112, 21)
        Me.UBModifyChoice.TabIndex = 24
        Me.UBModifyChoice.Text = "Modify Choice"
        '
        'txtChoiceValue
        '
        Me.txtChoiceValue.Location = New System.Drawing.Point(166, 203)
        Me.txtChoiceValue.Name = "txtChoiceValue"
        Me.txtChoiceValue.Size = New System.Drawing.Size(52, 21)
        Me.txtChoiceValue.TabIndex = 23
        '
        'UltraLabel15
        '
        Appearance54.BackColor = System.Drawing.Color.Transparent
        Appearance54.ForeColor = System.Drawing.Color.White
        Me.UltraLabel15.Appearance = Appearance54
        Me.UltraLabel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel15.Location = New System.Drawing.Point(44, 177)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(115, 20)
        Me.UltraLabel15.TabIndex = 22
        Me.UltraLabel15.Text = "Choice Name"
        '
        'UBDeleteChoice
        '
        Me.UBDeleteChoice.Location = New System.Drawing.Point(131, 228)
        Me.UBDeleteChoice.Name = "UBDeleteChoice"
        Me.UBDeleteChoice.Size = New System.Drawing.Size(111, 21)
        Me.UBDeleteChoice.TabIndex = 21
        Me.UBDeleteChoice.Text = "Delete Choice"
        '
        'UBAddChoice
        '
        Me.UBAddChoice.Location = New System.Drawing.Point(31, 228)
        Me.UBAddChoice.Name = "UBAddChoice"
        Me.UBAddChoice.Size = New System.Drawing.Size(90, 21)
        Me.UBAddChoice.TabIndex = 20
        Me.UBAddChoice.Text = "Add Choice"
        '
        'UComboChoices
        '
        Me.UComboChoices.DataMember = "Band 0"
        Me.UComboChoices.DataSource = Me.UDSChoices
        Me.UComboChoices.Location = New System.Drawing.Point(31, 146)
        Me.UComboChoices.Name = "UComboChoices"
        Me.UComboChoices.Size = New System.Drawing.Size(260, 21)
        Me.UComboChoices.TabIndex = 19
        '
        'UltraLabel11
        '
        Appearance50.BackColor = System.Drawing.Color.Transparent
        Appearance50.ForeColor = System.Drawing.Color.White
        Me.UltraLabel11.Appearance = Appearance50
        Me.UltraLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(32, 125)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(196, 20)
        Me.UltraLabel11.TabIndex = 18
        Me.UltraLabel11.Text = "Choice List Entries"
        '
        'UltraLabel9
        '
        Appearance51.BackColor = System.Drawing.Color.Transparent
        Appearance51.ForeColor = System.Drawing.Color.White
        Me.UltraLabel9.Appearance = Appearance51
        Me.UltraLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(32, 78)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(196, 20)
        Me.UltraLabel9.TabIndex = 17
        Me.UltraLabel9.Text = "Select Choice List"
        '
        'UltraLabel8
        '
        Appearance52.BackColor = System.Drawing.Color.Transparent
        Appearance52.ForeColor = System.Drawing.Color.White
        Me.UltraLabel8.Appearance = Appearance52
        Me.UltraLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(32, 20)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(304, 31)
        Me.UltraLabel8.TabIndex = 16
        Me.UltraLabel8.Text = "Select Collectible Type (or Shared for collectible independent choice lists such " & _
        "as buyers or locations)"
        '
        'UComboFile
        '
        Me.UComboFile.DataMember = "Band 0"
        Me.UComboFile.DataSource = Me.UDSEditCombosDetail
        Me.UComboFile.Location = New System.Drawing.Point(31, 97)
        Me.UComboFile.Name = "UComboFile"
        Me.UComboFile.Size = New System.Drawing.Size(208, 21)
        Me.UComboFile.TabIndex = 6
        '
        'UComboCollectible
        '
        Me.UComboCollectible.DataMember = "Band 0"
        Me.UComboCollectible.DataSource = Me.UDSEditCombos
        Me.UComboCollectible.Location = New System.Drawing.Point(32, 51)
        Me.UComboCollectible.Name = "UComboCollectible"
        Me.UComboCollectible.Size = New System.Drawing.Size(208, 21)
        Me.UComboCollectible.TabIndex = 5
        '
        'UDSEditCombos
        '
        Me.UDSEditCombos.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object(-1) {}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object(-1) {})})
        '
        'UGBUserInterface
        '
        Appearance55.BackColor = System.Drawing.Color.Teal
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UGBUserInterface.Appearance = Appearance55
        Me.UGBUserInterface.Controls.Add(Me.UltraLabel66)
        Me.UGBUserInterface.Controls.Add(Me.UOptGridCapability)
        Me.UGBUserInterface.Controls.Add(Me.UCEAutoBackup)
        Me.UGBUserInterface.Controls.Add(Me.UCEHideMoreActions)
        Me.UGBUserInterface.Controls.Add(Me.UCECollapsePreferences)
        Me.UGBUserInterface.Controls.Add(Me.UltraLabel46)
        Me.UGBUserInterface.Controls.Add(Me.txtExpandName)
        Me.UGBUserInterface.Controls.Add(Me.UCE96)
        Me.UGBUserInterface.Controls.Add(Me.UOpt2)
        Me.UGBUserInterface.Controls.Add(Me.UOpt1)
        Me.UGBUserInterface.Controls.Add(Me.UltraLabel28)
        Me.UGBUserInterface.Controls.Add(Me.UCENewItemSelector)
        Me.UGBUserInterface.Controls.Add(Me.UCEClearOnAdd)
        Me.UGBUserInterface.Controls.Add(Me.UltraLabel14)
        Me.UGBUserInterface.Controls.Add(Me.UBSaveUserInterface)
        Me.UGBUserInterface.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UGBUserInterface.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGBUserInterface.Location = New System.Drawing.Point(0, 0)
        Me.UGBUserInterface.Name = "UGBUserInterface"
        Me.UGBUserInterface.Size = New System.Drawing.Size(569, 538)
        Me.UGBUserInterface.TabIndex = 4
        '
        'UltraLabel66
        '
        Appearance56.BackColor = System.Drawing.Color.Transparent
        Appearance56.ForeColor = System.Drawing.Color.White
        Me.UltraLabel66.Appearance = Appearance56
        Me.UltraLabel66.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel66.Location = New System.Drawing.Point(25, 274)
        Me.UltraLabel66.Name = "UltraLabel66"
        Me.UltraLabel66.Size = New System.Drawing.Size(218, 65)
        Me.UltraLabel66.TabIndex = 36
        Me.UltraLabel66.Text = "Allow multiple lines per row when needed by any column with data that does not fi" & _
        "t in column width"
        '
        'UOptGridCapability
        '
        Appearance11.ForeColor = System.Drawing.Color.White
        Me.UOptGridCapability.Appearance = Appearance11
        Me.UOptGridCapability.BackColor = System.Drawing.Color.Transparent
        Me.UOptGridCapability.BackColorInternal = System.Drawing.Color.Transparent
        Me.UOptGridCapability.CheckedIndex = 0
        Me.UOptGridCapability.ItemOrigin = New System.Drawing.Point(5, 0)
        UltraListItem4.DataValue = "Default Item"
        UltraListItem4.DisplayText = "Multiple lines per row (default)"
        UltraListItem5.DataValue = "Single line per row"
        Me.UOptGridCapability.Items.AddRange(New Infragistics.Win.ValueListItem() {UltraListItem4, _
                UltraListItem5})
        Me.UOptGridCapability.ItemSpacingVertical = 6
        Me.UOptGridCapability.Location = New System.Drawing.Point(21, 338)
        Me.UOptGridCapability.Name = "UOptGridCapability"
        Me.UOptGridCapability.Size = New System.Drawing.Size(221, 57)
        Me.UOptGridCapability.TabIndex = 35
        Me.UOptGridCapability.Text = "Multiple lines per row (default)"
        '
        'UCEAutoBackup
        '
        Appearance39.BackColor = System.Drawing.Color.Transparent
        Appearance39.FontData.SizeInPoints = 10.0!
        Appearance39.ForeColor = System.Drawing.Color.White
        Me.UCEAutoBackup.Appearance = Appearance39
        Me.UCEAutoBackup.BackColor = System.Drawing.Color.Transparent
        Me.UCEAutoBackup.BackColorInternal = System.Drawing.Color.Transparent
        Me.UCEAutoBackup.Location = New System.Drawing.Point(256, 338)
        Me.UCEAutoBackup.Name = "UCEAutoBackup"
        Me.UCEAutoBackup.Size = New System.Drawing.Size(283, 27)
        Me.UCEAutoBackup.TabIndex = 34
        Me.UCEAutoBackup.Text = "Disable Automatic Backup Reminder"
        '
        'UCEHideMoreActions
        '
        Appearance40.BackColor = System.Drawing.Color.Transparent
        Appearance40.FontData.SizeInPoints = 10.0!
        Appearance40.ForeColor = System.Drawing.Color.White
        Me.UCEHideMoreActions.Appearance = Appearance40
        Me.UCEHideMoreActions.BackColor = System.Drawing.Color.Transparent
        Me.UCEHideMoreActions.BackColorInternal = System.Drawing.Color.Transparent
        Me.UCEHideMoreActions.Location = New System.Drawing.Point(256, 308)
        Me.UCEHideMoreActions.Name = "UCEHideMoreActions"
        Me.UCEHideMoreActions.Size = New System.Drawing.Size(283, 27)
        Me.UCEHideMoreActions.TabIndex = 33
        Me.UCEHideMoreActions.Text = "Hide More Actions buttons on Start"
        '
        'UCECollapsePreferences
        '
        Appearance44.BackColor = System.Drawing.Color.Transparent
        Appearance44.FontData.SizeInPoints = 10.0!
        Appearance44.ForeColor = System.Drawing.Color.White
        Me.UCECollapsePreferences.Appearance = Appearance44
        Me.UCECollapsePreferences.BackColor = System.Drawing.Color.Transparent
        Me.UCECollapsePreferences.BackColorInternal = System.Drawing.Color.Transparent
        Me.UCECollapsePreferences.Location = New System.Drawing.Point(256, 278)
        Me.UCECollapsePreferences.Name = "UCECollapsePreferences"
        Me.UCECollapsePreferences.Size = New System.Drawing.Size(307, 27)
        Me.UCECollapsePreferences.TabIndex = 32
        Me.UCECollapsePreferences.Text = "Collapse User Preferences Group on Start"
        '
        'UltraLabel46
        '
        Appearance47.BackColor = System.Drawing.Color.Transparent
        Appearance47.ForeColor = System.Drawing.Color.White
        Me.UltraLabel46.Appearance = Appearance47
        Me.UltraLabel46.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel46.Location = New System.Drawing.Point(24, 220)
        Me.UltraLabel46.Name = "UltraLabel46"
        Me.UltraLabel46.Size = New System.Drawing.Size(352, 44)
        Me.UltraLabel46.TabIndex = 31
        Me.UltraLabel46.Text = "Collection Group to Expand when Collector Assistant starts (All, None, or specific" & _
        " Group Name):"
        '
        'txtExpandName
        '
        Me.txtExpandName.Location = New System.Drawing.Point(382, 231)
        Me.txtExpandName.Name = "txtExpandName"
        Me.txtExpandName.Size = New System.Drawing.Size(173, 20)
        Me.txtExpandName.TabIndex = 30
        Me.txtExpandName.Text = "My Collections"
        '
        'UCE96
        '
        Appearance41.BackColor = System.Drawing.Color.Transparent
        Appearance41.FontData.SizeInPoints = 10.0!
        Appearance41.ForeColor = System.Drawing.Color.White
        Me.UCE96.Appearance = Appearance41
        Me.UCE96.BackColor = System.Drawing.Color.Transparent
        Me.UCE96.BackColorInternal = System.Drawing.Color.Transparent
        Me.UCE96.Location = New System.Drawing.Point(384, 100)
        Me.UCE96.Name = "UCE96"
        Me.UCE96.Size = New System.Drawing.Size(161, 26)
        Me.UCE96.TabIndex = 29
        Me.UCE96.Text = "Use 96DPI Resolution"
        '
        'UOpt2
        '
        Appearance42.ForeColor = System.Drawing.Color.White
        Me.UOpt2.Appearance = Appearance42
        Me.UOpt2.BackColor = System.Drawing.Color.Transparent
        Me.UOpt2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UOpt2.CheckedIndex = 0
        Me.UOpt2.ItemOrigin = New System.Drawing.Point(5, 0)
        UltraListItem6.DataValue = "Default Item"
        UltraListItem6.DisplayText = "Full UI - all tabs"
        UltraListItem7.DataValue = "ValueListItem1"
        UltraListItem7.DisplayText = "Simple UI - one tab (requires interface customization)"
        Me.UOpt2.Items.AddRange(New Infragistics.Win.ValueListItem() {UltraListItem6, _
                UltraListItem7})
        Me.UOpt2.ItemSpacingVertical = 6
        Me.UOpt2.Location = New System.Drawing.Point(248, 42)
        Me.UOpt2.Name = "UOpt2"
        Me.UOpt2.Size = New System.Drawing.Size(297, 46)
        Me.UOpt2.TabIndex = 24
        Me.UOpt2.Text = "Full UI - all tabs"
        '
        'UOpt1
        '
        Appearance43.ForeColor = System.Drawing.Color.White
        Me.UOpt1.Appearance = Appearance43
        Me.UOpt1.BackColor = System.Drawing.Color.Transparent
        Me.UOpt1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UOpt1.CheckedIndex = 0
        Me.UOpt1.ItemOrigin = New System.Drawing.Point(5, 0)
        UltraListItem8.DataValue = "Default Item"
        UltraListItem8.DisplayText = "Multiple Windows "
        UltraListItem9.DataValue = "ValueListItem1"
        UltraListItem9.DisplayText = "One Window at a time"
        Me.UOpt1.Items.AddRange(New Infragistics.Win.ValueListItem() {UltraListItem8, _
                UltraListItem9})
        Me.UOpt1.ItemSpacingVertical = 6
        Me.UOpt1.Location = New System.Drawing.Point(24, 42)
        Me.UOpt1.Name = "UOpt1"
        Me.UOpt1.Size = New System.Drawing.Size(218, 46)
        Me.UOpt1.TabIndex = 23
        Me.UOpt1.Text = "Multiple Windows "
        '
        'UltraLabel28
        '
        Appearance38.BackColor = System.Drawing.Color.Transparent
        Appearance38.ForeColor = System.Drawing.Color.White
        Me.UltraLabel28.Appearance = Appearance38
        Me.UltraLabel28.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel28.Location = New System.Drawing.Point(27, 18)
        Me.UltraLabel28.Name = "UltraLabel28"
        Me.UltraLabel28.Size = New System.Drawing.Size(383, 27)
        Me.UltraLabel28.TabIndex = 22
        Me.UltraLabel28.Text = "User Interface Complexity"
        '
        'UCENewItemSelector
        '
        Appearance37.BackColor = System.Drawing.Color.Transparent
        Appearance37.FontData.SizeInPoints = 10.0!
        Appearance37.ForeColor = System.Drawing.Color.White
        Me.UCENewItemSelector.Appearance = Appearance37
        Me.UCENewItemSelector.BackColor = System.Drawing.Color.Transparent
        Me.UCENewItemSelector.BackColorInternal = System.Drawing.Color.Transparent
        Me.UCENewItemSelector.Location = New System.Drawing.Point(37, 168)
        Me.UCENewItemSelector.Name = "UCENewItemSelector"
        Me.UCENewItemSelector.Size = New System.Drawing.Size(535, 40)
        Me.UCENewItemSelector.TabIndex = 21
        Me.UCENewItemSelector.Text = "Display Database Selector on Clicking New Item - if unchecked clicking on New Item" & _
        " will add a new item using the contents of the tabbed folders."
        '
        'UCEClearOnAdd
        '
        Appearance36.BackColor = System.Drawing.Color.Transparent
        Appearance36.FontData.SizeInPoints = 10.0!
        Appearance36.ForeColor = System.Drawing.Color.White
        Me.UCEClearOnAdd.Appearance = Appearance36
        Me.UCEClearOnAdd.BackColor = System.Drawing.Color.Transparent
        Me.UCEClearOnAdd.BackColorInternal = System.Drawing.Color.Transparent
        Me.UCEClearOnAdd.Location = New System.Drawing.Point(38, 127)
        Me.UCEClearOnAdd.Name = "UCEClearOnAdd"
        Me.UCEClearOnAdd.Size = New System.Drawing.Size(499, 40)
        Me.UCEClearOnAdd.TabIndex = 20
        Me.UCEClearOnAdd.Text = "Clear Fields on Add - After adding a new item all information fields on the tabbed" & _
        " folders will automatically clear"
        '
        'UltraLabel14
        '
        Appearance45.BackColor = System.Drawing.Color.Transparent
        Appearance45.ForeColor = System.Drawing.Color.White
        Me.UltraLabel14.Appearance = Appearance45
        Me.UltraLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(24, 104)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(283, 22)
        Me.UltraLabel14.TabIndex = 19
        Me.UltraLabel14.Text = "Edit/Adding New Item Preferences"
        '
        'UBSaveUserInterface
        '
        Me.UBSaveUserInterface.Location = New System.Drawing.Point(397, 418)
        Me.UBSaveUserInterface.Name = "UBSaveUserInterface"
        Me.UBSaveUserInterface.Size = New System.Drawing.Size(155, 32)
        Me.UBSaveUserInterface.TabIndex = 18
        Me.UBSaveUserInterface.Text = "Save Changes"
        '
        'UGBUsers
        '
        Appearance58.BackColor = System.Drawing.Color.Teal
        Appearance58.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UGBUsers.Appearance = Appearance58
        Me.UGBUsers.Controls.Add(Me.UBDeleteUser)
        Me.UGBUsers.Controls.Add(Me.UBUserModify)
        Me.UGBUsers.Controls.Add(Me.UTEPassword)
        Me.UGBUsers.Controls.Add(Me.UCEPassword)
        Me.UGBUsers.Controls.Add(Me.UTEUserName)
        Me.UGBUsers.Controls.Add(Me.UCBUsers)
        Me.UGBUsers.Controls.Add(Me.UBUserAdd)
        Me.UGBUsers.Controls.Add(Me.UTEDataDir)
        Me.UGBUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UGBUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGBUsers.Location = New System.Drawing.Point(0, 0)
        Me.UGBUsers.Name = "UGBUsers"
        Me.UGBUsers.Size = New System.Drawing.Size(569, 538)
        Me.UGBUsers.TabIndex = 2
        '
        'UBDeleteUser
        '
        Me.UBDeleteUser.Location = New System.Drawing.Point(24, 166)
        Me.UBDeleteUser.Name = "UBDeleteUser"
        Me.UBDeleteUser.Size = New System.Drawing.Size(101, 22)
        Me.UBDeleteUser.TabIndex = 15
        Me.UBDeleteUser.Text = "Delete User"
        '
        'UBUserModify
        '
        Me.UBUserModify.Location = New System.Drawing.Point(282, 222)
        Me.UBUserModify.Name = "UBUserModify"
        Me.UBUserModify.Size = New System.Drawing.Size(154, 25)
        Me.UBUserModify.TabIndex = 14
        Me.UBUserModify.Text = "Modify Password && Path"
        '
        'UTEPassword
        '
        Me.UTEPassword.Location = New System.Drawing.Point(282, 194)
        Me.UTEPassword.Name = "UTEPassword"
        Me.UTEPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.UTEPassword.Size = New System.Drawing.Size(154, 21)
        Me.UTEPassword.TabIndex = 13
        Me.UTEPassword.Text = "Password"
        Me.UTEPassword.Visible = False
        '
        'UCEPassword
        '
        Appearance59.BackColor = System.Drawing.Color.Transparent
        Appearance59.ForeColor = System.Drawing.Color.White
        Me.UCEPassword.Appearance = Appearance59
        Me.UCEPassword.BackColor = System.Drawing.Color.Transparent
        Me.UCEPassword.BackColorInternal = System.Drawing.Color.Transparent
        Me.UCEPassword.Location = New System.Drawing.Point(139, 193)
        Me.UCEPassword.Name = "UCEPassword"
        Me.UCEPassword.Size = New System.Drawing.Size(148, 25)
        Me.UCEPassword.TabIndex = 12
        Me.UCEPassword.Text = "Password Protected"
        '
        'UTEUserName
        '
        Me.UTEUserName.Location = New System.Drawing.Point(141, 139)
        Me.UTEUserName.Name = "UTEUserName"
        Me.UTEUserName.Size = New System.Drawing.Size(295, 21)
        Me.UTEUserName.TabIndex = 11
        Me.UTEUserName.Text = "MyData"
        '
        'UCBUsers
        '
        Me.UCBUsers.CheckedListSettings.CheckStateMember = ""
        Me.UCBUsers.DataSource = Me.UDSUsers
        Appearance65.BackColor = System.Drawing.SystemColors.Window
        Appearance65.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UCBUsers.DisplayLayout.Appearance = Appearance65
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4})
        Me.UCBUsers.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.UCBUsers.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UCBUsers.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance64.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance64.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance64.BorderColor = System.Drawing.SystemColors.Window
        Me.UCBUsers.DisplayLayout.GroupByBox.Appearance = Appearance64
        Appearance63.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UCBUsers.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance63
        Me.UCBUsers.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance62.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance62.BackColor2 = System.Drawing.SystemColors.Control
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance62.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UCBUsers.DisplayLayout.GroupByBox.PromptAppearance = Appearance62
        Me.UCBUsers.DisplayLayout.MaxColScrollRegions = 1
        Me.UCBUsers.DisplayLayout.MaxRowScrollRegions = 1
        Appearance60.BackColor = System.Drawing.SystemColors.Window
        Appearance60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UCBUsers.DisplayLayout.Override.ActiveCellAppearance = Appearance60
        Appearance61.BackColor = System.Drawing.SystemColors.Highlight
        Appearance61.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UCBUsers.DisplayLayout.Override.ActiveRowAppearance = Appearance61
        Me.UCBUsers.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UCBUsers.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance66.BackColor = System.Drawing.SystemColors.Window
        Me.UCBUsers.DisplayLayout.Override.CardAreaAppearance = Appearance66
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Appearance4.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UCBUsers.DisplayLayout.Override.CellAppearance = Appearance4
        Me.UCBUsers.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UCBUsers.DisplayLayout.Override.CellPadding = 0
        Appearance67.BackColor = System.Drawing.SystemColors.Control
        Appearance67.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance67.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance67.BorderColor = System.Drawing.SystemColors.Window
        Me.UCBUsers.DisplayLayout.Override.GroupByRowAppearance = Appearance67
        Appearance48.TextHAlignAsString = "Left"
        Me.UCBUsers.DisplayLayout.Override.HeaderAppearance = Appearance48
        Me.UCBUsers.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UCBUsers.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Me.UCBUsers.DisplayLayout.Override.RowAppearance = Appearance8
        Me.UCBUsers.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UCBUsers.DisplayLayout.Override.TemplateAddRowAppearance = Appearance6
        Me.UCBUsers.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UCBUsers.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UCBUsers.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UCBUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UCBUsers.Location = New System.Drawing.Point(25, 31)
        Me.UCBUsers.Name = "UCBUsers"
        Me.UCBUsers.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.UCBUsers.Size = New System.Drawing.Size(439, 22)
        Me.UCBUsers.TabIndex = 10
        '
        'UDSUsers
        '
        UltraDataColumn7.DataType = GetType(Boolean)
        Me.UDSUsers.Band.Columns.AddRange(New Object() {UltraDataColumn5, UltraDataColumn6, UltraDataColumn7, UltraDataColumn8})
        Me.UDSUsers.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"UserName", "MyData", "Working Folder", "c:\CollectorAssistant", "Password Protected", False})})
        '
        'UBUserAdd
        '
        Me.UBUserAdd.Location = New System.Drawing.Point(25, 139)
        Me.UBUserAdd.Name = "UBUserAdd"
        Me.UBUserAdd.Size = New System.Drawing.Size(101, 23)
        Me.UBUserAdd.TabIndex = 7
        Me.UBUserAdd.Text = "Add User"
        '
        'UTEDataDir
        '
        Me.UTEDataDir.Location = New System.Drawing.Point(141, 166)
        Me.UTEDataDir.Name = "UTEDataDir"
        Me.UTEDataDir.Size = New System.Drawing.Size(295, 21)
        Me.UTEDataDir.TabIndex = 1
        Me.UTEDataDir.Text = "C:\CollectAsst\MyData\"
        '
        'UGBValues
        '
        Appearance35.BackColor = System.Drawing.Color.Teal
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UGBValues.Appearance = Appearance35
        Me.UGBValues.Controls.Add(Me.UTECAC)
        Me.UGBValues.Controls.Add(Me.UltraLabel65)
        Me.UGBValues.Controls.Add(Me.UPAdvanced)
        Me.UGBValues.Controls.Add(Me.UBSavePrefValues)
        Me.UGBValues.Controls.Add(Me.UBAdvancedValues)
        Me.UGBValues.Controls.Add(Me.UCEBullionFirst)
        Me.UGBValues.Controls.Add(Me.ULCheckFace)
        Me.UGBValues.Controls.Add(Me.UCECW)
        Me.UGBValues.Controls.Add(Me.UTESuffix)
        Me.UGBValues.Controls.Add(Me.UOSCDN)
        Me.UGBValues.Controls.Add(Me.ULCheckBullion)
        Me.UGBValues.Controls.Add(Me.UTEPrefix)
        Me.UGBValues.Controls.Add(Me.UltraLabel1)
        Me.UGBValues.Controls.Add(Me.UltraLabel39)
        Me.UGBValues.Controls.Add(Me.UTECert)
        Me.UGBValues.Controls.Add(Me.UltraLabel2)
        Me.UGBValues.Controls.Add(Me.UTERaw)
        Me.UGBValues.Controls.Add(Me.UltraLabel38)
        Me.UGBValues.Controls.Add(Me.UTEPalladium)
        Me.UGBValues.Controls.Add(Me.UltraLabel12)
        Me.UGBValues.Controls.Add(Me.UTESilver)
        Me.UGBValues.Controls.Add(Me.UltraLabel7)
        Me.UGBValues.Controls.Add(Me.UltraLabel3)
        Me.UGBValues.Controls.Add(Me.UltraLabel6)
        Me.UGBValues.Controls.Add(Me.UTEGold)
        Me.UGBValues.Controls.Add(Me.UltraLabel4)
        Me.UGBValues.Controls.Add(Me.UTEPlatinum)
        Me.UGBValues.Controls.Add(Me.UltraLabel5)
        Me.UGBValues.Controls.Add(Me.ULCheckLowerGrade)
        Me.UGBValues.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UGBValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGBValues.Location = New System.Drawing.Point(0, 0)
        Me.UGBValues.Name = "UGBValues"
        Me.UGBValues.Size = New System.Drawing.Size(569, 538)
        Me.UGBValues.TabIndex = 5
        '
        'UTECAC
        '
        Me.UTECAC.Location = New System.Drawing.Point(180, 350)
        Me.UTECAC.Name = "UTECAC"
        Me.UTECAC.Size = New System.Drawing.Size(90, 21)
        Me.UTECAC.TabIndex = 30
        Me.UTECAC.Text = "Multiplier (CAC)"
        '
        'UltraLabel65
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Appearance12.ForeColor = System.Drawing.Color.White
        Me.UltraLabel65.Appearance = Appearance12
        Me.UltraLabel65.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel65.Location = New System.Drawing.Point(41, 350)
        Me.UltraLabel65.Name = "UltraLabel65"
        Me.UltraLabel65.Size = New System.Drawing.Size(133, 25)
        Me.UltraLabel65.TabIndex = 31
        Me.UltraLabel65.Text = "Multiplier (CAC)"
        '
        'UPAdvanced
        '
        '
        'UPAdvanced.ClientArea
        '
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UTELowValue)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UTE5000)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UTE500to5000)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UTE100To500)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UTE100)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UltraLabel60)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UltraLabel59)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UltraLabel58)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UltraLabel57)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UltraLabel56)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UCELowActive)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UltraLabel55)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UltraLabel54)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UltraLabel53)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UTEScarce)
        Me.UPAdvanced.ClientArea.Controls.Add(Me.UltraButton1)
        Me.UPAdvanced.Location = New System.Drawing.Point(503, 0)
        Me.UPAdvanced.Name = "UPAdvanced"
        Me.UPAdvanced.Size = New System.Drawing.Size(563, 535)
        Me.UPAdvanced.TabIndex = 29
        Me.UPAdvanced.Visible = False
        '
    End Sub


End Class
