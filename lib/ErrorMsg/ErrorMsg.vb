'The program's error log: each error is written with its caller, number and time to CAErrorLog.txt
'in MainDir; DisplayMsg also shows it to the user.
Public Class ErrorMsg
    Public Const msError As Integer = 7
    Public Const msShow As Integer = 0

    Private MyMainDir As String = ""
    Private MyErrorCaller As String = ""

    Public Property MainDir() As String
        Get
            MainDir = MyMainDir
        End Get
        Set(ByVal Value As String)
            MyMainDir = Value
        End Set
    End Property

    Public Property ErrorCaller() As String
        Get
            ErrorCaller = MyErrorCaller
        End Get
        Set(ByVal Value As String)
            MyErrorCaller = Value
        End Set
    End Property

    'Writes the error to the log only
    Public Sub DisplaySilentMsg(ByVal ErrorNumber As Integer, ByVal ErrorMode As Integer)
        Try
            System.IO.File.AppendAllText(MyMainDir & "CAErrorLog.txt", Now.ToString("yyyy-MM-dd HH:mm:ss") & _
                " Error " & ErrorNumber & " (" & ErrorMode & ") " & MyErrorCaller & vbCrLf)
        Catch ex As Exception

        End Try
    End Sub

    'Writes the error to the log and shows it
    Public Sub DisplayMsg(ByVal ErrorNumber As Integer, ByVal ErrorMode As Integer)
        DisplaySilentMsg(ErrorNumber, ErrorMode)
        MsgBox("Error " & ErrorNumber & ": " & MyErrorCaller, MsgBoxStyle.Exclamation, "Collectors Assistant - Error")
    End Sub

    Public Sub ClearErrorFile()
        Try
            System.IO.File.WriteAllText(MyMainDir & "CAErrorLog.txt", "")
        Catch ex As Exception

        End Try
    End Sub
End Class
