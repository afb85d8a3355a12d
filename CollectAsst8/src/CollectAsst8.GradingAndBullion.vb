' Connects the main window to its grading guide, variety list and bullion tool windows, each
' opened as an MDI child. UpdateGraderInfo stores the selected coin's ID, date, guide code (from
' GetGradeAbbr) and condition code (from GetCondAbbr) in form-level fields. It then rebuilds
' whichever grader window the GraderOpen or GraderIIOpen flag marks as open, and that grader's
' closing event clears both flags. Each display routine first scans MdiChildren by their
' CheckContents text: the grader and variety routines close a match and open a fresh window, while
' DisplayAnimator focuses the match instead. The variety window's CopyCoin event runs AddTop100,
' which copies the chosen variety into the collection window named by MyRecentCollectionName, and
' the bullion menu items pass a caption to DisplayAnimator or to CollectionProcCommon.
Imports VB = Microsoft.VisualBasic
Imports System.Data.Common
Imports System.Data.Odbc
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports VB6 = Microsoft.VisualBasic
Imports System.Object
Imports System.Data.OleDb
Imports System.ComponentModel
Imports Microsoft.VisualBasic.FileIO
Imports CollectAsst8.CollectionProcessing
Imports Infragistics.Win.UltraWinExplorerBar
Imports System.Drawing.Drawing2D
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.Misc
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinGrid
Imports DBSupportV8.Defaults
Imports DBSupportV8.DBSupport
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.VisualBasic.ApplicationServices
Partial Public Class CollectAsst8
    Inherits System.Windows.Forms.Form

#Region "GRADING GUIDE FUNCTIONS"
    ''' <summary>
    ''' Maps a coin to a grading guide code in three passes, where each later pass overwrites the
    ''' earlier one. First, MyGCoinID from 1 to 90 indexes GCoins directly. Next, inG is matched
    ''' against the guide names. Last, a few fixed IDs force fixed slots. MyGCoinID must therefore
    ''' be set before this is called. inD only matters for slots whose code depends on the coin
    ''' year. With no hit at all, the result stays empty.
    ''' </summary>
    Public Function GetGradeAbbr(ByVal inG As String, ByVal inD As String) As String
        Dim i As Integer
        Dim CoinYear As Integer
        'year variable
        Dim GCoins(150) As String 'Array of Coins Guide Codes
        Dim GCoinNames(132) As String 'Array of Coin Guide Names      
        ' Any runtime error skips the failing statement and carries on, so a bad date or index
        ' leaves the result at whatever it held last, and nothing is raised to the caller.
        On Error Resume Next
        ' Val reads only leading digits, so "1856" and "1856-S" both give 1856. When no number can
        ' be read, CoinYear stays 0 and every "CoinYear < year" test below takes its earlier-year branch.
        CoinYear = Val(Format(inD, "General Number"))
        GetGradeAbbr = ""
        GCoinNames(91) = "Half Cent-Liberty Cap"
        GCoinNames(92) = "Half Cent-Draped Bust"
        GCoinNames(93) = "Half Cent-Classic Head"
        GCoinNames(94) = "Half Cent-Coronet"
        ' Only the exact year 1793 takes the first code for slot 91. Every other year, including
        ' an unreadable date that gives 0, takes the second.
        If CoinYear = 1793 Then
            GCoins(91) = "hc193"
        Else
            GCoins(91) = "hc197"
        End If
        GCoins(92) = "hc108"
        GCoins(93) = "hc136"
        GCoins(94) = "hc157"
        GCoinNames(95) = "Large Cent-Chain"
        GCoinNames(96) = "Large Cent-Wreath"
        GCoinNames(97) = "Large Cent-Liberty Cap"
        GCoinNames(98) = "Large Cent-Draped Bust"
        GCoinNames(99) = "Large Cent-Classic Head"
        GCoinNames(100) = "Large Cent-Coronet"
        GCoinNames(101) = "Large Cent-Braided Hair"
        GCoins(95) = "l__in"
        GCoins(96) = "l__th"
        GCoins(97) = "lcl96"
        GCoins(98) = "lcd07"
        GCoins(99) = "lcc14"
        GCoins(100) = "lcc35"
        GCoins(101) = "lcb57"
        'Half Dimes
        GCoinNames(102) = "Half Dime-Flowing Hair"
        GCoinNames(103) = "Half Dime-Draped Bust"
        GCoinNames(104) = "Half Dime-Capped Bust"
        GCoinNames(105) = "Half Dime-Flowing Hair"
        GCoins(102) = "hdlir"
        ' The year splits are strict less-than tests. For example, inD "1796" gives 1796 < 1797
        ' and takes the first code, while "1797" takes the second.
        If CoinYear < 1797 Then
            GCoins(103) = "hdrst"
        Else
            GCoins(103) = "hdele"
        End If
        GCoins(104) = "hdast"
        If CoinYear < 1860 Then
            GCoins(105) = "hdi59"
        Else
            GCoins(105) = "hdi73"
        End If
        'Dimes
        GCoins(8) = "_oha5"
        GCoins(9) = "_auic"
        GCoinNames(106) = "Dime-Draped Bust"
        GCoinNames(107) = "Dime-Capped Bust"
        If CoinYear < 1798 Then
            GCoins(106) = "dd_97"
        Else
            GCoins(106) = "dhi07"
        End If
        GCoins(107) = "dc_37"
        'HALF DOLLARS
        GCoinNames(108) = "Half Dollar-Flowing Hair"
        GCoinNames(109) = "Half Dollar-Draped Bust"
        GCoinNames(110) = "Half Dollar-Capped Bust"
        GCoinNames(111) = "Half Dollar-Reeded Edge"
        GCoins(108) = "hfga5"
        GCoins(109) = "hd_07"
        GCoins(110) = "hc_36"
        GCoins(111) = "hc_39"
        GCoinNames(112) = "Gold $1-Coronet"
        GCoinNames(113) = "Gold $1-Indian"
        If CoinYear < 1854 Then
            GCoins(112) = "_lee1"
        Else
            GCoins(112) = "_lee2"
        End If
        GCoins(113) = "_lee3"
        GCoinNames(114) = "Gold $2.50-Capped Bust"
        GCoinNames(115) = "Gold $2.50-Capped Head"
        GCoinNames(116) = "Gold $2.50-Classic Head"
        GCoinNames(117) = "Gold $2.50-Coronet"
        GCoinNames(118) = "Gold $2.50-Indian Head"
        GCoins(114) = "_lp07"
        GCoins(115) = "_lp34"
        GCoins(116) = "_ls39"
        GCoins(117) = "_lo07"
        GCoins(118) = "_li29"
        GCoins(119) = "_llle"
        GCoins(120) = "_lg95"
        GCoins(121) = "_lp34"
        GCoins(122) = "_ls38"
        GCoins(123) = "_loet"
        GCoins(124) = "_lian"
        GCoinNames(119) = "Gold $5-Capped Bust"
        GCoinNames(120) = "Gold $5-Capped Draped Bust"
        GCoinNames(121) = "Gold $5-Capped Head"
        GCoinNames(122) = "Gold $5-Classic Head"
        GCoinNames(123) = "Gold $5-Coronet"
        GCoinNames(124) = "Gold $5-Indian Head"
        If CoinYear < 1797 Then
            GCoins(125) = "_oale"
        Else
            GCoins(125) = "_orle"
        End If
        GCoins(126) = "_oret"
        GCoins(127) = "_odan"
        GCoinNames(125) = "Gold $10 Eagle-Capped Bust"
        GCoinNames(126) = "Gold $10 Eagle-Coronet"
        GCoinNames(127) = "Gold $10 Eagle-Indian Head"
        GCoinNames(128) = "Gold $20-Coronet"
        GCoinNames(129) = "Gold $20-Saint Gaudens"
        GCoins(128) = "_obty"
        GCoins(129) = "_o_ns"
        ' Quarters
        GCoinNames(130) = "Quarter-Draped Bust"
        GCoinNames(131) = "Quarter-Capped Bust"
        If CoinYear < 1797 Then
            GCoins(130) = "qep96"
        Else
            GCoins(130) = "qea07"
        End If
        If CoinYear < 1829 Then
            GCoins(131) = "qep28"
        Else
            GCoins(131) = "qep38"
        End If
        GCoins(18) = "_aua8"
        GCoins(37) = "_brht"
        If CoinYear < 1860 Then GCoins(39) = "dsb59" Else GCoins(39) = "dsb91"
        GCoins(40) = "qee91"
        GCoins(42) = "hly91"
        GCoins(45) = "_aity"
        GCoins(48) = "t__73"
        GCoins(51) = "_lnss"
        GCoins(52) = "s__58"
        GCoins(54) = "s__09"
        GCoins(55) = "te873"
        GCoins(56) = "t__89"
        GCoins(57) = "nll83"
        GCoins(58) = "_adde"
        GCoins(59) = "ty_nt"
        GCoins(60) = "_rgan"
        GCoins(61) = "nlr12"
        GCoins(62) = "db_16"
        GCoins(63) = "qeber"
        GCoins(64) = "hb_15"
        GCoins(70) = "s__te"
        GCoins(71) = "nla38"
        GCoins(72) = "dmy45"
        GCoins(73) = "qenv2"
        GCoins(74) = "hwgty"
        GCoins(75) = "qenv2"
        GCoins(76) = "_acce"
        GCoins(77) = "qehon"
        GCoins(78) = "nlete"
        GCoins(79) = "drete"
        GCoins(80) = "hfiin"
        GCoins(81) = "s__te"
        GCoins(82) = "hkydy"
        GCoins(83) = "_seer"
        GCoins(84) = "_ayny"
        GCoins(85) = "dolps"
        GCoins(86) = "quanp"
        GCoins(87) = "quatt"
        GCoins(88) = "     "
        GCoins(89) = "quass     "
        GCoins(90) = "dolsa"
        ' Slots 1 to 90 that are never assigned above hold Nothing, so an ID landing on one of
        ' them returns Nothing instead of a code.
        If (MyGCoinID > 0 And MyGCoinID < 91) Then
            GetGradeAbbr = GCoins(MyGCoinID)
        End If
        ' Only slots 91 to 131 are searched by name. Both sides are trimmed, and the first equal
        ' name wins.
        For i = 91 To 131
            If Trim(GCoinNames(i)) = Trim(inG) Then
                ' A name match replaces any code already taken from the ID table, so a caller
                ' passing both a known ID and a guide name gets the name's code.
                GetGradeAbbr = GCoins(i)
                Exit For
            End If
        Next i
        ' These ID checks run after the name search, so for these IDs the fixed slot wins over
        ' both earlier passes.
        If MyGCoinID = 91 Then GetGradeAbbr = GCoins(85)
        If MyGCoinID = 95 Then GetGradeAbbr = GCoins(86)
        If MyGCoinID = 94 Then GetGradeAbbr = GCoins(87)
        If MyGCoinID = 91 Then GetGradeAbbr = GCoins(88)
    End Function
    ''' <summary>
    ''' Reduces a free-text grade to a short condition code using only its first two characters,
    ''' compared in upper case. For example, "vf-30" gives "VF" and maps to "vf", and "Extra Fine"
    ''' gives "EX" and maps to "ef". Anything unrecognised, and any input shorter than two
    ''' characters (including empty), gets "au".
    ''' </summary>
    Public Function GetCondAbbr(ByVal inG As String) As String
        On Error Resume Next
        GetCondAbbr = "au"
        ' A one-character or empty grade never reaches the Select, so it keeps the "au" default
        ' set above.
        If Len(inG) > 1 Then
            Select Case UCase(Mid(inG, 1, 2))
                Case "VF", "VE"
                    GetCondAbbr = "vf"
                    Exit Function
                Case "EF", "EX"
                    GetCondAbbr = "ef"
                    Exit Function
                Case "FI", "FN"
                    GetCondAbbr = "ff"
                    Exit Function
                Case "VG"
                    GetCondAbbr = "vg"
                    Exit Function
                Case "GO", "G-", "GD"
                    GetCondAbbr = "ef"
                    Exit Function
                Case Else
                    GetCondAbbr = "au"
                    Exit Function
            End Select 'that sets the curr grade if more than 1 char
        End If
    End Function
    ''' <summary>
    ''' Entry point for a coin selection. It records the coin in the shared MyGCoin fields and
    ''' refreshes an open grader window. When neither grader is open, it only stores the values, and
    ''' they are used the next time a grader window is opened.
    ''' </summary>
    Public Sub UpdateGraderInfo(ByVal sender As System.Object, ByVal GCoinType As String, _
                                ByVal GCoinDate As String, ByVal GCoinGrade As String, ByVal GCoinID As Long)
        ' The ID must be stored before GetGradeAbbr runs, because that function reads MyGCoinID
        ' rather than taking the ID as a parameter.
        MyGCoinID = GCoinID
        MyGCoinType = GetGradeAbbr(GCoinType, GCoinDate)
        MyGCoinGrade = GetCondAbbr(GCoinGrade)
        MyGCoinDate = GCoinDate
        ' GraderOpen is tested first, so if both flags were set only the first grader window is
        ' rebuilt.
        If GraderOpen = True Then
            UpdateGraderVariety()
        ElseIf GraderIIOpen = True Then
            UpdateGraderVarietyII()
        End If
    End Sub
    ''' <summary>
    ''' Handler for a grader window's GraderIsClosing event. It clears both flags because either
    ''' window type can raise it, and the flags decide whether UpdateGraderInfo reopens a grader.
    ''' </summary>
    Private Sub GraderClosed()
        GraderOpen = False
        GraderIIOpen = False
    End Sub
    ''' <summary>
    ''' Rebuilds the first grading assistant window: it closes every child reporting
    ''' "GRADINGASSISTANT" and then opens a new one seeded with the stored coin date, grade and
    ''' type. Closing and recreating the window, rather than updating it, is how the new coin
    ''' reaches the window.
    ''' </summary>
    Private Sub UpdateGraderVariety()
        Dim Matches As Boolean
        Dim DupForm As Boolean
        DupForm = False
        Try
            ' The loop converts each MDI child to DisplayWin.DisplayWin as it steps. That
            ' conversion happens outside the inner Try, so a failure there lands in the outer
            ' Catch and no new window is shown.
            For Each ChildForm As DisplayWin.DisplayWin In Me.MdiChildren
                Try ' try to close it if already open and update
                    Matches = ChildForm.CheckContents("GRADINGASSISTANT")
                    If Matches = True Then
                        ChildForm.Close()
                    End If
                Catch ex As Exception
                    errSM.DisplayMsg(1, 0)
                End Try
            Next
            If Not DupForm Then
                ' The flag is set before Show so that a later UpdateGraderInfo knows to rebuild
                ' this window.
                GraderOpen = True
                Dim NewChildForm As New DisplayGrade.DisplayGrade()
                NewChildForm.MdiParent = Me
                NewChildForm.Text = "Grading Assistant"
                NewChildForm.Contents = "GRADINGASSISTANT"
                NewChildForm.Group = MyGCoinDate
                NewChildForm.StartGrade = MyGCoinGrade
                NewChildForm.StartType = MyGCoinType
                NewChildForm.Caller = "CAV8"
                NewChildForm.MainDir = MyGblMainDirectory & "Grading Assistant\"
                NewChildForm.ReOpen = False
                ' When the window closes, GraderClosed clears the flag, which stops coin
                ' selections from reopening the grader.
                AddHandler NewChildForm.GraderIsClosing, AddressOf GraderClosed
                NewChildForm.Show()
            End If
        Catch ex As Exception
            errSM.DisplayMsg(1, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Same close-and-recreate sequence as UpdateGraderVariety, but it uses the DisplayGradeII
    ''' window, the "GRADINGASSISTANTII" contents key and its own directory, and sets GraderIIOpen.
    ''' </summary>
    Private Sub UpdateGraderVarietyII()
        Dim Matches As Boolean
        Dim DupForm As Boolean
        DupForm = False
        Try
            For Each ChildForm As DisplayWin.DisplayWin In Me.MdiChildren
                Try ' try to close it if already open and update
                    Matches = ChildForm.CheckContents("GRADINGASSISTANTII")
                    If Matches = True Then
                        ChildForm.Close()
                    End If
                Catch ex As Exception
                    errSM.DisplayMsg(1, 0)
                End Try
            Next
            If Not DupForm Then
                GraderIIOpen = True
                Dim NewChildForm As New DisplayGrade.DisplayGradeII()
                NewChildForm.MdiParent = Me
                NewChildForm.Text = "Grading Assistant II"
                NewChildForm.Contents = "GRADINGASSISTANTII"
                NewChildForm.Group = MyGCoinDate
                NewChildForm.StartGrade = MyGCoinGrade
                NewChildForm.StartType = MyGCoinType
                NewChildForm.Caller = "CAV8"
                NewChildForm.MainDir = MyGblMainDirectory & "Grading Assistant II\"
                NewChildForm.ReOpen = False
                AddHandler NewChildForm.GraderIsClosing, AddressOf GraderClosed
                NewChildForm.Show()
            End If
        Catch ex As Exception
            errSM.DisplayMsg(1, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Hides UEGNewUser before showing the variety list. Unlike the menu handler, it leaves
    ''' Top100Open unchanged.
    ''' </summary>
    Private Sub DisplayTop100Variety()
        UEGNewUser.Visible = False
        DisplayVariety()
    End Sub
    ''' <summary>
    ''' Closes any child reporting "Top100" and opens a new variety card window for the stored coin
    ''' date. Its events tie it back to this form: CopyCoin calls AddTop100, and closing calls
    ''' Top100Closed.
    ''' </summary>
    Private Sub DisplayVariety()
        Dim Matches As Boolean
        Dim DupForm As Boolean
        DupForm = False
        Try
            For Each ChildForm As DisplayWin.DisplayWin In Me.MdiChildren
                Try ' try to close it if already open and update
                    Matches = ChildForm.CheckContents("Top100")
                    If Matches = True Then
                        ChildForm.Close()
                    End If
                Catch ex As Exception
                    errSM.DisplayMsg(1, 0)
                End Try
            Next
            If Not DupForm Then
                Dim NewChildForm As New DisplayCard.DisplayCard()
                NewChildForm.MdiParent = Me
                ' The title shows the coin date only when the stored guide code, trimmed, equals
                ' this one code. Any other type, including an empty one, gets the generic title.
                If Trim(MyGCoinType) = "_rgan" Then NewChildForm.Text = MyGCoinDate Else NewChildForm.Text = "ALL VARIETIES"
                NewChildForm.Contents = "Top100"
                NewChildForm.Group = MyGCoinDate
                NewChildForm.Caller = "CAV8"
                NewChildForm.GblMainDirectory = MyGblMainDirectory
                NewChildForm.MainDir = MyGblMainDirectory & "Top100\"
                NewChildForm.ReOpen = False
                ' Each new window gets its own handlers, and the old window is closed first, so
                ' only one variety window is wired at a time.
                AddHandler NewChildForm.CopyCoin, AddressOf AddTop100
                AddHandler NewChildForm.Top100IsClosing, AddressOf Top100Closed
                NewChildForm.Show()
            End If
        Catch ex As System.Exception
            errSM.DisplayMsg(1, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Marks the variety list as open before building it, and Top100Closed clears the flag again
    ''' when the window closes.
    ''' </summary>
    Private Sub VarietiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VarietiesToolStripMenuItem.Click
        Top100Open = True
        DisplayVariety()
    End Sub
    Private Sub Top100Closed()
        Top100Open = False
    End Sub
    ''' <summary>
    ''' Copies the variety chosen in the first "Top100" window into the collection window whose
    ''' contents match MyRecentCollectionName. It does nothing while that name is empty. Only the
    ''' first matching collection window receives the coin.
    ''' </summary>
    Private Sub AddTop100()
        If MyRecentCollectionName <> "" Then
            Dim ItemName As String = ""
            Dim ItemGradeName As String = ""
            Dim ItemGradeCode As String = ""
            Dim Comments As String = ""
            Dim InputComments As String = ""
            Dim CollectCoin As DisplayCollect.DisplayCollect
            Dim GCoinValue As Decimal

            Dim TempString As String
            For Each ChildForm As DisplayWin.DisplayWin In Me.MdiChildren
                Try
                    If ChildForm.CheckContents("Top100") = True Then
                        Dim GCoin As DisplayCard.DisplayCard
                        GCoin = ChildForm
                        ' The leading text of DateMintVariety is split by position. For example,
                        ' with "1880-S VAM", the year becomes "1880". The length is over 6 and
                        ' character 6 is "S", so the grade code becomes "S". A value of 4 to 6
                        ' characters gives only the year, and a value of 3 or fewer leaves both
                        ' fields empty.
                        TempString = GCoin.DateMintVariety
                        If Len(TempString) > 3 Then
                            ItemName = Mid(TempString, 1, 4) 'only year
                            If Len(TempString) > 6 Then 'could be C variety
                                ItemGradeCode = Mid(TempString, 6, 1) 'the C
                                ' A single "C" at character 6 is widened to the two-letter code
                                ' "CC". Every other mint letter is kept as one character.
                                If Mid(TempString, 6, 1) = "C" Then ItemGradeCode = "CC" 'use standard company code
                            End If
                        End If
                        InputComments = Trim(TempString) & " Variety Identification: " & GCoin.VarietyMore
                        GCoinValue = GCoin.MarketValue
                        ItemGradeName = GCoin.Grade
                        Comments = Trim(GCoin.Census) & Trim(GCoin.Description)
                        ' Both assignments from DisplayWin to the concrete window types are
                        ' implicit conversions. A child of another type throws, the exception is
                        ' swallowed, and the search moves on.
                        For Each ChildForm2 As DisplayWin.DisplayWin In Me.MdiChildren
                            Try
                                If ChildForm2.CheckContents(MyRecentCollectionName) Then
                                    CollectCoin = ChildForm2
                                    CollectCoin.AddTop100(ItemName, ItemGradeCode, InputComments, GCoinValue, _
                                                  ItemGradeName, Comments, GCoin.Pic1, GCoin.Pic2, GCoin.Pic3, _
                                                  GCoin.Pic4)
                                    ' Return ends both loops once the coin has been handed to the
                                    ' collection window, so the coin is added at most once per
                                    ' event.
                                    Return
                                End If
                            Catch ex As System.Exception
                                'ignore errors from non-Collection displays
                            End Try
                        Next
                        ' When no collection window matches, the search still stops after the
                        ' first Top100 window, so later Top100 windows are never examined.
                        Exit For
                    End If
                Catch ex2 As System.Exception
                    'ignore errors from non-Top100 displays
                End Try
            Next
        End If
    End Sub
#End Region

#Region "BULLION ANALYSIS FUNCTIONS"
    ''' <summary>
    ''' Opens the bullion calculator window through DisplayAnimator, then hides UEGNewUser.
    ''' </summary>
    Private Sub BullionCalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BullionCalculatorToolStripMenuItem.Click
        DisplayAnimator("Bullion Calculator")
        UEGNewUser.Visible = False
    End Sub
    'This function updates and/opens the display
    Private Sub DisplayAnimator(ByVal Caller As String)
        Dim DupForm As Boolean
        Dim ChildFormTL As DisplayTimeline.DisplayTimeline
        Dim ChildFormSpec As DisplaySpec.DisplaySpec
        Dim ChildFormSpec2 As DisplaySpec.DisplaySpec
        Dim Matches As Boolean
        DupForm = False 'set up display
        Try
            ' Unlike the grader and variety routines, an existing window with the same caption is
            ' kept and focused, with ReOpen set to True, and no second copy is made. Conversion
            ' errors for a child are silently skipped here.
            For Each ChildForm As DisplayWin.DisplayWin In Me.MdiChildren
                Try ' bring it to the front if already open
                    Matches = ChildForm.CheckContents(Caller)
                    If Matches = True Then
                        DupForm = True
                        ChildForm.ReOpen = True
                        ChildForm.Focus()
                    End If
                Catch ex As Exception
                End Try
            Next
            If Not DupForm Then
                ' The caption decides which window type is built and which subdirectory under
                ' MyGblMainDirectory it reads from. The timeline window uses the survival manual
                ' directory, the first calculator group uses the same directory, and the analysis
                ' group uses the bullion analyzer directory.
                Select Case Caller
                    Case "History of Grading"
                        ChildFormTL = New DisplayTimeline.DisplayTimeline()
                        ChildFormTL.MdiParent = Me
                        ChildFormTL.Text = Caller
                        ChildFormTL.Contents = Caller
                        ChildFormTL.Group = "Interactive Tools"
                        ChildFormTL.MainDir = MyGblMainDirectory & "Survival Manual\"
                        ChildFormTL.ReOpen = False
                        ChildFormTL.Show()
                    Case "Grading Service Calculator", "Crackout Calculator", "Bullion Calculator"
                        ChildFormSpec = New DisplaySpec.DisplaySpec()
                        ChildFormSpec.MdiParent = Me
                        ChildFormSpec.Text = Caller
                        ChildFormSpec.Contents = Caller
                        ChildFormSpec.Group = "Interactive Tools"
                        ChildFormSpec.MainDir = MyGblMainDirectory & "Survival Manual\"
                        ChildFormSpec.ReOpen = False
                        ChildFormSpec.Show()
                    Case "Bullion Value vs Spot Price", "Spot Prices - Historical Chart", "Collector's Assistant - Bullion Content", _
                    "Projected ROI", "Projected Asset Value", "Asset Value", "Return on Investment", "Spot Price Growth to Achieve ROI"
                        ChildFormSpec2 = New DisplaySpec.DisplaySpec()
                        ChildFormSpec2.MdiParent = Me
                        ChildFormSpec2.Text = Caller
                        ' Spot prices are copied from the current preference record only when a
                        ' window is created. A window that is refocused by the loop above keeps
                        ' the prices it was opened with.
                        ChildFormSpec2.spotGold = CurrentDBPrefRec.DefSpotGold
                        ChildFormSpec2.spotSilver = CurrentDBPrefRec.DefSpotSilver
                        ChildFormSpec2.spotPlatinum = CurrentDBPrefRec.DefSpotPlatinum
                        ChildFormSpec2.spotPalladium = CurrentDBPrefRec.DefSpotPalladium
                        ChildFormSpec2.Contents = Caller
                        ChildFormSpec2.Group = "Interactive Tools"
                        ChildFormSpec2.MainDir = MyGblMainDirectory & "Bullion Analyzer\"
                        ChildFormSpec2.ReOpen = False
                        ChildFormSpec2.Show()
                    Case Else
                End Select
            End If
        Catch ex As Exception
            ' The caption and the exception message are stored on errSM before DisplayMsg, so the
            ' shown error names the tool that failed to open.
            errSM.ErrorCaller = "CollectAsst:Displaying " & Caller & " " & ex.Message
            errSM.DisplayMsg(1, 0)
        End Try
    End Sub
    Private Sub CrackoutCalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrackoutCalculatorToolStripMenuItem.Click
        DisplayAnimator("Crackout Calculator")
    End Sub
    Private Sub GradingCalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GradingCalculatorToolStripMenuItem.Click
        DisplayAnimator("Grading Service Calculator")
    End Sub
    Private Sub GradingImagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GradingImagesToolStripMenuItem.Click
        DisplayAnimator("Grading Images")
    End Sub
    Private Sub HistoryOfGradingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HistoryOfGradingToolStripMenuItem.Click
        DisplayAnimator("History of Grading")
    End Sub
    Private Sub ViewingAnimationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewingAnimationToolStripMenuItem.Click
        DisplayAnimator("Viewing Animation")
    End Sub
    Private Sub ImageGalleryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageGalleryToolStripMenuItem.Click
        DisplayAnimator("Image Gallery")
    End Sub
    ''' <summary>
    ''' Closes every child window and clears the recent collection. It then runs the common
    ''' collection routine with the "Calculate Bullion Content" caption and a Coin collection type.
    ''' </summary>
    Private Sub CalculateCollectionBullionContentToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculateCollectionBullionContentToolStripMenuItem.Click
        Try
            UEGNewUser.Visible = False
            ' MdiChildren returns an array, so closing children inside this loop does not disturb
            ' the iteration. The recent collection name is cleared, and while it is empty
            ' AddTop100 does nothing.
            For Each ChildForm As DisplayWin.DisplayWin In Me.MdiChildren
                MyRecentCollectionName = ""
                ChildForm.Close()
            Next
            MyRecentCollectionName = ""
            ' Both the name and the type are set before the call, so they are already in place
            ' when CollectionProcCommon runs.
            MyRecentCollectionType = "Coin"
            CollectionProcCommon("Calculate Bullion Content")
        Catch ex As Exception
            errSM.ErrorCaller = "CollectAsst:Calculate Bullion Content" & ex.Message
            errSM.DisplayMsg(1, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the bullion content chart for the whole collection after hiding UEGNewUser. A window
    ''' already open under the same caption is focused instead of being duplicated.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        UEGNewUser.Visible = False
        DisplayAnimator("Collector's Assistant - Bullion Content")
    End Sub
    Private Sub ProjectedROIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectedROIToolStripMenuItem.Click
        UEGNewUser.Visible = False
        DisplayAnimator("Projected ROI")
    End Sub
    Private Sub ProjectedAssetValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectedAssetValueToolStripMenuItem.Click
        UEGNewUser.Visible = False
        DisplayAnimator("Projected Asset Value")
    End Sub
    Private Sub AssetValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssetValueToolStripMenuItem.Click
        UEGNewUser.Visible = False
        DisplayAnimator("Asset Value")
    End Sub
    Private Sub BullionValueVsSpotPriceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BullionValueVsSpotPriceToolStripMenuItem.Click
        DisplayAnimator("Bullion Value vs Spot Price")
    End Sub
    ''' <summary>
    ''' In this handler and the next one, the window is requested before UEGNewUser is hidden. Other
    ''' handlers hide UEGNewUser first.
    ''' </summary>
    Private Sub SpotPriceGrowthToAchieveROIToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpotPriceGrowthToAchieveROIToolStripMenuItem.Click
        DisplayAnimator("Spot Price Growth to Achieve ROI")
        UEGNewUser.Visible = False
    End Sub
    Private Sub SpotPricesHistoricalChartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpotPricesHistoricalChartToolStripMenuItem.Click
        DisplayAnimator("Spot Prices - Historical Chart")
        UEGNewUser.Visible = False
    End Sub
    ''' <summary>
    ''' Both history items hand a full caption to CollectionProcCommon, which runs them the same way
    ''' it runs other collection processing captions.
    ''' </summary>
    Private Sub CreateHistoryRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateHistoryRecordToolStripMenuItem.Click
        UEGNewUser.Visible = False
        CollectionProcCommon("Collection History and Summary - Create History Record")
    End Sub
    Private Sub ViewHistoryFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewHistoryFilesToolStripMenuItem.Click
        UEGNewUser.Visible = False
        CollectionProcCommon("Collection History and Summary - View History")
    End Sub
#End Region

End Class
