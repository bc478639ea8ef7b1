Option Strict Off
Option Explicit On

Imports System
Imports Npgsql

Module basAccessDB

    ''' <summary>
    ''' Module-level fields are shared program-wide and are Nothing until assigned.
    ''' </summary>
    Public strReceCode As String
    Public strReceName As String

End Module
