Partial Class V8Pref
    Inherits DisplayWin.DisplayWin

    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(V8Pref))
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem63 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem64 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem65 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem66 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem67 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem68 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem69 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem70 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem71 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem72 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'UOSCOLLECT
        '
        Appearance6.ForeColor = System.Drawing.Color.White
        ValueListItem1.Appearance = Appearance6
        ValueListItem1.CheckState = System.Windows.Forms.CheckState.Checked
        ValueListItem1.DataValue = "Default Item"
        ValueListItem1.DisplayText = "All Collections"
        ValueListItem1.Tag = CType(0, Short)
        Appearance1.ForeColor = System.Drawing.Color.White
        ValueListItem2.Appearance = Appearance1
        ValueListItem2.DataValue = "ValueListItem1"
        ValueListItem2.DisplayText = "Selected Collection"
        ValueListItem2.Tag = CType(1, Short)
        Appearance3.ForeColor = System.Drawing.Color.White
        ValueListItem3.Appearance = Appearance3
        ValueListItem3.DataValue = "ValueListItem2"
        ValueListItem3.DisplayText = "No Collections"
        ValueListItem3.Tag = CType(2, Short)
        Me.UOSCOLLECT.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.UOSCOLLECT.ItemSpacingHorizontal = 1000
        Me.UOSCOLLECT.ItemSpacingVertical = 5
        Me.UOSCOLLECT.Location = New System.Drawing.Point(40, 207)
        Me.UOSCOLLECT.Name = "UOSCOLLECT"
        Me.UOSCOLLECT.Size = New System.Drawing.Size(258, 62)
        Me.UOSCOLLECT.TabIndex = 34
        Me.UOSCOLLECT.Text = "All Collections"
        Me.UOSCOLLECT.Visible = False
        '
        'UCESD
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.FontData.SizeInPoints = 10.0!
        Appearance7.ForeColor = System.Drawing.Color.White
        Me.UCESD.Appearance = Appearance7
        Me.UCESD.BackColor = System.Drawing.Color.Transparent
        Me.UCESD.BackColorInternal = System.Drawing.Color.Transparent
        Me.UCESD.Location = New System.Drawing.Point(369, 203)
        Me.UCESD.Name = "UCESD"
        Me.UCESD.Size = New System.Drawing.Size(171, 25)
        Me.UCESD.TabIndex = 32
        Me.UCESD.Text = "Standard Databases"
        '
        'UCEVF
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.FontData.SizeInPoints = 10.0!
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.UCEVF.Appearance = Appearance2
        Me.UCEVF.BackColor = System.Drawing.Color.Transparent
        Me.UCEVF.BackColorInternal = System.Drawing.Color.Transparent
        Me.UCEVF.Location = New System.Drawing.Point(369, 224)
        Me.UCEVF.Name = "UCEVF"
        Me.UCEVF.Size = New System.Drawing.Size(171, 25)
        Me.UCEVF.TabIndex = 31
        Me.UCEVF.Text = "Value Files"
        '
        'ULOldFolder
        '
        Appearance23.BackColor = System.Drawing.Color.Transparent
        Appearance23.ForeColor = System.Drawing.Color.White
        Me.ULOldFolder.Appearance = Appearance23
        Me.ULOldFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ULOldFolder.Location = New System.Drawing.Point(69, 115)
        Me.ULOldFolder.Name = "ULOldFolder"
        Me.ULOldFolder.Size = New System.Drawing.Size(395, 22)
        Me.ULOldFolder.TabIndex = 29
        '
        'UCEDE
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.FontData.SizeInPoints = 10.0!
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.UCEDE.Appearance = Appearance5
        Me.UCEDE.BackColor = System.Drawing.Color.Transparent
        Me.UCEDE.BackColorInternal = System.Drawing.Color.Transparent
        Me.UCEDE.Location = New System.Drawing.Point(44, 162)
        Me.UCEDE.Name = "UCEDE"
        Me.UCEDE.Size = New System.Drawing.Size(287, 35)
        Me.UCEDE.TabIndex = 27
        Me.UCEDE.Text = "Custom Collectible - Data Entry Screens, Reports and Choice Lists"
        Me.UCEDE.Visible = False
        '
        'UBIdentify
        '
        Me.UBIdentify.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UBIdentify.Location = New System.Drawing.Point(69, 75)
        Me.UBIdentify.Name = "UBIdentify"
        Me.UBIdentify.Size = New System.Drawing.Size(395, 32)
        Me.UBIdentify.TabIndex = 26
        Me.UBIdentify.Text = "Identify location of older version"
        '
        'UltraLabel34
        '
        Appearance32.BackColor = System.Drawing.Color.Transparent
        Appearance32.ForeColor = System.Drawing.Color.White
        Me.UltraLabel34.Appearance = Appearance32
        Me.UltraLabel34.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel34.Location = New System.Drawing.Point(44, 33)
        Me.UltraLabel34.Name = "UltraLabel34"
        Me.UltraLabel34.Size = New System.Drawing.Size(502, 39)
        Me.UltraLabel34.TabIndex = 25
        Me.UltraLabel34.Text = "You may replace the following items using those you customized in earlier version" & _
    "s of the Collector's Assistant (V5-V7)"
        '
        'UltraLabel35
        '
        Appearance33.BackColor = System.Drawing.Color.Transparent
        Appearance33.ForeColor = System.Drawing.Color.White
        Me.UltraLabel35.Appearance = Appearance33
        Me.UltraLabel35.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel35.Location = New System.Drawing.Point(25, 13)
        Me.UltraLabel35.Name = "UltraLabel35"
        Me.UltraLabel35.Size = New System.Drawing.Size(521, 20)
        Me.UltraLabel35.TabIndex = 19
        Me.UltraLabel35.Text = "Converions of Data from Earlier Versions of the Collector's Assistant"
        '
        'UBConvertNow
        '
        Me.UBConvertNow.Enabled = False
        Me.UBConvertNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UBConvertNow.Location = New System.Drawing.Point(38, 285)
        Me.UBConvertNow.Name = "UBConvertNow"
        Me.UBConvertNow.Size = New System.Drawing.Size(253, 32)
        Me.UBConvertNow.TabIndex = 18
        Me.UBConvertNow.Text = "Begin Conversions"
        '
        'UltraLabel36
        '
        Appearance34.BackColor = System.Drawing.Color.Transparent
        Appearance34.ForeColor = System.Drawing.Color.White
        Me.UltraLabel36.Appearance = Appearance34
        Me.UltraLabel36.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel36.Location = New System.Drawing.Point(25, 141)
        Me.UltraLabel36.Name = "UltraLabel36"
        Me.UltraLabel36.Size = New System.Drawing.Size(534, 26)
        Me.UltraLabel36.TabIndex = 13
        Me.UltraLabel36.Text = "Select Items to Convert:"
        '
        'OFD
        '
        Me.OFD.FileName = "OpenFileDialog1"
        '
        'UGBColors
        '
        Appearance39.BackColor = System.Drawing.Color.Teal
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UGBColors.Appearance = Appearance39
        Me.UGBColors.Controls.Add(Me.UBBlendColor)
        Me.UGBColors.Controls.Add(Me.UBColorPreferences)
        Me.UGBColors.Controls.Add(Me.UBColorStatus)
        Me.UGBColors.Controls.Add(Me.UltraLabel63)
        Me.UGBColors.Controls.Add(Me.UltraLabel64)
        Me.UGBColors.Controls.Add(Me.UBcolorTab)
        Me.UGBColors.Controls.Add(Me.UBColorUBar)
        Me.UGBColors.Controls.Add(Me.UNETextSize)
        Me.UGBColors.Controls.Add(Me.UltraLabel45)
        Me.UGBColors.Controls.Add(Me.UltraLabel41)
        Me.UGBColors.Controls.Add(Me.UltraLabel40)
        Me.UGBColors.Controls.Add(Me.UBSaveColors)
        Me.UGBColors.Controls.Add(Me.UltraLabel42)
        Me.UGBColors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UGBColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGBColors.Location = New System.Drawing.Point(0, 0)
        Me.UGBColors.Name = "UGBColors"
        Me.UGBColors.Size = New System.Drawing.Size(569, 538)
        Me.UGBColors.TabIndex = 8
        '
        'UBBlendColor
        '
        Me.UBBlendColor.Location = New System.Drawing.Point(344, 167)
        Me.UBBlendColor.Name = "UBBlendColor"
        Me.UBBlendColor.Size = New System.Drawing.Size(157, 32)
        Me.UBBlendColor.TabIndex = 35
        Me.UBBlendColor.Text = "Select Blend Color"
        '
        'UBColorPreferences
        '
        Me.UBColorPreferences.Location = New System.Drawing.Point(216, 166)
        Me.UBColorPreferences.Name = "UBColorPreferences"
        Me.UBColorPreferences.Size = New System.Drawing.Size(120, 32)
        Me.UBColorPreferences.TabIndex = 34
        Me.UBColorPreferences.Text = "Select Color"
        '
        'UBColorStatus
        '
        Me.UBColorStatus.Location = New System.Drawing.Point(54, 164)
        Me.UBColorStatus.Name = "UBColorStatus"
        Me.UBColorStatus.Size = New System.Drawing.Size(120, 32)
        Me.UBColorStatus.TabIndex = 33
        Me.UBColorStatus.Text = "Select Color"
        '
        'UltraLabel63
        '
        Appearance35.BackColor = System.Drawing.Color.Transparent
        Appearance35.ForeColor = System.Drawing.Color.White
        Me.UltraLabel63.Appearance = Appearance35
        Me.UltraLabel63.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel63.Location = New System.Drawing.Point(216, 140)
        Me.UltraLabel63.Name = "UltraLabel63"
        Me.UltraLabel63.Size = New System.Drawing.Size(248, 25)
        Me.UltraLabel63.TabIndex = 32
        Me.UltraLabel63.Text = "Preferences Windows Backgrounds"
        '
        'UltraLabel64
        '
        Appearance36.BackColor = System.Drawing.Color.Transparent
        Appearance36.ForeColor = System.Drawing.Color.White
        Me.UltraLabel64.Appearance = Appearance36
        Me.UltraLabel64.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel64.Location = New System.Drawing.Point(48, 140)
        Me.UltraLabel64.Name = "UltraLabel64"
        Me.UltraLabel64.Size = New System.Drawing.Size(154, 25)
        Me.UltraLabel64.TabIndex = 31
        Me.UltraLabel64.Text = "Status Bar"
        '
        'UBcolorTab
        '
        Me.UBcolorTab.Location = New System.Drawing.Point(216, 83)
        Me.UBcolorTab.Name = "UBcolorTab"
        Me.UBcolorTab.Size = New System.Drawing.Size(120, 32)
        Me.UBcolorTab.TabIndex = 30
        Me.UBcolorTab.Text = "Select Color"
        '
        'UBColorUBar
        '
        Me.UBColorUBar.Location = New System.Drawing.Point(54, 81)
        Me.UBColorUBar.Name = "UBColorUBar"
        Me.UBColorUBar.Size = New System.Drawing.Size(120, 32)
        Me.UBColorUBar.TabIndex = 29
        Me.UBColorUBar.Text = "Select Color"
        '
        'UNETextSize
        '
        Me.UNETextSize.Location = New System.Drawing.Point(278, 239)
        Me.UNETextSize.MaskInput = "nn"
        Me.UNETextSize.MaxValue = 19
        Me.UNETextSize.MinValue = 5
        Me.UNETextSize.Name = "UNETextSize"
        Me.UNETextSize.Size = New System.Drawing.Size(42, 21)
        Me.UNETextSize.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UNETextSize.TabIndex = 28
        Me.UNETextSize.Value = 10
        '
        'UltraLabel45
        '
        Appearance37.BackColor = System.Drawing.Color.Transparent
        Appearance37.ForeColor = System.Drawing.Color.White
        Me.UltraLabel45.Appearance = Appearance37
        Me.UltraLabel45.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel45.Location = New System.Drawing.Point(42, 241)
        Me.UltraLabel45.Name = "UltraLabel45"
        Me.UltraLabel45.Size = New System.Drawing.Size(258, 25)
        Me.UltraLabel45.TabIndex = 27
        Me.UltraLabel45.Text = "Text Size on Tabs (default is 10)"
        '
        'UltraLabel41
        '
        Appearance38.BackColor = System.Drawing.Color.Transparent
        Appearance38.ForeColor = System.Drawing.Color.White
        Me.UltraLabel41.Appearance = Appearance38
        Me.UltraLabel41.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel41.Location = New System.Drawing.Point(216, 57)
        Me.UltraLabel41.Name = "UltraLabel41"
        Me.UltraLabel41.Size = New System.Drawing.Size(152, 25)
        Me.UltraLabel41.TabIndex = 26
        Me.UltraLabel41.Text = "Tab Backgrounds"
        '
        'UltraLabel40
        '
        Appearance40.BackColor = System.Drawing.Color.Transparent
        Appearance40.ForeColor = System.Drawing.Color.White
        Me.UltraLabel40.Appearance = Appearance40
        Me.UltraLabel40.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel40.Location = New System.Drawing.Point(48, 57)
        Me.UltraLabel40.Name = "UltraLabel40"
        Me.UltraLabel40.Size = New System.Drawing.Size(154, 25)
        Me.UltraLabel40.TabIndex = 25
        Me.UltraLabel40.Text = "Collection Selector"
        '
        'UBSaveColors
        '
        Me.UBSaveColors.Location = New System.Drawing.Point(93, 278)
        Me.UBSaveColors.Name = "UBSaveColors"
        Me.UBSaveColors.Size = New System.Drawing.Size(152, 32)
        Me.UBSaveColors.TabIndex = 18
        Me.UBSaveColors.Text = "Save Text Size"
        '
        'UltraLabel42
        '
        Appearance41.BackColor = System.Drawing.Color.Transparent
        Appearance41.ForeColor = System.Drawing.Color.White
        Me.UltraLabel42.Appearance = Appearance41
        Me.UltraLabel42.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel42.Location = New System.Drawing.Point(25, 20)
        Me.UltraLabel42.Name = "UltraLabel42"
        Me.UltraLabel42.Size = New System.Drawing.Size(180, 25)
        Me.UltraLabel42.TabIndex = 13
        Me.UltraLabel42.Text = "Color Preferences"
        '
        'UGBPrefPrinting
        '
        Appearance12.BackColor = System.Drawing.Color.Teal
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UGBPrefPrinting.Appearance = Appearance12
        Me.UGBPrefPrinting.Controls.Add(Me.UBChangeFont)
        Me.UGBPrefPrinting.Controls.Add(Me.UTEDefFontName)
        Me.UGBPrefPrinting.Controls.Add(Me.UltraLabel13)
        Me.UGBPrefPrinting.Controls.Add(Me.UBSavePrintPref)
        Me.UGBPrefPrinting.Controls.Add(Me.UltraLabel48)
        Me.UGBPrefPrinting.Controls.Add(Me.UltraLabel49)
        Me.UGBPrefPrinting.Controls.Add(Me.UltraLabel50)
        Me.UGBPrefPrinting.Controls.Add(Me.UTEMarginTop)
        Me.UGBPrefPrinting.Controls.Add(Me.UTEMarginLeft)
        Me.UGBPrefPrinting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UGBPrefPrinting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGBPrefPrinting.Location = New System.Drawing.Point(0, 0)
        Me.UGBPrefPrinting.Name = "UGBPrefPrinting"
        Me.UGBPrefPrinting.Size = New System.Drawing.Size(569, 538)
        Me.UGBPrefPrinting.TabIndex = 9
        '
        'UBChangeFont
        '
        Me.UBChangeFont.Location = New System.Drawing.Point(295, 107)
        Me.UBChangeFont.Name = "UBChangeFont"
        Me.UBChangeFont.Size = New System.Drawing.Size(185, 29)
        Me.UBChangeFont.TabIndex = 21
        Me.UBChangeFont.Text = "Change Font"
        '
        'UTEDefFontName
        '
        Me.UTEDefFontName.Location = New System.Drawing.Point(296, 79)
        Me.UTEDefFontName.Name = "UTEDefFontName"
        Me.UTEDefFontName.Size = New System.Drawing.Size(184, 21)
        Me.UTEDefFontName.TabIndex = 20
        '
        'UltraLabel13
        '
        Appearance42.BackColor = System.Drawing.Color.Transparent
        Appearance42.ForeColor = System.Drawing.Color.White
        Me.UltraLabel13.Appearance = Appearance42
        Me.UltraLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(28, 80)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(279, 25)
        Me.UltraLabel13.TabIndex = 19
        Me.UltraLabel13.Text = "Default Font for Title/Trailer Pages"
        '
        'UBSavePrintPref
        '
        Me.UBSavePrintPref.Location = New System.Drawing.Point(187, 275)
        Me.UBSavePrintPref.Name = "UBSavePrintPref"
        Me.UBSavePrintPref.Size = New System.Drawing.Size(120, 32)
        Me.UBSavePrintPref.TabIndex = 18
        Me.UBSavePrintPref.Text = "Save Changes"
        '
        'UltraLabel48
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.ForeColor = System.Drawing.Color.White
        Me.UltraLabel48.Appearance = Appearance13
        Me.UltraLabel48.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel48.Location = New System.Drawing.Point(25, 20)
        Me.UltraLabel48.Name = "UltraLabel48"
        Me.UltraLabel48.Size = New System.Drawing.Size(177, 38)
        Me.UltraLabel48.TabIndex = 13
        Me.UltraLabel48.Text = "Default Paper Margins"
        '
        'UltraLabel49
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Appearance14.ForeColor = System.Drawing.Color.White
        Me.UltraLabel49.Appearance = Appearance14
        Me.UltraLabel49.Location = New System.Drawing.Point(208, 46)
        Me.UltraLabel49.Name = "UltraLabel49"
        Me.UltraLabel49.Size = New System.Drawing.Size(76, 22)
        Me.UltraLabel49.TabIndex = 8
        Me.UltraLabel49.Text = "Top (inches)"
        '
        'UltraLabel50
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.ForeColor = System.Drawing.Color.White
        Me.UltraLabel50.Appearance = Appearance15
        Me.UltraLabel50.Location = New System.Drawing.Point(208, 22)
        Me.UltraLabel50.Name = "UltraLabel50"
        Me.UltraLabel50.Size = New System.Drawing.Size(76, 17)
        Me.UltraLabel50.TabIndex = 7
        Me.UltraLabel50.Text = "Left (inches)"
        '
        'UTEMarginTop
        '
        Me.UTEMarginTop.Location = New System.Drawing.Point(293, 45)
        Me.UTEMarginTop.Name = "UTEMarginTop"
        Me.UTEMarginTop.Size = New System.Drawing.Size(90, 21)
        Me.UTEMarginTop.TabIndex = 4
        '
        'UTEMarginLeft
        '
        Me.UTEMarginLeft.Location = New System.Drawing.Point(293, 18)
        Me.UTEMarginLeft.Name = "UTEMarginLeft"
        Me.UTEMarginLeft.Size = New System.Drawing.Size(90, 21)
        Me.UTEMarginLeft.TabIndex = 3
        '
        'UBColorU
        '
        Me.UBColorU.Location = New System.Drawing.Point(54, 81)
        Me.UBColorU.Name = "UBColorU"
        Me.UBColorU.Size = New System.Drawing.Size(120, 32)
        Me.UBColorU.TabIndex = 29
        Me.UBColorU.Text = "Select Color"
        '
        'UGBTroubleshoot
        '
        Appearance16.BackColor = System.Drawing.Color.Teal
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UGBTroubleshoot.Appearance = Appearance16
        Me.UGBTroubleshoot.Controls.Add(Me.UltraLabel62)
        Me.UGBTroubleshoot.Controls.Add(Me.UOptErrorLogging)
        Me.UGBTroubleshoot.Controls.Add(Me.UBRestoreUndo)
        Me.UGBTroubleshoot.Controls.Add(Me.ULAllCollections)
        Me.UGBTroubleshoot.Controls.Add(Me.UltraOptionSet1)
        Me.UGBTroubleshoot.Controls.Add(Me.UltraLabel10)
        Me.UGBTroubleshoot.Controls.Add(Me.UltraLabel52)
        Me.UGBTroubleshoot.Controls.Add(Me.UltraLabel61)
        Me.UGBTroubleshoot.Controls.Add(Me.UBFixNow)
        Me.UGBTroubleshoot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UGBTroubleshoot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGBTroubleshoot.Location = New System.Drawing.Point(0, 0)
        Me.UGBTroubleshoot.Name = "UGBTroubleshoot"
        Me.UGBTroubleshoot.Size = New System.Drawing.Size(569, 538)
        Me.UGBTroubleshoot.TabIndex = 10
        '
        'UltraLabel62
        '
        Appearance43.BackColor = System.Drawing.Color.Transparent
        Appearance43.ForeColor = System.Drawing.Color.White
        Me.UltraLabel62.Appearance = Appearance43
        Me.UltraLabel62.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel62.Location = New System.Drawing.Point(21, 406)
        Me.UltraLabel62.Name = "UltraLabel62"
        Me.UltraLabel62.Size = New System.Drawing.Size(283, 22)
        Me.UltraLabel62.TabIndex = 36
        Me.UltraLabel62.Text = "Error Logging"
        '
        'UOptErrorLogging
        '
        Appearance8.ForeColor = System.Drawing.Color.White
        Me.UOptErrorLogging.Appearance = Appearance8
        Me.UOptErrorLogging.BackColor = System.Drawing.Color.Transparent
        Me.UOptErrorLogging.BackColorInternal = System.Drawing.Color.Transparent
        Me.UOptErrorLogging.CheckedIndex = 0
        Appearance18.FontData.SizeInPoints = 10.0!
        Me.UOptErrorLogging.ItemAppearance = Appearance18
        Me.UOptErrorLogging.ItemOrigin = New System.Drawing.Point(5, 0)
        ValueListItem63.DataValue = "Default Item"
        ValueListItem63.DisplayText = "Only log identified errors, clear all entries on starting Collector's Assistant " & _
    "(default)"
        ValueListItem64.DataValue = "ValueListItem1"
        ValueListItem64.DisplayText = "Only log identified errors, do NOT clear all entries on starting Collector's Assi" & _
    "stant"
        ValueListItem65.DataValue = "ValueListItem2"
        ValueListItem65.DisplayText = "Verbose logging of both errors and important operations - clear on start"
        ValueListItem66.CheckState = System.Windows.Forms.CheckState.Checked
        ValueListItem66.DataValue = "ValueListItem3"
        ValueListItem66.DisplayText = "Verbose logging of both errors and important operations - do NOT clear on start"
        Me.UOptErrorLogging.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem63, ValueListItem64, ValueListItem65, ValueListItem66})
        Me.UOptErrorLogging.ItemSpacingVertical = 6
        Me.UOptErrorLogging.Location = New System.Drawing.Point(21, 430)
        Me.UOptErrorLogging.Name = "UOptErrorLogging"
        Me.UOptErrorLogging.Size = New System.Drawing.Size(522, 96)
        Me.UOptErrorLogging.TabIndex = 35
        Me.UOptErrorLogging.Text = "Only log identified errors, clear all entries on starting Collector's Assistant " & _
    "(default)"
        '
        'UBRestoreUndo
        '
        Me.UBRestoreUndo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UBRestoreUndo.Location = New System.Drawing.Point(369, 368)
        Me.UBRestoreUndo.Name = "UBRestoreUndo"
        Me.UBRestoreUndo.Size = New System.Drawing.Size(160, 32)
        Me.UBRestoreUndo.TabIndex = 34
        Me.UBRestoreUndo.Text = "Restore Undo"
        Me.UBRestoreUndo.Visible = False
        '
        'ULAllCollections
        '
        Appearance44.BackColor = System.Drawing.Color.Transparent
        Appearance44.ForeColor = System.Drawing.Color.White
        Me.ULAllCollections.Appearance = Appearance44
        Me.ULAllCollections.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ULAllCollections.Location = New System.Drawing.Point(21, 285)
        Me.ULAllCollections.Name = "ULAllCollections"
        Me.ULAllCollections.Size = New System.Drawing.Size(524, 81)
        Me.ULAllCollections.TabIndex = 33
        Me.ULAllCollections.Text = resources.GetString("ULAllCollections.Text")
        '
        'UltraOptionSet1
        '
        Appearance9.ForeColor = System.Drawing.Color.White
        Me.UltraOptionSet1.Appearance = Appearance9
        Me.UltraOptionSet1.BackColor = System.Drawing.Color.Transparent
        Me.UltraOptionSet1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraOptionSet1.CheckedIndex = 0
        Appearance20.FontData.SizeInPoints = 10.0!
        Me.UltraOptionSet1.ItemAppearance = Appearance20
        Me.UltraOptionSet1.ItemOrigin = New System.Drawing.Point(5, 0)
        ValueListItem67.DataValue = "Default Item"
        ValueListItem67.DisplayText = "All Collections have disappeared from the list"
        ValueListItem68.DataValue = "ValueListItem1"
        ValueListItem68.DisplayText = "It is not possible to add items to one collection"
        ValueListItem69.DataValue = "ValueListItem2"
        ValueListItem69.DisplayText = "Intermittent error messages or loss of items stored"
        ValueListItem70.CheckState = System.Windows.Forms.CheckState.Checked
        ValueListItem70.DataValue = "ValueListItem3"
        ValueListItem70.DisplayText = "One or more collections is not displaying its contents"
        ValueListItem71.DataValue = "ValueListItem4"
        ValueListItem71.DisplayText = "No column headings are visible at top of collection listing or database listing"
        ValueListItem72.DataValue = "ValueListItem5"
        ValueListItem72.DisplayText = "Other"
        Me.UltraOptionSet1.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem67, ValueListItem68, ValueListItem69, ValueListItem70, ValueListItem71, ValueListItem72})
        Me.UltraOptionSet1.ItemSpacingVertical = 6
        Me.UltraOptionSet1.Location = New System.Drawing.Point(24, 132)
        Me.UltraOptionSet1.Name = "UltraOptionSet1"
        Me.UltraOptionSet1.Size = New System.Drawing.Size(521, 147)
        Me.UltraOptionSet1.TabIndex = 32
        Me.UltraOptionSet1.Text = "All Collections have disappeared from the list"
        '
        'UltraLabel10
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.ForeColor = System.Drawing.Color.White
        Me.UltraLabel10.Appearance = Appearance10
        Me.UltraLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(28, 53)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(524, 54)
        Me.UltraLabel10.TabIndex = 31
        Me.UltraLabel10.Text = resources.GetString("UltraLabel10.Text")
        '
        'UltraLabel52
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.ForeColor = System.Drawing.Color.White
        Me.UltraLabel52.Appearance = Appearance11
        Me.UltraLabel52.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel52.Location = New System.Drawing.Point(27, 18)
        Me.UltraLabel52.Name = "UltraLabel52"
        Me.UltraLabel52.Size = New System.Drawing.Size(383, 27)
        Me.UltraLabel52.TabIndex = 22
        Me.UltraLabel52.Text = "Troubleshooting && Repair"
        '
        'UltraLabel61
        '
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Appearance22.ForeColor = System.Drawing.Color.White
        Me.UltraLabel61.Appearance = Appearance22
        Me.UltraLabel61.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel61.Location = New System.Drawing.Point(28, 109)
        Me.UltraLabel61.Name = "UltraLabel61"
        Me.UltraLabel61.Size = New System.Drawing.Size(283, 22)
        Me.UltraLabel61.TabIndex = 19
        Me.UltraLabel61.Text = "Select the Problem you are encountering"
        '
        'UBFixNow
        '
        Me.UBFixNow.Enabled = False
        Me.UBFixNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UBFixNow.Location = New System.Drawing.Point(21, 367)
        Me.UBFixNow.Name = "UBFixNow"
        Me.UBFixNow.Size = New System.Drawing.Size(163, 32)
        Me.UBFixNow.TabIndex = 18
        Me.UBFixNow.Text = "Fix Now"
        '
        'V8Pref
        '
        Me.ClientSize = New System.Drawing.Size(569, 538)
        Me.Controls.Add(Me.UGBTroubleshoot)
        Me.Controls.Add(Me.UGBUserInterface)
        Me.Controls.Add(Me.UGBValues)
        Me.Controls.Add(Me.UGBConverts)
        Me.Controls.Add(Me.UGBColors)
        Me.Controls.Add(Me.UGBUsers)
        Me.Controls.Add(Me.UGBInventoryCode)
        Me.Controls.Add(Me.UGBPrefPrinting)
        Me.Controls.Add(Me.UGBChoiceList)
        Me.Controls.Add(Me.UGBContacts)
        Me.Name = "V8Pref"
        Me.Text = "User Preferences"
        CType(Me.UGBContacts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBContacts.ResumeLayout(False)
        Me.UGBContacts.PerformLayout()
        CType(Me.UTECompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEWebsite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEEMail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEPhoneWork, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEPhoneCell, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEPhoneHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTECode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTECountry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTECity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEContactName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDSContacts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UGBChoiceList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBChoiceList.ResumeLayout(False)
        Me.UGBChoiceList.PerformLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.txtListName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLinkName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UOptQuickAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChoiceName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChoiceValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UComboChoices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDSChoices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UComboFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDSEditCombosDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UComboCollectible, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDSEditCombos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UGBUserInterface, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBUserInterface.ResumeLayout(False)
        Me.UGBUserInterface.PerformLayout()
        CType(Me.UOptGridCapability, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEAutoBackup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEHideMoreActions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCECollapsePreferences, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCE96, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UOpt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UOpt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCENewItemSelector, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEClearOnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UGBUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBUsers.ResumeLayout(False)
        Me.UGBUsers.PerformLayout()
        CType(Me.UTEPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCBUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDSUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEDataDir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UGBValues, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBValues.ResumeLayout(False)
        Me.UGBValues.PerformLayout()
        CType(Me.UTECAC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UPAdvanced.ClientArea.ResumeLayout(False)
        Me.UPAdvanced.ClientArea.PerformLayout()
        Me.UPAdvanced.ResumeLayout(False)
        CType(Me.UTELowValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTE5000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTE500to5000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTE100To500, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTE100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCELowActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEScarce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEBullionFirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ULCheckFace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCECW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTESuffix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UOSCDN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ULCheckBullion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTECert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTERaw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEPalladium, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTESilver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEGold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEPlatinum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ULCheckLowerGrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UGBInventoryCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBInventoryCode.ResumeLayout(False)
        Me.UGBInventoryCode.PerformLayout()
        CType(Me.UNENextNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEZeroOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UNEStartNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UOptPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEActivate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UGBConverts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBConverts.ResumeLayout(False)
        CType(Me.UCERenamePics, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UOSCOLLECT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCESD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEVF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UGBColors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBColors.ResumeLayout(False)
        Me.UGBColors.PerformLayout()
        CType(Me.UNETextSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UGBPrefPrinting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBPrefPrinting.ResumeLayout(False)
        Me.UGBPrefPrinting.PerformLayout()
        CType(Me.UTEDefFontName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEMarginTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEMarginLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UGBTroubleshoot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBTroubleshoot.ResumeLayout(False)
        CType(Me.UOptErrorLogging, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraOptionSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
