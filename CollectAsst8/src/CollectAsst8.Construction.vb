' Holds the form's shared objects (conversion helpers, quick-search and list-format database
' objects, error and preference objects) and its construction and disposal; all fields are created
' as the form is built, before InitializeComponent runs.
Partial Public Class CollectAsst8
    Inherits Form

#Region "Variables, Classes"
    Dim ConversionClassData As New Conversions.CVCollect
    Dim ConversionAll As New Conversions.ConvertManage
    Public deUserMenus As New Collection

    Public CurrentDBPrefs As New DBSupportV8.Defaults

    'Quicksearch database
    Private QRSDB As New DBSupportV8.QuickSearchDB
    Private QRSRecord0 As New DBSupportV8.QuickSearchDB.QuickRSRecord0
    Private QRSRecord1 As New DBSupportV8.QuickSearchDB.QuickRSRecord1
    Public errSM As New ErrorMsg.ErrorMsg
    Public SMPref As New Preferences.Preferences

    Private V8ListingFormat As New DBSupportV8.ListFormatDB
    ''' <summary>
    ''' A second, separate instance of the same type as V8ListingFormat.
    ''' </summary>
    Private V8ListingFormatStd As New DBSupportV8.ListFormatDB

    Private PassedPrefLoad As Boolean = False
    Private CurrentSearchMode As String = ""
#End Region

#Region "Windows form designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are disposed only on an explicit Dispose call, not from the finalizer.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form's Dispose runs in both cases, after the components.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
#End Region

End Class
