Partial Public Class V8Pref

    Inherits DisplayWin.DisplayWin

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Contact Name")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Record")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UGBContacts = New Infragistics.Win.Misc.UltraGroupBox
        Me.UBGetTransact = New Infragistics.Win.Misc.UltraButton
        Me.UBSaveTransact = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel21 = New Infragistics.Win.Misc.UltraLabel
        Me.UTECompany = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UBWeb = New Infragistics.Win.Misc.UltraButton
        Me.UBDeleteContact = New Infragistics.Win.Misc.UltraButton
        Me.UBModifyContact = New Infragistics.Win.Misc.UltraButton
        Me.UBAddContact = New Infragistics.Win.Misc.UltraButton
        Me.UTEWebsite = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UTEEMail = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel27 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel26 = New Infragistics.Win.Misc.UltraLabel
        Me.UTEPhoneWork = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UTEPhoneCell = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UTEPhoneHome = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel25 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel24 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel23 = New Infragistics.Win.Misc.UltraLabel
        Me.UTECode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UTECountry = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel32 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel22 = New Infragistics.Win.Misc.UltraLabel
        Me.UTEState = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel20 = New Infragistics.Win.Misc.UltraLabel
        Me.UTECity = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel
        Me.UTEAddress2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UTEAddress1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UTEContactName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UCEContact = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UDSContacts = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UGBChoiceList = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtListName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel44 = New Infragistics.Win.Misc.UltraLabel
        Me.UBAddNewList = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel43 = New Infragistics.Win.Misc.UltraLabel
        Me.txtLinkName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel37 = New Infragistics.Win.Misc.UltraLabel
        Me.UOptQuickAdd = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.txtChoiceName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel
        Me.UBModifyChoice = New Infragistics.Win.Misc.UltraButton
        Me.txtChoiceValue = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.UBDeleteChoice = New Infragistics.Win.Misc.UltraButton
        Me.UBAddChoice = New Infragistics.Win.Misc.UltraButton
        Me.UComboChoices = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UDSChoices = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.UComboFile = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UDSEditCombosDetail = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UComboCollectible = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UDSEditCombos = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UGBUserInterface = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel66 = New Infragistics.Win.Misc.UltraLabel
        Me.UOptGridCapability = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.UCEAutoBackup = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UCEHideMoreActions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UCECollapsePreferences = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel46 = New Infragistics.Win.Misc.UltraLabel
        Me.txtExpandName = New System.Windows.Forms.TextBox
        Me.UCE96 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UOpt2 = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.UOpt1 = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.UltraLabel28 = New Infragistics.Win.Misc.UltraLabel
        Me.UCENewItemSelector = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UCEClearOnAdd = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.UBSaveUserInterface = New Infragistics.Win.Misc.UltraButton
        Me.UGBUsers = New Infragistics.Win.Misc.UltraGroupBox
        Me.UBDeleteUser = New Infragistics.Win.Misc.UltraButton
        Me.UBUserModify = New Infragistics.Win.Misc.UltraButton
        Me.UTEPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UCEPassword = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UTEUserName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UCBUsers = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.UDSUsers = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UBUserAdd = New Infragistics.Win.Misc.UltraButton
        Me.UTEDataDir = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UGBValues = New Infragistics.Win.Misc.UltraGroupBox
        Me.UTECAC = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel65 = New Infragistics.Win.Misc.UltraLabel
        Me.UPAdvanced = New Infragistics.Win.Misc.UltraPanel
        Me.UTELowValue = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UTE5000 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UTE500to5000 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UTE100To500 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UTE100 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel60 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel59 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel58 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel57 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel56 = New Infragistics.Win.Misc.UltraLabel
        Me.UCELowActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel55 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel54 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel53 = New Infragistics.Win.Misc.UltraLabel
        Me.UTEScarce = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.UBSavePrefValues = New Infragistics.Win.Misc.UltraButton
        Me.UBAdvancedValues = New Infragistics.Win.Misc.UltraButton
        Me.UCEBullionFirst = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ULCheckFace = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UCECW = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UTESuffix = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UOSCDN = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.ULCheckBullion = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UTEPrefix = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel39 = New Infragistics.Win.Misc.UltraLabel
        Me.UTECert = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UTERaw = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel38 = New Infragistics.Win.Misc.UltraLabel
        Me.UTEPalladium = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.UTESilver = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UTEGold = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UTEPlatinum = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.ULCheckLowerGrade = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UGBInventoryCode = New Infragistics.Win.Misc.UltraGroupBox
        Me.UNENextNumber = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel51 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel47 = New Infragistics.Win.Misc.UltraLabel
        Me.UCEZeroOnly = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UBHSRec = New Infragistics.Win.Misc.UltraButton
        Me.UBSave_Inv_Prefs = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel29 = New Infragistics.Win.Misc.UltraLabel
        Me.UNEStartNumber = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UOptPrefix = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.UCEActivate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel30 = New Infragistics.Win.Misc.UltraLabel
        Me.UBRenumber = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel31 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel33 = New Infragistics.Win.Misc.UltraLabel
        Me.UGBConverts = New Infragistics.Win.Misc.UltraGroupBox
        Me.UCERenamePics = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UOSCOLLECT = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.UCESD = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UCEVF = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ULOldFolder = New Infragistics.Win.Misc.UltraLabel
        Me.UCEDE = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UBIdentify = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel34 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel35 = New Infragistics.Win.Misc.UltraLabel
        Me.UBConvertNow = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel36 = New Infragistics.Win.Misc.UltraLabel
        Me.FDB = New System.Windows.Forms.FolderBrowserDialog
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.UGBColors = New Infragistics.Win.Misc.UltraGroupBox
        Me.UBBlendColor = New Infragistics.Win.Misc.UltraButton
        Me.UBColorPreferences = New Infragistics.Win.Misc.UltraButton
        Me.UBColorStatus = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel63 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel64 = New Infragistics.Win.Misc.UltraLabel
        Me.UBcolorTab = New Infragistics.Win.Misc.UltraButton
        Me.UBColorUBar = New Infragistics.Win.Misc.UltraButton
        Me.UNETextSize = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel45 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel41 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel40 = New Infragistics.Win.Misc.UltraLabel
        Me.UBSaveColors = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel42 = New Infragistics.Win.Misc.UltraLabel
        Me.UGBPrefPrinting = New Infragistics.Win.Misc.UltraGroupBox
        Me.UBChangeFont = New Infragistics.Win.Misc.UltraButton
        Me.UTEDefFontName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UBSavePrintPref = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel48 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel49 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel50 = New Infragistics.Win.Misc.UltraLabel
        Me.UTEMarginTop = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UTEMarginLeft = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.UBColorU = New Infragistics.Win.Misc.UltraButton
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.UGBTroubleshoot = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel62 = New Infragistics.Win.Misc.UltraLabel
        Me.UOptErrorLogging = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.UBRestoreUndo = New Infragistics.Win.Misc.UltraButton
        Me.ULAllCollections = New Infragistics.Win.Misc.UltraLabel
        Me.UltraOptionSet1 = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel52 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel61 = New Infragistics.Win.Misc.UltraLabel
        Me.UBFixNow = New Infragistics.Win.Misc.UltraButton
        CType(Me.UGBContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBContacts.SuspendLayout()
        CType(Me.UTECompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEWebsite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEEMail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEPhoneWork, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEPhoneCell, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEPhoneHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTECode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTECountry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTECity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEContactName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDSContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UGBChoiceList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBChoiceList.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.txtListName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLinkName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UOptQuickAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChoiceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChoiceValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UComboChoices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDSChoices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UComboFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDSEditCombosDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UComboCollectible, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDSEditCombos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UGBUserInterface, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBUserInterface.SuspendLayout()
        CType(Me.UOptGridCapability, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEAutoBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEHideMoreActions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCECollapsePreferences, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCE96, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UOpt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UOpt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCENewItemSelector, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEClearOnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UGBUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBUsers.SuspendLayout()
        CType(Me.UTEPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCBUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDSUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEDataDir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UGBValues, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBValues.SuspendLayout()
        CType(Me.UTECAC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UPAdvanced.ClientArea.SuspendLayout()
        Me.UPAdvanced.SuspendLayout()
        CType(Me.UTELowValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTE5000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTE500to5000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTE100To500, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTE100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCELowActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEScarce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEBullionFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ULCheckFace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCECW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTESuffix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UOSCDN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ULCheckBullion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTECert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTERaw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEPalladium, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTESilver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEGold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEPlatinum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ULCheckLowerGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UGBInventoryCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBInventoryCode.SuspendLayout()
        CType(Me.UNENextNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEZeroOnly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UNEStartNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UOptPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEActivate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UGBConverts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBConverts.SuspendLayout()
        CType(Me.UCERenamePics, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UOSCOLLECT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCESD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEVF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UGBColors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBColors.SuspendLayout()
        CType(Me.UNETextSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UGBPrefPrinting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBPrefPrinting.SuspendLayout()
        CType(Me.UTEDefFontName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEMarginTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEMarginLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UGBTroubleshoot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBTroubleshoot.SuspendLayout()
        CType(Me.UOptErrorLogging, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraOptionSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UGBContacts
        '
        Appearance1.BackColor = System.Drawing.Color.Teal
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UGBContacts.Appearance = Appearance1
        Me.UGBContacts.Controls.Add(Me.UBGetTransact)
        Me.UGBContacts.Controls.Add(Me.UBSaveTransact)
        Me.UGBContacts.Controls.Add(Me.UltraLabel21)
        Me.UGBContacts.Controls.Add(Me.UTECompany)
        Me.UGBContacts.Controls.Add(Me.UBWeb)
        Me.UGBContacts.Controls.Add(Me.UBDeleteContact)
        Me.UGBContacts.Controls.Add(Me.UBModifyContact)
        Me.UGBContacts.Controls.Add(Me.UBAddContact)
        Me.UGBContacts.Controls.Add(Me.UTEWebsite)
        Me.UGBContacts.Controls.Add(Me.UTEEMail)
        Me.UGBContacts.Controls.Add(Me.UltraLabel27)
        Me.UGBContacts.Controls.Add(Me.UltraLabel26)
        Me.UGBContacts.Controls.Add(Me.UTEPhoneWork)
        Me.UGBContacts.Controls.Add(Me.UTEPhoneCell)
        Me.UGBContacts.Controls.Add(Me.UTEPhoneHome)
        Me.UGBContacts.Controls.Add(Me.UltraLabel25)
        Me.UGBContacts.Controls.Add(Me.UltraLabel24)
        Me.UGBContacts.Controls.Add(Me.UltraLabel23)
        Me.UGBContacts.Controls.Add(Me.UTECode)
        Me.UGBContacts.Controls.Add(Me.UTECountry)
        Me.UGBContacts.Controls.Add(Me.UltraLabel32)
        Me.UGBContacts.Controls.Add(Me.UltraLabel22)
        Me.UGBContacts.Controls.Add(Me.UTEState)
        Me.UGBContacts.Controls.Add(Me.UltraLabel20)
        Me.UGBContacts.Controls.Add(Me.UTECity)
        Me.UGBContacts.Controls.Add(Me.UltraLabel19)
        Me.UGBContacts.Controls.Add(Me.UltraLabel18)
        Me.UGBContacts.Controls.Add(Me.UltraLabel17)
        Me.UGBContacts.Controls.Add(Me.UTEAddress2)
        Me.UGBContacts.Controls.Add(Me.UTEAddress1)
        Me.UGBContacts.Controls.Add(Me.UTEContactName)
        Me.UGBContacts.Controls.Add(Me.UCEContact)
        Me.UGBContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UGBContacts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGBContacts.Location = New System.Drawing.Point(0, 0)
        Me.UGBContacts.Name = "UGBContacts"
        Me.UGBContacts.Size = New System.Drawing.Size(569, 538)
        Me.UGBContacts.TabIndex = 1
        '
        'UBGetTransact
        '
        Me.UBGetTransact.Location = New System.Drawing.Point(416, 225)
        Me.UBGetTransact.Name = "UBGetTransact"
        Me.UBGetTransact.Size = New System.Drawing.Size(130, 26)
        Me.UBGetTransact.TabIndex = 31
        Me.UBGetTransact.Text = "Get Transact"
        Me.UBGetTransact.Visible = False
        '
        'UBSaveTransact
        '
        Me.UBSaveTransact.Location = New System.Drawing.Point(416, 196)
        Me.UBSaveTransact.Name = "UBSaveTransact"
        Me.UBSaveTransact.Size = New System.Drawing.Size(130, 26)
        Me.UBSaveTransact.TabIndex = 30
        Me.UBSaveTransact.Text = "Save Transact"
        Me.UBSaveTransact.Visible = False
        '
        'UltraLabel21
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.ForeColor = System.Drawing.Color.White
        Me.UltraLabel21.Appearance = Appearance9
        Me.UltraLabel21.Location = New System.Drawing.Point(27, 46)
        Me.UltraLabel21.Name = "UltraLabel21"
        Me.UltraLabel21.Size = New System.Drawing.Size(60, 21)
        Me.UltraLabel21.TabIndex = 29
        Me.UltraLabel21.Text = "Company"
        '
        'UTECompany
        '
        Me.UTECompany.AlwaysInEditMode = True
        Me.UTECompany.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.WindowsVista
        Me.UTECompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UTECompany.Location = New System.Drawing.Point(87, 43)
        Me.UTECompany.Name = "UTECompany"
        Me.UTECompany.Size = New System.Drawing.Size(233, 21)
        Me.UTECompany.TabIndex = 28
        Me.UTECompany.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'UBWeb
        '
        Me.UBWeb.Location = New System.Drawing.Point(416, 291)
        Me.UBWeb.Name = "UBWeb"
        Me.UBWeb.Size = New System.Drawing.Size(130, 26)
        Me.UBWeb.TabIndex = 27
        Me.UBWeb.Text = "Connect to Website"
        '
        'UBDeleteContact
        '
        Me.UBDeleteContact.Location = New System.Drawing.Point(416, 97)
        Me.UBDeleteContact.Name = "UBDeleteContact"
        Me.UBDeleteContact.Size = New System.Drawing.Size(108, 26)
        Me.UBDeleteContact.TabIndex = 26
        Me.UBDeleteContact.Text = "Delete Contact"
        '
        'UBModifyContact
        '
        Me.UBModifyContact.Location = New System.Drawing.Point(416, 63)
        Me.UBModifyContact.Name = "UBModifyContact"
        Me.UBModifyContact.Size = New System.Drawing.Size(108, 26)
        Me.UBModifyContact.TabIndex = 25
        Me.UBModifyContact.Text = "Modify Contact"
        '
        'UBAddContact
        '
        Me.UBAddContact.Location = New System.Drawing.Point(416, 31)
        Me.UBAddContact.Name = "UBAddContact"
        Me.UBAddContact.Size = New System.Drawing.Size(108, 26)
        Me.UBAddContact.TabIndex = 24
        Me.UBAddContact.Text = "Add Contact"
        '
        'UTEWebsite
        '
        Me.UTEWebsite.AlwaysInEditMode = True
        Me.UTEWebsite.Location = New System.Drawing.Point(80, 297)
        Me.UTEWebsite.Name = "UTEWebsite"
        Me.UTEWebsite.NullText = " "
        Me.UTEWebsite.Size = New System.Drawing.Size(280, 21)
        Me.UTEWebsite.TabIndex = 23
        '
        'UTEEMail
        '
        Me.UTEEMail.AlwaysInEditMode = True
        Me.UTEEMail.Location = New System.Drawing.Point(80, 271)
        Me.UTEEMail.Name = "UTEEMail"
        Me.UTEEMail.NullText = " "
        Me.UTEEMail.Size = New System.Drawing.Size(280, 21)
        Me.UTEEMail.TabIndex = 22
        '
        'UltraLabel27
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.UltraLabel27.Appearance = Appearance2
        Me.UltraLabel27.Location = New System.Drawing.Point(27, 297)
        Me.UltraLabel27.Name = "UltraLabel27"
        Me.UltraLabel27.Size = New System.Drawing.Size(60, 21)
        Me.UltraLabel27.TabIndex = 21
        Me.UltraLabel27.Text = "Website"
        '
        'UltraLabel26
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.UltraLabel26.Appearance = Appearance3
        Me.UltraLabel26.Location = New System.Drawing.Point(27, 273)
        Me.UltraLabel26.Name = "UltraLabel26"
        Me.UltraLabel26.Size = New System.Drawing.Size(60, 21)
        Me.UltraLabel26.TabIndex = 20
        Me.UltraLabel26.Text = "E-Mail"
        '
        'UTEPhoneWork
        '
        Me.UTEPhoneWork.AlwaysInEditMode = True
        Me.UTEPhoneWork.Location = New System.Drawing.Point(115, 246)
        Me.UTEPhoneWork.Name = "UTEPhoneWork"
        Me.UTEPhoneWork.NullText = " "
        Me.UTEPhoneWork.Size = New System.Drawing.Size(158, 21)
        Me.UTEPhoneWork.TabIndex = 19
        '
        'UTEPhoneCell
        '
        Me.UTEPhoneCell.AlwaysInEditMode = True
        Me.UTEPhoneCell.Location = New System.Drawing.Point(115, 222)
        Me.UTEPhoneCell.Name = "UTEPhoneCell"
        Me.UTEPhoneCell.NullText = " "
        Me.UTEPhoneCell.Size = New System.Drawing.Size(158, 21)
        Me.UTEPhoneCell.TabIndex = 18
        '
        'UTEPhoneHome
        '
        Me.UTEPhoneHome.AlwaysInEditMode = True
        Me.UTEPhoneHome.Location = New System.Drawing.Point(115, 198)
        Me.UTEPhoneHome.Name = "UTEPhoneHome"
        Me.UTEPhoneHome.NullText = " "
        Me.UTEPhoneHome.Size = New System.Drawing.Size(158, 21)
        Me.UTEPhoneHome.TabIndex = 17
        '
        'UltraLabel25
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.UltraLabel25.Appearance = Appearance4
        Me.UltraLabel25.Location = New System.Drawing.Point(27, 248)
        Me.UltraLabel25.Name = "UltraLabel25"
        Me.UltraLabel25.Size = New System.Drawing.Size(98, 21)
        Me.UltraLabel25.TabIndex = 16
        Me.UltraLabel25.Text = "Phone(Work)"
        '
        'UltraLabel24
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.UltraLabel24.Appearance = Appearance5
        Me.UltraLabel24.Location = New System.Drawing.Point(27, 225)
        Me.UltraLabel24.Name = "UltraLabel24"
        Me.UltraLabel24.Size = New System.Drawing.Size(98, 21)
        Me.UltraLabel24.TabIndex = 15
        Me.UltraLabel24.Text = "Phone(Cell)"
        '
        'UltraLabel23
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.ForeColor = System.Drawing.Color.White
        Me.UltraLabel23.Appearance = Appearance6
        Me.UltraLabel23.Location = New System.Drawing.Point(27, 201)
        Me.UltraLabel23.Name = "UltraLabel23"
        Me.UltraLabel23.Size = New System.Drawing.Size(98, 21)
        Me.UltraLabel23.TabIndex = 14
        Me.UltraLabel23.Text = "Phone(Home)"
        '
        'UTECode
        '
        Me.UTECode.AlwaysInEditMode = True
        Me.UTECode.Location = New System.Drawing.Point(320, 168)
        Me.UTECode.Name = "UTECode"
        Me.UTECode.NullText = " "
        Me.UTECode.Size = New System.Drawing.Size(63, 21)
        Me.UTECode.TabIndex = 13
        '
        'UTECountry
        '
        Me.UTECountry.AlwaysInEditMode = True
        Me.UTECountry.Location = New System.Drawing.Point(69, 171)
        Me.UTECountry.Name = "UTECountry"
        Me.UTECountry.NullText = " "
        Me.UTECountry.Size = New System.Drawing.Size(151, 21)
        Me.UTECountry.TabIndex = 12
        '
        'UltraLabel32
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.ForeColor = System.Drawing.Color.White
        Me.UltraLabel32.Appearance = Appearance7
        Me.UltraLabel32.Location = New System.Drawing.Point(239, 171)
        Me.UltraLabel32.Name = "UltraLabel32"
        Me.UltraLabel32.Size = New System.Drawing.Size(76, 21)
        Me.UltraLabel32.TabIndex = 11
        Me.UltraLabel32.Text = "Zip/MailCode"
        '
        'UltraLabel22
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.ForeColor = System.Drawing.Color.White
        Me.UltraLabel22.Appearance = Appearance8
        Me.UltraLabel22.Location = New System.Drawing.Point(27, 172)
        Me.UltraLabel22.Name = "UltraLabel22"
        Me.UltraLabel22.Size = New System.Drawing.Size(47, 21)
        Me.UltraLabel22.TabIndex = 10
        Me.UltraLabel22.Text = "Country"
        '
        'UTEState
        '
        Me.UTEState.AlwaysInEditMode = True
        Me.UTEState.Location = New System.Drawing.Point(268, 144)
        Me.UTEState.Name = "UTEState"
        Me.UTEState.NullText = " "
        Me.UTEState.Size = New System.Drawing.Size(63, 21)
        Me.UTEState.TabIndex = 9
        '
        'UltraLabel20
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.ForeColor = System.Drawing.Color.White
        Me.UltraLabel20.Appearance = Appearance10
        Me.UltraLabel20.Location = New System.Drawing.Point(226, 145)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(47, 21)
        Me.UltraLabel20.TabIndex = 8
        Me.UltraLabel20.Text = "State"
        '
        'UTECity
        '
        Me.UTECity.AlwaysInEditMode = True
        Me.UTECity.Location = New System.Drawing.Point(69, 144)
        Me.UTECity.Name = "UTECity"
        Me.UTECity.NullText = " "
        Me.UTECity.Size = New System.Drawing.Size(151, 21)
        Me.UTECity.TabIndex = 7
        '
        'UltraLabel19
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Appearance12.ForeColor = System.Drawing.Color.White
        Me.UltraLabel19.Appearance = Appearance12
        Me.UltraLabel19.Location = New System.Drawing.Point(27, 146)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(47, 21)
        Me.UltraLabel19.TabIndex = 6
        Me.UltraLabel19.Text = "City"
        '
        'UltraLabel18
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.ForeColor = System.Drawing.Color.White
        Me.UltraLabel18.Appearance = Appearance11
        Me.UltraLabel18.Location = New System.Drawing.Point(27, 94)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(47, 21)
        Me.UltraLabel18.TabIndex = 5
        Me.UltraLabel18.Text = "Address"
        '
        'UltraLabel17
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.ForeColor = System.Drawing.Color.White
        Me.UltraLabel17.Appearance = Appearance13
        Me.UltraLabel17.Location = New System.Drawing.Point(27, 70)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(47, 21)
        Me.UltraLabel17.TabIndex = 4
        Me.UltraLabel17.Text = "Name"
        '
        'UTEAddress2
        '
        Me.UTEAddress2.AlwaysInEditMode = True
        Me.UTEAddress2.Location = New System.Drawing.Point(87, 118)
        Me.UTEAddress2.Name = "UTEAddress2"
        Me.UTEAddress2.NullText = " "
        Me.UTEAddress2.Size = New System.Drawing.Size(233, 21)
        Me.UTEAddress2.TabIndex = 3
        '
        'UTEAddress1
        '
        Me.UTEAddress1.AlwaysInEditMode = True
        Me.UTEAddress1.Location = New System.Drawing.Point(87, 91)
        Me.UTEAddress1.Name = "UTEAddress1"
        Me.UTEAddress1.NullText = " "
        Me.UTEAddress1.Size = New System.Drawing.Size(233, 21)
        Me.UTEAddress1.TabIndex = 2
        '
        'UTEContactName
        '
        Me.UTEContactName.AlwaysInEditMode = True
        Me.UTEContactName.Location = New System.Drawing.Point(87, 67)
        Me.UTEContactName.Name = "UTEContactName"
        Me.UTEContactName.NullText = " "
        Appearance19.ForeColor = System.Drawing.Color.White
        Me.UTEContactName.NullTextAppearance = Appearance19
        Me.UTEContactName.Size = New System.Drawing.Size(233, 21)
        Me.UTEContactName.TabIndex = 1
        Me.UTEContactName.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'UCEContact
        '
        Me.UCEContact.DataMember = "Band 0"
        Me.UCEContact.DataSource = Me.UDSContacts
        Me.UCEContact.Location = New System.Drawing.Point(25, 11)
        Me.UCEContact.Name = "UCEContact"
        Me.UCEContact.Size = New System.Drawing.Size(275, 21)
        Me.UCEContact.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.UCEContact.TabIndex = 0
        Me.UCEContact.Text = "select contact"
        '
        'UDSContacts
        '
        UltraDataColumn3.DataType = GetType(Integer)
        Me.UDSContacts.Band.Columns.AddRange(New Object() {UltraDataColumn2, UltraDataColumn3})
        '
        'UGBChoiceList
        '
        Appearance15.BackColor = System.Drawing.Color.Teal
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UGBChoiceList.Appearance = Appearance15
        Me.UGBChoiceList.Controls.Add(Me.UltraGroupBox1)
        Me.UGBChoiceList.Controls.Add(Me.UltraLabel43)
        Me.UGBChoiceList.Controls.Add(Me.txtLinkName)
        Me.UGBChoiceList.Controls.Add(Me.UltraLabel37)
        Me.UGBChoiceList.Controls.Add(Me.UOptQuickAdd)
        Me.UGBChoiceList.Controls.Add(Me.txtChoiceName)
        Me.UGBChoiceList.Controls.Add(Me.UltraLabel16)
        Me.UGBChoiceList.Controls.Add(Me.UBModifyChoice)
        Me.UGBChoiceList.Controls.Add(Me.txtChoiceValue)
        Me.UGBChoiceList.Controls.Add(Me.UltraLabel15)
        Me.UGBChoiceList.Controls.Add(Me.UBDeleteChoice)
        Me.UGBChoiceList.Controls.Add(Me.UBAddChoice)
        Me.UGBChoiceList.Controls.Add(Me.UComboChoices)
        Me.UGBChoiceList.Controls.Add(Me.UltraLabel11)
        Me.UGBChoiceList.Controls.Add(Me.UltraLabel9)
        Me.UGBChoiceList.Controls.Add(Me.UltraLabel8)
        Me.UGBChoiceList.Controls.Add(Me.UComboFile)
        Me.UGBChoiceList.Controls.Add(Me.UComboCollectible)
        Me.UGBChoiceList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UGBChoiceList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGBChoiceList.Location = New System.Drawing.Point(0, 0)
        Me.UGBChoiceList.Name = "UGBChoiceList"
        Me.UGBChoiceList.Size = New System.Drawing.Size(569, 538)
        Me.UGBChoiceList.TabIndex = 3
        '
        'UltraGroupBox1
        '
        Appearance18.BackColor = System.Drawing.Color.Transparent
        Appearance18.BorderColor = System.Drawing.Color.White
        Appearance18.ForeColor = System.Drawing.Color.White
        Me.UltraGroupBox1.Appearance = Appearance18
        Me.UltraGroupBox1.Controls.Add(Me.txtListName)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel44)
        Me.UltraGroupBox1.Controls.Add(Me.UBAddNewList)
        Me.UltraGroupBox1.ForeColor = System.Drawing.Color.Black
        Me.UltraGroupBox1.Location = New System.Drawing.Point(281, 68)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(278, 69)
        Me.UltraGroupBox1.TabIndex = 32
        '
        'txtListName
        '
        Me.txtListName.Location = New System.Drawing.Point(85, 9)
        Me.txtListName.Name = "txtListName"
        Me.txtListName.Size = New System.Drawing.Size(171, 21)
        Me.txtListName.TabIndex = 34
        '
        'UltraLabel44
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Appearance16.ForeColor = System.Drawing.Color.White
        Me.UltraLabel44.Appearance = Appearance16
        Me.UltraLabel44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel44.Location = New System.Drawing.Point(15, 13)
        Me.UltraLabel44.Name = "UltraLabel44"
        Me.UltraLabel44.Size = New System.Drawing.Size(77, 20)
        Me.UltraLabel44.TabIndex = 33
        Me.UltraLabel44.Text = "List Name:"
        '
        'UBAddNewList
        '
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.UBAddNewList.Appearance = Appearance14
        Me.UBAddNewList.Enabled = False
        Me.UBAddNewList.Location = New System.Drawing.Point(14, 34)
        Me.UBAddNewList.Name = "UBAddNewList"
        Me.UBAddNewList.Size = New System.Drawing.Size(242, 21)
        Me.UBAddNewList.TabIndex = 32
        Me.UBAddNewList.Text = "Add New Choice List"
        '
        'UltraLabel43
        '
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Appearance17.ForeColor = System.Drawing.Color.White
        Me.UltraLabel43.Appearance = Appearance17
        Me.UltraLabel43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel43.Location = New System.Drawing.Point(311, 180)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
