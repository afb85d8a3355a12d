'DBSupportV8.Defaults, part of the program's own record-file library: the user preferences file UserPrefs.ms9. Record 3 is the template a new
'user is copied from, the users are records 4 and up, one record each.
Public Class Defaults
    Inherits DBFile

    Public Structure DefaultDBRecord
        'User and folders
        Public DefUserName As String
        Public DefgblDataDir As String
        Public DefPassAct As Boolean
        Public DefPassword As String
        Public DefFirstTime As Boolean
        'Main window place and size
        Public DefULX As Long
        Public DefULY As Long
        Public DefWidth As Long
        Public DefHeight As Long
        'Collection windows
        Public WindowWidth As Long
        Public WindowHeight As Long
        Public WindowSplitter As Integer
        Public ValueTableState As Boolean
        'Standard database window
        Public DatabaseUL As Long
        Public DatabaseTop As Long
        Public DatabaseWidth As Long
        Public DatabaseHeight As Long
        Public DatabaseExpanded As Boolean
        'User interface
        Public DefV5NewItem As Boolean
        Public UseDPI96 As Boolean
        Public DefClearOnAdd As Boolean
        Public DefWindowMgmt As Boolean
        Public DefTabMgmt As Boolean
        Public DefGridCapability As String
        Public DefCollectionExpand As String
        Public ExpandUserPref As Boolean
        Public ExpandMoreActions As Boolean
        Public AutoBackup As String
        Public GuideToMenu As Boolean
        Public TotalsInGuide As Boolean
        Public DefQuickAdd As Integer
        Public DefDiagMode As Integer
        Public DisableUndo As Boolean
        'Colours (ARGB) and tab text size
        Public ColorUBar As Integer
        Public ColorStatus As Integer
        Public ColorTabs As Integer
        Public ColorPreferences As Integer
        Public ColorPreferencesBlend As Integer
        Public ColorTabsFont As Integer
        'Printing
        Public DefFontMarginX As Double
        Public DefFontMarginY As Double
        Public DefQRHName As String
        Public DefQRHSize As Single
        Public DefQRHBold As Boolean
        Public DefQRHItalic As Boolean
        'Values
        Public DefSpotSilver As Double
        Public DefSpotGold As Double
        Public DefSpotPlatinum As Double
        Public DefSpotPalladium As Double
        Public DefPrefix As String
        Public DefSuffix As String
        <DBArray(3)> Public DefAltVal() As Boolean
        Public DefUpdateValuesMode As Integer
        Public DefRawMultiplier As Double
        Public DefCertMultiplier As Double
        Public DefCACMultiplier As Double
        Public ValueMultScarce As Double
        Public ValueMult100 As Double
        Public ValueMult100To500 As Double
        Public ValueMult500To5000 As Double
        Public ValueMult5000 As Double
        Public ValueLow As Double
        Public ValueLowActive As Boolean
        Public MostRecentValueUpdateYear As Integer
        Public MostRecentValueUpdateQuarter As Integer
        'Inventory codes
        Public DefAutoID As Boolean
        Public DefAutoPrefix As Integer
        Public DefUniqueItemMax As Long
        'Monthly history reminder (HistoryTakenDay 99 = never remind)
        Public HistoryTakenDay As Integer
        Public HistoryTakenMonth As Integer
        Public HistoryTakenYear As Integer
    End Structure

    Private MyDefaultDBRec As DefaultDBRecord

    Public Property DefaultDBRec() As DefaultDBRecord
        Get
            DefaultDBRec = MyDefaultDBRec
        End Get
        Set(ByVal Value As DefaultDBRecord)
            MyDefaultDBRec = Value
        End Set
    End Property

    Public Sub DB_DefaultDBInit()
        OpenFile()
    End Sub

    Public Sub DBFileGet(ByVal RecNum As Long)
        MyDefaultDBRec = GetRecord(Of DefaultDBRecord)(RecNum)
    End Sub

    Public Sub DBFilePut(ByVal RecNum As Long, ByVal Rec As DefaultDBRecord)
        PutRecord(RecNum, Rec)
    End Sub

    Public Sub AddRec(ByVal Rec As DefaultDBRecord)
        AddRecord(Rec)
    End Sub

    Public Sub Delete_Rec(ByVal RecNum As Long)
        DeleteRecord(RecNum)
    End Sub

    'Puts the preferences of a fresh install into DefaultDBRec (the file is left as it is; the caller
    'adds the template and the first user from it): user "Main" with its data in MainDir\MyData, the
    'main window at the designer's size, the side bar in the designer's colour and text size 10 on
    'the tabs. The status bar, tab and preference-window colours stay 0, which the main window's Load
    'replaces with its own.
    Public Sub InitPrefs()
        Dim Rec As DefaultDBRecord = NewRecord(Of DefaultDBRecord)()
        Rec.DefUserName = "Main"
        Rec.DefgblDataDir = MainDir & "MyData\"
        Rec.DefWidth = 1140
        Rec.DefHeight = 726
        Rec.ColorUBar = Color.Black.ToArgb()
        Rec.ColorTabsFont = 10
        MyDefaultDBRec = Rec
    End Sub

    'Copies the template and user records (3 and up) of UserPrefs.ms8 in MainDir, the preferences of
    'the earlier version, to the end of this file. A field the old file lacks gets its value from
    'DefaultDBRec (InitPrefs).
    Public Sub PopulateFromMS8()
        For Each Rec As DefaultDBRecord In ReadDataRecordsOf(MainDir & FileName & ".ms8", MyDefaultDBRec)
            AddRecord(Rec)
        Next
    End Sub
End Class
