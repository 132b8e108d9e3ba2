' Declares part of the ConvMis module, holding the program version string and a private
' module-level flag.
Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.VisualBasic.FileIO
Imports ADODB.DataTypeEnum
Imports System.Reflection
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Authentication
Imports Microsoft.Office.Interop
Imports System.Media
Imports System.Security.Cryptography


Partial Module ConvMis
    ''' <summary>
    ''' Module members are in scope project-wide, so any code can read this unqualified.
    ''' </summary>
    Public Const ProgVer As String = "7.94"
    ''' <summary>
    ''' Private to ConvMis; it starts False until code sets it.
    ''' </summary>
    Dim ShowMess As Boolean

End Module
