Imports DBSupportV8
Imports DisplayWin
Imports System.IO


''' <summary>
''' Update manager window: it reads the customer number from a product-key file, loads the
''' subscription records to decide which "update now" buttons to show, turns a typed activation code
''' into one to three yearly subscription records, and builds the download address for a chosen
''' update. Load sets the date fields and gblCustID, then calls MnuSubscribe. MnuSubscribe sets up
''' subDB and SubRec, and both UpdateNowProcess and AcceptSubscriberCode rely on that.
''' </summary>
Public Class Updates
    Inherits DisplayWin.DisplayWin

    ''' <summary>
    ''' Subscription store shared by every method. MnuSubscribe sets its folder (MainDir +
    ''' "MyData\"), file name "AutoUpdates" and extension ".ms8". AcceptSubscriberCode and
    ''' UpdateNowProcess reuse that setup without repeating it, so MnuSubscribe has to run before
    ''' either of them.
    ''' </summary>
    Dim subDB As New DBSupportV8.SubscriptionDB
    ''' <summary>
    ''' Record for the current year. MnuSubscribe loads it, UpdateNowProcess reads its component
    ''' flags and writes it back, and AcceptSubscriberCode rebuilds it from scratch as the record
    ''' for the activation's start year.
    ''' </summary>
    Dim SubRec As New DBSupportV8.SubscriptionDB.SubscriptionDBRecord
    ''' <summary>
    ''' Record for the year after the start year, saved by AcceptSubscriberCode only when the
    ''' activation does not start in quarter 1. MnuSubscribe also uses this field as scratch space
    ''' while it looks for next year's record.
    ''' </summary>
    Dim SubRec2 As New DBSupportV8.SubscriptionDB.SubscriptionDBRecord
    ''' <summary>
    ''' Record for the middle year of a multi-year activation. AcceptSubscriberCode gives it
    ''' SubThisYear = 0 and does not save it when the code is single-year. MnuSubscribe reuses it
    ''' while looking for the record two years ahead.
    ''' </summary>
    Dim SubRecMid As New DBSupportV8.SubscriptionDB.SubscriptionDBRecord
    Dim SubRecTemp As New DBSupportV8.SubscriptionDB.SubscriptionDBRecord
    ''' <summary>
    ''' Set by MnuSubscribe only when a record for the current year exists and its end quarter has
    ''' not passed. It decides whether the renewal text and buttons are filled in or the "no active
    ''' subscriptions" message is shown.
    ''' </summary>
    Dim AnySubs As Boolean
    ''' <summary>
    ''' Calendar values are taken once in Updates_Load. Because UPDone hides the form rather than
    ''' closing it, they keep the values from when the form was loaded.
    ''' </summary>
    Dim currentYear As Long
    Dim currentMonth As Long
    Dim currentQuarter As Long
    ''' <summary>
    ''' Last covered year and quarter, worked out by MnuSubscribe by following the chain of yearly
    ''' records. Only used to build the renewal text.
    ''' </summary>
    Dim expireYear As Long
    Dim expireQuarter As Long
    ''' <summary>
    ''' Record counters for the loops in MnuSubscribe. They are fields, so they keep their last
    ''' values after the loops end.
    ''' </summary>
    Dim nRec As Long
    Dim nRec2 As Long

    Dim datestr As String

    ''' <summary>
    ''' Most recent address built by UpdateNowProcess, or the purchase page set by UBPurchase_Click.
    ''' </summary>
    Dim gblURL As String
    ''' <summary>
    ''' Customer number from the product-key file. It is -1 when neither key file exists or no field
    ''' is long enough, 0 when opening or parsing fails, and otherwise the parsed number.
    ''' AcceptSubscriberCode accepts a code only if its customer number equals this value, and it
    ''' copies the code's number in only when this is 0.
    ''' </summary>
    Dim gblCustID As Long

    ''' <summary>
    ''' Index in subDB of the record loaded into SubRec by MnuSubscribe. UpdateNowProcess writes
    ''' SubRec back to this slot, so the two must stay in step.
    ''' </summary>
    Dim CurrentSubRecordNum As Long

    ''' <summary>
    ''' Becomes True only in UBShowDirect_Click. Once set, later MnuSubscribe calls show the
    ''' direct-link buttons next to the matching "now" buttons.
    ''' </summary>
    Dim DirectLinksActive As Boolean

    ''' <summary>
    ''' Sets the date fields, reads the customer number from a key file, then fills the window
    ''' through MnuSubscribe. Any exception is swallowed, so a failure leaves the window only partly
    ''' set up and shows no message.
    ''' </summary>
    Private Sub Updates_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            DirectLinksActive = False
            currentYear = DateAndTime.Year(Today)
            currentMonth = DateAndTime.Month(Today)
            ' Maps the month to a calendar quarter. For example, month 5 falls in 4 To 6, giving
            ' quarter 2. Month always returns 1 to 12, so the Case Else is only a default.
            Select Case currentMonth
                Case 1 To 3
                    currentQuarter = 1
                Case 4 To 6
                    currentQuarter = 2
                Case 7 To 9
                    currentQuarter = 3
                Case 10 To 12
                    currentQuarter = 4
                Case Else
                    currentQuarter = 1
            End Select
            ' -1 marks "no key file found". It stays -1 if the file has no field longer than the
            ' length checked below.
            gblCustID = -1
            ' The key file in MainDir is read as one line of tab-separated fields. The first field
            ' longer than 18 characters supplies characters 14–18 as the customer number. For
            ' example, a 20-character field whose characters 14–18 are "00123" gives 123. Val
            ' returns 0 when those characters are not numeric.
            If File.Exists(MainDir + "Prodkey.txt") Then
                Try
                    Dim colFields As String()
                    Dim objReader = My.Computer.FileSystem.OpenTextFieldParser((MainDir + "Prodkey.txt"))
                    objReader.TextFieldType = FileIO.FieldType.Delimited
                    objReader.Delimiters = New String() {vbTab}
                    ' A failure while reading fields is swallowed here and leaves gblCustID at -1.
                    ' Only a failure to open the file reaches the outer Catch, which sets it to 0.
                    Try
                        colFields = objReader.ReadFields
                        For Each card As String In colFields
                            If (Len(card) > 18) Then
                                gblCustID = (Val(Format(Mid(card, 14, 5), "General Number")))
                                Exit For
                            End If
                        Next
                    Catch ex2 As Exception
                    End Try
                Catch ex As Exception
                    ' 0 means the key file exists but could not be opened. AcceptSubscriberCode
                    ' treats 0 as "take the customer number from the activation code".
                    gblCustID = 0
                End Try
            ElseIf File.Exists("C:\CollectAsst\prod.txt") Then
                Try
                    Dim colFields As String()
                    Dim objReader = My.Computer.FileSystem.OpenTextFieldParser(("C:\CollectAsst\prod.txt"))
                    objReader.TextFieldType = FileIO.FieldType.Delimited
                    objReader.Delimiters = New String() {vbTab}
                    colFields = objReader.ReadFields
                    For Each card As String In colFields
                        ' Unlike the first branch, a read failure here goes straight to the Catch
                        ' below and sets gblCustID to 0 rather than leaving -1.
                        If (Len(card) > 14) Then
                            gblCustID = (Val(Format(Mid(card, 10, 5), "General Number")))
                            Exit For
                        End If
                    Next

                Catch ex As Exception
                    gblCustID = 0
                End Try
            End If

            ' Called last so the date fields and gblCustID are already set when the subscription
            ' records are examined.
            MnuSubscribe()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler for all ten update buttons. Each button's Tag carries the case number that
    ''' UpdateNowProcess switches on: 0, 1, 2, 6 or 7 for the "now" buttons, and 20, 21, 22, 26 or
    ''' 27 for the direct-link buttons. Tag is passed through late binding, so it must convert to
    ''' Integer.
    ''' </summary>
    Private Sub UpdateNowOrDirectLink_Click(sender As System.Object, e As System.EventArgs) Handles UBNow7.Click, UBNow6.Click, UBNow2.Click, UBNow1.Click, UPNow0.Click, UBDirectLink5.Click, UBDirectLink4.Click, UBDirectLink3.Click, UBDirectLink2.Click, UBDirectLink1.Click
        UpdateNowProcess(sender.Tag)
    End Sub
    ''' <summary>
    ''' Builds the download address for one update component. Cases below 20 also mark that
    ''' component as updated today and save SubRec. The address is made of SubRec.SubURL,
    ''' SubRec.SubURLThisYear and a file name coded from today's year digits. Cases below 20 send it
    ''' out through DisplayWebSub; the other cases put it in the direct-link text box. Any runtime
    ''' error jumps to Err_Routine, which shows a retry message.
    ''' </summary>
    Private Sub UpdateNowProcess(whichOne As Integer)
        On Error GoTo Err_Routine
        Dim ThisYear As Long = DateAndTime.Year(Today)
        Dim ThisMonth As Long = DateAndTime.Month(Today)
        ' The year is split into digits to build the file name. For 2024: digit 2 is "0", plus 4
        ' gives "4"; digit 3 is "2", plus 3 gives "5"; the file-mode digit is "4" and the drive
        ' digit is "2". AcceptSubscriberCode uses the same rule, giving "4542" for 2024.
        Dim CodedThisYear As String = Format(ThisYear, "0000")
        ' The + between a one-character string and a number does numeric addition, so a digit of 7
        ' or more gives a two-character result. For example, year digit 3 = 8 gives "11".
        Dim CodedUpdateForMoney As String = Format(Val(Mid(CodedThisYear, 2, 1) + 4), "0")
        Dim CodedUpdateForOther As String = Format(Val(Mid(CodedThisYear, 3, 1) + 3), "0")
        Dim CodedFileMode As String = Mid(CodedThisYear, 4, 1)
        Dim CodedUpdateDrive As String = Mid(CodedThisYear, 1, 1)
        Dim UpdateRoutineForMoney As String = "n"
        Dim UpdateRoutineForOther As String = "n"
        ' Picks the most recent quarter component the record holds, up to the current quarter.
        ' Coin market values use components 8–11 with letters a, d, g, j; the other set uses 12–15
        ' with the same letters. "n" means none held.
        Select Case ThisMonth
            Case 1 To 3
                If SubRec.SubComponent(8) Then
                    UpdateRoutineForMoney = "a"
                End If
                If SubRec.SubComponent(12) Then
                    UpdateRoutineForOther = "a"
                End If
            Case 4 To 6
                If SubRec.SubComponent(9) Then
                    UpdateRoutineForMoney = "d"
                ElseIf SubRec.SubComponent(8) Then
                    UpdateRoutineForMoney = "a"
                End If
                If SubRec.SubComponent(13) Then
                    UpdateRoutineForOther = "d"
                ElseIf SubRec.SubComponent(12) Then
                    UpdateRoutineForOther = "a"
                End If
            Case 7 To 9
                If SubRec.SubComponent(10) Then
                    UpdateRoutineForMoney = "g"
                ElseIf SubRec.SubComponent(9) Then
                    UpdateRoutineForMoney = "d"
                ElseIf SubRec.SubComponent(8) Then
                    UpdateRoutineForMoney = "a"
                End If
                If SubRec.SubComponent(14) Then
                    UpdateRoutineForOther = "g"
                ElseIf SubRec.SubComponent(13) Then
                    UpdateRoutineForOther = "d"
                ElseIf SubRec.SubComponent(12) Then
                    UpdateRoutineForOther = "a"
                End If

            ' Example: in November with component 11 off but component 9 on, the coin letter is
            ' "d". The search moves backwards from quarter 4 and stops at the first component that
            ' is set.
            Case 10 To 12
                If SubRec.SubComponent(11) Then
                    UpdateRoutineForMoney = "j"
                ElseIf SubRec.SubComponent(10) Then
                    UpdateRoutineForMoney = "g"
                ElseIf SubRec.SubComponent(9) Then
                    UpdateRoutineForMoney = "d"
                ElseIf SubRec.SubComponent(8) Then
                    UpdateRoutineForMoney = "a"
                End If
                If SubRec.SubComponent(15) Then
                    UpdateRoutineForOther = "j"
                ElseIf SubRec.SubComponent(14) Then
                    UpdateRoutineForOther = "g"
                ElseIf SubRec.SubComponent(13) Then
                    UpdateRoutineForOther = "d"
                ElseIf SubRec.SubComponent(12) Then
                    UpdateRoutineForOther = "a"
                End If
        End Select

        Dim URLToUse As String
        ' Showing the purchase button here lets the user reach the upgrade page from whatever
        ' state MnuSubscribe left the window in.
        With SubRec
            UBPurchase.Visible = True
            Select Case whichOne
                ' "Now" cases clear the never-updated flag and stamp today's date on their
                ' component. MnuSubscribe compares these values to decide whether the button shows
                ' again. With the 2024 digits above, case 0 produces "c4l5u4r2d8x5.exe".
                Case 0 ' UPNow0 - US Coin
                    SubRec.SubComponentNeverUpdated(0) = False
                    SubRec.SubComponentLastUpdate(0) = Today
                    URLToUse = "c" + CodedUpdateForMoney + "l" + CodedUpdateForOther + "u" + CodedFileMode + "r" + CodedUpdateDrive + "d8x5.exe"
                ' Direct-link cases build the same file name as their "now" twin but change no
                ' flags or dates. The record is still written back below.
                Case 20 ' UBDirectLink1 - US Coin
                    URLToUse = "c" + CodedUpdateForMoney + "l" + CodedUpdateForOther + "u" + CodedFileMode + "r" + CodedUpdateDrive + "d8x5.exe"
                Case 1 ' UBNow1 - World Coin
                    SubRec.SubComponentNeverUpdated(1) = False
                    SubRec.SubComponentLastUpdate(1) = Today
                    URLToUse = "c" + CodedUpdateForMoney + "l" + CodedUpdateForOther + "f" + CodedFileMode + "r" + CodedUpdateDrive + "d8x5.exe"
                Case 21 ' UBDirectLink2 - World Coin
                    URLToUse = "c" + CodedUpdateForMoney + "l" + CodedUpdateForOther + "f" + CodedFileMode + "r" + CodedUpdateDrive + "d8x5.exe"
                Case 2 ' UBNow2 - US Money
                    SubRec.SubComponentNeverUpdated(5) = False
                    SubRec.SubComponentLastUpdate(5) = Today
                    URLToUse = "p" + CodedUpdateForMoney + "l" + CodedUpdateForOther + "u" + CodedFileMode + "r" + CodedUpdateDrive + "d8x5.exe"
                Case 22 ' UBDirectLink3 - US Money
                    URLToUse = "p" + CodedUpdateForMoney + "l" + CodedUpdateForOther + "u" + CodedFileMode + "r" + CodedUpdateDrive + "d8x5.exe"
                ' Market-value update: the letter found above goes in place of the fixed "r" in
                ' the file name, and only that quarter's component is stamped.
                Case 6 ' UBNow6 - US Coin market values
                    ' With no quarter component held, the method returns before anything is saved
                    ' or any address is built.
                    If UpdateRoutineForMoney = "n" Then
                        Exit Sub
                    End If
                    Select Case UpdateRoutineForMoney
                        Case "a"
                            SubRec.SubComponentNeverUpdated(8) = False
                            SubRec.SubComponentLastUpdate(8) = Today
                        Case "d"
                            SubRec.SubComponentNeverUpdated(9) = False
                            SubRec.SubComponentLastUpdate(9) = Today
                        Case "g"
                            SubRec.SubComponentNeverUpdated(10) = False
                            SubRec.SubComponentLastUpdate(10) = Today
                        Case "j"
                            SubRec.SubComponentNeverUpdated(11) = False
                            SubRec.SubComponentLastUpdate(11) = Today
                    End Select
                    ' Uses "v" instead of "l", the quarter letter instead of "r", and ends in
                    ' d8x6.exe. With 2024 and letter "d" this gives "c4v5u4d2d8x6.exe".
                    URLToUse = "c" + CodedUpdateForMoney + "v" + CodedUpdateForOther + "u" + CodedFileMode + UpdateRoutineForMoney + CodedUpdateDrive + "d8x6.exe"
                Case 26 ' UBDirectLink4 - US Coin market values
                    If UpdateRoutineForMoney = "n" Then
                        Exit Sub
                    End If
                    URLToUse = "c" + CodedUpdateForMoney + "v" + CodedUpdateForOther + "u" + CodedFileMode + UpdateRoutineForMoney + CodedUpdateDrive + "d8x6.exe"
                ' Same pattern as case 6, but based on components 12–15 and prefix "p".
                Case 7 ' UBNow7 - US Paper Money market values
                    If UpdateRoutineForOther = "n" Then
                        Exit Sub
                    End If
                    Select Case UpdateRoutineForOther
                        Case "a"
                            SubRec.SubComponentNeverUpdated(12) = False
                            SubRec.SubComponentLastUpdate(12) = Today
                        Case "d"
                            SubRec.SubComponentNeverUpdated(13) = False
                            SubRec.SubComponentLastUpdate(13) = Today
                        Case "g"
                            SubRec.SubComponentNeverUpdated(14) = False
                            SubRec.SubComponentLastUpdate(14) = Today
                        Case "j"
                            SubRec.SubComponentNeverUpdated(15) = False
                            SubRec.SubComponentLastUpdate(15) = Today
                    End Select
                    URLToUse = "p" + CodedUpdateForMoney + "v" + CodedUpdateForOther + "u" + CodedFileMode + UpdateRoutineForOther + CodedUpdateDrive + "d8x6.exe"
                Case 27 ' UBDirectLink5 - US Paper Money market values
                    If UpdateRoutineForOther = "n" Then
                        Exit Sub
                    End If
                    URLToUse = "p" + CodedUpdateForMoney + "v" + CodedUpdateForOther + "u" + CodedFileMode + UpdateRoutineForOther + CodedUpdateDrive + "d8x6.exe"
            End Select
        End With
        ' Saves the possibly changed SubRec back to the slot MnuSubscribe loaded it from. If
        ' MnuSubscribe found no current-year record, CurrentSubRecordNum keeps whatever value it
        ' had before.
        subDB.DBFilePut(CurrentSubRecordNum, SubRec)
        ' The base address and year folder come from the record, where AcceptSubscriberCode stored
        ' them. Trim removes any padding the stored strings carry.
        gblURL = Trim(SubRec.SubURL) + Trim(SubRec.SubURLThisYear) + Trim(URLToUse)
        ' "Now" buttons hand the address to whoever handles DisplayWebSub. Direct-link buttons
        ' only show it in the text box for the user to copy.
        If whichOne < 20 Then
            RaiseEvent DisplayWebSub(Me, gblURL)
        Else
            UTEDirectLink.Text = gblURL
        End If
        ' Only the three product buttons are hidden after use. The market-value buttons 6 and 7
        ' stay visible until MnuSubscribe runs again.
        Select Case whichOne
            Case 0 ' UPNow0 - US Coin
                UPNow0.Visible = False
            Case 1 ' UBNow1 - World Coin
                UBNow1.Visible = False
            Case 2 ' UBNow2 - US Money
                UBNow2.Visible = False
        End Select
        Exit Sub
' Reached on any runtime error above. By then the record may or may not have been saved, depending
' on where the error happened.
Err_Routine:
        MsgBox("Update not successful, try again later and contact Brightwater Software if the problem persists.")
    End Sub

    ''' <summary>
    ''' Opens the embedded browser on the vendor's upgrades page. The group box fills the form, and
    ''' clicking it hides it again (see UGBBrowse_Click).
    ''' </summary>
    Private Sub UBPurchase_Click(sender As System.Object, e As System.EventArgs) Handles UBPurchase.Click
        Try
            UGBBrowse.Visible = True
            UGBBrowse.Dock = DockStyle.Fill
            gblURL = "http://www.vendor.example/Existing-Customer-Upgrades-and-Updates.html"
            WebBrowser.Visible = True
            WebBrowser.Show()
            WebBrowser.Navigate(gblURL)
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Activation runs only on demand. All parsing and checking happen in AcceptSubscriberCode.
    ''' </summary>
    Private Sub UBActivate_Click(sender As System.Object, e As System.EventArgs) Handles UBActivate.Click
        AcceptSubscriberCode()
    End Sub

    ''' <summary>
    ''' Hides the form rather than closing it, so its fields and subscription records stay in memory
    ''' if it is shown again.
    ''' </summary>
    Private Sub UPDone_Click(sender As System.Object, e As System.EventArgs) Handles UPDone.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Checks the activation code in txtActivateCode and, if it passes, replaces all subscription
    ''' records from index 3 onward. One record is written for the start year, one for the middle
    ''' year if the code is multi-year, and one for the following year if the start quarter is not
    ''' 1. MnuSubscribe is then called to refresh the window. Any exception is swallowed without a
    ''' message.
    ''' </summary>
    Private Sub AcceptSubscriberCode()
        ' Fresh arrays reset every record: components off, never-updated off and dates at the
        ' default. Bounds of 24 and 64 give 25 and 65 elements. Any component the code does not
        ' name stays False.
        SubRec.SubComponent = New System.Boolean(24) {}
        SubRec.SubComponentURL = New String(64) {}
        SubRec.SubComponentLastUpdate = New DateTime(24) {}
        SubRec.SubComponentNeverUpdated = New System.Boolean(24) {}
        SubRec2.SubComponent = New System.Boolean(24) {}
        SubRec2.SubComponentURL = New String(64) {}
        SubRec2.SubComponentLastUpdate = New DateTime(24) {}
        SubRec2.SubComponentNeverUpdated = New System.Boolean(24) {}
        SubRecTemp.SubComponent = New System.Boolean(24) {}
        SubRecTemp.SubComponentURL = New String(64) {}
        SubRecTemp.SubComponentLastUpdate = New DateTime(24) {}
        SubRecTemp.SubComponentNeverUpdated = New System.Boolean(24) {}
        SubRecMid.SubComponent = New System.Boolean(24) {}
        SubRecMid.SubComponentURL = New String(64) {}
        SubRecMid.SubComponentLastUpdate = New DateTime(24) {}
        SubRecMid.SubComponentNeverUpdated = New System.Boolean(24) {}

        Dim tempStr As String
        Dim tempStr2 As String
        Dim cardNum As String
        Dim CardType As String
        Dim CustomerNumStr As String
        Dim ComponentOneStr As String
        Dim ComponentTwoStr As String
        Dim PCCardNum As String
        Dim PMCardNum As String
        Dim ProdKeyStr As String
        Dim YearCodeStr As String
        Dim NStartYear As Long
        Dim NStartQuarter As Integer
        Dim i As Long
        Dim TotalNCardType As Long
        Dim TotalAComp As Double
        Dim TotalQComp As Long
        Dim TotalPNewSubs As Long
        Dim ValidDC As Boolean
        Dim CustNumber As Long
        Dim IsCard As Boolean
        Try

            ' Character positions in the trimmed code, counting from 1: 1 card type, 2 and 3
            ' component letters, 4–9 six hex digits, 10–13 four hex digits for the customer
            ' number, 14–19 six hex digits, 20 coin quarter plan, 21 paper quarter plan, 22
            ' start-quarter digit, 23 year character. Mid returns "" for positions past the end.
            ValidDC = False
            CardType = Mid(Trim(txtActivateCode.Text), 1, 1)
            ComponentOneStr = Mid(Trim(txtActivateCode.Text), 2, 1)
            ComponentTwoStr = Mid(Trim(txtActivateCode.Text), 3, 1)
            PCCardNum = Mid(Trim(txtActivateCode.Text), 4, 6)
            PMCardNum = Mid(Trim(txtActivateCode.Text), 14, 6)
            CustomerNumStr = Mid(Trim(txtActivateCode.Text), 10, 4)
            cardNum = Mid(Trim(txtActivateCode.Text), 20, 1)
            tempStr = Mid(Trim(txtActivateCode.Text), 21, 1)
            ' Expected to be 1 to 4. Any other value matches no branch of the quarter Select
            ' below, so no start or end quarter is set and the year weight alone goes into
            ' TotalQComp.
            NStartQuarter = Val(Format(Mid(Trim(txtActivateCode.Text), 22, 1), "General Number"))
            tempStr2 = Mid(Trim(txtActivateCode.Text), 23, 1)
            ' Year character, compared in lower case. Digits 7–9 give 2007–2009, a–f are read as
            ' hex and give 2010–2015, g through z give 2016–2035, and anything else defaults to
            ' 2016. For example, "k" or "K" gives 2020.
            Select Case LCase(tempStr2)
                Case 7, 8, 9 ' No Multi-Year Subscriptions
                    NStartYear = Val(Format(tempStr2, "General Number")) + 2000
                Case "a", "b", "c", "d", "e", "f"
                    NStartYear = 2000 + Val("&h" + tempStr2)
                Case "g"
                    NStartYear = 2016
                Case "h"
                    NStartYear = 2017
                Case "i"
                    NStartYear = 2018
                Case "j"
                    NStartYear = 2019
                Case "k"
                    NStartYear = 2020
                Case "l"
                    NStartYear = 2021
                Case "m"
                    NStartYear = 2022
                Case "n"
                    NStartYear = 2023
                Case "o"
                    NStartYear = 2024
                Case "p"
                    NStartYear = 2025
                Case "q"
                    NStartYear = 2026
                Case "r"
                    NStartYear = 2027
                Case "s"
                    NStartYear = 2028
                Case "t"
                    NStartYear = 2029
                Case "u"
                    NStartYear = 2030
                Case "v"
                    NStartYear = 2031
                Case "w"
                    NStartYear = 2032
                Case "x"
                    NStartYear = 2033
                Case "y"
                    NStartYear = 2034
                Case "z"
                    NStartYear = 2035
                Case Else
                    NStartYear = 2016
            End Select
            ' This test uses the original case. An upper-case year letter marks a multi-year code,
            ' which adds the middle-year record and pushes SubRec2 to NStartYear + 2.
            Select Case tempStr2
                Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z" ' Multiple Year subscriptions
                    ValidDC = True ' Act code good for multiple year subscriptions
                Case Else
                    ValidDC = False ' Only single-year subscriptions
            End Select
            ' TotalNCardType sums three parts into a 6-bit value: the card type gives 1, 2 or 3,
            ' the first component letter adds 4, 8 or 12, and the second adds 16, 32 or 48. For
            ' example, "u", "c", "b" gives 1 + 4 + 48 = 53. It is checked against the hex field at
            ' positions 4–9.
            TotalNCardType = 0
            ' u turns on component 0, f turns on component 1 and b turns on both. Each branch
            ' applies the same flags to all three yearly records.
            Select Case CardType
                Case "u"
                    SubRec.SubComponentNeverUpdated(0) = True
                    SubRec.SubComponent(0) = True
                    SubRec.SubComponent(1) = False
                    SubRecMid.SubComponentNeverUpdated(0) = True
                    SubRecMid.SubComponent(0) = True
                    SubRecMid.SubComponent(1) = False
                    SubRec2.SubComponentNeverUpdated(0) = True
                    SubRec2.SubComponent(0) = True
                    SubRec2.SubComponent(1) = False
                    TotalNCardType = 1
                Case "f"
                    SubRec.SubComponentNeverUpdated(1) = True
                    SubRec.SubComponent(1) = True
                    SubRec.SubComponent(0) = False
                    SubRecMid.SubComponentNeverUpdated(1) = True
                    SubRecMid.SubComponent(1) = True
                    SubRecMid.SubComponent(0) = False
                    SubRec2.SubComponentNeverUpdated(1) = True
                    SubRec2.SubComponent(1) = True
                    SubRec2.SubComponent(0) = False
                    TotalNCardType = 2
                Case "b"
                    SubRec.SubComponentNeverUpdated(0) = True
                    SubRec.SubComponent(0) = True
                    SubRec.SubComponentNeverUpdated(1) = True
                    SubRec.SubComponent(1) = True
                    SubRecMid.SubComponentNeverUpdated(0) = True
                    SubRecMid.SubComponent(0) = True
                    SubRecMid.SubComponentNeverUpdated(1) = True
                    SubRecMid.SubComponent(1) = True
                    SubRec2.SubComponentNeverUpdated(0) = True
                    SubRec2.SubComponent(0) = True
                    SubRec2.SubComponentNeverUpdated(1) = True
                    SubRec2.SubComponent(1) = True
                    TotalNCardType = 3
                Case Else
                    SubRec.SubComponent(0) = False
                    SubRec.SubComponent(1) = False
                    SubRecMid.SubComponent(0) = False
                    SubRecMid.SubComponent(1) = False
                    SubRec2.SubComponent(0) = False
                    SubRec2.SubComponent(1) = False
            End Select

            ' Component letter for slots 3 and 4: c for slot 3, e for slot 4, b for both. Any
            ' other letter turns slot 4 off and adds nothing to the sum.
            Select Case ComponentOneStr
                Case "c"
                    With SubRec
                        SubRec.SubComponentNeverUpdated(3) = True
                        SubRec.SubComponent(3) = True
                        SubRec.SubComponent(4) = False
                    End With
                    With SubRecMid
                        SubRecMid.SubComponentNeverUpdated(3) = True
                        SubRecMid.SubComponent(3) = True
                        SubRecMid.SubComponent(4) = False
                    End With
                    With SubRec2
                        SubRec2.SubComponentNeverUpdated(3) = True
                        SubRec2.SubComponent(3) = True
                        SubRec2.SubComponent(4) = False
                    End With
                    TotalNCardType = TotalNCardType + 4
                Case "e"
                    With SubRec
                        SubRec.SubComponentNeverUpdated(4) = True
                        SubRec.SubComponent(4) = True
                        SubRec.SubComponent(3) = False
                    End With
                    With SubRecMid
                        SubRecMid.SubComponentNeverUpdated(4) = True
                        SubRecMid.SubComponent(4) = True
                        SubRecMid.SubComponent(3) = False
                    End With
                    With SubRec2
                        SubRec2.SubComponentNeverUpdated(4) = True
                        SubRec2.SubComponent(4) = True
                        SubRec2.SubComponent(3) = False
                    End With
                    TotalNCardType = TotalNCardType + 8
                Case "b"
                    With SubRec
                        SubRec.SubComponentNeverUpdated(3) = True
                        SubRec.SubComponent(3) = True
                        SubRec.SubComponentNeverUpdated(4) = True
                        SubRec.SubComponent(4) = True
                    End With
                    With SubRecMid
                        SubRecMid.SubComponentNeverUpdated(3) = True
                        SubRecMid.SubComponent(3) = True
                        SubRecMid.SubComponentNeverUpdated(4) = True
                        SubRecMid.SubComponent(4) = True
                    End With
                    With SubRec2
                        SubRec2.SubComponentNeverUpdated(3) = True
                        SubRec2.SubComponent(3) = True
                        SubRec2.SubComponentNeverUpdated(4) = True
                        SubRec2.SubComponent(4) = True
                    End With
                    TotalNCardType = TotalNCardType + 12
                Case Else
                    SubRec.SubComponent(4) = False
                    SubRecMid.SubComponent(4) = False
                    SubRec2.SubComponent(4) = False
            End Select

            ' Component letter for slots 5 and 6: u for slot 5, f for slot 6, b for both. Slot 5
            ' is the one the US Money "now" button uses.
            Select Case ComponentTwoStr
                Case "u"
                    With SubRec
                        SubRec.SubComponentNeverUpdated(5) = True
                        SubRec.SubComponent(5) = True
                        SubRec.SubComponent(6) = False
                    End With
                    With SubRecMid
                        SubRecMid.SubComponentNeverUpdated(5) = True
                        SubRecMid.SubComponent(5) = True
                        SubRecMid.SubComponent(6) = False
                    End With
                    With SubRec2
                        SubRec2.SubComponentNeverUpdated(5) = True
                        SubRec2.SubComponent(5) = True
                        SubRec2.SubComponent(6) = False
                    End With
                    TotalNCardType = TotalNCardType + 16
                Case "f"
                    With SubRec
                        SubRec.SubComponentNeverUpdated(6) = True
                        SubRec.SubComponent(6) = True
                        SubRec.SubComponent(5) = False
                    End With
                    With SubRecMid
                        SubRecMid.SubComponentNeverUpdated(6) = True
                        SubRecMid.SubComponent(6) = True
                        SubRecMid.SubComponent(5) = False
                    End With
                    With SubRec2
                        SubRec2.SubComponentNeverUpdated(6) = True
                        SubRec2.SubComponent(6) = True
                        SubRec2.SubComponent(5) = False
                    End With
                    TotalNCardType = TotalNCardType + 32
                Case "b"
                    With SubRec
                        SubRec.SubComponentNeverUpdated(5) = True
                        SubRec.SubComponent(5) = True
                        SubRec.SubComponentNeverUpdated(6) = True
                        SubRec.SubComponent(6) = True
                    End With
                    With SubRecMid
                        SubRecMid.SubComponentNeverUpdated(5) = True
                        SubRecMid.SubComponent(5) = True
                        SubRecMid.SubComponentNeverUpdated(6) = True
                        SubRecMid.SubComponent(6) = True
                    End With
                    With SubRec2
                        SubRec2.SubComponentNeverUpdated(5) = True
                        SubRec2.SubComponent(5) = True
                        SubRec2.SubComponentNeverUpdated(6) = True
                        SubRec2.SubComponent(6) = True
                    End With
                    TotalNCardType = TotalNCardType + 48
                Case Else
                    SubRec.SubComponent(5) = False
                    SubRec.SubComponent(6) = False
                    SubRecMid.SubComponent(5) = False
                    SubRecMid.SubComponent(6) = False
                    SubRec2.SubComponent(5) = False
                    SubRec2.SubComponent(6) = False
            End Select

            ' Slot 4 is forced off in the start-year and following-year records whatever the code
            ' says, though its letter still counts in TotalNCardType. SubRecMid keeps the value
            ' set above.
            SubRec.SubComponent(4) = False
            SubRec2.SubComponent(4) = False

            ' Each hex character is weighted by its position. For example, "00012F" gives 1×256 +
            ' 2×16 + 15 = 303. Val on "&H" plus one character reads that character as one hex
            ' digit.
            TotalPNewSubs = 0
            TotalPNewSubs = TotalPNewSubs + Val("&H" + Mid(PCCardNum, 6, 1))
            TotalPNewSubs = TotalPNewSubs + Val("&H" + Mid(PCCardNum, 5, 1)) * 16
            TotalPNewSubs = TotalPNewSubs + Val("&H" + Mid(PCCardNum, 4, 1)) * 256
            TotalPNewSubs = TotalPNewSubs + Val("&H" + Mid(PCCardNum, 3, 1)) * 4096
            TotalPNewSubs = TotalPNewSubs + Val("&H" + Mid(PCCardNum, 2, 1)) * 65536
            TotalPNewSubs = TotalPNewSubs + Val("&H" + Mid(PCCardNum, 1, 1)) * 1048576
            TotalAComp = 0
            TotalAComp = TotalAComp + Val("&H" + Mid(PMCardNum, 6, 1))
            TotalAComp = TotalAComp + Val("&H" + Mid(PMCardNum, 5, 1)) * 16
            TotalAComp = TotalAComp + Val("&H" + Mid(PMCardNum, 4, 1)) * 256
            TotalAComp = TotalAComp + Val("&H" + Mid(PMCardNum, 3, 1)) * 4096
            TotalAComp = TotalAComp + Val("&H" + Mid(PMCardNum, 2, 1)) * 65536
            TotalAComp = TotalAComp + Val("&H" + Mid(PMCardNum, 1, 1)) * 1048576
            ' Four hex characters, so the customer number is between 0 and 65535. For example,
            ' "012C" gives 1×256 + 2×16 + 12 = 300.
            CustNumber = 0
            CustNumber = CustNumber + Val("&H" + Mid(CustomerNumStr, 4, 1))
            CustNumber = CustNumber + Val("&H" + Mid(CustomerNumStr, 3, 1)) * 16
            CustNumber = CustNumber + Val("&H" + Mid(CustomerNumStr, 2, 1)) * 256
            CustNumber = CustNumber + Val("&H" + Mid(CustomerNumStr, 1, 1)) * 4096
            ' Creates the key file only when it is missing. This happens before the validation
            ' check further down, so the file is written even if the code is then rejected.
            If Not File.Exists(MainDir & "Prodkey.txt") Then
                Dim fs As FileIO.FileSystem
                fs = New FileIO.FileSystem()
                Try


                    ' Uses the code's customer number when no usable key number was read (-1 or
                    ' 0). Otherwise it keeps the number already known. Format "00000" pads to five
                    ' digits, so 300 becomes "00300".
                    If gblCustID <= 0 Then
                        ProdKeyStr = "pv-umnrz-zz-0" + Format(CustNumber, "00000") + "-0745678"
                    Else
                        ProdKeyStr = "pv-umnrz-zz-0" + Format(gblCustID, "00000") + "-0745678"
                    End If
                    ' The fixed prefix is 13 characters long, so the five padded digits fill
                    ' characters 14–18. That is exactly where Updates_Load reads the number back.
                    ' The first write replaces the file and the second appends "AutoUser" with no
                    ' separator.
                    FileIO.FileSystem.WriteAllText((MainDir + "Prodkey.txt"), ProdKeyStr, False)

                    ProdKeyStr = "AutoUser"
                    FileIO.FileSystem.WriteAllText((MainDir + "Prodkey.txt"), ProdKeyStr, True)
                    ' A 0 from an unreadable key file is replaced by the code's number so the
                    ' check below can pass. A -1 is left as it is.
                    If gblCustID = 0 Then gblCustID = CustNumber
                Catch ex As Exception

                End Try
            End If

            ' Year numbers of the records. For a single-year code, SubRec2 is the next year and
            ' SubRecMid gets 0, which marks it as unused. For a multi-year code, SubRecMid takes
            ' the next year and SubRec2 the one after.
            SubRec.SubThisYear = NStartYear
            If ValidDC Then ' If multi-year subscription
                SubRec2.SubThisYear = NStartYear + 2
                SubRecMid.SubThisYear = NStartYear + 1
            Else
                SubRec2.SubThisYear = NStartYear + 1
                SubRecMid.SubThisYear = 0
            End If
            ' TotalQComp encodes the start quarter (0, 16, 32 or 48), the coin plan (1, 2 or 3),
            ' the paper plan (4, 8 or 12) and the year weight added after the Select. It is
            ' checked against the hex field at positions 14–19.
            TotalQComp = 0
            Select Case NStartQuarter
                ' Starting in quarter 1, the start-year record covers quarters 1–4. SubRec2 gets
                ' end quarter 0 and is not saved later, so its component flags are left unset.
                Case 1
                    SubRec.SubStartQuarter = 1
                    SubRec2.SubStartQuarter = 1
                    SubRec.SubEndQUarter = 4
                    SubRec2.SubEndQUarter = 0
                    SubRecMid.SubStartQuarter = 1
                    SubRecMid.SubEndQUarter = 4
                    ' Coin quarter plan, using components 8–11 for quarters 1–4. "a" turns on only
                    ' the start quarter, "s" every other quarter from the start, and "q" every
                    ' quarter. SubRecMid, when used, holds the matching full year.
                    Select Case cardNum
                        Case "a"
                            SubRec.SubComponent(8) = True
                            SubRec.SubComponentNeverUpdated(8) = True
                            SubRec.SubComponent(9) = False : SubRec.SubComponent(10) = False : SubRec.SubComponent(11) = False
                            SubRecMid.SubComponent(8) = True
                            SubRecMid.SubComponentNeverUpdated(8) = True
                            SubRecMid.SubComponent(9) = False : SubRecMid.SubComponent(10) = False : SubRecMid.SubComponent(11) = False
                            TotalQComp = TotalQComp + 1
                        ' Every other quarter starting from quarter 1 gives quarters 1 and 3,
                        ' which are components 8 and 10.
                        Case "s"
                            SubRec.SubComponent(8) = True
                            SubRec.SubComponentNeverUpdated(8) = True
                            SubRec.SubComponent(9) = False : SubRec.SubComponent(10) = True
                            SubRec.SubComponentNeverUpdated(10) = True
                            SubRec.SubComponent(11) = False
                            SubRecMid.SubComponent(8) = True
                            SubRecMid.SubComponentNeverUpdated(8) = True
                            SubRecMid.SubComponent(9) = False : SubRecMid.SubComponent(10) = True
                            SubRecMid.SubComponentNeverUpdated(10) = True
                            SubRecMid.SubComponent(11) = False
                            TotalQComp = TotalQComp + 2
                        ' All four quarters in both the start-year and middle-year records.
                        Case "q"
                            SubRec.SubComponent(8) = True
                            SubRec.SubComponentNeverUpdated(8) = True
                            SubRec.SubComponent(9) = True
                            SubRec.SubComponentNeverUpdated(9) = True
                            SubRec.SubComponent(10) = True
                            SubRec.SubComponentNeverUpdated(10) = True
                            SubRec.SubComponent(11) = True
                            SubRec.SubComponentNeverUpdated(11) = True
                            SubRecMid.SubComponent(8) = True
                            SubRecMid.SubComponentNeverUpdated(8) = True
                            SubRecMid.SubComponent(9) = True
                            SubRecMid.SubComponentNeverUpdated(9) = True
                            SubRecMid.SubComponent(10) = True
                            SubRecMid.SubComponentNeverUpdated(10) = True
                            SubRecMid.SubComponent(11) = True
                            SubRecMid.SubComponentNeverUpdated(11) = True
                            TotalQComp = TotalQComp + 3
                        ' An unknown plan letter turns off every coin quarter and adds nothing to
                        ' TotalQComp.
                        Case Else
                            SubRec.SubComponent(8) = False
                            SubRec.SubComponent(9) = False
                            SubRec.SubComponent(10) = False
                            SubRec.SubComponent(11) = False
                            SubRecMid.SubComponent(8) = False
                            SubRecMid.SubComponent(9) = False
                            SubRecMid.SubComponent(10) = False
                            SubRecMid.SubComponent(11) = False
                    End Select
                    ' Paper quarter plan, using components 12–15. It follows the same rules as the
                    ' coin plan, with weights 4, 8 and 12.
                    Select Case tempStr
                        Case "a"
                            SubRec.SubComponent(12) = True
                            SubRec.SubComponentNeverUpdated(12) = True
                            SubRec.SubComponent(13) = False : SubRec.SubComponent(14) = False : SubRec.SubComponent(15) = False
                            SubRecMid.SubComponent(12) = True
                            SubRecMid.SubComponentNeverUpdated(12) = True
                            SubRecMid.SubComponent(13) = False : SubRecMid.SubComponent(14) = False : SubRecMid.SubComponent(15) = False
                            TotalQComp = TotalQComp + 4
                        Case "s"
                            SubRec.SubComponent(12) = True
                            SubRec.SubComponentNeverUpdated(12) = True
                            SubRec.SubComponent(13) = False : SubRec.SubComponent(14) = True
                            SubRec.SubComponentNeverUpdated(14) = True
                            SubRec.SubComponent(15) = False
                            SubRecMid.SubComponent(12) = True
                            SubRecMid.SubComponentNeverUpdated(12) = True
                            SubRecMid.SubComponent(13) = False : SubRecMid.SubComponent(14) = True
                            SubRecMid.SubComponentNeverUpdated(14) = True
                            SubRecMid.SubComponent(15) = False
                            TotalQComp = TotalQComp + 8
                        Case "q"
                            SubRec.SubComponent(12) = True
                            SubRec.SubComponentNeverUpdated(12) = True
                            SubRec.SubComponent(13) = True
                            SubRec.SubComponentNeverUpdated(13) = True
                            SubRec.SubComponent(14) = True
                            SubRec.SubComponentNeverUpdated(14) = True
                            SubRec.SubComponent(15) = True
                            SubRec.SubComponentNeverUpdated(15) = True
                            SubRecMid.SubComponent(12) = True
                            SubRecMid.SubComponentNeverUpdated(12) = True
                            SubRecMid.SubComponent(13) = True
                            SubRecMid.SubComponentNeverUpdated(13) = True
                            SubRecMid.SubComponent(14) = True
                            SubRecMid.SubComponentNeverUpdated(14) = True
                            SubRecMid.SubComponent(15) = True
                            SubRecMid.SubComponentNeverUpdated(15) = True
                            TotalQComp = TotalQComp + 12
                        Case Else
                            SubRec.SubComponent(12) = False
                            SubRec.SubComponent(13) = False
                            SubRec.SubComponent(14) = False
                            SubRec.SubComponent(15) = False
                            SubRecMid.SubComponent(12) = False
                            SubRecMid.SubComponent(13) = False
                            SubRecMid.SubComponent(14) = False
                            SubRecMid.SubComponent(15) = False
                    End Select
                ' Starting in quarter 2, the start year covers quarters 2–4 and SubRec2 covers
                ' quarter 1 of the next year. That fills four quarters in total.
                Case 2 ' Second quarter
                    SubRec.SubStartQuarter = 2
                    SubRec2.SubStartQuarter = 1
                    SubRec.SubEndQUarter = 4
                    SubRec2.SubEndQUarter = 1
                    SubRecMid.SubStartQuarter = 1
                    SubRecMid.SubEndQUarter = 4
                    TotalQComp = TotalQComp + 16
                    Select Case cardNum
                        Case "a"
                            SubRec.SubComponent(8) = False
                            SubRec.SubComponent(9) = True
                            SubRec.SubComponentNeverUpdated(9) = True
                            SubRec.SubComponent(10) = False : SubRec.SubComponent(11) = False
                            SubRecMid.SubComponent(8) = False
                            SubRecMid.SubComponent(9) = True
                            SubRecMid.SubComponentNeverUpdated(9) = True
                            SubRecMid.SubComponent(10) = False : SubRecMid.SubComponent(11) = False
                            SubRec2.SubComponent(8) = False
                            SubRec2.SubComponent(9) = False
                            SubRec2.SubComponent(10) = False
                            SubRec2.SubComponent(11) = False
                            TotalQComp = TotalQComp + 1
                        Case "s"
                            SubRec.SubComponent(8) = False
                            SubRec.SubComponent(9) = True
                            SubRec.SubComponentNeverUpdated(9) = True
                            SubRec.SubComponent(10) = False : SubRec.SubComponent(11) = True
                            SubRec.SubComponentNeverUpdated(11) = True
                            SubRecMid.SubComponent(8) = False
                            SubRecMid.SubComponent(9) = True
                            SubRecMid.SubComponentNeverUpdated(9) = True
                            SubRecMid.SubComponent(10) = False : SubRecMid.SubComponent(11) = True
                            SubRecMid.SubComponentNeverUpdated(11) = True
                            SubRec2.SubComponent(8) = False
                            SubRec2.SubComponent(9) = False
                            SubRec2.SubComponent(10) = False
                            SubRec2.SubComponent(11) = False
                            TotalQComp = TotalQComp + 2
                        ' Quarters 2–4 this year, all four in the middle year, and quarter 1 in
                        ' SubRec2. Slot 8 is switched off and marked as updated in the start-year
                        ' record because that quarter has already passed.
                        Case "q"
                            SubRec.SubComponent(8) = False
                            SubRec.SubComponentNeverUpdated(8) = False
                            SubRec.SubComponent(9) = True
                            SubRec.SubComponentNeverUpdated(9) = True
                            SubRec.SubComponent(10) = True
                            SubRec.SubComponentNeverUpdated(10) = True
                            SubRec.SubComponent(11) = True
                            SubRec.SubComponentNeverUpdated(11) = True
                            SubRecMid.SubComponent(8) = True
                            SubRecMid.SubComponentNeverUpdated(8) = True
                            SubRecMid.SubComponent(9) = True
                            SubRecMid.SubComponentNeverUpdated(9) = True
                            SubRecMid.SubComponent(10) = True
                            SubRecMid.SubComponentNeverUpdated(10) = True
                            SubRecMid.SubComponent(11) = True
                            SubRecMid.SubComponentNeverUpdated(11) = True
                            SubRec2.SubComponent(8) = True
                            SubRec2.SubComponentNeverUpdated(8) = True
                            SubRec2.SubComponent(9) = False
                            SubRec2.SubComponent(10) = False
                            SubRec2.SubComponent(11) = False
                            TotalQComp = TotalQComp + 3
                        Case Else
                            SubRec.SubComponent(8) = False
                            SubRec.SubComponent(9) = False
                            SubRec.SubComponent(10) = False
                            SubRec.SubComponent(11) = False
                            SubRecMid.SubComponent(8) = False
                            SubRecMid.SubComponent(9) = False
                            SubRecMid.SubComponent(10) = False
                            SubRecMid.SubComponent(11) = False
                            SubRec2.SubComponent(8) = False
                            SubRec2.SubComponent(9) = False
                            SubRec2.SubComponent(10) = False
                            SubRec2.SubComponent(11) = False
                    End Select
                    Select Case tempStr
                        Case "a"
                            SubRec.SubComponent(12) = False
                            SubRec.SubComponent(13) = True
                            SubRec.SubComponentNeverUpdated(13) = True
                            SubRec.SubComponent(14) = False : SubRec.SubComponent(15) = False
                            SubRecMid.SubComponent(12) = False
                            SubRecMid.SubComponent(13) = True
                            SubRecMid.SubComponentNeverUpdated(13) = True
                            SubRecMid.SubComponent(14) = False : SubRecMid.SubComponent(15) = False
                            SubRec2.SubComponent(12) = False
                            SubRec2.SubComponent(13) = False
                            SubRec2.SubComponent(14) = False
                            SubRec2.SubComponent(15) = False
                            TotalQComp = TotalQComp + 4
                        Case "s"
                            SubRec.SubComponent(12) = False
                            SubRec.SubComponent(13) = True
                            SubRec.SubComponentNeverUpdated(13) = True
                            SubRec.SubComponent(14) = False : SubRec.SubComponent(15) = True
                            SubRec.SubComponentNeverUpdated(15) = True
                            SubRecMid.SubComponent(12) = False
                            SubRecMid.SubComponent(13) = True
                            SubRecMid.SubComponentNeverUpdated(13) = True
                            SubRecMid.SubComponent(14) = False : SubRecMid.SubComponent(15) = True
                            SubRecMid.SubComponentNeverUpdated(15) = True
                            SubRec2.SubComponent(12) = False
                            SubRec2.SubComponent(13) = False
                            SubRec2.SubComponent(14) = False
                            SubRec2.SubComponent(15) = False
                            TotalQComp = TotalQComp + 8
                        Case "q"
                            SubRec.SubComponent(12) = False
                            SubRec.SubComponentNeverUpdated(12) = False
                            SubRec.SubComponent(13) = True
                            SubRec.SubComponentNeverUpdated(13) = True
                            SubRec.SubComponent(14) = True
                            SubRec.SubComponentNeverUpdated(14) = True
                            SubRec.SubComponent(15) = True
                            SubRec.SubComponentNeverUpdated(15) = True
                            SubRecMid.SubComponent(12) = True
                            SubRecMid.SubComponentNeverUpdated(12) = True
                            SubRecMid.SubComponent(13) = True
                            SubRecMid.SubComponentNeverUpdated(13) = True
                            SubRecMid.SubComponent(14) = True
                            SubRecMid.SubComponentNeverUpdated(14) = True
                            SubRecMid.SubComponent(15) = True
                            SubRecMid.SubComponentNeverUpdated(15) = True
                            SubRec2.SubComponent(12) = True
                            SubRec2.SubComponentNeverUpdated(12) = True
                            SubRec2.SubComponent(13) = False
                            SubRec2.SubComponent(14) = False
                            SubRec2.SubComponent(15) = False
                            TotalQComp = TotalQComp + 12
                        Case Else
                            SubRec.SubComponent(12) = False
                            SubRec.SubComponent(13) = False
                            SubRec.SubComponent(14) = False
                            SubRec.SubComponent(15) = False
                            SubRecMid.SubComponent(12) = False
                            SubRecMid.SubComponent(13) = False
                            SubRecMid.SubComponent(14) = False
                            SubRecMid.SubComponent(15) = False
                            SubRec2.SubComponent(12) = False
                            SubRec2.SubComponent(13) = False
                            SubRec2.SubComponent(14) = False
                            SubRec2.SubComponent(15) = False
                    End Select
                ' Starting in quarter 3, the start year covers quarters 3–4 and SubRec2 covers
                ' quarters 1–2 of the next year.
                Case 3 ' 3rd Quarter
                    TotalQComp = TotalQComp + 32
                    SubRec.SubStartQuarter = 3
                    SubRec2.SubStartQuarter = 1
                    SubRec.SubEndQUarter = 4
                    SubRec2.SubEndQUarter = 2
                    SubRecMid.SubStartQuarter = 1
                    SubRecMid.SubEndQUarter = 4
                    Select Case cardNum
                        Case "a"
                            SubRec.SubComponent(8) = False
                            SubRec.SubComponent(9) = False
                            SubRec.SubComponent(10) = True
                            SubRec.SubComponentNeverUpdated(10) = True
                            SubRec.SubComponent(11) = False
                            SubRecMid.SubComponent(8) = False
                            SubRecMid.SubComponent(9) = False
                            SubRecMid.SubComponent(10) = True
                            SubRecMid.SubComponentNeverUpdated(10) = True
                            SubRecMid.SubComponent(11) = False
                            SubRec2.SubComponent(8) = False
                            SubRec2.SubComponent(9) = False
                            SubRec2.SubComponent(10) = False
                            SubRec2.SubComponent(11) = False
                            TotalQComp = TotalQComp + 1
                        ' Every other quarter carries into the next year. Quarter 3 falls in the
                        ' start year, quarter 1 of the next year goes to SubRec2, and the middle
                        ' year gets quarters 1 and 3.
                        Case "s"
                            SubRec.SubComponent(8) = False
                            SubRec.SubComponent(9) = False
                            SubRec.SubComponent(10) = True
                            SubRec.SubComponentNeverUpdated(10) = True
                            SubRec.SubComponent(11) = False
                            SubRecMid.SubComponent(8) = True
                            SubRecMid.SubComponent(9) = False
                            SubRecMid.SubComponent(10) = True
                            SubRecMid.SubComponentNeverUpdated(10) = True
                            SubRecMid.SubComponentNeverUpdated(8) = True
                            SubRecMid.SubComponent(11) = False
                            SubRec2.SubComponentNeverUpdated(8) = True
                            SubRec2.SubComponent(8) = True
                            SubRec2.SubComponent(9) = False
                            SubRec2.SubComponent(10) = False
                            SubRec2.SubComponent(11) = False
                            TotalQComp = TotalQComp + 2
                        Case "q"
                            SubRec.SubComponent(8) = False
                            SubRec.SubComponent(9) = False
                            SubRec.SubComponent(10) = True
                            SubRec.SubComponentNeverUpdated(10) = True
                            SubRec.SubComponent(11) = True
                            SubRec.SubComponentNeverUpdated(11) = True
                            SubRecMid.SubComponent(10) = True
                            SubRecMid.SubComponentNeverUpdated(10) = True
                            SubRecMid.SubComponent(11) = True
                            SubRecMid.SubComponentNeverUpdated(11) = True
                            SubRecMid.SubComponent(8) = True
                            SubRecMid.SubComponentNeverUpdated(8) = True
                            SubRecMid.SubComponent(9) = True
                            SubRecMid.SubComponentNeverUpdated(9) = True
                            SubRec2.SubComponent(8) = True
                            SubRec2.SubComponentNeverUpdated(8) = True
                            SubRec2.SubComponent(9) = True
                            SubRec2.SubComponentNeverUpdated(9) = True
                            SubRec2.SubComponent(10) = False
                            SubRec2.SubComponent(11) = False
                            TotalQComp = TotalQComp + 3
                        Case Else
                            SubRec.SubComponent(8) = False
                            SubRec.SubComponent(9) = False
                            SubRec.SubComponent(10) = False
                            SubRec.SubComponent(11) = False
                            SubRecMid.SubComponent(8) = False
                            SubRecMid.SubComponent(9) = False
                            SubRecMid.SubComponent(10) = False
                            SubRecMid.SubComponent(11) = False
                            SubRec2.SubComponent(8) = False
                            SubRec2.SubComponent(9) = False
                            SubRec2.SubComponent(10) = False
                            SubRec2.SubComponent(11) = False
                    End Select
                    Select Case tempStr
                        Case "a"
                            SubRec.SubComponent(12) = False
                            SubRec.SubComponent(13) = False
                            SubRec.SubComponent(14) = True
                            SubRec.SubComponentNeverUpdated(14) = True
                            SubRec.SubComponent(15) = False
                            SubRecMid.SubComponent(12) = False
                            SubRecMid.SubComponent(13) = False
                            SubRecMid.SubComponent(14) = True
                            SubRecMid.SubComponentNeverUpdated(14) = True
                            SubRecMid.SubComponent(15) = False
                            SubRec2.SubComponent(12) = False
                            SubRec2.SubComponent(13) = False
                            SubRec2.SubComponent(14) = False
                            SubRec2.SubComponent(15) = False
                            TotalQComp = TotalQComp + 4
                        Case "s"
                            SubRec.SubComponent(12) = False
                            SubRec.SubComponent(14) = True
                            SubRec.SubComponentNeverUpdated(14) = True
                            SubRec.SubComponent(13) = False : SubRec.SubComponent(15) = False
                            SubRecMid.SubComponent(14) = True
                            SubRecMid.SubComponentNeverUpdated(14) = True
                            SubRecMid.SubComponent(13) = False : SubRecMid.SubComponent(15) = False
                            SubRecMid.SubComponentNeverUpdated(12) = True
                            SubRecMid.SubComponent(12) = True
                            SubRec2.SubComponentNeverUpdated(12) = True
                            SubRec2.SubComponent(12) = True
                            SubRec2.SubComponent(13) = False : SubRec2.SubComponent(14) = False : SubRec2.SubComponent(15) = False
                            TotalQComp = TotalQComp + 8
                        Case "q"
                            SubRec.SubComponent(12) = False
                            SubRec.SubComponent(13) = False
                            SubRec.SubComponent(14) = True
                            SubRec.SubComponentNeverUpdated(14) = True
                            SubRec.SubComponent(15) = True
                            SubRec.SubComponentNeverUpdated(15) = True
                            SubRecMid.SubComponent(14) = True
                            SubRecMid.SubComponentNeverUpdated(14) = True
                            SubRecMid.SubComponent(15) = True
                            SubRecMid.SubComponentNeverUpdated(15) = True
                            SubRecMid.SubComponent(12) = True
                            SubRecMid.SubComponentNeverUpdated(12) = True
                            SubRecMid.SubComponent(13) = True
                            SubRecMid.SubComponentNeverUpdated(13) = True
                            SubRec2.SubComponent(12) = True
                            SubRec2.SubComponentNeverUpdated(12) = True
                            SubRec2.SubComponent(13) = True
                            SubRec2.SubComponentNeverUpdated(13) = True
                            SubRec2.SubComponent(14) = False
                            SubRec2.SubComponent(15) = False
                            TotalQComp = TotalQComp + 12
                        Case Else
                            SubRec.SubComponent(12) = False
                            SubRec.SubComponent(13) = False
                            SubRec.SubComponent(14) = False
                            SubRec.SubComponent(15) = False
                            SubRecMid.SubComponent(12) = False
                            SubRecMid.SubComponent(13) = False
                            SubRecMid.SubComponent(14) = False
                            SubRecMid.SubComponent(15) = False
                            SubRec2.SubComponent(12) = False
                            SubRec2.SubComponent(13) = False
                            SubRec2.SubComponent(14) = False
                            SubRec2.SubComponent(15) = False
                    End Select
                    ' 4th Quarter
                Case 4
                    ' Starting in quarter 4, the start year holds only quarter 4 and SubRec2
                    ' covers quarters 1–3 of the next year.
                    With SubRec
                        SubRec.SubStartQuarter = 4
                        SubRec2.SubStartQuarter = 1
                        SubRec.SubEndQUarter = 4
                        SubRec2.SubEndQUarter = 3
                        TotalQComp = TotalQComp + 48
                        SubRecMid.SubStartQuarter = 1
                        SubRecMid.SubEndQUarter = 4

                        Select Case cardNum
                            Case "a"
                                SubRec.SubComponent(8) = False
                                SubRec.SubComponent(9) = False
                                SubRec.SubComponentNeverUpdated(11) = True
                                SubRec.SubComponent(10) = False : SubRec.SubComponent(11) = True
                                SubRecMid.SubComponent(8) = False
                                SubRecMid.SubComponent(9) = False
                                SubRecMid.SubComponentNeverUpdated(11) = True
                                SubRecMid.SubComponent(10) = False : SubRecMid.SubComponent(11) = True
                                SubRec2.SubComponent(8) = False
                                SubRec2.SubComponent(9) = False
                                SubRec2.SubComponent(10) = False
                                SubRec2.SubComponent(11) = False
                                TotalQComp = TotalQComp + 1
                            ' Every other quarter from quarter 4 gives quarter 2 of the next year,
                            ' so SubRec2 gets component 9 and the middle year gets components 9
                            ' and 11.
                            Case "s"
                                SubRec.SubComponent(8) = False
                                SubRec.SubComponent(9) = False
                                SubRec.SubComponentNeverUpdated(11) = True
                                SubRec.SubComponent(10) = False : SubRec.SubComponent(11) = True
                                SubRecMid.SubComponentNeverUpdated(11) = True
                                SubRecMid.SubComponent(10) = False : SubRecMid.SubComponent(11) = True
                                SubRecMid.SubComponentNeverUpdated(9) = True
                                SubRecMid.SubComponent(8) = False : SubRecMid.SubComponent(9) = True
                                SubRec2.SubComponentNeverUpdated(9) = True
                                SubRec2.SubComponent(8) = False : SubRec2.SubComponent(9) = True
                                SubRec2.SubComponent(10) = False : SubRec2.SubComponent(11) = False
                                TotalQComp = TotalQComp + 2
                            ' Quarter 4 in the start year, quarters 1–3 in SubRec2, and all four
                            ' quarters in the middle year.
                            Case "q"
                                SubRec.SubComponent(8) = False
                                SubRec.SubComponent(9) = False
                                SubRec.SubComponent(10) = False
                                SubRec.SubComponent(11) = True
                                SubRec.SubComponentNeverUpdated(11) = True
                                SubRecMid.SubComponent(11) = True
                                SubRecMid.SubComponentNeverUpdated(11) = True
                                SubRecMid.SubComponent(8) = True
                                SubRecMid.SubComponentNeverUpdated(8) = True
                                SubRecMid.SubComponent(9) = True
                                SubRecMid.SubComponentNeverUpdated(9) = True
                                SubRecMid.SubComponent(10) = True
                                SubRecMid.SubComponentNeverUpdated(10) = True
                                SubRec2.SubComponent(8) = True
                                SubRec2.SubComponentNeverUpdated(8) = True
                                SubRec2.SubComponent(9) = True
                                SubRec2.SubComponentNeverUpdated(9) = True
                                SubRec2.SubComponent(10) = True
                                SubRec2.SubComponentNeverUpdated(10) = True
                                SubRec2.SubComponent(11) = False
                                TotalQComp = TotalQComp + 3
                            Case Else
                                SubRec.SubComponent(8) = False
                                SubRec.SubComponent(9) = False
                                SubRec.SubComponent(10) = False
                                SubRec.SubComponent(11) = False
                                SubRecMid.SubComponent(8) = False
                                SubRecMid.SubComponent(9) = False
                                SubRecMid.SubComponent(10) = False
                                SubRecMid.SubComponent(11) = False
                                SubRec2.SubComponent(8) = False
                                SubRec2.SubComponent(9) = False
                                SubRec2.SubComponent(10) = False
                                SubRec2.SubComponent(11) = False
                        End Select
                        Select Case tempStr
                            Case "a"
                                SubRec.SubComponent(12) = False
                                SubRec.SubComponent(15) = True
                                SubRec.SubComponentNeverUpdated(15) = True
                                SubRec.SubComponent(14) = False : SubRec.SubComponent(13) = False
                                SubRecMid.SubComponent(12) = False
                                SubRecMid.SubComponent(15) = True
                                SubRecMid.SubComponentNeverUpdated(15) = True
                                SubRecMid.SubComponent(14) = False : SubRecMid.SubComponent(13) = False
                                SubRec2.SubComponent(12) = False
                                SubRec2.SubComponent(13) = False
                                SubRec2.SubComponent(14) = False
                                SubRec2.SubComponent(15) = False
                                TotalQComp = TotalQComp + 4
                            Case "s"
                                SubRec.SubComponent(12) = False
                                SubRec.SubComponent(13) = False
                                SubRec.SubComponent(14) = False
                                SubRec.SubComponent(15) = True
                                SubRec.SubComponentNeverUpdated(15) = True
                                SubRecMid.SubComponent(15) = True
                                SubRecMid.SubComponentNeverUpdated(15) = True
                                SubRecMid.SubComponent(12) = False
                                SubRecMid.SubComponent(13) = True
                                SubRecMid.SubComponentNeverUpdated(13) = True
                                SubRecMid.SubComponent(14) = False
                                SubRec2.SubComponent(12) = False
                                SubRec2.SubComponent(13) = True
                                SubRec2.SubComponentNeverUpdated(13) = True
                                SubRec2.SubComponent(14) = False
                                SubRec2.SubComponent(15) = False
                                TotalQComp = TotalQComp + 8
                            Case "q"
                                SubRec.SubComponent(12) = False
                                SubRec.SubComponent(13) = False
                                SubRec.SubComponent(14) = False
                                SubRec.SubComponentNeverUpdated(15) = True
                                SubRec.SubComponent(15) = True
                                SubRecMid.SubComponentNeverUpdated(15) = True
                                SubRecMid.SubComponent(15) = True
                                SubRecMid.SubComponent(12) = True
                                SubRecMid.SubComponentNeverUpdated(12) = True
                                SubRecMid.SubComponent(13) = True
                                SubRecMid.SubComponentNeverUpdated(13) = True
                                SubRecMid.SubComponent(14) = True
                                SubRecMid.SubComponentNeverUpdated(14) = True
                                SubRec2.SubComponent(12) = True
                                SubRec2.SubComponentNeverUpdated(12) = True
                                SubRec2.SubComponent(13) = True
                                SubRec2.SubComponentNeverUpdated(13) = True
                                SubRec2.SubComponent(14) = True
                                SubRec2.SubComponentNeverUpdated(14) = True
                                SubRec2.SubComponent(15) = False
                                TotalQComp = TotalQComp + 12
                            Case Else
                                SubRec.SubComponent(12) = False
                                SubRec.SubComponent(13) = False
                                SubRec.SubComponent(14) = False
                                SubRec.SubComponent(15) = False
                                SubRecMid.SubComponent(12) = False
                                SubRecMid.SubComponent(13) = False
                                SubRecMid.SubComponent(14) = False
                                SubRecMid.SubComponent(15) = False
                                SubRec2.SubComponent(12) = False
                                SubRec2.SubComponent(13) = False
                                SubRec2.SubComponent(14) = False
                                SubRec2.SubComponent(15) = False
                        End Select
                    End With
            End Select
            ' Each year after 2007 adds 64, above the 6 bits used by the quarter and plan parts.
            ' For example, quarter 2 with plans "s" and "a" in 2020 gives 16 + 2 + 4 + 13×64 =
            ' 854.
            TotalQComp = TotalQComp + ((NStartYear - 2007) * 64)
            ' All three conditions must hold for the code to be accepted. The first hex field must
            ' equal TotalNCardType times the customer number, the second must equal TotalQComp
            ' times the customer number, and the customer number must match gblCustID. If any
            ' fails, nothing is written to the store.
            If (TotalNCardType * CustNumber <> TotalPNewSubs) Or (TotalQComp * CustNumber <> TotalAComp) Or (CustNumber <> gblCustID) Then
                MsgBox("Invalid activation code - check and correct, contact Brightwater Software Corp if you need assistance!")
                Exit Sub
            End If
            IsCard = False
            ' Reopens the store set up by MnuSubscribe. Records are deleted from the last one down
            ' to index 3, so earlier deletions do not shift the indexes still to be removed.
            ' Records 0–2 are kept.
            subDB.DB_SubscriptionDBInit()
            For i = subDB.DBInfo.DBNumRecords - 1 To 3 Step -1
                subDB.DeleteRec(i)
            Next i
            ' Base address that UpdateNowProcess puts before every file name. The same base is
            ' given to each saved record.
            SubRec.SubURL = "http:\\www.vendor.example\ARSUB\"
            YearCodeStr = ""
            ' Year folder code, using the same digit rule as UpdateNowProcess. For 2024 it gives
            ' "4542", so the folder becomes "CQY4542USAR\".
            tempStr2 = Format(NStartYear, "0000")
            YearCodeStr = Format(Val(Mid(tempStr2, 2, 1) + 4), "0")
            YearCodeStr = YearCodeStr + Format(Val(Mid(tempStr2, 3, 1) + 3), "0") + Mid(tempStr2, 4, 1) + Mid(tempStr2, 1, 1)
            SubRec.SubURLThisYear = "CQY" + YearCodeStr + "USAR\"
            SubRec.SubRecActive = True
            SubRec.SubCustomerID = CustNumber
            ' Records are added in year order: start year, then middle year, then following year.
            ' MnuSubscribe finds them again by SubThisYear, not by their position.
            subDB.AddRec(SubRec)
            ' The middle-year record exists only for multi-year codes, and its folder code uses
            ' NStartYear + 1.
            If ValidDC Then
                SubRecMid.SubURL = "http:\\www.vendor.example\ARSUB\"
                YearCodeStr = ""
                tempStr2 = Format(NStartYear + 1, "0000")
                YearCodeStr = Format(Val(Mid(tempStr2, 2, 1) + 4), "0")
                YearCodeStr = YearCodeStr + Format(Val(Mid(tempStr2, 3, 1) + 3), "0") + Mid(tempStr2, 4, 1) + Mid(tempStr2, 1, 1)
                SubRecMid.SubURLThisYear = "CQY" + YearCodeStr + "USAR\"
                SubRecMid.SubRecActive = True
                SubRecMid.SubCustomerID = CustNumber
                subDB.AddRec(SubRecMid)
            End If
            ' SubRec2 is saved only when some quarters carry into the next year, which happens
            ' when the start quarter is 2, 3 or 4.
            If Not NStartQuarter = 1 Then
                SubRec2.SubURL = "http:\\www.vendor.example\ARSUB\"
                YearCodeStr = ""
                If ValidDC Then
                    tempStr2 = Format(NStartYear + 2, "0000")
                Else
                    tempStr2 = Format(NStartYear + 1, "0000")
                End If
                ' This assignment replaces both branches above. The folder code for SubRec2 is
                ' therefore always built from NStartYear + 1, even when its SubThisYear is
                ' NStartYear + 2.
                tempStr2 = Format(NStartYear + 1, "0000")
                YearCodeStr = Format(Val(Mid(tempStr2, 2, 1) + 4), "0")
                YearCodeStr = YearCodeStr + Format(Val(Mid(tempStr2, 3, 1) + 3), "0") + Mid(tempStr2, 4, 1) + Mid(tempStr2, 1, 1)
                SubRec2.SubURLThisYear = "CQY" + YearCodeStr + "USAR\"
                SubRec2.SubRecActive = True
                SubRec2.SubCustomerID = CustNumber
                subDB.AddRec(SubRec2)
            End If
            ' Reloads the records just written so the checkboxes, renewal text and buttons match
            ' the new activation.
            MnuSubscribe()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the window from the store. It clears all checkboxes and update buttons, finds the
    ''' record for the current year, and follows the next-year records to find the expiry date. It
    ''' then ticks each component the record holds and shows an update button wherever an update is
    ''' due. It also sets subDB's location and SubRec, which the other methods rely on.
    ''' </summary>
    Private Sub MnuSubscribe()
        Dim i As Integer
        Try
            UBPurchase.Enabled = True
            UCEUSCoin.Checked = False
            UCEWorldCoin.Checked = False
            UCEUSPaper.Checked = False
            UCECoinQ1.Checked = False
            UCECoinQ2.Checked = False
            UCECoinQ3.Checked = False
            UCECoinQ4.Checked = False
            UCEPMQ1.Checked = False
            UCEPMQ2.Checked = False
            UCEPMQ3.Checked = False
            UCEPMQ4.Checked = False
            ' Every update button starts hidden and is shown again only by the checks below, so a
            ' component that lapses drops off the window.
            UPNow0.Visible = False
            UBNow1.Visible = False
            UBNow2.Visible = False
            UBNow6.Visible = False
            UBNow7.Visible = False
            UBDirectLink1.Visible = False
            UBDirectLink2.Visible = False
            UBDirectLink3.Visible = False
            UBDirectLink4.Visible = False
            UBDirectLink5.Visible = False

            AnySubs = False
            ' File location is set here on every call. AcceptSubscriberCode and UpdateNowProcess
            ' rely on it having been set.
            subDB.MainDir = MainDir + "MyData\"
            subDB.FileName = "AutoUpdates"
            subDB.FileExt = ".ms8"
            subDB.DB_SubscriptionDBInit()

            ' Records from index 3 are subscription years. The first one whose SubThisYear matches
            ' the current year becomes SubRec and CurrentSubRecordNum.
            For nRec = 3 To subDB.DBInfo.DBNumRecords - 1
                subDB.DBFileGet(nRec)
                SubRec = subDB.SubscriptionDBRec
                If SubRec.SubThisYear = currentYear Then
                    CurrentSubRecordNum = nRec
                    ' If the end quarter has already passed, the loop stops with AnySubs still
                    ' False. Once it has passed, nothing in the current year counts as active.
                    If SubRec.SubEndQUarter < currentQuarter Then Exit For
                    expireYear = currentYear
                    expireQuarter = SubRec.SubEndQUarter
                    ' Only a year that runs to quarter 4 can continue. The search then looks for
                    ' next year's record and, if one is found, for a record two years ahead,
                    ' taking the latest end quarter found. These searches start at index 4 and
                    ' overwrite SubRec2 and SubRecMid.
                    If expireQuarter = 4 Then
                        For nRec2 = 4 To subDB.DBInfo.DBNumRecords - 1
                            subDB.DBFileGet(nRec2)
                            SubRec2 = subDB.SubscriptionDBRec
                            If SubRec2.SubThisYear = currentYear + 1 Then
                                expireYear = currentYear + 1
                                expireQuarter = SubRec2.SubEndQUarter
                                For i = 4 To subDB.DBInfo.DBNumRecords - 1
                                    subDB.DBFileGet(i)
                                    SubRecMid = subDB.SubscriptionDBRec
                                    If SubRecMid.SubThisYear = currentYear + 2 Then
                                        expireYear = currentYear + 2
                                        expireQuarter = SubRecMid.SubEndQUarter
                                        Exit For
                                    End If
                                Next i
                                Exit For
                            End If
                        Next
                    End If
                    ' Reached only when a current-year record has not expired.
                    AnySubs = True
                    Exit For
                End If
            Next

            ULRenewal.Text = ""
            If AnySubs Then
                ' Each quarter maps to its last month. For example, quarter 2 in 2025 gives "June
                ' 2025". Quarter 0 has its own case, "January".
                Select Case expireQuarter
                    Case 1
                        datestr = "March " + Format(expireYear, "0000")
                    Case 2
                        datestr = "June " + Format(expireYear, "0000")
                    Case 3
                        datestr = "September " + Format(expireYear, "0000")
                    Case 4
                        datestr = "December " + Format(expireYear, "0000")
                    Case Else
                        datestr = "January " + Format(expireYear, "0000")
                End Select
                ULRenewal.Text = "Current subscription expires on " + datestr
                ' Product components (0, 1 and 5) show their button when never updated, or when
                ' the month of the last update is earlier than the current month. Only the month
                ' is compared, not the year.
                If SubRec.SubComponent(0) Then
                    UCEUSCoin.Checked = True
                    If DateAndTime.Month(SubRec.SubComponentLastUpdate(0)) < currentMonth Or SubRec.SubComponentNeverUpdated(0) Then
                        UPNow0.Visible = True
                        If DirectLinksActive Then UBDirectLink1.Visible = True
                    End If
                End If
                If SubRec.SubComponent(1) Then
                    UCEWorldCoin.Checked = True
                    If DateAndTime.Month(SubRec.SubComponentLastUpdate(1)) < currentMonth Or SubRec.SubComponentNeverUpdated(1) Then
                        UBNow1.Visible = True
                        If DirectLinksActive Then UBDirectLink2.Visible = True
                    End If
                End If
                If SubRec.SubComponent(5) Then
                    UCEUSPaper.Checked = True
                    If DateAndTime.Month(SubRec.SubComponentLastUpdate(5)) < currentMonth Or SubRec.SubComponentNeverUpdated(5) Then
                        UBNow2.Visible = True
                        If DirectLinksActive Then UBDirectLink3.Visible = True
                    End If
                End If

                ' Market-value quarters show their button only while never updated and once the
                ' quarter has started. For example, component 10 (quarter 3) needs a month above
                ' 6. currentMonth > 0 is true in every month, so quarter 1 depends only on the
                ' flag.
                If SubRec.SubComponent(8) Then
                    UCECoinQ1.Checked = True
                    If SubRec.SubComponentNeverUpdated(8) And currentMonth > 0 Then
                        UBNow6.Visible = True
                        If DirectLinksActive Then UBDirectLink4.Visible = True
                    End If
                End If
                If SubRec.SubComponent(9) Then
                    UCECoinQ2.Checked = True
                    If SubRec.SubComponentNeverUpdated(9) And currentMonth > 3 Then
                        UBNow6.Visible = True
                        If DirectLinksActive Then UBDirectLink4.Visible = True
                    End If
                End If
                If SubRec.SubComponent(10) Then
                    UCECoinQ3.Checked = True
                    If SubRec.SubComponentNeverUpdated(10) And currentMonth > 6 Then
                        UBNow6.Visible = True
                        If DirectLinksActive Then UBDirectLink4.Visible = True
                    End If
                End If
                If SubRec.SubComponent(11) Then
                    UCECoinQ4.Checked = True
                    If SubRec.SubComponentNeverUpdated(11) And currentMonth > 9 Then
                        UBNow6.Visible = True
                        If DirectLinksActive Then UBDirectLink4.Visible = True
                    End If
                End If
                ' Same quarter checks for components 12–15, which drive button 7 and direct link
                ' 5.
                If SubRec.SubComponent(12) Then
                    UCEPMQ1.Checked = True
                    If SubRec.SubComponentNeverUpdated(12) And currentMonth > 0 Then
                        UBNow7.Visible = True
                        If DirectLinksActive Then UBDirectLink5.Visible = True
                    End If
                End If
                If SubRec.SubComponent(13) Then
                    UCEPMQ2.Checked = True
                    If SubRec.SubComponentNeverUpdated(13) And currentMonth > 3 Then
                        UBNow7.Visible = True
                        If DirectLinksActive Then UBDirectLink5.Visible = True
                    End If
                End If
                If SubRec.SubComponent(14) Then
                    UCEPMQ3.Checked = True
                    If SubRec.SubComponentNeverUpdated(14) And currentMonth > 6 Then
                        UBNow7.Visible = True
                        If DirectLinksActive Then UBDirectLink5.Visible = True
                    End If
                End If
                If SubRec.SubComponent(15) Then
                    UCEPMQ4.Checked = True
                    If SubRec.SubComponentNeverUpdated(15) And currentMonth > 9 Then
                        UBNow7.Visible = True
                        If DirectLinksActive Then UBDirectLink5.Visible = True
                    End If
                End If
            End If
            ' Shown on every refresh that finds no active subscription, including the first one
            ' when the form loads.
            If Not AnySubs Then MsgBox("You do not have any active subscriptions, you may click on Purchase Subscriptions to subscribe or exit the Update Manager by clicking on Done with Update Manager.")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Raised by UpdateNowProcess for "now" buttons with the full download address. Opening or
    ''' downloading it is left to the handler.
    ''' </summary>
    Public Event DisplayWebSub(ByVal sender As Object, ByVal URLToUse As String)


    ''' <summary>
    ''' Clicking the browser's group box hides it and returns to the update buttons.
    ''' </summary>
    Private Sub UGBBrowse_Click(sender As System.Object, e As System.EventArgs) Handles UGBBrowse.Click
        UGBBrowse.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the direct-link text box and label. It reveals a direct-link button only where the
    ''' matching "now" button is already visible. Setting the flag makes later MnuSubscribe
    ''' refreshes keep the direct links shown.
    ''' </summary>
    Private Sub UBShowDirect_Click(sender As System.Object, e As System.EventArgs) Handles UBShowDirect.Click
        DirectLinksActive = True
        UTEDirectLink.Visible = True
        ULDirect.Visible = True
        If UPNow0.Visible Then UBDirectLink1.Visible = True
        If UBNow1.Visible Then UBDirectLink2.Visible = True
        If UBNow2.Visible Then UBDirectLink3.Visible = True
        If UBNow6.Visible Then UBDirectLink4.Visible = True
        If UBNow7.Visible Then UBDirectLink5.Visible = True
    End Sub

End Class
