' Declares the state of a window class derived from DisplayWin.DisplayWin: typed records from the
' DBSupportV8 database modules, directory and current-user fields, saved window geometry, and
' Infragistics editors, buttons, labels and option sets. It also declares eight public events,
' each typed by its own handler delegate, for other code to subscribe to.
Partial Public Class V8Pref
    Inherits DisplayWin.DisplayWin

    ''' <summary>
    ''' The field is typed as a CollScreenDB record, so trace its use by that type rather than by
    ''' its name.
    ''' </summary>
    Private DBVideoRecord As DBSupportV8.CollScreenDB.CollScreenDBRecord

    Private DBPrefRec As DBSupportV8.Defaults.DefaultDBRecord

    Private V8ComboRecord As DBSupportV8.ComboDB.ComboDBRecord

    Private V8PartyRecord As DBSupportV8.PartyDB.PartyDBRecord

    ''' <summary>
    ''' Both strings start as Nothing; VB's = operator treats Nothing and "" as equal, but calling a
    ''' method on Nothing throws.
    ''' </summary>
    Private OldFolderLocation As String
    Private MyActiveDirectory As String

    Private V8TransactRecord As DBSupportV8.TransactDB.TransactDBRecord

    ''' <summary>
    ''' Stays Nothing until assigned, so any code that disposes it must check for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Private MyGblMainDirectory As String
    Private MyGblDataDirectory As String
    Private MyCurrentUser As String
    Private MyCurrentUserIndex As Integer
    ''' <summary>
    ''' These are 64-bit Long, while WinForms Top, Left, Width and Height are Integer, so writing
    ''' them back needs CInt under Option Strict On and overflows above 2,147,483,647.
    ''' </summary>
    Private MyGuideUpperLeft As Long
    Private MyGuideTop As Long
    Private MyWindowHeight As Long
    Private MyWindowWidth As Long
    Private MyWindowSplit As Long
    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls, and assigning a new
    ''' control to a field moves those handlers to it automatically.
    ''' </summary>
    Friend WithEvents ULCheckLowerGrade As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UTELowValue As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UTE5000 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UTE500to5000 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UTE100To500 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UTE100 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel60 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel59 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel58 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel57 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel56 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UCELowActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel55 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel54 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel53 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UTEScarce As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UCEHideMoreActions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UCECollapsePreferences As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UGBTroubleshoot As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ULAllCollections As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraOptionSet1 As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel52 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel61 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UBFixNow As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UBRestoreUndo As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel62 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UOptErrorLogging As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents UBColorPreferences As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UBColorStatus As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel63 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel64 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UBBlendColor As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UCEAutoBackup As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UTECAC As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel65 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UOptGridCapability As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents UltraLabel66 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Starts as False until code sets it.
    ''' </summary>
    Private MyValueState As Boolean

    ''' <summary>
    ''' Subscribers must match each event's delegate signature, and a RaiseEvent call with no
    ''' subscribers does nothing, so raising these never requires a listener.
    ''' </summary>
    Public Event DisplayWeb As DisplayWebEventHandler
    Public Event ReNumber As ReNumberEventHandler
    Public Event UpdateUserMenu As UpdateUserMenuEventHandler
    Public Event UpdateGlobalPreferences As UpdateGlobalPreferencesEventHandler
    Public Event UpdateUbarColor As UpdateUbarColorEventHandler
    Public Event UpdateUI As UpdateUIEventHandler
    Public Event ValidateCollections As ValidateCollectionsEventHandler
    Public Event AddStandardFormat As AddStandardFormatEventHandler
End Class
