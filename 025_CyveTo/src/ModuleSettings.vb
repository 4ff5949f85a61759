' Holds four connection-setting strings shared across this assembly; each stays Nothing until
' assigned.
Option Explicit On
Imports System

Public Module ModuleSettings

    Friend db_Server As String
    Friend db_User As String
    Friend db_Pass As String
    Friend db_Name As String

End Module
