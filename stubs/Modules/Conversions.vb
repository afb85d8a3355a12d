'Stand-in for the maker's separately shipped converter of older versions' data (namespace
'Conversions: CVCollect, ConvertManage). The V5-V7 formats are unknown, so nothing is converted:
'ConvertAll reports its progress through StatusMessage and leaves NewDirectory's UserPrefs.ms9 as a
'fresh install has it (created like CollectAsst8_Load's new-install branch when it is missing), so
'its callers can go on. The folder of the older version and the chosen items (from the preferences
'window) are only named in its progress messages.
Namespace Conversions
    Public Class CVCollect
        Public Event StatusMessageSub(ByVal Sender As Object, ByVal StatusMsg As String, ByVal PercentComplete As Integer)
    End Class

    Public Class ConvertManage
        Public Property NewDirectory As String
        Public Property ConvertMode As String
        Public Property OldDirectory As String
        Public Property ConvertStandardDatabases As Boolean
        Public Property ConvertValueFiles As Boolean

        Public Event StatusMessage(ByVal Sender As Object, ByVal StatusMsg As String, ByVal PercentComplete As Integer)

        Public Sub ConvertAll()
            RaiseEvent StatusMessage(Me, "Looking for data of an earlier version" & If(OldDirectory = "", "", " in " & OldDirectory), 10)
            If ConvertStandardDatabases Then RaiseEvent StatusMessage(Me, "Standard Databases: nothing to convert", 30)
            If ConvertValueFiles Then RaiseEvent StatusMessage(Me, "Value Files: nothing to convert", 40)
            RaiseEvent StatusMessage(Me, "No earlier data can be converted", 50)
            If Not System.IO.File.Exists(NewDirectory & "UserPrefs.ms9") Then
                RaiseEvent StatusMessage(Me, "Creating user preferences", 75)
                Dim Prefs As New DBSupportV8.Defaults
                Dim Rec As DBSupportV8.Defaults.DefaultDBRecord
                Prefs.MainDir = NewDirectory
                Prefs.FileName = "UserPrefs"
                Prefs.FileExt = ".ms9"
                Prefs.DB_DefaultDBInit()
                Prefs.InitPrefs()
                'Record 3 is the template a new user is copied from, record 4 the first user.
                Rec = Prefs.DefaultDBRec
                Prefs.AddRec(Rec)
                Prefs.AddRec(Rec)
                Rec.DefFirstTime = True
                Prefs.DBFilePut(4, Rec)
            End If
            RaiseEvent StatusMessage(Me, "Conversion complete", 100)
        End Sub
    End Class
End Namespace
