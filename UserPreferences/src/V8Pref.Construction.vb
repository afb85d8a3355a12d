' Sets up a preferences window derived from DisplayWin, where each instance creates its own
' database helpers as fields, builds its designer controls and frees them when disposed.
Imports System.Windows.Forms
Imports DBSupportV8
Imports Conversions
Imports Infragistics.Win.UltraWinGrid

Partial Public Class V8Pref

    Inherits DisplayWin.DisplayWin


    ''' <summary>
    ''' These initializers run after MyBase.New and before InitializeComponent, so the helpers
    ''' already exist when the controls are built.
    ''' </summary>
    Dim DBVideo As New DBSupportV8.CollScreenDB
    Dim DBPrefs As New DBSupportV8.Defaults
    Dim V8Combo As New ComboDB

    Dim V8PartyDB As New PartyDB
    Dim V8TransactDB As New TransactDB

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Designer components are released only on explicit disposal, but the base disposal always
    ''' runs.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
