' These handlers let the preferences window change settings that affect the collection display,
' and pass some work back to the main form through events. Several of them copy control values
' into the shared DBPrefRec record and write it to DBPrefs at MyCurrentUserIndex with DBFilePut;
' some then raise UpdateGlobalPreferences so the main form applies the change. Renumbering, web
' display, collection validation and adding the standard format are only raised as events for the
' main form to carry out. Converting old data needs a folder chosen first, because that choice
' sets OldFolderLocation and enables the convert button. In the troubleshooting option set, one
' index picks both the help text shown and the repair that Fix Now runs.
Imports Database
Partial Public Class V8Pref
    Inherits DisplayWin.DisplayWin

#Region "Events allow main form to deal with options that could immediuately change the status of the collection display"

    ''' <summary>
    ''' Opens the font dialog on the saved title font, or on Verdana 12 regular when no font name is
    ''' saved, then stores whatever font the dialog holds afterwards. Any exception in the block
    ''' skips the save and the event without a message.
    ''' </summary>
    Private Sub UBChangeFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBChangeFont.Click

        Try

            ' Bold is tested before Italic, and a saved font with both flags opens the dialog as
            ' bold italic.
            If Trim(DBPrefRec.DefQRHName) <> "" Then
                If DBPrefRec.DefQRHBold = True Then
                    ' Sizes are in points, so a saved DefQRHSize of 10 opens the dialog at 10
                    ' point.
                    Dim titlefontb As New Font(Trim(DBPrefRec.DefQRHName), DBPrefRec.DefQRHSize, If(DBPrefRec.DefQRHItalic, FontStyle.Bold Or FontStyle.Italic, FontStyle.Bold), GraphicsUnit.Point, 0)
                    FontDialog1.Font = titlefontb
                ElseIf DBPrefRec.DefQRHItalic = True Then
                    Dim titlefontb As New Font(Trim(DBPrefRec.DefQRHName), DBPrefRec.DefQRHSize, FontStyle.Italic, GraphicsUnit.Point, 0)
                    FontDialog1.Font = titlefontb
                Else
                    Dim titlefontb As New Font(Trim(DBPrefRec.DefQRHName), DBPrefRec.DefQRHSize, FontStyle.Regular, GraphicsUnit.Point, 0)
                    FontDialog1.Font = titlefontb
                End If
            Else
                Dim titlefontb As New Font("Verdana", 12, FontStyle.Regular, GraphicsUnit.Point, 0)

                FontDialog1.Font = titlefontb
            End If
            ' The dialog's result is not checked, so the dialog's font is stored whether the user
            ' confirms or cancels.
            FontDialog1.ShowDialog()
            DBPrefRec.DefQRHName = FontDialog1.Font.Name
            DBPrefRec.DefQRHSize = FontDialog1.Font.Size
            DBPrefRec.DefQRHBold = FontDialog1.Font.Bold
            DBPrefRec.DefQRHItalic = FontDialog1.Font.Italic
            ' The record is written before the event, so the main form reads the new font when it
            ' refreshes its preferences.
            DBPrefs.DBFilePut(MyCurrentUserIndex, DBPrefRec)
            RaiseEvent UpdateGlobalPreferences()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The panel is hidden again by UltraButton1_Click once its values are saved.
    ''' </summary>
    Private Sub UBAdvancedValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBAdvancedValues.Click
        UPAdvanced.Visible = True
    End Sub
    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        ' Val reads only the leading number in the text, so "2.5x" stores 2.5 and text that does
        ' not start with a number stores 0.
        DBPrefRec.ValueMultScarce = Val(Format(UTEScarce.Text, "General Number"))
        DBPrefRec.ValueMult100 = Val(Format(UTE100.Text, "General Number"))
        DBPrefRec.ValueMult100To500 = Val(Format(UTE100To500.Text, "General Number"))
        DBPrefRec.ValueMult500To5000 = Val(Format(UTE500to5000.Text, "General Number"))
        DBPrefRec.ValueMult5000 = Val(Format(UTE5000.Text, "General Number"))
        DBPrefRec.ValueLow = Val(Format(UTELowValue.Text, "General Number"))
        If UCELowActive.Checked Then
            DBPrefRec.ValueLowActive = True
        Else
            DBPrefRec.ValueLowActive = False
        End If
        ' Unlike the other save handlers, this one has no Try block, so a failed write is not
        ' caught here.
        DBPrefs.DBFilePut(MyCurrentUserIndex, DBPrefRec)
        RaiseEvent UpdateGlobalPreferences()
        ' The panel closes only after the save and the event have both run.
        UPAdvanced.Visible = False
    End Sub

    Private Sub UBWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBWeb.Click
        ' The address comes from the website field, which UCEContact_SelectionChanged fills from
        ' the chosen contact.
        RaiseEvent DisplayWeb(Me, Trim(UTEWebsite.Text))
    End Sub

    ''' <summary>
    ''' Renumbering and the transfer are available only while automatic item numbers are on, as
    ''' LoadCurrentPrefs shows them.
    ''' </summary>
    Private Sub UCEActivate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UCEActivate.CheckedChanged
        If UCEActivate.Checked = True Then
            UBRenumber.Enabled = True
            UBHSRec.Enabled = True
        Else
            UBRenumber.Enabled = False
            UBHSRec.Enabled = False
        End If
    End Sub

    Private Sub UBSave_Inv_Prefs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBSave_Inv_Prefs.Click
        Try
            ' The prefix option is stored as its index, the same value UBRenumber_Click passes
            ' with ReNumber.
            DBPrefRec.DefAutoPrefix = UOptPrefix.CheckedIndex
            DBPrefRec.DefAutoID = UCEActivate.Checked
            ' The next unique item number is taken from the spin editor as it stands when Save is
            ' clicked.
            DBPrefRec.DefUniqueItemMax = UNENextNumber.Value
            DBPrefs.DBFilePut(MyCurrentUserIndex, DBPrefRec)
            RaiseEvent UpdateGlobalPreferences()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The main form opens the inventory code command with the prefix option after its hyphen.
    ''' </summary>
    Private Sub UBRenumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBRenumber.Click
        ' This sends the start number and the prefix index shown on screen, whether or not they
        ' have been saved.
        RaiseEvent ReNumber(UNEStartNumber.Value, UOptPrefix.CheckedIndex)
    End Sub

    ''' <summary>
    ''' The transfer copies each item's user assigned number into its inventory code, so the next
    ''' number stays as it is.
    ''' </summary>
    Private Sub UBHSRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBHSRec.Click
        ' The string "Transfer" goes where a prefix index goes otherwise. PrefixType is typed
        ' Object so that both fit, and the receiver must tell them apart.
        RaiseEvent ReNumber(UNENextNumber.Value, "Transfer")
    End Sub

    Private Sub UBIdentify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBIdentify.Click
        Try
            ' Only OK records a folder, so a cancel keeps any earlier choice and leaves the
            ' convert button as it was.
            If FDB.ShowDialog() = DialogResult.OK Then
                OldFolderLocation = FDB.SelectedPath
                ULOldFolder.Text = OldFolderLocation
                UBConvertNow.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The converter reports its progress under the heading of the items to convert.
    ''' </summary>
    Private Sub UBConvertNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBConvertNow.Click
        ' Each click builds a new converter, and the status handler is attached to that instance
        ' only.
        Dim ConversionAll As New Conversions.ConvertManage
        Try
            ' MainDir is the destination. The source is the folder chosen in UBIdentify_Click.
            ConversionAll.NewDirectory = MainDir
            ConversionAll.OldDirectory = OldFolderLocation
            ConversionAll.ConvertStandardDatabases = UCESD.Checked
            ConversionAll.ConvertValueFiles = UCEVF.Checked
            ' The handler is attached before ConvertAll runs, so progress reported during the run
            ' reaches the label.
            AddHandler ConversionAll.StatusMessage, AddressOf UpdateConversionStatus
            ConversionAll.ConvertAll()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UpdateConversionStatus(ByVal Sender As Object, ByVal StatusMsg As String, ByVal PercentComplete As Integer)
        ' A message "Converting" at 45 shows as "Converting (45%)". ConvertAll runs inside the
        ' click handler, so Refresh is needed to repaint the label while the work goes on.
        UltraLabel36.Text = StatusMsg & " (" & PercentComplete & "%)"
        UltraLabel36.Refresh()
    End Sub

    Private Sub UltraOptionSet1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraOptionSet1.ValueChanged
        ' Indexes 0 to 4 match the repairs in UBFixNow_Click. Any other index disables Fix Now and
        ' shows the general support text.
        Select Case UltraOptionSet1.CheckedIndex
            Case 0
                UBFixNow.Enabled = True
                ULAllCollections.Text = "If none of your collections are appearing under My Collections, it is possible that your user preferences file has become corrupted. Clicking on Fix Now will reinstate the standard user preferences file, resolving this problem. You will then need to reset user preferences such as colors and spot prices for bullion."
            Case 1
                UBFixNow.Enabled = True
                ULAllCollections.Text = "If you have recently created a new collection and are unable to add items to it, it is possible that there is a problem with its header record. Click on Fix Now to attempt resolution. If unsuccessful, contact Contoso Labs Technical Support"
            Case 2
                UBFixNow.Enabled = True
                ULAllCollections.Text = "If you are encountering intermittent error messages or loss of saved items it is possible that you are running a third party automated backup facility which is interfering with the proper operation of the Collector's Assistant. Clicking on Fix Now will disable Undo functionality which should reduce the occurrence of the problems. Ultimate resolution may require turning off the automated backup while the Collector's Assistant is running."
            Case 3
                UBFixNow.Enabled = True
                ULAllCollections.Text = "If you cannot see the list of items in a collection, it is possible that there is a problem with its header record. Click on Fix Now to attempt resolution. If unsuccessful, contact Contoso Labs Technical Support"
            Case 4
                UBFixNow.Enabled = True
                ULAllCollections.Text = "If there are no column headings in the collection listing grid, the format Standard may be missing. If there are no columns displayed for the standard database the formay Database may be missing. Click on Fix Now to attempt resolution. If unsuccessful, contact Contoso Labs Technical Support"
            Case Else
                UBFixNow.Enabled = False
                ULAllCollections.Text = "Autocorrect functionality is not available, close and restart the Collector's Assistant and if the problem persists contact Technical Support. Email support@contoso.example with as much detail as you can provide and also attach the file c:\CollectorAssistant\CAErrorLog.txt"
        End Select
    End Sub
    Private Sub UBFixNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBFixNow.Click
        ' An index with no case here performs no repair, but the window still closes.
        Select Case UltraOptionSet1.CheckedIndex
            Case 0
                ' The path is built by plain concatenation, so MainDir must already end with a
                ' directory separator. A missing file is no error, and the rebuild below recreates it.
                System.IO.File.Delete(MainDir & "UserPrefs.ms9")
                ' After the old file is deleted, DBPrefs is pointed at the same folder, name and
                ' extension, so the rebuild recreates that file.
                DBPrefs.MainDir = MainDir
                DBPrefs.FileName = "UserPrefs"
                DBPrefs.FileExt = ".ms9"
                DBPrefs.DB_DefaultDBInit()
                DBPrefs.InitPrefs()
                ' The in-memory record is replaced by the defaults, so earlier settings such as
                ' colors are lost, as the help text warns.
                DBPrefRec = DBPrefs.DefaultDBRec

                ' The same default record is added twice.
                DBPrefs.AddRec(DBPrefRec)
                DBPrefs.AddRec(DBPrefRec)
                MsgBox("It is recommended that you exit and restart the Collector's Assistant to complete the repair process")
            Case 1
                RaiseEvent ValidateCollections()
            Case 2
                ' This fix is only written to the file, with no UpdateGlobalPreferences event.
                ' UBRestoreUndo_Click turns Undo back on the same way.
                DBPrefRec.DisableUndo = True
                DBPrefs.DBFilePut(MyCurrentUserIndex, DBPrefRec)
            Case 3
                RaiseEvent ValidateCollections()
            Case 4
                RaiseEvent AddStandardFormat()
        End Select
        ' The window closes after every choice, including ones that ran no repair.
        Me.Close()
    End Sub
    Private Sub UBRestoreUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBRestoreUndo.Click
        ' This undoes repair 2 and, like it, raises no event.
        DBPrefRec.DisableUndo = False
        DBPrefs.DBFilePut(MyCurrentUserIndex, DBPrefRec)
    End Sub
    Private Sub UOptErrorLogging_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UOptErrorLogging.ValueChanged
        ' The logging level is saved on every change as the option's index, with no event raised.
        DBPrefRec.DefDiagMode = UOptErrorLogging.CheckedIndex
        DBPrefs.DBFilePut(MyCurrentUserIndex, DBPrefRec)
    End Sub

    Private Sub UTECAC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UTECAC.ValueChanged

    End Sub

    Private Sub UCEContact_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UCEContact.ValueChanged

    End Sub

    ''' <summary>
    ''' The chosen row's Record column holds the contact's record number in Contacts.ms8.
    ''' </summary>
    Private Sub UCEContact_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UCEContact.SelectionChanged
        Try
            ' DBFileGet loads the record into PartyDBRec, and the next line copies it out, so
            ' their order matters. A failure here is caught before any field changes.
            V8PartyDB.DBFileGet(UDSContacts.Rows(UCEContact.SelectedIndex).GetCellValue(1))
            V8PartyRecord = V8PartyDB.PartyDBRec
            ' Each field is trimmed, so padding stored in the record does not reach the text
            ' boxes.
            UTECompany.Text = Trim(V8PartyRecord.PaCompanyName)
            UTEContactName.Text = Trim(V8PartyRecord.PaContactName)
            UTEAddress1.Text = Trim(V8PartyRecord.PaAddress1)
            UTEAddress2.Text = Trim(V8PartyRecord.PaAddress2)
            UTECity.Text = Trim(V8PartyRecord.PaCity)
            UTEState.Text = Trim(V8PartyRecord.PaState)
            UTECode.Text = Trim(V8PartyRecord.PaCode)
            UTECountry.Text = Trim(V8PartyRecord.PaCountry)
            UTEPhoneHome.Text = Trim(V8PartyRecord.PaPhoneHome)
            UTEPhoneWork.Text = Trim(V8PartyRecord.PaPhoneWork)
            UTEPhoneCell.Text = Trim(V8PartyRecord.PaPhoneCell)
            UTEEMail.Text = Trim(V8PartyRecord.PaEMail)
            UTEWebsite.Text = Trim(V8PartyRecord.PaWebsite)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UOptGridCapability_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UOptGridCapability.ValueChanged

    End Sub


    ''' <summary>
    ''' These delegates set the signatures of the class's events. ReNumberEventHandler takes Object
    ''' parameters so that UBHSRec_Click can pass "Transfer" where UBRenumber_Click passes a prefix
    ''' index.
    ''' </summary>
    Public Delegate Sub AddStandardFormatEventHandler()
    Public Delegate Sub DisplayWebEventHandler(ByVal sender As Object, ByVal URLToUse As String)
    Public Delegate Sub ReNumberEventHandler(ByVal StartNumber As Object, ByVal PrefixType As Object)
    Public Delegate Sub UpdateGlobalPreferencesEventHandler()
    Public Delegate Sub UpdateUIEventHandler(ByVal GuideState As Boolean, ByVal TotalState As Boolean)
    ''' <summary>
    ''' The two colors are passed as Long numbers, not as Color values.
    ''' </summary>
    Public Delegate Sub UpdateUbarColorEventHandler(ByVal ColorNum As Long, ByVal ColorNum2 As Long)
    Public Delegate Sub UpdateUserMenuEventHandler(ByVal newName As String)
    Public Delegate Sub ValidateCollectionsEventHandler()
#End Region

End Class
