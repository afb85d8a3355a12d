' Loads one user's preference record from the "UserPrefs" database file when the form opens,
' paints the form's group boxes with the stored colors, and then shows only the group box that
' matches the window caption. The public properties are plain get/set wrappers over backing
' fields. CurrentUserIndex and CurrentUser feed the load path: the index chooses which record is
' read, and the name may be replaced from that record. The load must run in a fixed order:
' configure DBPrefs, initialise it, fetch the record into DBPrefRec, apply colors, call
' LoadCurrentPrefs, and finally set visibility.
Imports DBSupportV8
Imports VB = Microsoft.VisualBasic
Partial Public Class V8Pref
    Inherits DisplayWin.DisplayWin

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Plain storage; the load routine below does not read or change this value.
    ''' </summary>
    Public Property ValueState() As Boolean
        Get
            Return MyValueState
        End Get
        Set(ByVal Value As Boolean)
            MyValueState = Value
        End Set
    End Property
    Public Property GuideUpperLeft() As Int64
        Get
            Return MyGuideUpperLeft
        End Get
        Set(ByVal Value As Int64)
            MyGuideUpperLeft = Value
        End Set
    End Property
    Public Property GuideTop() As Int64
        Get
            Return MyGuideTop
        End Get
        Set(ByVal Value As Int64)
            MyGuideTop = Value
        End Set
    End Property
    Public Property WindowHeight() As Int64
        Get
            Return MyWindowHeight
        End Get
        Set(ByVal Value As Int64)
            MyWindowHeight = Value
        End Set
    End Property
    Public Property WindowWidth() As Int64
        Get
            Return MyWindowWidth
        End Get
        Set(ByVal Value As Int64)
            MyWindowWidth = Value
        End Set
    End Property
    Public Property WindowSplit() As Int64
        Get
            Return MyWindowSplit
        End Get
        Set(ByVal Value As Int64)
            MyWindowSplit = Value
        End Set
    End Property
    ''' <summary>
    ''' Overwritten during load only when the index is below 4. Otherwise it keeps whatever the
    ''' caller assigned.
    ''' </summary>
    Public Property CurrentUser() As String
        Get
            Return MyCurrentUser
        End Get
        Set(ByVal Value As String)
            MyCurrentUser = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before the form loads, because the load reads the record at this index. Any
    ''' value below 4 is raised to 4 during load.
    ''' </summary>
    Public Property CurrentUserIndex() As Integer
        Get
            Return MyCurrentUserIndex
        End Get
        Set(ByVal Value As Integer)
            MyCurrentUserIndex = Value
        End Set
    End Property
    Public Property GblMainDirectory() As String
        Get
            Return MyGblMainDirectory
        End Get
        Set(ByVal Value As String)
            MyGblMainDirectory = Value
        End Set
    End Property
    Public Property GblDataDirectory() As String
        Get
            Return MyGblDataDirectory
        End Get
        Set(ByVal Value As String)
            MyGblDataDirectory = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs once when the form loads. The whole body sits in a Try whose Catch is empty, so any
    ''' exception (for example, from opening the preference file) stops setup at that point and is
    ''' discarded silently, leaving the colors and visibility only partly applied.
    ''' </summary>
    Private Sub V8Pref_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Without Preserve, ReDim discards existing contents and allocates indices 0 through
            ' 64, so each array holds 65 entries.
            ReDim V8ComboRecord.ComboDesc(64)
            ReDim V8ComboRecord.ComboValue(64)

            ' Both controls are hidden before the caption is examined, and no case below makes
            ' them visible again.
            UOSCOLLECT.Visible = False
            UCEDE.Visible = False

            ' The directory, file name and extension must all be set before DB_DefaultDBInit,
            ' which prepares DBPrefs using these settings.
            DBPrefs.MainDir = MainDir
            DBPrefs.FileName = "UserPrefs"
            DBPrefs.FileExt = ".ms9"
            With DBPrefs
                .DB_DefaultDBInit()
            End With
            ' Users file ways to load
            If MyCurrentUserIndex < 4 Then
                DBPrefs.DBFileGet(4)
                DBPrefRec = DBPrefs.DefaultDBRec
                MyCurrentUser = Trim(DBPrefRec.DefUserName)
                MyCurrentUserIndex = 4
            Else
                DBPrefs.DBFileGet(MyCurrentUserIndex)
                DBPrefRec = DBPrefs.DefaultDBRec
            End If
            ' In both branches, MyCurrentUserIndex now equals the record number just fetched, so
            ' this second read fetches the same record again. DBPrefRec therefore ends up holding
            ' the current user's record whichever branch ran.
            DBPrefs.DBFileGet(MyCurrentUserIndex)
            DBPrefRec = DBPrefs.DefaultDBRec

            ' Color.FromArgb(Integer) treats the stored integer as packed alpha, red, green and
            ' blue bytes. For example, &HFF0000FF gives opaque blue, while a value whose top byte
            ' is zero gives a fully transparent color.
            UGBChoiceList.Appearance.BackColor = Color.FromArgb(DBPrefRec.ColorPreferences)
            UGBColors.Appearance.BackColor = Color.FromArgb(DBPrefRec.ColorPreferences)
            UGBContacts.Appearance.BackColor = Color.FromArgb(DBPrefRec.ColorPreferences)
            UGBConverts.Appearance.BackColor = Color.FromArgb(DBPrefRec.ColorPreferences)
            UGBInventoryCode.Appearance.BackColor = Color.FromArgb(DBPrefRec.ColorPreferences)
            UGBPrefPrinting.Appearance.BackColor = Color.FromArgb(DBPrefRec.ColorPreferences)
            UGBTroubleshoot.Appearance.BackColor = Color.FromArgb(DBPrefRec.ColorPreferences)
            UGBUserInterface.Appearance.BackColor = Color.FromArgb(DBPrefRec.ColorPreferences)
            UGBUsers.Appearance.BackColor = Color.FromArgb(DBPrefRec.ColorPreferences)
            UGBValues.Appearance.BackColor = Color.FromArgb(DBPrefRec.ColorPreferences)

            ' BackColor2 is the second color paired with BackColor on each group box's appearance.
            ' It comes from a separate stored field, so each box can show two colors.
            UGBChoiceList.Appearance.BackColor2 = Color.FromArgb(DBPrefRec.ColorPreferencesBlend)
            UGBColors.Appearance.BackColor2 = Color.FromArgb(DBPrefRec.ColorPreferencesBlend)
            UGBContacts.Appearance.BackColor2 = Color.FromArgb(DBPrefRec.ColorPreferencesBlend)
            UGBConverts.Appearance.BackColor2 = Color.FromArgb(DBPrefRec.ColorPreferencesBlend)
            UGBInventoryCode.Appearance.BackColor2 = Color.FromArgb(DBPrefRec.ColorPreferencesBlend)
            UGBPrefPrinting.Appearance.BackColor2 = Color.FromArgb(DBPrefRec.ColorPreferencesBlend)
            UGBTroubleshoot.Appearance.BackColor2 = Color.FromArgb(DBPrefRec.ColorPreferencesBlend)
            UGBUserInterface.Appearance.BackColor2 = Color.FromArgb(DBPrefRec.ColorPreferencesBlend)
            UGBUsers.Appearance.BackColor2 = Color.FromArgb(DBPrefRec.ColorPreferencesBlend)
            UGBValues.Appearance.BackColor2 = Color.FromArgb(DBPrefRec.ColorPreferencesBlend)

            ' Called only after DBPrefRec holds the chosen user's record and the colors have been
            ' applied.
            LoadCurrentPrefs()

            ' The troubleshooting box starts hidden. Only the "Troubleshoot and Repair" case shows
            ' it, and no other case changes it.
            UGBTroubleshoot.Visible = False
            ' The caption decides which single page of preferences appears. It must exactly match
            ' one of the literals below; any other text falls through to Case Else.
            Select Case Me.Text

                Case "Troubleshoot and Repair"
                    UGBTroubleshoot.Visible = True
                    UGBUserInterface.Visible = False
                    UGBConverts.Visible = False
                    UGBColors.Visible = False
                    UGBInventoryCode.Visible = False
                    UGBContacts.Visible = False
                    UGBChoiceList.Visible = False
                    UGBUsers.Visible = False
                    UGBValues.Visible = False
                    UGBPrefPrinting.Visible = False
                    ' The restore button is shown only when the record has DisableUndo set to
                    ' True. Otherwise the button keeps its designer visibility.
                    If DBPrefRec.DisableUndo = True Then
                        UBRestoreUndo.Visible = True
                    End If
                Case "Inventory Code Assignment"
                    UGBUserInterface.Visible = False
                    UGBConverts.Visible = False
                    UGBColors.Visible = False
                    UGBInventoryCode.Visible = True
                    UGBContacts.Visible = False
                    UGBChoiceList.Visible = False
                    UGBUsers.Visible = False
                    UGBValues.Visible = False
                    UGBPrefPrinting.Visible = False
                Case "Users and Folders"
                    UGBUserInterface.Visible = False
                    UGBColors.Visible = False
                    UGBConverts.Visible = False
                    UGBInventoryCode.Visible = False
                    UGBContacts.Visible = False
                    UGBChoiceList.Visible = False
                    UGBUsers.Visible = True
                    UGBValues.Visible = False
                    UGBPrefPrinting.Visible = False
                ' This case hides every group box it touches, and the troubleshooting box is
                ' already hidden, so none of the ten group boxes is shown for this caption.
                Case "Data Entry Screens - Customize"
                    UGBUserInterface.Visible = False
                    UGBColors.Visible = False
                    UGBConverts.Visible = False
                    UGBInventoryCode.Visible = False
                    UGBContacts.Visible = False
                    UGBChoiceList.Visible = False
                    UGBUsers.Visible = False
                    UGBValues.Visible = False
                    UGBPrefPrinting.Visible = False

                Case "Choice Lists"
                    UGBUserInterface.Visible = False
                    UGBConverts.Visible = False
                    UGBColors.Visible = False
                    UGBInventoryCode.Visible = False
                    UGBContacts.Visible = False
                    UGBChoiceList.Visible = True
                    UGBUsers.Visible = False
                    UGBValues.Visible = False
                    UGBPrefPrinting.Visible = False
                Case "Values"
                    UGBUserInterface.Visible = False
                    UGBConverts.Visible = False
                    UGBColors.Visible = False
                    UGBInventoryCode.Visible = False
                    UGBUsers.Visible = False
                    UGBContacts.Visible = False
                    UGBChoiceList.Visible = False
                    UGBValues.Visible = True
                    UGBPrefPrinting.Visible = False
                    ' MainDir is concatenated directly with the file name, so it must already end
                    ' with a path separator for the check to find the file. The file's presence
                    ' decides which of the two controls is shown.
                    If IO.File.Exists(MainDir & "CDNGS.cpy") = True Then
                        UCECW.Visible = False
                        UOSCDN.Visible = True
                    Else
                        UOSCDN.Visible = False
                        UCECW.Visible = True
                    End If
                Case "User Interface"
                    UGBUserInterface.Visible = True
                    UGBColors.Visible = False
                    UGBConverts.Visible = False
                    UGBInventoryCode.Visible = False
                    UGBUsers.Visible = False
                    UGBContacts.Visible = False
                    UGBChoiceList.Visible = False
                    UGBValues.Visible = False
                    UGBPrefPrinting.Visible = False
                Case "Printing"
                    UGBUserInterface.Visible = False
                    UGBColors.Visible = False
                    UGBConverts.Visible = False
                    UGBInventoryCode.Visible = False
                    UGBUsers.Visible = False
                    UGBContacts.Visible = False
                    UGBChoiceList.Visible = False
                    UGBValues.Visible = False
                    UGBPrefPrinting.Visible = True
                Case "Contacts"
                    UGBUserInterface.Visible = False
                    UGBConverts.Visible = False
                    UGBColors.Visible = False
                    UGBInventoryCode.Visible = False
                    UGBUsers.Visible = False
                    UGBContacts.Visible = True
                    UGBChoiceList.Visible = False
                    UGBValues.Visible = False
                    UGBPrefPrinting.Visible = False
                Case "Colors"
                    UGBUserInterface.Visible = False
                    UGBColors.Visible = True
                    UGBConverts.Visible = False
                    UGBInventoryCode.Visible = False
                    UGBUsers.Visible = False
                    UGBContacts.Visible = False
                    UGBChoiceList.Visible = False
                    UGBValues.Visible = False
                    UGBPrefPrinting.Visible = False
                Case "Conversions (V5-V7)"
                    UGBUserInterface.Visible = False
                    UGBColors.Visible = False
                    UGBConverts.Visible = True
                    UGBInventoryCode.Visible = False
                    UGBUsers.Visible = False
                    UGBContacts.Visible = False
                    UGBChoiceList.Visible = False
                    UGBValues.Visible = False
                    UGBPrefPrinting.Visible = False
                ' Any unmatched caption, including an empty one, shows the Users page, the same as
                ' "Users and Folders".
                Case Else
                    UGBUserInterface.Visible = False
                    UGBColors.Visible = False
                    UGBConverts.Visible = False
                    UGBInventoryCode.Visible = False
                    UGBUsers.Visible = True
                    UGBContacts.Visible = False
                    UGBChoiceList.Visible = False
                    UGBValues.Visible = False
                    UGBPrefPrinting.Visible = False
            End Select

        Catch ex As Exception

        End Try
    End Sub

End Class
