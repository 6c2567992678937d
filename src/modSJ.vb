' Shared helper objects for the whole program, created together when the module is first used.
Option Explicit On
Option Strict On

Imports Spacejock

Module modSJ
    Public cText As New clsText
    Public cCol As New clsCollections
    Public cDateSubs As New clsDateFunctions
    ''' <summary>
    ''' Keep this above the fields that take it, since module fields initialize in declaration
    ''' order.
    ''' </summary>
    Public cLog As New clsLog
    Public cSpecialFolders As New clsSpecialFolders(cLog)
    Public cSound As New clsSounds
    Public cSettings As New clsSettings(cLog)
    Public cFile As New clsFile(cLog)
    Public cGetDate As New clsGetDate(cLog)

End Module
