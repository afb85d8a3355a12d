Imports DBSupportV8.SupportRoutines
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports ClassLibrary2
Imports System.Data.SqlClient

Partial Public Class CollectAsst8


    Public Property RecentCollectionName() As String
        'Class Property RecentCollectionName()

        'DESCRIPTION:
        'Property of the MyRecentCollectionName variable, which holds the most recently used CollectionName for future Menu driven
        'actions.  The name is only returned while one of the open child windows still contains that collection.

        Get
            RecentCollectionName = ""
            Dim ChildWindow As DisplayWin.DisplayWin
            Dim MyFound As Boolean
            Try
                MyFound = False
                ' Each child is cast to DisplayWin, so a child of another type throws here, and
                ' the Catch then treats the name as not found and clears it.
                For Each ChildWindow In Me.MdiChildren
                    ' Only the lookup uses the trimmed name; the stored value is returned
                    ' untrimmed.
                    MyFound = ChildWindow.CheckContents(Trim(MyRecentCollectionName))
                    If MyFound = True Then Exit For
                Next ChildWindow
                If MyFound = True Then
                    RecentCollectionName = MyRecentCollectionName
                Else
                    ' Reading the property also forgets the name, so it stays empty until it is
                    ' set again.
                    MyRecentCollectionName = ""
                    RecentCollectionName = MyRecentCollectionName
                End If
            Catch MyCatch As Exception
                MyRecentCollectionName = ""
                RecentCollectionName = MyRecentCollectionName
            End Try
        End Get

        Set(ByVal Value As String)
            MyRecentCollectionName = Value
        End Set
    End Property

End Class
