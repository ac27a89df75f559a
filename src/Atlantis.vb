Imports System.Runtime.InteropServices
Imports System.Security.AccessControl


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Atlantis
    Inherits System.Windows.Forms.Form

    'Game files we need to change

    Public CHAPI081 As Byte()
    Public CHAPI082 As Byte()
    Public CHAPI083 As Byte()
    Public CHAPI084 As Byte()
    Public CHAPI085 As Byte()
    Public CHAPI086 As Byte()
    Public CHAPI087 As Byte()
    Public CHAPI088 As Byte()
    Public CHAPI089 As Byte()
    Public CHAPI090 As Byte()
    Public CHAPI091 As Byte()
    Public CHAPI081_BIS As Byte()
    Public CHAPI083_BIS As Byte()

    ''' <summary>
    ''' Unlike the Public CHAPI arrays, these two can only be reached from inside Atlantis.
    ''' </summary>
    Private SPWATL3 As Byte()
    Private INTER As Byte()

    Private disclamerStr As String

    ''' <summary>
    ''' Dim at class level is Private here, so check and gamedir are only visible inside Atlantis.
    ''' Until assigned, check is False and gamedir is Nothing.
    ''' </summary>
    Dim check As Boolean
    Dim gamedir As String

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, Handles clauses attach to whatever control the field holds, so assigning a
    ''' new control moves those handlers to it.
    ''' </summary>
    Friend WithEvents startAtlantis As Button
    Friend WithEvents Install As Button
    Friend WithEvents Change As Button
    Friend WithEvents gamedirAtl As Label
    Friend WithEvents Disclamer As Button
    Friend WithEvents Played0 As RadioButton
    Friend WithEvents Played1 As RadioButton
    Friend WithEvents MuriaMusic As CheckBox
    Friend WithEvents credits1 As Label
    Friend WithEvents credits3 As Label
    Friend WithEvents credits2 As Label
    Friend WithEvents ProgressText As Label
    Friend WithEvents VisitMode As CheckBox
    Friend WithEvents UpdaterVersion As Label
    Friend WithEvents GogInfo As Label
End Class
