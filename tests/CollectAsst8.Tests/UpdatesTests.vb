'The Update Manager (U1-U5), opened from Updates > Check for Online Updates. No valid activation code
'is made here and no subscription record is written: every try stops at the activation code check.
Public Class UpdatesTests
    ''' <summary>
    ''' Text of the message box shown when the window opens and finds no active subscription; each
    ''' fresh opening adds it to Messages once, which U2 relies on when it reopens the window.
    ''' </summary>
    Private Const NoSubs As String = "You do not have any active subscriptions, you may click on Purchase Subscriptions to subscribe or exit the Update Manager by clicking on Done with Update Manager."
    Private Const Invalid As String = "Invalid activation code - check and correct, contact Brightwater Software Corp if you need assistance!"

    ''' <summary>
    ''' Clicking the menu item and pumping creates the window as an MDI child, which Child then
    ''' finds by its Contents; the result is Nothing if no such child is open.
    ''' </summary>
    Private Function OpenUpdates(ByVal Main As Global.CollectAsst8.CollectAsst8) As Updates.Updates
        Main.CheckForOnlineUpdatesToolStripMenuItem.PerformClick()
        Pump()
        Return Child(Of Updates.Updates)(Main, "Update Manager")
    End Function

    'A private value of the window (what it read, or handed to its browser); not shown by any control
    Private Function Value(ByVal Win As Updates.Updates, ByVal Name As String) As Object
        ' GetField returns Nothing for a name the window lacks, so a misspelt Name fails here with
        ' a NullReferenceException rather than a clear assertion.
        Return GetType(Updates.Updates).GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Win)
    End Function

    Private Function SubscriptionRecords(ByVal Dir As String) As Long
        Dim Subs As New DBSupportV8.SubscriptionDB
        Subs.MainDir = Dir & "MyData/"
        Subs.FileName = "AutoUpdates"
        Subs.FileExt = ".ms8"
        ' The tests expect 3 both before and after an activation try, so an unchanged count shows
        ' that a refused code wrote no record.
        Return Subs.DBInfo.DBNumRecords
    End Function

    <Fact>
    Public Sub U1_OpenReadsTheCustomerNumberAndReportsNoSubscriptions()
        Dim Dir As String = NewInstall()
        ' The window reads its customer number from this file, and U1 expects 12345 from this key.
        File.WriteAllText(Dir & "Prodkey.txt", "pv-umnrz-zz-012345-0745678AutoUser")
        Dim Main = StartMain()
        Try
            Dim Win = OpenUpdates(Main)
            ' Exactly one message means opening showed only the no-subscriptions box, which the
            ' dialog timer answered with OK.
            Assert.Equal({NoSubs}, Messages)
            Assert.Equal("Update Manager", Win.Text)
            Assert.Equal(12345L, Value(Win, "gblCustID"))
            Assert.Equal("", Win.ULRenewal.Text)
            ' Or joins the three flags, so all of them must be false.
            Assert.False(Win.UCEUSCoin.Checked Or Win.UPNow0.Visible Or Win.UBNow6.Visible)
            Assert.Equal(3L, SubscriptionRecords(Dir))
        Finally
            ' CloseAll sits in Finally so a failed assertion still leaves no window open for the
            ' next test.
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub U2_WrongCodeAndCodeWithoutProdkeyAreInvalid()
        Dim Dir As String = NewInstall()
        File.WriteAllText(Dir & "Prodkey.txt", "pv-umnrz-zz-012345-0745678AutoUser")
        Dim Main = StartMain()
        Try
            Dim Win = OpenUpdates(Main)
            Win.txtActivateCode.Text = "not-a-code"
            Win.UBActivate.PerformClick()
            Pump()
            Assert.Equal(Invalid, LastMessage())
            Assert.Equal(3L, SubscriptionRecords(Dir))
            'Without Prodkey.txt (window opened afresh) the code is refused as well
            Win.Close()
            File.Delete(Dir & "Prodkey.txt")
            Win = OpenUpdates(Main)
            ' Without Prodkey.txt the window holds -1 as its customer number.
            Assert.Equal(-1L, Value(Win, "gblCustID"))
            Win.txtActivateCode.Text = "not-a-code"
            Win.UBActivate.PerformClick()
            Pump()
            ' Messages keeps every text in order: one per opening and one per refused try.
            Assert.Equal({NoSubs, Invalid, NoSubs, Invalid}, Messages)
            Assert.Equal(3L, SubscriptionRecords(Dir))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub U3_PurchaseShowsTheBrowserPaneOnTheVendorPage()
        NewInstall()
        Dim Main = StartMain()
        Try
            Dim Win = OpenUpdates(Main)
            Win.UBPurchase.PerformClick()
            Pump()
            ' And does not short-circuit here, and both panes must be visible.
            Assert.True(Win.UGBBrowse.Visible And Win.WebBrowser.Visible)
            Assert.Equal(DockStyle.Fill, Win.UGBBrowse.Dock)
            ' gblURL is the page handed to the browser, which no control shows.
            Assert.Equal("http://www.vendor.example/Existing-Customer-Upgrades-and-Updates.html", Value(Win, "gblURL"))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub U4_ShowDirectLinksShowsTheDirectLinkField()
        NewInstall()
        Dim Main = StartMain()
        Try
            Dim Win = OpenUpdates(Main)
            Assert.False(Win.UTEDirectLink.Visible Or Win.ULDirect.Visible)
            Win.UBShowDirect.PerformClick()
            Assert.True(Win.UTEDirectLink.Visible And Win.ULDirect.Visible)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub U5_DoneHidesAndTheMenuShowsTheSameWindowAgain()
        NewInstall()
        Dim Main = StartMain()
        Try
            Dim Win = OpenUpdates(Main)
            ' Done hides the window instead of closing it.
            Win.UPDone.PerformClick()
            Pump()
            Assert.False(Win.Visible)
            ' The menu hands back the hidden instance, and Single confirms that no second window
            ' was made.
            Assert.Same(Win, OpenUpdates(Main))
            Assert.Single(Main.MdiChildren.OfType(Of Updates.Updates)())
            Assert.True(Win.ReOpen)
            Assert.True(Win.Visible)
            ' Reopening the hidden window shows no second no-subscriptions box.
            Assert.Equal({NoSubs}, Messages)
        Finally
            CloseAll(Main)
        End Try
    End Sub
End Class
