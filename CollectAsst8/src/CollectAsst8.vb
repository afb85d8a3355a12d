' Declares the main collection window as a Windows Forms form, with its control references and the
' form-level state it keeps. No methods are defined here, so every field starts at its type's
' default (False, 0 or Nothing) until other code assigns it. The controls include an Infragistics
' explorer bar, status bar, popup container and data source, next to a standard MenuStrip whose
' items are each a separate field. Public fields expose the current user, group, preference
' records and directories to any code holding a reference to the form. Option Strict Off permits
' late binding and implicit narrowing conversions, which matters for the mixed Decimal, Double and
' Long totals below.
Option Strict Off
Option Explicit On

Imports ErrorMsg.ErrorMsg
Imports Preferences.Preferences
Imports DBSupportV8
Imports DBSupportV8.HistoryDB
Imports DBSupportV8.QuickSearchDB
Imports DBSupportV8.ASSTSetup
Imports DBSupportV8.ListFormatDB
Imports DBSupportV8.Defaults
Imports System.Convert
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolTip
Imports VB = Microsoft.VisualBasic
Imports System.IO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CollectAsst8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed only as the IContainer interface; nothing here creates it, so it stays Nothing until
    ''' assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses; replacing
    ''' the field's value moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents UBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    ''' <summary>
    ''' Each menu entry is its own WithEvents field, so a handler names the exact item it serves;
    ''' renaming a field breaks every Handles clause that refers to it.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollectorToolsMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdatesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateHistoryRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewHistoryFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedCollectionsSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedCollectionsDetailedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllCollectionsSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllCollectionsDetaileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetupPrinterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewSearchMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollectionAnalyzerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GradingAssistantToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CoinTypeIdentificationMintMarkLocatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CoinVarietyIdentificationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TonedCoinImageGallertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplyValueUpdateToAllCollectionsOfCurrentCollectibleTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForOnlineUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecalculateAllTotalsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separators raise no useful events but are declared the same way as the menu items.
    ''' </summary>
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AboutBox As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ULVersion As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ControlsMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyCollectionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyHomeInventoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyMusicVideosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DatabaseUSCoinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatabaseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InsuranceMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstateMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Popup container kept next to the Guide size and position fields further down, which start at
    ''' 0 until set.
    ''' </summary>
    Friend WithEvents UPopGuide As Infragistics.Win.Misc.UltraPopupControlContainer
    Friend WithEvents UDSCollectibles As Infragistics.Win.UltraWinDataSource.UltraDataSource

    ''' <summary>
    ''' Fields declared with Dim at class level are Private to this form, unlike the Public fields
    ''' mixed among them.
    ''' </summary>
    Dim GroupName As String
    Dim ItemName As String
    Public CurrentDBPrefRec As DefaultDBRecord
    Dim AddingSubItem As Long
    ''' <summary>
    ''' The type is fully qualified even though Preferences.Preferences is imported, so it resolves
    ''' the same way if another imported namespace also defines UserRecord.
    ''' </summary>
    Public UserPrefRec As Preferences.Preferences.UserRecord
    Public MyCollectionInfo As CollectionInfo
    Public CurrentFileName As String
    Public MyGblDataDirectory As String
    Public MyGblMainDirectory As String 'MainDir Path
    Public MyCurrentUser As String
    Public MyCurrentUserIndex As Integer
    Public MyCurrentGroupFolder As String
    Public MyCurrentGroupIndex As Integer
    Private UserChangeActive As Boolean
    ''' <summary>
    ''' Mouse coordinates are kept as Long (64-bit in VB.NET), so Integer values from Windows Forms
    ''' widen into them without loss.
    ''' </summary>
    Dim MouseStartX As Long
    Dim MoveActive As Boolean
    Dim Moving As Boolean
    Dim MouseStartY As Long
    Dim V8ListingRecord As ListFmtDBRecord
    Dim totalStatus As Integer
    Dim myFirstCollectible As String
    ''' <summary>
    ''' Integer field readable from outside the form; it starts at 0 until assigned.
    ''' </summary>
    Public ActualVersion As Integer
    Dim MyGCoinType As String
    Dim MyGCoinGrade As String
    ''' <summary>
    ''' Long ID paired with the String type, grade and date fields around it.
    ''' </summary>
    Dim MyGCoinID As Long
    Dim MyGCoinDate As String
    Dim MyFromPage As Integer
    Dim MyToPage As Integer
    ''' <summary>
    ''' Default False means portrait until assigned.
    ''' </summary>
    Dim MyOrientation As Boolean 'True = Landscape
    Dim MyRecentCollectionName As String
    Dim MyRecentCollectionType As String
    Dim HelperMode As Integer
    Dim GuideHeight As Long
    Dim GuideWidth As Long
    Dim GuideLeft As Long
    ''' <summary>
    ''' The four database flags all start False.
    ''' </summary>
    Dim HasCoinDatabase As Boolean
    Dim HasPaperMoneyDatabase As Boolean
    Dim HasCasinoChipDatabase As Boolean
    Dim HasAncientCoinDatabase As Boolean
    Dim MySelectedSearch As String
    Dim currentCoinNum As Long
    Dim currentValueType As String
    ''' <summary>
    ''' Grand totals are Double while the Current totals below are Decimal; with Option Strict Off,
    ''' mixing them converts implicitly, and a Decimal value moved into a Double keeps only about 15
    ''' to 17 significant digits.
    ''' </summary>
    Dim GrandTotalValue As Double
    Dim GrandTotalRealValue As Double
    Dim GrandTotalCost As Double
    ''' <summary>
    ''' Item and lot grand totals are Double even though the matching current counts are Long, so
    ''' adding a Long count into them converts implicitly.
    ''' </summary>
    Dim GrandTotalItems As Double
    Dim GrandTotalLots As Double
    Dim CurrentTotalValue As Decimal
    Dim CurrentTotalCost As Decimal
    Dim CurrentTotalRealValue As Decimal
    ''' <summary>
    ''' 64-bit counts; assigning them to an Integer would throw an overflow past 2,147,483,647.
    ''' </summary>
    Dim CurrentTotalItems As Long
    Dim CurrentTotalLots As Long
    Dim BigHeight As Long
    Dim BigWidth As Long
    Dim GraderOpen As Boolean
    Dim GraderIIOpen As Boolean
    Dim Top100Open As Boolean
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Dim MonitorDPI As Integer
    Dim RenameActive As Boolean
    Dim OldName As String
    Dim AddNewLink As Boolean
    Dim CurrentItemLink As String
    ''' <summary>
    ''' Index into a list of links starts at 0, which can look like a valid first entry before
    ''' anything is selected.
    ''' </summary>
    Dim CurrentItemLinkIndex As Integer
    Dim RepairGroupName As String
    Dim RepairFileName As String
    Dim FirstDay As Integer
    Dim MyPrinter As String
    Dim AdminMode As Boolean
    ''' <summary>
    ''' Year and quarter are separate Integers that both start at 0.
    ''' </summary>
    Dim MostRecentValueYear As Integer
    Dim MostRecentValueQuarter As Integer
    Dim AvailableValueYear As Integer
    Dim cValFolder As String
    ''' <summary>
    ''' The same folder year is held both as a Long and, in the next field, as a String; the two are
    ''' separate fields, so nothing keeps them in step automatically.
    ''' </summary>
    Dim cValFolderYear As Long
    Dim cValFolderYearOnly As String
    Dim MyEnteredSearchPar As String
    ''' <summary>
    ''' Long ID that starts at 0 until a selection assigns it.
    ''' </summary>
    Dim SelectedCoinID As Long
End Class
