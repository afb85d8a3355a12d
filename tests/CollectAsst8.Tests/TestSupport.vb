'Test helpers: a fresh install folder made the current directory, the main window shown through its
'own start, and modal dialogs (message boxes, font/colour/folder dialogs) answered as they open.
Public Module TestSupport
    Public Messages As New List(Of String)
    Public Answers As New Queue(Of DialogResult)
    Public DialogAction As Action(Of Form)
    Private WithEvents DialogTimer As New Timer With {.Interval = 100}

    'Copies the shipped install data from the build folder into a new temp folder and makes it current
    Public Function NewInstall() As String
        Dim Source As String = AppDomain.CurrentDomain.BaseDirectory
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "ca8-" & Guid.NewGuid().ToString("N")) & "/"
        For Each Folder As String In {"HowTo", "Video"}
            My.Computer.FileSystem.CopyDirectory(Path.Combine(Source, Folder), Dir & Folder)
        Next
        For Each Name As String In {"backgroundcoin.jpg", "backgroundmulti.jpg"}
            File.Copy(Path.Combine(Source, Name), Dir & Name)
        Next
        Directory.CreateDirectory(Dir & "STDDB")
        Directory.CreateDirectory(Dir & "MyData/My Collections/History")
        Directory.SetCurrentDirectory(Dir)
        Messages.Clear()
        Answers.Clear()
        DialogAction = Nothing
        DialogTimer.Start()
        Return Dir
    End Function

    Public Function StartMain() As Global.CollectAsst8.CollectAsst8
        Dim Main As New Global.CollectAsst8.CollectAsst8
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    'Closes every window of the program (and the main window) so the next test starts clean
    Public Sub CloseAll(ByVal Main As Form)
        Main.Close()
        Main.Dispose()
        For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList()
            Open.Dispose()
        Next
        Application.DoEvents()
    End Sub

    'The install's preferences file (UserPrefs.ms9, or the earlier version's with Ext ".ms8"), opened
    Public Function UserPrefs(ByVal Dir As String, Optional ByVal Ext As String = ".ms9") As DBSupportV8.Defaults
        Dim Prefs As New DBSupportV8.Defaults With {.MainDir = Dir, .FileName = "UserPrefs", .FileExt = Ext}
        Prefs.DB_DefaultDBInit()
        Return Prefs
    End Function

    'Record Num of the install's UserPrefs.ms9: the first user by default
    Public Function UserRecord(ByVal Dir As String, Optional ByVal Num As Integer = 4) As DBSupportV8.Defaults.DefaultDBRecord
        Dim Prefs As DBSupportV8.Defaults = UserPrefs(Dir)
        Prefs.DBFileGet(Num)
        Return Prefs.DefaultDBRec
    End Function

    Public Sub Pump(Optional ByVal Times As Integer = 5)
        For i As Integer = 1 To Times
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    'Clicks the sidebar header or item showing Text (the explorer bar draws each as a button)
    Public Sub ClickBar(ByVal Main As Global.CollectAsst8.CollectAsst8, ByVal Text As String)
        BarButton(Main, Text).PerformClick()
        Pump()
    End Sub

    Public Function BarButton(ByVal Main As Global.CollectAsst8.CollectAsst8, ByVal Text As String) As Button
        Return Main.UBar.Controls.OfType(Of Button)().First(Function(b) b.Text = Text)
    End Function

    'Sends a key down to a control as the message loop does: its dialog keys (Tab, arrows) first, then its window
    Public Sub PressKey(ByVal Target As Control, ByVal Key As Keys)
        Dim Msg As Message = Message.Create(Target.Handle, &H100, New IntPtr(Key), IntPtr.Zero)    'WM_KEYDOWN
        If Not Target.PreProcessMessage(Msg) Then Target.WindowTarget.OnMessage(Msg)
        Pump()
    End Sub

    'The open MDI child of the given type whose Contents is Contents (or the first one)
    Public Function Child(Of T As Form)(ByVal Main As Form, Optional ByVal Contents As String = Nothing) As T
        Return Main.MdiChildren.OfType(Of T)().FirstOrDefault(Function(w) Contents Is Nothing OrElse CType(CObj(w), DisplayWin.DisplayWin).Contents = Contents)
    End Function

    'Raises an event of a stand-in window with its own button, the values typed into its text box
    Public Sub RaiseStub(ByVal Win As Form, ByVal EventName As String, ByVal Args As String)
        Win.Controls.Find("ArgsBox", True)(0).Text = Args
        CType(Win.Controls.Find("Raise" & EventName, True)(0), Button).PerformClick()
        Pump()
    End Sub

    'What a stand-in window shows: its values (Name = value) and the calls it received
    Public Function StubLines(ByVal Win As Form, ByVal ListName As String) As List(Of String)
        Return CType(Win.Controls.Find(ListName, True)(0), ListBox).Items.Cast(Of Object).Select(Function(o) CStr(o)).ToList()
    End Function

    Public Function LastMessage() As String
        If Messages.Count = 0 Then Return ""
        Return Messages(Messages.Count - 1)
    End Function

    'Answers each modal dialog: a message box is recorded (its text) and answered with the next queued
    'answer (OK when none); another dialog goes to DialogAction, or is cancelled.
    Private Sub DialogTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles DialogTimer.Tick
        For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not Open.Modal Then Continue For
            If Open.GetType().Name = "MessageBoxForm" Then
                Dim Text As Object = Open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Open)
                Messages.Add(CStr(Text))
                Open.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            ElseIf DialogAction IsNot Nothing Then
                DialogAction(Open)
            Else
                Open.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub
End Module
