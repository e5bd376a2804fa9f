' Holds the form's lifetime code and the state its handlers share. The constructor builds the
' controls through InitializeComponent, and Dispose releases the designer's component container.
' The fields carry printer tables, per-size counters and index arrays, saved display settings,
' revision parts and message texts between calls. Two ANSI Win32 imports read a profile string and
' query device capabilities.
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swcommands
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOneClickPrinting
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs MyBase.Dispose even if components.Dispose throws, so the form's
        ' handle is still released.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Private Const swDocNONE As Integer = 0
    Private Const swDocPART As Integer = 1
    Private Const swDocASSEMBLY As Integer = 2
    Private Const swDocDRAWING As Integer = 3
    Private Const swDocSDM As Integer = 4

    ''' <summary>
    ''' VB array bounds are upper indices, so each of these three arrays holds 33 entries (0 through
    ''' 32).
    ''' </summary>
    Private mlvhNames(32) As String
    Private mlvhDrivers(32) As String
    Private mlvhPorts(32) As String
    Private mlvhPrinters As Long

    Private swSheet As Sheet
    Private modView As ModelView

    Private SheetCount As Integer
    Private SheetNames, SheetProp As Object
    Private ActiveSheetName As String

    Private IntUserLandCount As Integer
    Private IntA0LandCount As Integer
    Private IntA1LandCount As Integer
    Private IntA2LandCount As Integer
    Private IntA3LandCount As Integer
    Private IntA4PortCount As Integer
    Private IntA4LandCount As Integer
    Private IntELandCount As Integer
    Private IntDLandCount As Integer
    Private IntCLandCount As Integer
    Private IntBLandCount As Integer
    Private IntAPortCount As Integer
    Private IntALandCount As Integer

    Private lngArrPapersize() As Long

    Private j As Integer

    Private blnStarter As Boolean

    ''' <summary>
    ''' These arrays are Nothing until they are ReDim'd, so reading their Length or an element
    ''' before that throws.
    ''' </summary>
    Private IntArrPrintUser() As Integer
    Private IntArrPrintA0() As Integer
    Private IntArrPrintA1() As Integer
    Private IntArrPrintA2() As Integer
    Private IntArrPrintA3() As Integer
    Private IntArrPrintA4P() As Integer
    Private IntArrPrintA4L() As Integer
    Private IntArrPrintE() As Integer
    Private IntArrPrintD() As Integer
    Private IntArrPrintC() As Integer
    Private IntArrPrintB() As Integer
    Private IntArrPrintAP() As Integer
    Private IntArrPrintAL() As Integer

    Private DisplayMode As Integer
    Private displayEdgesInShadedMode As Boolean
    Private displayUseParentDisplayMode As Boolean

    Private RevNumber As String
    Private RevMajor As Integer
    Private RevMinor As Integer

    Private ActiveSheet As Object
    Private view As Object

    ''' <summary>
    ''' Holds 12 entries, indices 0 through 11.
    ''' </summary>
    Private msgtext(11) As String

    ''' <summary>
    ''' The ANSI import writes into lpReturnedString in place. The caller must pass a string already
    ''' padded to at least nSize characters, then cut it at the returned character count.
    ''' </summary>
    Private Declare Function GetProfileString Lib "kernel32" Alias "GetProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer) As Integer
    Private Declare Function DeviceCapabilities Lib "winspool.drv" Alias "DeviceCapabilitiesA" (ByVal lpDeviceName As String, ByVal lpPort As String, ByVal iIndex As Integer, ByVal lpOutput As String, ByVal dev As IntPtr) As Integer

    Private NoPrinter As String

End Class
