' Declares part of the main window form: its component container, a tooltip and a set of menu
' items declared WithEvents so that event handlers can attach to them. It also imports the WinINet
' functions and constants for fetching a URL, and holds a few form-level state fields. The WinINet
' calls are meant to be used in order: open a session, open a URL on that session, read from the
' URL handle in a loop, then close each handle.
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic.FileIO
Imports SHDocVW
Imports MSHTML
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Net.NetworkInformation
Imports System.Runtime.Serialization.Formatters.Binary
Imports EO.WebBrowser

Imports Microsoft.Win32


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer-managed container; components added to it are disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to each menu item's events, such as Click.
    ''' </summary>
    Friend WithEvents Mn1700 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn1701 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn131 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn132 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn133 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn1300 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn23283 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn23284 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn23285 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn6453 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn6454 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn6455 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn1024 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn1025 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn1013 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn1014 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn1015 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn1016 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn1031 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn1032 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn6456 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn6457 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn6458 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn6459 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn6463 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn24272 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn51618 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu81482 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn4319 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn23286 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn23287 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mn23288 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The "A" alias selects the ANSI entry point, so strings are marshalled as ANSI and the
    ''' returned session handle is held in an Integer.
    ''' </summary>
    Private Declare Function InternetOpen Lib "wininet.dll" Alias "InternetOpenA" (ByVal sAgent As String, ByVal lAccessType As Integer, ByVal sProxyName As String, ByVal sProxyBypass As String, ByVal lFlags As Integer) As Integer
    Private Declare Function InternetOpenUrl Lib "wininet.dll" Alias "InternetOpenUrlA" (ByVal hOpen As Integer, ByVal sUrl As String, ByVal sHeaders As String, ByVal lLength As Integer, ByVal lFlags As Integer, ByVal lContext As Integer) As Integer
    ''' <summary>
    ''' The caller must size the String buffer to at least lNumBytesToRead characters beforehand;
    ''' the number of bytes actually read comes back through the ByRef argument, and a count of zero
    ''' marks the end of the data.
    ''' </summary>
    Private Declare Function InternetReadFile Lib "wininet.dll" (ByVal hFile As Integer, ByVal sBuffer As String, ByVal lNumBytesToRead As Integer, ByRef lNumberOfBytesRead As Integer) As Short
    ''' <summary>
    ''' Both the URL handle and the session handle need to be closed through this function once
    ''' reading is done.
    ''' </summary>
    Private Declare Function InternetCloseHandle Lib "wininet.dll" (ByVal hInet As Integer) As Short

    ' Checks internet connection ready
    Private Const scUserAgent As String = "LiveUpdate"
    ''' <summary>
    ''' As an Integer literal, &amp;H80000000 has only the sign bit set; the flag forces a fresh
    ''' download rather than a cached copy.
    ''' </summary>
    Private Const INTERNET_FLAG_RELOAD As Integer = &H80000000
    ''' <summary>
    ''' Zero tells InternetOpen to use the proxy settings configured in the system.
    ''' </summary>
    Private Const INTERNET_OPEN_TYPE_PRECONFIG As Short = 0

    Dim I As Short
    Dim AllOk As Boolean

    Dim TempThemeNumber As Byte
    Dim VertMenou As Boolean
    Dim BmpFoto As Boolean 'Pokazuje bitmape z bitmape set

End Class
