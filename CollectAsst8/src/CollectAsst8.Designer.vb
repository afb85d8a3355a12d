Partial Public Class CollectAsst8
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarGroup4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem9 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem10 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CollectAsst8))
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel6 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel7 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Topic")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ID")
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CollName")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("GroupName")
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UBarContControl = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.UBGuideNewCollection = New System.Windows.Forms.Button()
        Me.btnMoreActions = New System.Windows.Forms.Button()
        Me.btnSort = New System.Windows.Forms.Button()
        Me.btnAddCoin = New System.Windows.Forms.Button()
        Me.UBar = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.UTENewName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CMSUBar = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UBarMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddGroupMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UBarMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.RTBHowTo = New System.Windows.Forms.RichTextBox()
        Me.UDSTopics = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UDSCollectibles = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UDSFields = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraPrintDocument1 = New Infragistics.Win.Printing.UltraPrintDocument(Me.components)
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.AboutBox = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.ULVersion = New Infragistics.Win.Misc.UltraLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ControlsMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddGroupMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGroupName = New System.Windows.Forms.ToolStripTextBox()
        Me.RenameCollectionGroupingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteCollectionGroupingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatabaseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateHistoryRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewHistoryFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetAutoReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewSearchMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SavedQuicksearchesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.STdFindIDMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UTEStdFindID = New System.Windows.Forms.ToolStripTextBox()
        Me.StdFindDateMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UTEStdFindDate = New System.Windows.Forms.ToolStripTextBox()
        Me.StdFindInvCodeMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UTEStdFindInvCode = New System.Windows.Forms.ToolStripTextBox()
        Me.StdFindDuplicateMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.StdFindTextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UTEStdTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedCollectionsSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedCollectionsDetailedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.AllCollectionsSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllCollectionsDetaileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SetupPrinterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SummaryAndGraphsToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollectorToolsMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollectionAnalyzerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuySellToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StorageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WantListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateHistoryRecordToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.GradingAssisantIIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GradingAssistantToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.CoinTypeIdentificationMintMarkLocatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CoinVarietyIdentificationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TonedCoinImageGallertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.InsuranceMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstateMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SurvManualMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BullionCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrackoutCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GradingCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageGalleryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GradingImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryOfGradingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewingAnimationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Top100MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VarietiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BullionAnalyzerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculateCollectionBullionContentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjectedROIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjectedAssetValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AssetValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BullionValueVsSpotPriceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpotPricesHistoricalChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpotPriceGrowthToAchieveROIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdatesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplyValueUpdateToAllCollectionsOfCurrentCollectibleTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CoinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrencyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForOnlineUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecalculateAllTotalsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangePathToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoRepairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HowToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddDeleteChoicesOnAnyOfTheChoiceListsUsedForDataEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetUpEstatePlanningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetUpWantListsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomizeDataEntryScreensToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveReportsToAPDFFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HowToWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SmallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LargeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuideToCommonActionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.METoolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CFToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DEToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MobileSynchronizationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToMACToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyCollectionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyHomeInventoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyMusicVideosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.DatabaseUSCoinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UPopGuide = New Infragistics.Win.Misc.UltraPopupControlContainer(Me.components)
        Me.ULConvert = New Infragistics.Win.Misc.UltraLabel()
        Me.UEGNewUser = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.ProgBar1 = New System.Windows.Forms.ProgressBar()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.UPPD1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.UGBPassword = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UTEPass = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UCECollectibleType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UBCancelName = New Infragistics.Win.Misc.UltraButton()
        Me.UBEnter = New Infragistics.Win.Misc.UltraButton()
        Me.DisplayCollectionBullionContentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UEGImport = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UGBImportBase = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ULStatusUpdate = New Infragistics.Win.Misc.UltraLabel()
        Me.UBAssignColumns = New Infragistics.Win.Misc.UltraButton()
        Me.UGImport = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UDSImport = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UGBGroups = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.UTENewGroupName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UCEGroups = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UDSGroups = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UBDeleteGroup = New Infragistics.Win.Misc.UltraButton()
        Me.UBRenameGroup = New Infragistics.Win.Misc.UltraButton()
        Me.UBarContControl.SuspendLayout()
        CType(Me.UBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UBar.SuspendLayout()
        CType(Me.UTENewName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSUBar.SuspendLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.UDSTopics, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDSCollectibles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDSFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AboutBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AboutBox.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.UEGNewUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UEGNewUser.SuspendLayout()
        CType(Me.UGBPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBPassword.SuspendLayout()
        CType(Me.UTEPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCECollectibleType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UEGImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UEGImport.SuspendLayout()
        CType(Me.UGBImportBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBImportBase.SuspendLayout()
        CType(Me.UGImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDSImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UGBGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBGroups.SuspendLayout()
        CType(Me.UTENewGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDSGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UBarContControl
        '
        Me.UBarContControl.BackgroundImage = My.Resources.background
        Me.UBarContControl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.UBarContControl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UBarContControl.Controls.Add(Me.Button2)
        Me.UBarContControl.Controls.Add(Me.Button1)
        Me.UBarContControl.Controls.Add(Me.UBGuideNewCollection)
        Me.UBarContControl.Controls.Add(Me.btnMoreActions)
        Me.UBarContControl.Controls.Add(Me.btnSort)
        Me.UBarContControl.Controls.Add(Me.btnAddCoin)
        Me.UBarContControl.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.UBarContControl.Location = New System.Drawing.Point(18, 18)
        Me.UBarContControl.Name = "UBarContControl"
        Me.UBarContControl.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.UBarContControl.Size = New System.Drawing.Size(181, 274)
        Me.UBarContControl.TabIndex = 0
        '
        'Button2
        '
        Me.Button2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button2.BackgroundImage = My.Resources.aback
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.NewCollection3
        Me.Button2.Location = New System.Drawing.Point(6, 222)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(163, 46)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "New Collection"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button1.BackgroundImage = My.Resources.aback
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.FindCoin2
        Me.Button1.Location = New System.Drawing.Point(6, 176)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(163, 46)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Find"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'UBGuideNewCollection
        '
        Me.UBGuideNewCollection.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UBGuideNewCollection.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.UBGuideNewCollection.BackgroundImage = My.Resources.aback
        Me.UBGuideNewCollection.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.UBGuideNewCollection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UBGuideNewCollection.ForeColor = System.Drawing.Color.White
        Me.UBGuideNewCollection.Image = My.Resources.PrintCoin1
        Me.UBGuideNewCollection.Location = New System.Drawing.Point(6, 130)
        Me.UBGuideNewCollection.Name = "UBGuideNewCollection"
        Me.UBGuideNewCollection.Size = New System.Drawing.Size(163, 46)
        Me.UBGuideNewCollection.TabIndex = 4
        Me.UBGuideNewCollection.Text = "Print"
        Me.UBGuideNewCollection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UBGuideNewCollection.UseVisualStyleBackColor = True
        '
        'btnMoreActions
        '
        Me.btnMoreActions.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnMoreActions.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnMoreActions.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoreActions.ForeColor = System.Drawing.Color.Black
        Me.btnMoreActions.Location = New System.Drawing.Point(6, 96)
        Me.btnMoreActions.Name = "btnMoreActions"
        Me.btnMoreActions.Size = New System.Drawing.Size(163, 28)
        Me.btnMoreActions.TabIndex = 2
        Me.btnMoreActions.Text = "<<< Hide Actions"
        Me.btnMoreActions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMoreActions.UseVisualStyleBackColor = True
        '
        'btnSort
        '
        Me.btnSort.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnSort.BackgroundImage = My.Resources.S100
        Me.btnSort.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSort.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSort.ForeColor = System.Drawing.Color.White
        Me.btnSort.Image = My.Resources.SortCoinsNew
        Me.btnSort.Location = New System.Drawing.Point(6, 49)
        Me.btnSort.Name = "btnSort"
        Me.btnSort.Size = New System.Drawing.Size(163, 46)
        Me.btnSort.TabIndex = 1
        Me.btnSort.Text = "Sort Coins"
        Me.btnSort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSort.UseVisualStyleBackColor = True
        '
        'btnAddCoin
        '
        Me.btnAddCoin.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnAddCoin.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnAddCoin.BackgroundImage = My.Resources.AddCoin
        Me.btnAddCoin.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAddCoin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCoin.ForeColor = System.Drawing.Color.White
        Me.btnAddCoin.Image = My.Resources.AddCoinsNew
        Me.btnAddCoin.Location = New System.Drawing.Point(6, 3)
        Me.btnAddCoin.Name = "btnAddCoin"
        Me.btnAddCoin.Size = New System.Drawing.Size(163, 46)
        Me.btnAddCoin.TabIndex = 0
        Me.btnAddCoin.Text = "Add Coin"
        Me.btnAddCoin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddCoin.UseVisualStyleBackColor = True
        '
        'UBar
        '
        Appearance1.BackColor = System.Drawing.Color.Black
        Appearance1.BackColor2 = System.Drawing.Color.Teal
        Appearance1.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Appearance1.BorderColor2 = System.Drawing.SystemColors.ActiveCaption
        Appearance1.BorderColor3DBase = System.Drawing.SystemColors.ActiveCaption
        Appearance1.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance1.FontData.SizeInPoints = 10.0!
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(15, 9, 19, 94)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.UBar.Appearance = Appearance1
        Me.UBar.BorderStyle = Infragistics.Win.UIElementBorderStyle.WindowsVista
        Me.UBar.ColumnSpacing = 0
        Me.UBar.Controls.Add(Me.UBarContControl)
        Me.UBar.Dock = System.Windows.Forms.DockStyle.Left
        UltraExplorerBarGroup1.Container = Me.UBarContControl
        Appearance2.BorderColor = System.Drawing.Color.Transparent
        UltraExplorerBarGroup1.ItemSettings.AppearancesSmall.Appearance = Appearance2
        UltraExplorerBarGroup1.Key = "Common Actions"
        Appearance3.BackColor = System.Drawing.Color.Aqua
        Appearance3.BackColor2 = System.Drawing.Color.Teal
        UltraExplorerBarGroup1.Settings.AppearancesLarge.Appearance = Appearance3
        UltraExplorerBarGroup1.Settings.BorderStyleItemArea = Infragistics.Win.UIElementBorderStyle.None
        UltraExplorerBarGroup1.Settings.ContainerHeight = 274
        UltraExplorerBarGroup1.Settings.HeaderVisible = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarGroup1.Settings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.ControlContainer
        UltraExplorerBarGroup1.Text = "Common Actions"
        UltraExplorerBarGroup2.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BorderColor = System.Drawing.Color.Transparent
        UltraExplorerBarGroup2.ItemSettings.AppearancesSmall.Appearance = Appearance4
        UltraExplorerBarGroup2.Key = "My Collections"
        UltraExplorerBarGroup2.Settings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarGroup2.Settings.AllowItemDrop = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarGroup2.Settings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarGroup2.Text = "My Collections"
        UltraExplorerBarGroup3.Key = "My Home Inventory"
        UltraExplorerBarGroup3.Text = "My Home Inventory"
        UltraExplorerBarGroup3.Visible = False
        UltraExplorerBarGroup4.Expanded = False
        UltraExplorerBarItem1.Text = "User Interface"
        UltraExplorerBarItem2.Text = "Printing"
        UltraExplorerBarItem3.Text = "Colors"
        UltraExplorerBarItem4.Text = "Values"
        UltraExplorerBarItem5.Text = "Choice Lists"
        UltraExplorerBarItem6.Text = "Users and Folders"
        UltraExplorerBarItem7.Text = "Contacts"
        UltraExplorerBarItem8.Text = "Inventory Code Assignment"
        UltraExplorerBarItem9.Text = "Data Entry Screens - Customize"
        UltraExplorerBarItem10.Text = "Conversions (V5-V7)"
        UltraExplorerBarGroup4.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2, UltraExplorerBarItem3, UltraExplorerBarItem4, UltraExplorerBarItem5, UltraExplorerBarItem6, UltraExplorerBarItem7, UltraExplorerBarItem8, UltraExplorerBarItem9, UltraExplorerBarItem10})
        UltraExplorerBarGroup4.ItemSettings.AllowDragCopy = Infragistics.Win.UltraWinExplorerBar.ItemDragStyle.None
        UltraExplorerBarGroup4.ItemSettings.AllowDragMove = Infragistics.Win.UltraWinExplorerBar.ItemDragStyle.None
        UltraExplorerBarGroup4.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Appearance5.BorderColor = System.Drawing.Color.Transparent
        UltraExplorerBarGroup4.ItemSettings.AppearancesSmall.ActiveAppearance = Appearance5
        Appearance6.BorderColor = System.Drawing.Color.Transparent
        UltraExplorerBarGroup4.ItemSettings.AppearancesSmall.Appearance = Appearance6
        UltraExplorerBarGroup4.Key = "User Preferences"
        UltraExplorerBarGroup4.Text = "User Preferences"
        Me.UBar.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2, UltraExplorerBarGroup3, UltraExplorerBarGroup4})
        Me.UBar.GroupSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[True]
        Me.UBar.GroupSettings.AllowItemDrop = Infragistics.Win.DefaultableBoolean.[False]
        Me.UBar.GroupSettings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[False]
        Me.UBar.GroupSpacing = 13
        Me.UBar.ImageSizeSmall = New System.Drawing.Size(32, 16)
        Me.UBar.ImageTransparentColor = System.Drawing.Color.White
        Me.UBar.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[True]
        Appearance10.BorderColor = System.Drawing.Color.Transparent
        Appearance10.Image = resources.GetObject("Appearance10.Image")
        Me.UBar.ItemSettings.AppearancesSmall.ActiveAppearance = Appearance10
        Appearance11.Image = resources.GetObject("Appearance11.Image")
        Me.UBar.ItemSettings.AppearancesSmall.Appearance = Appearance11
        Me.UBar.ItemSettings.EditorComponent = Me.UTENewName
        Me.UBar.ItemSettings.Indent = -25
        Me.UBar.ItemSettings.ReserveImageSpace = Infragistics.Win.DefaultableBoolean.[False]
        Me.UBar.Location = New System.Drawing.Point(0, 32)
        Me.UBar.Name = "UBar"
        Me.UBar.Size = New System.Drawing.Size(217, 694)
        Me.UBar.TabIndex = 1
        Me.UBar.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.Office2007
        '
        'UTENewName
        '
        Me.UTENewName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UTENewName.Location = New System.Drawing.Point(22, 103)
        Me.UTENewName.Name = "UTENewName"
        Me.UTENewName.Size = New System.Drawing.Size(290, 28)
        Me.UTENewName.TabIndex = 8
        Me.UTENewName.Text = "enter collection name"
        '
        'CMSUBar
        '
        Me.CMSUBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UBarMenuItem2, Me.AddGroupMenuItem1, Me.UBarMenuItem1, Me.ToolStripMenuItem1})
        Me.CMSUBar.Name = "CMSUBar"
        Me.CMSUBar.Size = New System.Drawing.Size(212, 92)
        '
        'UBarMenuItem2
        '
        Me.UBarMenuItem2.Name = "UBarMenuItem2"
        Me.UBarMenuItem2.Size = New System.Drawing.Size(211, 22)
        Me.UBarMenuItem2.Text = "Change Collection Name"
        '
        'AddGroupMenuItem1
        '
        Me.AddGroupMenuItem1.Name = "AddGroupMenuItem1"
        Me.AddGroupMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.AddGroupMenuItem1.Text = "Add Group"
        '
        'UBarMenuItem1
        '
        Me.UBarMenuItem1.Name = "UBarMenuItem1"
        Me.UBarMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.UBarMenuItem1.Text = "Delete Collection"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.ToolStripMenuItem1.Text = "Move Collection to Group"
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(217, 701)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Button
        UltraStatusPanel1.Text = "Show Current Collection Totals"
        UltraStatusPanel1.Width = 180
        Appearance7.FontData.SizeInPoints = 10.0!
        UltraStatusPanel2.Appearance = Appearance7
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel2.Text = "Grand Totals:"
        UltraStatusPanel2.Width = 130
        Appearance8.FontData.SizeInPoints = 10.0!
        UltraStatusPanel3.Appearance = Appearance8
        UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel3.Width = 120
        Appearance9.FontData.SizeInPoints = 10.0!
        UltraStatusPanel4.Appearance = Appearance9
        UltraStatusPanel4.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel4.Width = 120
        Appearance12.FontData.SizeInPoints = 10.0!
        UltraStatusPanel5.Appearance = Appearance12
        UltraStatusPanel5.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel5.Width = 120
        Appearance13.BackColor = System.Drawing.Color.FromArgb(255, 192, 255)
        Appearance13.FontData.SizeInPoints = 10.0!
        UltraStatusPanel6.Appearance = Appearance13
        UltraStatusPanel6.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel6.Width = 120
        Appearance14.FontData.SizeInPoints = 10.0!
        UltraStatusPanel7.Appearance = Appearance14
        UltraStatusPanel7.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel7.Width = 120
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3, UltraStatusPanel4, UltraStatusPanel5, UltraStatusPanel6, UltraStatusPanel7})
        Me.StatusBar.Size = New System.Drawing.Size(923, 25)
        Me.StatusBar.TabIndex = 3
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.RTBHowTo)
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(3, 23)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(649, 608)
        Me.StatusBar.SetStatusBarText(Me.UltraExpandableGroupBoxPanel1, """Collection Summary:""")
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        '
        'RTBHowTo
        '
        Me.RTBHowTo.BackColor = System.Drawing.Color.Honeydew
        Me.RTBHowTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RTBHowTo.Location = New System.Drawing.Point(0, 0)
        Me.RTBHowTo.Name = "RTBHowTo"
        Me.RTBHowTo.Size = New System.Drawing.Size(645, 604)
        Me.RTBHowTo.TabIndex = 31
        Me.RTBHowTo.Text = ""
        '
        'UDSTopics
        '
        Me.UDSTopics.Band.Columns.AddRange(New Object() {UltraDataColumn4, UltraDataColumn5})
        Me.UDSTopics.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Topic", "Overview", "ID", "00"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Topic", "Terminology", "ID", "01"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Topic", "User Interface", "ID", "02"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Topic", "Cataloguing your collections", "ID", "03"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Topic", "Display & Print your collections", "ID", "04"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Topic", "Find items in your collections", "ID", "05"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Topic", "User Preferences", "ID", "06"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Topic", "Specialized Printed reports ", "ID", "07"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Topic", "Customizing Data Entry Screens", "ID", "08"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Topic", "Backup and Moving to a new computer", "ID", "09"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Topic", "Collector Tools", "ID", "10"})})
        '
        'UDSCollectibles
        '
        Me.UDSCollectibles.Band.Columns.AddRange(New Object() {UltraDataColumn1})
        '
        'UltraLabel1
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance15
        Me.UltraLabel1.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel1.Location = New System.Drawing.Point(33, 60)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(145, 29)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Version 8.0.0"
        '
        'AboutBox
        '
        Appearance16.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Appearance16.BackColor2 = System.Drawing.Color.Teal
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.AboutBox.Appearance = Appearance16
        Me.AboutBox.Controls.Add(Me.UltraLabel7)
        Me.AboutBox.Controls.Add(Me.UltraButton1)
        Me.AboutBox.Controls.Add(Me.UltraLabel6)
        Me.AboutBox.Controls.Add(Me.UltraLabel5)
        Me.AboutBox.Controls.Add(Me.UltraLabel4)
        Me.AboutBox.Controls.Add(Me.UltraLabel3)
        Me.AboutBox.Controls.Add(Me.ULVersion)
        Me.AboutBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AboutBox.ForeColor = System.Drawing.Color.White
        Appearance17.ForeColor = System.Drawing.Color.White
        Me.AboutBox.HeaderAppearance = Appearance17
        Me.AboutBox.Location = New System.Drawing.Point(300, 100)
        Me.AboutBox.Name = "AboutBox"
        Me.AboutBox.Size = New System.Drawing.Size(268, 254)
        Me.AboutBox.TabIndex = 6
        Me.AboutBox.Text = "About Collector's Assistant"
        Me.AboutBox.Visible = False
        '
        'UltraLabel7
        '
        Appearance18.BackColor = System.Drawing.Color.Transparent
        Appearance18.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance18
        Me.UltraLabel7.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(84, 90)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(135, 29)
        Me.UltraLabel7.TabIndex = 7
        Me.UltraLabel7.Text = "Service Pack 2"
        Me.UltraLabel7.WrapText = False
        '
        'UltraButton1
        '
        Appearance19.BackColor = System.Drawing.Color.Transparent
        Appearance19.FontData.SizeInPoints = 12.0!
        Appearance19.ForeColor = System.Drawing.Color.Black
        Me.UltraButton1.Appearance = Appearance19
        Me.UltraButton1.Location = New System.Drawing.Point(157, 220)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(91, 24)
        Me.UltraButton1.TabIndex = 6
        Me.UltraButton1.Text = "Close"
        '
        'UltraLabel6
        '
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Appearance = Appearance20
        Me.UltraLabel6.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(19, 196)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(229, 18)
        Me.UltraLabel6.TabIndex = 4
        Me.UltraLabel6.Text = "Website: collectorsoftware.example"
        Me.UltraLabel6.WrapText = False
        '
        'UltraLabel5
        '
        Appearance21.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Appearance = Appearance21
        Me.UltraLabel5.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(19, 176)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(229, 18)
        Me.UltraLabel5.TabIndex = 3
        Me.UltraLabel5.Text = "Email: support@collectorsoftware.example"
        Me.UltraLabel5.WrapText = False
        '
        'UltraLabel4
        '
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Appearance = Appearance22
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(19, 153)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(200, 17)
        Me.UltraLabel4.TabIndex = 2
        Me.UltraLabel4.Text = "Phone: 555-0142"
        Me.UltraLabel4.WrapText = False
        '
        'UltraLabel3
        '
        Appearance23.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Appearance = Appearance23
        Me.UltraLabel3.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(6, 133)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(200, 17)
        Me.UltraLabel3.TabIndex = 1
        Me.UltraLabel3.Text = "Tech Support:"
        Me.UltraLabel3.WrapText = False
        '
        'ULVersion
        '
        Appearance24.BackColor = System.Drawing.Color.Transparent
        Appearance24.TextVAlignAsString = "Middle"
        Me.ULVersion.Appearance = Appearance24
        Me.ULVersion.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.ULVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ULVersion.Location = New System.Drawing.Point(81, 57)
        Me.ULVersion.Name = "ULVersion"
        Me.ULVersion.Size = New System.Drawing.Size(145, 29)
        Me.ULVersion.TabIndex = 0
        Me.ULVersion.Text = "Version 15.0.2"
        Me.ULVersion.WrapText = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ControlsMenuItem2, Me.ViewMenuItem, Me.FileToolStripMenuItem, Me.FindMenuItem, Me.PrintMenuItem, Me.CollectorToolsMenuItem1, Me.UpdatesMenuItem, Me.HelpToolStripMenuItem, Me.GuideToCommonActionsToolStripMenuItem, Me.MobileSynchronizationToolStripMenuItem})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.MdiWindowListItem = Me.ViewMenuItem
        Me.MenuStrip1.MinimumSize = New System.Drawing.Size(0, 32)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1140, 32)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ControlsMenuItem2
        '
        Me.ControlsMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HideToolStripMenuItem, Me.ShowToolStripMenuItem, Me.ExpandToolStripMenuItem, Me.ToolStripSeparator7, Me.AddGroupMenuItem, Me.RenameCollectionGroupingToolStripMenuItem, Me.DeleteCollectionGroupingToolStripMenuItem})
        Me.ControlsMenuItem2.Name = "ControlsMenuItem2"
        Me.ControlsMenuItem2.Size = New System.Drawing.Size(64, 28)
        Me.ControlsMenuItem2.Text = "Controls"
        '
        'HideToolStripMenuItem
        '
        Me.HideToolStripMenuItem.Name = "HideToolStripMenuItem"
        Me.HideToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.HideToolStripMenuItem.Text = "Hide"
        '
        'ShowToolStripMenuItem
        '
        Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
        Me.ShowToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ShowToolStripMenuItem.Text = "Show"
        '
        'ExpandToolStripMenuItem
        '
        Me.ExpandToolStripMenuItem.Name = "ExpandToolStripMenuItem"
        Me.ExpandToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ExpandToolStripMenuItem.Text = "Expand"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(224, 6)
        '
        'AddGroupMenuItem
        '
        Me.AddGroupMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewGroupName})
        Me.AddGroupMenuItem.Name = "AddGroupMenuItem"
        Me.AddGroupMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.AddGroupMenuItem.Text = "Add Collection Grouping"
        '
        'NewGroupName
        '
        Me.NewGroupName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic)
        Me.NewGroupName.Name = "NewGroupName"
        Me.NewGroupName.Size = New System.Drawing.Size(100, 23)
        Me.NewGroupName.Text = "enter group name"
        '
        'RenameCollectionGroupingToolStripMenuItem
        '
        Me.RenameCollectionGroupingToolStripMenuItem.Name = "RenameCollectionGroupingToolStripMenuItem"
        Me.RenameCollectionGroupingToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.RenameCollectionGroupingToolStripMenuItem.Text = "Rename Collection Grouping"
        '
        'DeleteCollectionGroupingToolStripMenuItem
        '
        Me.DeleteCollectionGroupingToolStripMenuItem.Name = "DeleteCollectionGroupingToolStripMenuItem"
        Me.DeleteCollectionGroupingToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.DeleteCollectionGroupingToolStripMenuItem.Text = "Delete Collection Grouping"
        '
        'ViewMenuItem
        '
        Me.ViewMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.ViewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatabaseMenuItem})
        Me.ViewMenuItem.Name = "ViewMenuItem"
        Me.ViewMenuItem.Size = New System.Drawing.Size(44, 28)
        Me.ViewMenuItem.Text = "View"
        '
        'DatabaseMenuItem
        '
        Me.DatabaseMenuItem.Name = "DatabaseMenuItem"
        Me.DatabaseMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.DatabaseMenuItem.Text = "Database"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackupMenuItem, Me.HistoryToolStripMenuItem, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 28)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'BackupMenuItem
        '
        Me.BackupMenuItem.Name = "BackupMenuItem"
        Me.BackupMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BackupMenuItem.Text = "Backup&Restore"
        '
        'HistoryToolStripMenuItem
        '
        Me.HistoryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateHistoryRecordToolStripMenuItem, Me.ViewHistoryFilesToolStripMenuItem, Me.ResetAutoReminderToolStripMenuItem})
        Me.HistoryToolStripMenuItem.Name = "HistoryToolStripMenuItem"
        Me.HistoryToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.HistoryToolStripMenuItem.Text = "History"
        '
        'CreateHistoryRecordToolStripMenuItem
        '
        Me.CreateHistoryRecordToolStripMenuItem.Name = "CreateHistoryRecordToolStripMenuItem"
        Me.CreateHistoryRecordToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.CreateHistoryRecordToolStripMenuItem.Text = "Create History Record"
        '
        'ViewHistoryFilesToolStripMenuItem
        '
        Me.ViewHistoryFilesToolStripMenuItem.Name = "ViewHistoryFilesToolStripMenuItem"
        Me.ViewHistoryFilesToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ViewHistoryFilesToolStripMenuItem.Text = "View History Files"
        '
        'ResetAutoReminderToolStripMenuItem
        '
        Me.ResetAutoReminderToolStripMenuItem.Name = "ResetAutoReminderToolStripMenuItem"
        Me.ResetAutoReminderToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ResetAutoReminderToolStripMenuItem.Text = "Reset Auto Reminder"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'FindMenuItem
        '
        Me.FindMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewSearchMenuItem, Me.SavedQuicksearchesToolStripMenuItem, Me.ToolStripSeparator9, Me.STdFindIDMenu, Me.StdFindDateMenu, Me.StdFindInvCodeMenu, Me.StdFindDuplicateMenu, Me.StdFindTextMenu})
        Me.FindMenuItem.Name = "FindMenuItem"
        Me.FindMenuItem.Size = New System.Drawing.Size(42, 28)
        Me.FindMenuItem.Text = "Find"
        '
        'NewSearchMenuItem
        '
        Me.NewSearchMenuItem.Name = "NewSearchMenuItem"
        Me.NewSearchMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.NewSearchMenuItem.Text = "New Search"
        '
        'SavedQuicksearchesToolStripMenuItem
        '
        Me.SavedQuicksearchesToolStripMenuItem.Name = "SavedQuicksearchesToolStripMenuItem"
        Me.SavedQuicksearchesToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.SavedQuicksearchesToolStripMenuItem.Text = "Saved Quicksearches"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(220, 6)
        '
        'STdFindIDMenu
        '
        Me.STdFindIDMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UTEStdFindID})
        Me.STdFindIDMenu.Name = "STdFindIDMenu"
        Me.STdFindIDMenu.Size = New System.Drawing.Size(223, 22)
        Me.STdFindIDMenu.Text = "ID # = "
        '
        'UTEStdFindID
        '
        Me.UTEStdFindID.Name = "UTEStdFindID"
        Me.UTEStdFindID.Size = New System.Drawing.Size(100, 23)
        Me.UTEStdFindID.Text = "enter ID"
        '
        'StdFindDateMenu
        '
        Me.StdFindDateMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UTEStdFindDate})
        Me.StdFindDateMenu.Name = "StdFindDateMenu"
        Me.StdFindDateMenu.Size = New System.Drawing.Size(223, 22)
        Me.StdFindDateMenu.Text = "Date ="
        '
        'UTEStdFindDate
        '
        Me.UTEStdFindDate.Name = "UTEStdFindDate"
        Me.UTEStdFindDate.Size = New System.Drawing.Size(100, 23)
        Me.UTEStdFindDate.Text = "enter date"
        '
        'StdFindInvCodeMenu
        '
        Me.StdFindInvCodeMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UTEStdFindInvCode})
        Me.StdFindInvCodeMenu.Name = "StdFindInvCodeMenu"
        Me.StdFindInvCodeMenu.Size = New System.Drawing.Size(223, 22)
        Me.StdFindInvCodeMenu.Text = "Inventory Code = "
        '
        'UTEStdFindInvCode
        '
        Me.UTEStdFindInvCode.Name = "UTEStdFindInvCode"
        Me.UTEStdFindInvCode.Size = New System.Drawing.Size(100, 23)
        Me.UTEStdFindInvCode.Text = "enter Inventory Code"
        '
        'StdFindDuplicateMenu
        '
        Me.StdFindDuplicateMenu.Name = "StdFindDuplicateMenu"
        Me.StdFindDuplicateMenu.Size = New System.Drawing.Size(223, 22)
        Me.StdFindDuplicateMenu.Text = "Duplicate of Selected Coin"
        '
        'StdFindTextMenu
        '
        Me.StdFindTextMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UTEStdTextBox})
        Me.StdFindTextMenu.Name = "StdFindTextMenu"
        Me.StdFindTextMenu.Size = New System.Drawing.Size(223, 22)
        Me.StdFindTextMenu.Text = "Find Text = (search all fields)"
        '
        'UTEStdTextBox
        '
        Me.UTEStdTextBox.Name = "UTEStdTextBox"
        Me.UTEStdTextBox.Size = New System.Drawing.Size(100, 23)
        Me.UTEStdTextBox.Text = "enter text"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectedCollectionsSummaryToolStripMenuItem, Me.SelectedCollectionsDetailedToolStripMenuItem, Me.ToolStripSeparator6, Me.AllCollectionsSummaryToolStripMenuItem, Me.AllCollectionsDetaileToolStripMenuItem, Me.ToolStripSeparator8, Me.SetupPrinterToolStripMenuItem, Me.ToolStripSeparator5, Me.SummaryAndGraphsToolStripMenuItem4})
        Me.PrintMenuItem.MergeAction = System.Windows.Forms.MergeAction.MatchOnly
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(44, 28)
        Me.PrintMenuItem.Text = "Print"
        '
        'SelectedCollectionsSummaryToolStripMenuItem
        '
        Me.SelectedCollectionsSummaryToolStripMenuItem.Name = "SelectedCollectionsSummaryToolStripMenuItem"
        Me.SelectedCollectionsSummaryToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SelectedCollectionsSummaryToolStripMenuItem.Text = "Selected Collections (Summary)"
        '
        'SelectedCollectionsDetailedToolStripMenuItem
        '
        Me.SelectedCollectionsDetailedToolStripMenuItem.Name = "SelectedCollectionsDetailedToolStripMenuItem"
        Me.SelectedCollectionsDetailedToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SelectedCollectionsDetailedToolStripMenuItem.Text = "Selected Collections (Detailed)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(239, 6)
        '
        'AllCollectionsSummaryToolStripMenuItem
        '
        Me.AllCollectionsSummaryToolStripMenuItem.Name = "AllCollectionsSummaryToolStripMenuItem"
        Me.AllCollectionsSummaryToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.AllCollectionsSummaryToolStripMenuItem.Text = "All Collections (Summary)"
        '
        'AllCollectionsDetaileToolStripMenuItem
        '
        Me.AllCollectionsDetaileToolStripMenuItem.Name = "AllCollectionsDetaileToolStripMenuItem"
        Me.AllCollectionsDetaileToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.AllCollectionsDetaileToolStripMenuItem.Text = "All Collections (Detailed)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(239, 6)
        '
        'SetupPrinterToolStripMenuItem
        '
        Me.SetupPrinterToolStripMenuItem.Name = "SetupPrinterToolStripMenuItem"
        Me.SetupPrinterToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SetupPrinterToolStripMenuItem.Text = "Setup Printer"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(239, 6)
        '
        'SummaryAndGraphsToolStripMenuItem4
        '
        Me.SummaryAndGraphsToolStripMenuItem4.Name = "SummaryAndGraphsToolStripMenuItem4"
        Me.SummaryAndGraphsToolStripMenuItem4.Size = New System.Drawing.Size(242, 22)
        Me.SummaryAndGraphsToolStripMenuItem4.Text = "Summary and Graphics"
        '
        'CollectorToolsMenuItem1
        '
        Me.CollectorToolsMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CollectionAnalyzerToolStripMenuItem, Me.ToolStripSeparator10, Me.GradingAssisantIIToolStripMenuItem, Me.GradingAssistantToolStripMenuItem, Me.ToolStripSeparator11, Me.CoinTypeIdentificationMintMarkLocatorToolStripMenuItem, Me.CoinVarietyIdentificationToolStripMenuItem, Me.TonedCoinImageGallertToolStripMenuItem, Me.ToolStripSeparator1, Me.InsuranceMenuItem1, Me.EstateMenuItem2, Me.ToolStripSeparator3, Me.SurvManualMenuItem1, Me.Top100MenuItem, Me.BullionAnalyzerToolStripMenuItem})
        Me.CollectorToolsMenuItem1.Name = "CollectorToolsMenuItem1"
        Me.CollectorToolsMenuItem1.Size = New System.Drawing.Size(97, 28)
        Me.CollectorToolsMenuItem1.Text = "Collector Tools"
        '
        'CollectionAnalyzerToolStripMenuItem
        '
        Me.CollectionAnalyzerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuySellToolStripMenuItem, Me.StorageToolStripMenuItem, Me.WantListToolStripMenuItem, Me.HistoryToolStripMenuItem1})
        Me.CollectionAnalyzerToolStripMenuItem.Name = "CollectionAnalyzerToolStripMenuItem"
        Me.CollectionAnalyzerToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.CollectionAnalyzerToolStripMenuItem.Text = "Collection Analyzer"
        '
        'BuySellToolStripMenuItem
        '
        Me.BuySellToolStripMenuItem.Name = "BuySellToolStripMenuItem"
        Me.BuySellToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.BuySellToolStripMenuItem.Text = "Buy/Sell"
        '
        'StorageToolStripMenuItem
        '
        Me.StorageToolStripMenuItem.Name = "StorageToolStripMenuItem"
        Me.StorageToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.StorageToolStripMenuItem.Text = "Storage"
        '
        'WantListToolStripMenuItem
        '
        Me.WantListToolStripMenuItem.Name = "WantListToolStripMenuItem"
        Me.WantListToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.WantListToolStripMenuItem.Text = "Want List"
        '
        'HistoryToolStripMenuItem1
        '
        Me.HistoryToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateHistoryRecordToolStripMenuItem1, Me.ViewHistoryToolStripMenuItem})
        Me.HistoryToolStripMenuItem1.Name = "HistoryToolStripMenuItem1"
        Me.HistoryToolStripMenuItem1.Size = New System.Drawing.Size(123, 22)
        Me.HistoryToolStripMenuItem1.Text = "History"
        '
        'CreateHistoryRecordToolStripMenuItem1
        '
        Me.CreateHistoryRecordToolStripMenuItem1.Name = "CreateHistoryRecordToolStripMenuItem1"
        Me.CreateHistoryRecordToolStripMenuItem1.Size = New System.Drawing.Size(189, 22)
        Me.CreateHistoryRecordToolStripMenuItem1.Text = "Create History Record"
        '
        'ViewHistoryToolStripMenuItem
        '
        Me.ViewHistoryToolStripMenuItem.Name = "ViewHistoryToolStripMenuItem"
        Me.ViewHistoryToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ViewHistoryToolStripMenuItem.Text = "View History"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(299, 6)
        '
        'GradingAssisantIIToolStripMenuItem
        '
        Me.GradingAssisantIIToolStripMenuItem.Name = "GradingAssisantIIToolStripMenuItem"
        Me.GradingAssisantIIToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.GradingAssisantIIToolStripMenuItem.Text = "Grading Assistant II"
        '
        'GradingAssistantToolStripMenuItem
        '
        Me.GradingAssistantToolStripMenuItem.Name = "GradingAssistantToolStripMenuItem"
        Me.GradingAssistantToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.GradingAssistantToolStripMenuItem.Text = "Grading Assistant"
        Me.GradingAssistantToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(299, 6)
        '
        'CoinTypeIdentificationMintMarkLocatorToolStripMenuItem
        '
        Me.CoinTypeIdentificationMintMarkLocatorToolStripMenuItem.Name = "CoinTypeIdentificationMintMarkLocatorToolStripMenuItem"
        Me.CoinTypeIdentificationMintMarkLocatorToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.CoinTypeIdentificationMintMarkLocatorToolStripMenuItem.Text = "Coin Type Identification/Mint Mark Locator"
        '
        'CoinVarietyIdentificationToolStripMenuItem
        '
        Me.CoinVarietyIdentificationToolStripMenuItem.Name = "CoinVarietyIdentificationToolStripMenuItem"
        Me.CoinVarietyIdentificationToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.CoinVarietyIdentificationToolStripMenuItem.Text = "Coin Variety Identification"
        '
        'TonedCoinImageGallertToolStripMenuItem
        '
        Me.TonedCoinImageGallertToolStripMenuItem.Name = "TonedCoinImageGallertToolStripMenuItem"
        Me.TonedCoinImageGallertToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.TonedCoinImageGallertToolStripMenuItem.Text = "Toned Coin Image Gallery"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(299, 6)
        '
        'InsuranceMenuItem1
        '
        Me.InsuranceMenuItem1.Name = "InsuranceMenuItem1"
        Me.InsuranceMenuItem1.Size = New System.Drawing.Size(302, 22)
        Me.InsuranceMenuItem1.Text = "Insurance Planning"
        '
        'EstateMenuItem2
        '
        Me.EstateMenuItem2.Name = "EstateMenuItem2"
        Me.EstateMenuItem2.Size = New System.Drawing.Size(302, 22)
        Me.EstateMenuItem2.Text = "Estate Planning"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(299, 6)
        '
        'SurvManualMenuItem1
        '
        Me.SurvManualMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BullionCalculatorToolStripMenuItem, Me.CrackoutCalculatorToolStripMenuItem, Me.GradingCalculatorToolStripMenuItem, Me.ImageGalleryToolStripMenuItem, Me.GradingImagesToolStripMenuItem, Me.HistoryOfGradingToolStripMenuItem, Me.ViewingAnimationToolStripMenuItem})
        Me.SurvManualMenuItem1.Name = "SurvManualMenuItem1"
        Me.SurvManualMenuItem1.Size = New System.Drawing.Size(302, 22)
        Me.SurvManualMenuItem1.Text = "Survival Manual Tools"
        '
        'BullionCalculatorToolStripMenuItem
        '
        Me.BullionCalculatorToolStripMenuItem.Name = "BullionCalculatorToolStripMenuItem"
        Me.BullionCalculatorToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.BullionCalculatorToolStripMenuItem.Text = "Bullion Calculator"
        '
        'CrackoutCalculatorToolStripMenuItem
        '
        Me.CrackoutCalculatorToolStripMenuItem.Name = "CrackoutCalculatorToolStripMenuItem"
        Me.CrackoutCalculatorToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.CrackoutCalculatorToolStripMenuItem.Text = "Crackout Calculator"
        '
        'GradingCalculatorToolStripMenuItem
        '
        Me.GradingCalculatorToolStripMenuItem.Name = "GradingCalculatorToolStripMenuItem"
        Me.GradingCalculatorToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.GradingCalculatorToolStripMenuItem.Text = "Grading Calculator"
        '
        'ImageGalleryToolStripMenuItem
        '
        Me.ImageGalleryToolStripMenuItem.Name = "ImageGalleryToolStripMenuItem"
        Me.ImageGalleryToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ImageGalleryToolStripMenuItem.Text = "Image Gallery"
        '
        'GradingImagesToolStripMenuItem
        '
        Me.GradingImagesToolStripMenuItem.Name = "GradingImagesToolStripMenuItem"
        Me.GradingImagesToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.GradingImagesToolStripMenuItem.Text = "Grading Images"
        '
        'HistoryOfGradingToolStripMenuItem
        '
        Me.HistoryOfGradingToolStripMenuItem.Name = "HistoryOfGradingToolStripMenuItem"
        Me.HistoryOfGradingToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.HistoryOfGradingToolStripMenuItem.Text = "History of Grading"
        '
        'ViewingAnimationToolStripMenuItem
        '
        Me.ViewingAnimationToolStripMenuItem.Name = "ViewingAnimationToolStripMenuItem"
        Me.ViewingAnimationToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ViewingAnimationToolStripMenuItem.Text = "Viewing Animation"
        '
        'Top100MenuItem
        '
        Me.Top100MenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VarietiesToolStripMenuItem})
        Me.Top100MenuItem.Name = "Top100MenuItem"
        Me.Top100MenuItem.Size = New System.Drawing.Size(302, 22)
        Me.Top100MenuItem.Text = "Top 100 Morgan Tools"
        '
        'VarietiesToolStripMenuItem
        '
        Me.VarietiesToolStripMenuItem.Name = "VarietiesToolStripMenuItem"
        Me.VarietiesToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.VarietiesToolStripMenuItem.Text = "Varieties"
        '
        'BullionAnalyzerToolStripMenuItem
        '
        Me.BullionAnalyzerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalculateCollectionBullionContentToolStripMenuItem, Me.ToolStripMenuItem2, Me.ProjectedROIToolStripMenuItem, Me.ProjectedAssetValueToolStripMenuItem, Me.AssetValueToolStripMenuItem, Me.BullionValueVsSpotPriceToolStripMenuItem, Me.SpotPricesHistoricalChartToolStripMenuItem, Me.SpotPriceGrowthToAchieveROIToolStripMenuItem})
        Me.BullionAnalyzerToolStripMenuItem.Name = "BullionAnalyzerToolStripMenuItem"
        Me.BullionAnalyzerToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.BullionAnalyzerToolStripMenuItem.Text = "Bullion Analyzer"
        '
        'CalculateCollectionBullionContentToolStripMenuItem
        '
        Me.CalculateCollectionBullionContentToolStripMenuItem.Name = "CalculateCollectionBullionContentToolStripMenuItem"
        Me.CalculateCollectionBullionContentToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.CalculateCollectionBullionContentToolStripMenuItem.Text = "Calculate Collection Bullion Content"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem2.Text = "Collector Assistant - Bullion Content"
        '
        'ProjectedROIToolStripMenuItem
        '
        Me.ProjectedROIToolStripMenuItem.Name = "ProjectedROIToolStripMenuItem"
        Me.ProjectedROIToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.ProjectedROIToolStripMenuItem.Text = "Projected ROI"
        '
        'ProjectedAssetValueToolStripMenuItem
        '
        Me.ProjectedAssetValueToolStripMenuItem.Name = "ProjectedAssetValueToolStripMenuItem"
        Me.ProjectedAssetValueToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.ProjectedAssetValueToolStripMenuItem.Text = "Projected Asset Value"
        '
        'AssetValueToolStripMenuItem
        '
        Me.AssetValueToolStripMenuItem.Name = "AssetValueToolStripMenuItem"
        Me.AssetValueToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.AssetValueToolStripMenuItem.Text = "Asset Value"
        '
        'BullionValueVsSpotPriceToolStripMenuItem
        '
        Me.BullionValueVsSpotPriceToolStripMenuItem.Name = "BullionValueVsSpotPriceToolStripMenuItem"
        Me.BullionValueVsSpotPriceToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.BullionValueVsSpotPriceToolStripMenuItem.Text = "Bullion Value vs Spot Price"
        '
        'SpotPricesHistoricalChartToolStripMenuItem
        '
        Me.SpotPricesHistoricalChartToolStripMenuItem.Name = "SpotPricesHistoricalChartToolStripMenuItem"
        Me.SpotPricesHistoricalChartToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.SpotPricesHistoricalChartToolStripMenuItem.Text = "Spot Prices - Historical Chart"
        '
        'SpotPriceGrowthToAchieveROIToolStripMenuItem
        '
        Me.SpotPriceGrowthToAchieveROIToolStripMenuItem.Name = "SpotPriceGrowthToAchieveROIToolStripMenuItem"
        Me.SpotPriceGrowthToAchieveROIToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.SpotPriceGrowthToAchieveROIToolStripMenuItem.Text = "Spot Price Growth to Achieve ROI"
        '
        'UpdatesMenuItem
        '
        Me.UpdatesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApplyValueUpdateToAllCollectionsOfCurrentCollectibleTypeToolStripMenuItem, Me.CheckForOnlineUpdatesToolStripMenuItem, Me.ToolStripSeparator2, Me.RecalculateAllTotalsToolStripMenuItem, Me.ChangePathToolStripMenuItem1})
        Me.UpdatesMenuItem.Name = "UpdatesMenuItem"
        Me.UpdatesMenuItem.Size = New System.Drawing.Size(62, 28)
        Me.UpdatesMenuItem.Text = "Updates"
        '
        'ApplyValueUpdateToAllCollectionsOfCurrentCollectibleTypeToolStripMenuItem
        '
        Me.ApplyValueUpdateToAllCollectionsOfCurrentCollectibleTypeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CoinToolStripMenuItem, Me.CurrencyToolStripMenuItem})
        Me.ApplyValueUpdateToAllCollectionsOfCurrentCollectibleTypeToolStripMenuItem.Name = "ApplyValueUpdateToAllCollectionsOfCurrentCollectibleTypeToolStripMenuItem"
        Me.ApplyValueUpdateToAllCollectionsOfCurrentCollectibleTypeToolStripMenuItem.Size = New System.Drawing.Size(373, 22)
        Me.ApplyValueUpdateToAllCollectionsOfCurrentCollectibleTypeToolStripMenuItem.Text = "Apply Value Update to All Collections of  Collectible Type"
        '
        'CoinToolStripMenuItem
        '
        Me.CoinToolStripMenuItem.Name = "CoinToolStripMenuItem"
        Me.CoinToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.CoinToolStripMenuItem.Text = "Coin"
        '
        'CurrencyToolStripMenuItem
        '
        Me.CurrencyToolStripMenuItem.Name = "CurrencyToolStripMenuItem"
        Me.CurrencyToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.CurrencyToolStripMenuItem.Text = "Currency"
        '
        'CheckForOnlineUpdatesToolStripMenuItem
        '
        Me.CheckForOnlineUpdatesToolStripMenuItem.Name = "CheckForOnlineUpdatesToolStripMenuItem"
        Me.CheckForOnlineUpdatesToolStripMenuItem.Size = New System.Drawing.Size(373, 22)
        Me.CheckForOnlineUpdatesToolStripMenuItem.Text = "Check for Online Updates"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(370, 6)
        '
        'RecalculateAllTotalsToolStripMenuItem
        '
        Me.RecalculateAllTotalsToolStripMenuItem.Name = "RecalculateAllTotalsToolStripMenuItem"
        Me.RecalculateAllTotalsToolStripMenuItem.Size = New System.Drawing.Size(373, 22)
        Me.RecalculateAllTotalsToolStripMenuItem.Text = "Recalculate all Totals"
        '
        'ChangePathToolStripMenuItem1
        '
        Me.ChangePathToolStripMenuItem1.Name = "ChangePathToolStripMenuItem1"
        Me.ChangePathToolStripMenuItem1.Size = New System.Drawing.Size(373, 22)
        Me.ChangePathToolStripMenuItem1.Text = "Change Path of Attached Files"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.AutoRepairToolStripMenuItem, Me.HowToToolStripMenuItem, Me.HowToWindowToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 28)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'AutoRepairToolStripMenuItem
        '
        Me.AutoRepairToolStripMenuItem.Name = "AutoRepairToolStripMenuItem"
        Me.AutoRepairToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AutoRepairToolStripMenuItem.Text = "Auto Repair"
        '
        'HowToToolStripMenuItem
        '
        Me.HowToToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddDeleteChoicesOnAnyOfTheChoiceListsUsedForDataEntryToolStripMenuItem, Me.SetUpEstatePlanningToolStripMenuItem, Me.SetUpWantListsToolStripMenuItem, Me.CustomizeDataEntryScreensToolStripMenuItem, Me.SaveReportsToAPDFFileToolStripMenuItem})
        Me.HowToToolStripMenuItem.Name = "HowToToolStripMenuItem"
        Me.HowToToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.HowToToolStripMenuItem.Text = "How To"
        '
        'AddDeleteChoicesOnAnyOfTheChoiceListsUsedForDataEntryToolStripMenuItem
        '
        Me.AddDeleteChoicesOnAnyOfTheChoiceListsUsedForDataEntryToolStripMenuItem.Name = "AddDeleteChoicesOnAnyOfTheChoiceListsUsedForDataEntryToolStripMenuItem"
        Me.AddDeleteChoicesOnAnyOfTheChoiceListsUsedForDataEntryToolStripMenuItem.Size = New System.Drawing.Size(423, 22)
        Me.AddDeleteChoicesOnAnyOfTheChoiceListsUsedForDataEntryToolStripMenuItem.Tag = "1"
        Me.AddDeleteChoicesOnAnyOfTheChoiceListsUsedForDataEntryToolStripMenuItem.Text = "Add/Delete Choices on Any of the Choice Lists used for Data Entry"
        '
        'SetUpEstatePlanningToolStripMenuItem
        '
        Me.SetUpEstatePlanningToolStripMenuItem.Name = "SetUpEstatePlanningToolStripMenuItem"
        Me.SetUpEstatePlanningToolStripMenuItem.Size = New System.Drawing.Size(423, 22)
        Me.SetUpEstatePlanningToolStripMenuItem.Tag = "2"
        Me.SetUpEstatePlanningToolStripMenuItem.Text = "Set up Estate Planning "
        '
        'SetUpWantListsToolStripMenuItem
        '
        Me.SetUpWantListsToolStripMenuItem.Name = "SetUpWantListsToolStripMenuItem"
        Me.SetUpWantListsToolStripMenuItem.Size = New System.Drawing.Size(423, 22)
        Me.SetUpWantListsToolStripMenuItem.Tag = "3"
        Me.SetUpWantListsToolStripMenuItem.Text = "Set up Want Lists"
        '
        'CustomizeDataEntryScreensToolStripMenuItem
        '
        Me.CustomizeDataEntryScreensToolStripMenuItem.Name = "CustomizeDataEntryScreensToolStripMenuItem"
        Me.CustomizeDataEntryScreensToolStripMenuItem.Size = New System.Drawing.Size(423, 22)
        Me.CustomizeDataEntryScreensToolStripMenuItem.Tag = "4"
        Me.CustomizeDataEntryScreensToolStripMenuItem.Text = "Customize Data Entry Screens"
        '
        'SaveReportsToAPDFFileToolStripMenuItem
        '
        Me.SaveReportsToAPDFFileToolStripMenuItem.Name = "SaveReportsToAPDFFileToolStripMenuItem"
        Me.SaveReportsToAPDFFileToolStripMenuItem.Size = New System.Drawing.Size(423, 22)
        Me.SaveReportsToAPDFFileToolStripMenuItem.Tag = "5"
        Me.SaveReportsToAPDFFileToolStripMenuItem.Text = "Save Reports to a PDF File"
        '
        'HowToWindowToolStripMenuItem
        '
        Me.HowToWindowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.SmallToolStripMenuItem, Me.LargeToolStripMenuItem, Me.HideToolStripMenuItem1})
        Me.HowToWindowToolStripMenuItem.Name = "HowToWindowToolStripMenuItem"
        Me.HowToWindowToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.HowToWindowToolStripMenuItem.Text = "How To Window"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(119, 22)
        Me.ToolStripMenuItem3.Text = "Narrow"
        '
        'SmallToolStripMenuItem
        '
        Me.SmallToolStripMenuItem.Name = "SmallToolStripMenuItem"
        Me.SmallToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.SmallToolStripMenuItem.Text = "Medium"
        '
        'LargeToolStripMenuItem
        '
        Me.LargeToolStripMenuItem.Name = "LargeToolStripMenuItem"
        Me.LargeToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.LargeToolStripMenuItem.Text = "Wide"
        '
        'HideToolStripMenuItem1
        '
        Me.HideToolStripMenuItem1.Name = "HideToolStripMenuItem1"
        Me.HideToolStripMenuItem1.Size = New System.Drawing.Size(119, 22)
        Me.HideToolStripMenuItem1.Text = "Hide"
        '
        'GuideToCommonActionsToolStripMenuItem
        '
        Me.GuideToCommonActionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.METoolStripMenuItem1, Me.CFToolStripMenuItem1, Me.DEToolStripMenuItem1})
        Me.GuideToCommonActionsToolStripMenuItem.Name = "GuideToCommonActionsToolStripMenuItem"
        Me.GuideToCommonActionsToolStripMenuItem.Size = New System.Drawing.Size(89, 28)
        Me.GuideToCommonActionsToolStripMenuItem.Text = "Manual Entry"
        '
        'METoolStripMenuItem1
        '
        Me.METoolStripMenuItem1.CheckOnClick = True
        Me.METoolStripMenuItem1.Name = "METoolStripMenuItem1"
        Me.METoolStripMenuItem1.Size = New System.Drawing.Size(337, 22)
        Me.METoolStripMenuItem1.Text = "Enabled if checked"
        '
        'CFToolStripMenuItem1
        '
        Me.CFToolStripMenuItem1.CheckOnClick = True
        Me.CFToolStripMenuItem1.Name = "CFToolStripMenuItem1"
        Me.CFToolStripMenuItem1.Size = New System.Drawing.Size(337, 22)
        Me.CFToolStripMenuItem1.Text = "Clear Fields on Add (if checked)"
        '
        'DEToolStripMenuItem1
        '
        Me.DEToolStripMenuItem1.CheckOnClick = True
        Me.DEToolStripMenuItem1.Name = "DEToolStripMenuItem1"
        Me.DEToolStripMenuItem1.Size = New System.Drawing.Size(337, 22)
        Me.DEToolStripMenuItem1.Text = "Disable Editing - only adding new items will occur"
        '
        'MobileSynchronizationToolStripMenuItem
        '
        Me.MobileSynchronizationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToMACToolStripMenuItem})
        Me.MobileSynchronizationToolStripMenuItem.Name = "MobileSynchronizationToolStripMenuItem"
        Me.MobileSynchronizationToolStripMenuItem.Size = New System.Drawing.Size(144, 28)
        Me.MobileSynchronizationToolStripMenuItem.Text = "Mobile Synchronization"
        '
        'ExportToMACToolStripMenuItem
        '
        Me.ExportToMACToolStripMenuItem.Name = "ExportToMACToolStripMenuItem"
        Me.ExportToMACToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.ExportToMACToolStripMenuItem.Text = "Export to MAC && CA Mobile Viewer"
        '
        'MyCollectionsToolStripMenuItem
        '
        Me.MyCollectionsToolStripMenuItem.Name = "MyCollectionsToolStripMenuItem"
        Me.MyCollectionsToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.MyCollectionsToolStripMenuItem.Text = "My Collections"
        '
        'MyHomeInventoryToolStripMenuItem
        '
        Me.MyHomeInventoryToolStripMenuItem.Name = "MyHomeInventoryToolStripMenuItem"
        Me.MyHomeInventoryToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.MyHomeInventoryToolStripMenuItem.Text = "My Home Inventory"
        '
        'MyMusicVideosToolStripMenuItem
        '
        Me.MyMusicVideosToolStripMenuItem.Name = "MyMusicVideosToolStripMenuItem"
        Me.MyMusicVideosToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.MyMusicVideosToolStripMenuItem.Text = "My Music && Videos"
        '
        'BackupToolStripMenuItem
        '
        Me.BackupToolStripMenuItem.Name = "BackupToolStripMenuItem"
        Me.BackupToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.BackupToolStripMenuItem.Text = "Backup"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(169, 6)
        '
        'DatabaseUSCoinToolStripMenuItem
        '
        Me.DatabaseUSCoinToolStripMenuItem.Name = "DatabaseUSCoinToolStripMenuItem"
        Me.DatabaseUSCoinToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.DatabaseUSCoinToolStripMenuItem.Text = "Standard Databases"
        '
        'UPopGuide
        '
        Me.UPopGuide.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        '
        'ULConvert
        '
        Appearance25.BackColor = System.Drawing.Color.Blue
        Appearance25.BackColor2 = System.Drawing.Color.Teal
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.FontData.SizeInPoints = 10.0!
        Appearance25.ForeColor = System.Drawing.Color.White
        Appearance25.TextHAlignAsString = "Center"
        Appearance25.TextVAlignAsString = "Middle"
        Me.ULConvert.Appearance = Appearance25
        Me.ULConvert.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.ULConvert.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.ULConvert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ULConvert.Location = New System.Drawing.Point(308, 166)
        Me.ULConvert.Name = "ULConvert"
        Me.ULConvert.Size = New System.Drawing.Size(458, 104)
        Me.ULConvert.TabIndex = 10
        Me.ULConvert.Text = "A prior version of Collector's Assistant was detected, click to convert - this will take several minutes!"
        Me.ULConvert.Visible = False
        '
        'UEGNewUser
        '
        Me.UEGNewUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.AlphaLevel = CType(200, Short)
        Appearance26.BackColor = System.Drawing.Color.LawnGreen
        Appearance26.BackColor2 = System.Drawing.Color.Green
        Appearance26.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.ForeColor = System.Drawing.Color.Black
        Me.UEGNewUser.Appearance = Appearance26
        Me.UEGNewUser.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Rounded
        Me.UEGNewUser.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.UEGNewUser.ExpandedSize = New System.Drawing.Size(655, 634)
        Appearance27.FontData.SizeInPoints = 12.0!
        Appearance27.ForeColor = System.Drawing.Color.Black
        Appearance27.ForeColorDisabled = System.Drawing.Color.White
        Me.UEGNewUser.HeaderAppearance = Appearance27
        Appearance28.ForeColor = System.Drawing.Color.Black
        Me.UEGNewUser.HeaderCollapsedAppearance = Appearance28
        Appearance29.ForeColor = System.Drawing.Color.Black
        Me.UEGNewUser.HeaderExpandedAppearance = Appearance29
        Me.UEGNewUser.Location = New System.Drawing.Point(485, 32)
        Me.UEGNewUser.Name = "UEGNewUser"
        Me.UEGNewUser.Size = New System.Drawing.Size(655, 634)
        Me.UEGNewUser.TabIndex = 12
        Me.UEGNewUser.Text = "Collector's Assistant - How To (Right click to close)"
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'ProgBar1
        '
        Me.ProgBar1.Location = New System.Drawing.Point(250, 273)
        Me.ProgBar1.Name = "ProgBar1"
        Me.ProgBar1.Size = New System.Drawing.Size(458, 25)
        Me.ProgBar1.TabIndex = 15
        Me.ProgBar1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'UPPD1
        '
        Me.UPPD1.Document = Me.UltraPrintDocument1
        Me.UPPD1.Name = "UPPD1"
        '
        'UGBPassword
        '
        Appearance30.BackColor = System.Drawing.Color.Teal
        Appearance30.BackColor2 = System.Drawing.Color.LightSeaGreen
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.BorderColor = System.Drawing.Color.White
        Appearance30.FontData.SizeInPoints = 12.0!
        Appearance30.ForeColor = System.Drawing.Color.White
        Me.UGBPassword.Appearance = Appearance30
        Appearance31.ForeColor = System.Drawing.Color.White
        Me.UGBPassword.ContentAreaAppearance = Appearance31
        Me.UGBPassword.Controls.Add(Me.UTEPass)
        Me.UGBPassword.Controls.Add(Me.UTENewName)
        Me.UGBPassword.Controls.Add(Me.UCECollectibleType)
        Me.UGBPassword.Controls.Add(Me.UBCancelName)
        Me.UGBPassword.Controls.Add(Me.UBEnter)
        Me.UGBPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGBPassword.ForeColor = System.Drawing.SystemColors.ControlText
        Appearance32.ForeColor = System.Drawing.Color.White
        Me.UGBPassword.HeaderAppearance = Appearance32
        Me.UGBPassword.Location = New System.Drawing.Point(250, 150)
        Me.UGBPassword.Name = "UGBPassword"
        Me.UGBPassword.Size = New System.Drawing.Size(333, 194)
        Me.UGBPassword.TabIndex = 17
        Me.UGBPassword.Text = "Enter a name for the new collection"
        Me.UGBPassword.Visible = False
        '
        'UTEPass
        '
        Me.UTEPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UTEPass.Location = New System.Drawing.Point(22, 62)
        Me.UTEPass.Name = "UTEPass"
        Me.UTEPass.PasswordChar = "*"c
        Me.UTEPass.Size = New System.Drawing.Size(290, 28)
        Me.UTEPass.TabIndex = 0
        '
        'UCECollectibleType
        '
        Me.UCECollectibleType.DataMember = "Band 0"
        Me.UCECollectibleType.DataSource = Me.UDSCollectibles
        Me.UCECollectibleType.DisplayMember = "CollName"
        Me.UCECollectibleType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UCECollectibleType.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UCECollectibleType.Location = New System.Drawing.Point(22, 62)
        Me.UCECollectibleType.Name = "UCECollectibleType"
        Me.UCECollectibleType.Size = New System.Drawing.Size(282, 24)
        Me.UCECollectibleType.TabIndex = 9
        '
        'UBCancelName
        '
        Appearance33.BackColor = System.Drawing.Color.Transparent
        Appearance33.FontData.SizeInPoints = 12.0!
        Me.UBCancelName.Appearance = Appearance33
        Me.UBCancelName.Location = New System.Drawing.Point(168, 147)
        Me.UBCancelName.Name = "UBCancelName"
        Me.UBCancelName.Size = New System.Drawing.Size(144, 27)
        Me.UBCancelName.TabIndex = 7
        Me.UBCancelName.Text = "Done/Cancel"
        '
        'UBEnter
        '
        Appearance34.BackColor = System.Drawing.Color.Transparent
        Appearance34.FontData.SizeInPoints = 12.0!
        Me.UBEnter.Appearance = Appearance34
        Me.UBEnter.Location = New System.Drawing.Point(22, 147)
        Me.UBEnter.Name = "UBEnter"
        Me.UBEnter.Size = New System.Drawing.Size(110, 27)
        Me.UBEnter.TabIndex = 6
        Me.UBEnter.Text = "Enter"
        '
        'DisplayCollectionBullionContentToolStripMenuItem
        '
        Me.DisplayCollectionBullionContentToolStripMenuItem.Name = "DisplayCollectionBullionContentToolStripMenuItem"
        Me.DisplayCollectionBullionContentToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.DisplayCollectionBullionContentToolStripMenuItem.Text = "Collector Assistant - Bullion Content"
        '
        'UEGImport
        '
        Appearance35.BackColor = System.Drawing.Color.Teal
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(0, 192, 192)
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UEGImport.Appearance = Appearance35
        Me.UEGImport.Controls.Add(Me.UGBImportBase)
        Me.UEGImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance36.ForeColor = System.Drawing.Color.White
        Me.UEGImport.HeaderAppearance = Appearance36
        Me.UEGImport.Location = New System.Drawing.Point(245, 130)
        Me.UEGImport.Name = "UEGImport"
        Me.UEGImport.Size = New System.Drawing.Size(650, 425)
        Me.UEGImport.TabIndex = 19
        Me.UEGImport.Text = "Merge Changes from Mobile Device"
        Me.UEGImport.Visible = False
        '
        'UGBImportBase
        '
        Appearance37.BackColor = System.Drawing.Color.Transparent
        Me.UGBImportBase.Appearance = Appearance37
        Me.UGBImportBase.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.UGBImportBase.Controls.Add(Me.ULStatusUpdate)
        Me.UGBImportBase.Controls.Add(Me.UBAssignColumns)
        Me.UGBImportBase.Controls.Add(Me.UGImport)
        Me.UGBImportBase.Location = New System.Drawing.Point(25, 25)
        Me.UGBImportBase.Name = "UGBImportBase"
        Me.UGBImportBase.Size = New System.Drawing.Size(599, 363)
        Me.UGBImportBase.TabIndex = 17
        '
        'ULStatusUpdate
        '
        Appearance38.BackColor = System.Drawing.Color.Transparent
        Appearance38.FontData.SizeInPoints = 10.0!
        Appearance38.ForeColor = System.Drawing.Color.White
        Me.ULStatusUpdate.Appearance = Appearance38
        Me.ULStatusUpdate.Location = New System.Drawing.Point(12, 337)
        Me.ULStatusUpdate.Name = "ULStatusUpdate"
        Me.ULStatusUpdate.Size = New System.Drawing.Size(438, 26)
        Me.ULStatusUpdate.TabIndex = 21
        Me.ULStatusUpdate.Visible = False
        '
        'UBAssignColumns
        '
        Me.UBAssignColumns.Location = New System.Drawing.Point(12, 281)
        Me.UBAssignColumns.Name = "UBAssignColumns"
        Me.UBAssignColumns.Size = New System.Drawing.Size(576, 24)
        Me.UBAssignColumns.TabIndex = 12
        Me.UBAssignColumns.Text = "Update Records"
        '
        'UGImport
        '
        Me.UGImport.DataMember = "Band 0"
        Me.UGImport.DataSource = Me.UDSImport
        Appearance39.BackColor = System.Drawing.SystemColors.Window
        Appearance39.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UGImport.DisplayLayout.Appearance = Appearance39
        Me.UGImport.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UGImport.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance40.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance40.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.BorderColor = System.Drawing.SystemColors.Window
        Me.UGImport.DisplayLayout.GroupByBox.Appearance = Appearance40
        Appearance41.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UGImport.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance41
        Me.UGImport.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance42.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance42.BackColor2 = System.Drawing.SystemColors.Control
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance42.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UGImport.DisplayLayout.GroupByBox.PromptAppearance = Appearance42
        Me.UGImport.DisplayLayout.MaxColScrollRegions = 1
        Me.UGImport.DisplayLayout.MaxRowScrollRegions = 1
        Appearance43.BackColor = System.Drawing.SystemColors.Window
        Appearance43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UGImport.DisplayLayout.Override.ActiveCellAppearance = Appearance43
        Appearance44.BackColor = System.Drawing.SystemColors.Highlight
        Appearance44.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UGImport.DisplayLayout.Override.ActiveRowAppearance = Appearance44
        Me.UGImport.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UGImport.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance45.BackColor = System.Drawing.SystemColors.Window
        Me.UGImport.DisplayLayout.Override.CardAreaAppearance = Appearance45
        Appearance46.BorderColor = System.Drawing.Color.Silver
        Appearance46.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UGImport.DisplayLayout.Override.CellAppearance = Appearance46
        Me.UGImport.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UGImport.DisplayLayout.Override.CellPadding = 0
        Appearance47.BackColor = System.Drawing.SystemColors.Control
        Appearance47.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance47.BorderColor = System.Drawing.SystemColors.Window
        Me.UGImport.DisplayLayout.Override.GroupByRowAppearance = Appearance47
        Appearance48.TextHAlignAsString = "Left"
        Me.UGImport.DisplayLayout.Override.HeaderAppearance = Appearance48
        Me.UGImport.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UGImport.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance49.BackColor = System.Drawing.SystemColors.Window
        Appearance49.BorderColor = System.Drawing.Color.Silver
        Me.UGImport.DisplayLayout.Override.RowAppearance = Appearance49
        Me.UGImport.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance50.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UGImport.DisplayLayout.Override.TemplateAddRowAppearance = Appearance50
        Me.UGImport.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UGImport.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UGImport.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UGImport.Location = New System.Drawing.Point(12, 20)
        Me.UGImport.Name = "UGImport"
        Me.UGImport.Size = New System.Drawing.Size(576, 242)
        Me.UGImport.TabIndex = 1
        Me.UGImport.Text = "UltraGrid3"
        '
        'UGBGroups
        '
        Appearance51.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Appearance51.BackColor2 = System.Drawing.Color.Teal
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UGBGroups.Appearance = Appearance51
        Me.UGBGroups.Controls.Add(Me.UltraLabel8)
        Me.UGBGroups.Controls.Add(Me.UTENewGroupName)
        Me.UGBGroups.Controls.Add(Me.UCEGroups)
        Me.UGBGroups.Controls.Add(Me.UltraLabel2)
        Me.UGBGroups.Controls.Add(Me.UBDeleteGroup)
        Me.UGBGroups.Controls.Add(Me.UBRenameGroup)
        Me.UGBGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGBGroups.ForeColor = System.Drawing.Color.White
        Appearance52.ForeColor = System.Drawing.Color.White
        Me.UGBGroups.HeaderAppearance = Appearance52
        Me.UGBGroups.Location = New System.Drawing.Point(250, 70)
        Me.UGBGroups.Name = "UGBGroups"
        Me.UGBGroups.Size = New System.Drawing.Size(268, 254)
        Me.UGBGroups.TabIndex = 21
        Me.UGBGroups.Text = "Work with Collection Groups"
        Me.UGBGroups.Visible = False
        '
        'UltraLabel8
        '
        Appearance53.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel8.Appearance = Appearance53
        Me.UltraLabel8.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(25, 142)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(200, 17)
        Me.UltraLabel8.TabIndex = 12
        Me.UltraLabel8.Text = "Enter new group name"
        Me.UltraLabel8.WrapText = False
        '
        'UTENewGroupName
        '
        Me.UTENewGroupName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UTENewGroupName.Location = New System.Drawing.Point(57, 165)
        Me.UTENewGroupName.Name = "UTENewGroupName"
        Me.UTENewGroupName.Size = New System.Drawing.Size(168, 28)
        Me.UTENewGroupName.TabIndex = 11
        '
        'UCEGroups
        '
        Me.UCEGroups.DataMember = "Band 0"
        Me.UCEGroups.DataSource = Me.UDSGroups
        Me.UCEGroups.DisplayMember = "GroupName"
        Me.UCEGroups.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UCEGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UCEGroups.Location = New System.Drawing.Point(25, 61)
        Me.UCEGroups.Name = "UCEGroups"
        Me.UCEGroups.Size = New System.Drawing.Size(228, 24)
        Me.UCEGroups.TabIndex = 10
        '
        'UDSGroups
        '
        Me.UDSGroups.Band.Columns.AddRange(New Object() {UltraDataColumn2})
        '
        'UltraLabel2
        '
        Appearance54.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Appearance = Appearance54
        Me.UltraLabel2.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(25, 37)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(200, 17)
        Me.UltraLabel2.TabIndex = 9
        Me.UltraLabel2.Text = "Select Group"
        Me.UltraLabel2.WrapText = False
        '
        'UBDeleteGroup
        '
        Appearance55.BackColor = System.Drawing.Color.Transparent
        Appearance55.FontData.SizeInPoints = 12.0!
        Appearance55.ForeColor = System.Drawing.Color.Black
        Me.UBDeleteGroup.Appearance = Appearance55
        Me.UBDeleteGroup.Location = New System.Drawing.Point(49, 104)
        Me.UBDeleteGroup.Name = "UBDeleteGroup"
        Me.UBDeleteGroup.Size = New System.Drawing.Size(176, 24)
        Me.UBDeleteGroup.TabIndex = 8
        Me.UBDeleteGroup.Text = "Delete Group"
        '
        'UBRenameGroup
        '
        Appearance56.BackColor = System.Drawing.Color.Transparent
        Appearance56.FontData.SizeInPoints = 12.0!
        Appearance56.ForeColor = System.Drawing.Color.Black
        Me.UBRenameGroup.Appearance = Appearance56
        Me.UBRenameGroup.Location = New System.Drawing.Point(49, 199)
        Me.UBRenameGroup.Name = "UBRenameGroup"
        Me.UBRenameGroup.Size = New System.Drawing.Size(176, 24)
        Me.UBRenameGroup.TabIndex = 6
        Me.UBRenameGroup.Text = "Rename Group"
        '
        'CollectAsst8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BackgroundImage = My.Resources.coins1a
        Me.ClientSize = New System.Drawing.Size(1140, 726)
        Me.Controls.Add(Me.AboutBox)
        Me.Controls.Add(Me.UGBPassword)
        Me.Controls.Add(Me.UGBGroups)
        Me.Controls.Add(Me.UEGImport)
        Me.Controls.Add(Me.UEGNewUser)
        Me.Controls.Add(Me.ULConvert)
        Me.Controls.Add(Me.ProgBar1)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.UBar)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "CollectAsst8"
        Me.Text = "Collector's Assistant - Collection Manager"
        Me.UBarContControl.ResumeLayout(False)
        CType(Me.UBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UBar.ResumeLayout(False)
        CType(Me.UTENewName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSUBar.ResumeLayout(False)
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        CType(Me.UDSTopics, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDSCollectibles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDSFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AboutBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AboutBox.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.UEGNewUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UEGNewUser.ResumeLayout(False)
        CType(Me.UGBPassword, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBPassword.ResumeLayout(False)
        Me.UGBPassword.PerformLayout()
        CType(Me.UTEPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCECollectibleType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UEGImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UEGImport.ResumeLayout(False)
        CType(Me.UGBImportBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBImportBase.ResumeLayout(False)
        CType(Me.UGImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDSImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UGBGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBGroups.ResumeLayout(False)
        Me.UGBGroups.PerformLayout()
        CType(Me.UTENewGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDSGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
