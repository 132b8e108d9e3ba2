' Stand-in for Outlook automation (Microsoft.Office.Interop.Outlook): a plain host that keeps the
' mail the program writes. MailItem.Send puts it in the Outbox folder beside the program: one UTF-8
' text file per mail (To, Subject, attachments, a blank line, then the body), with a copy of each
' attached file named after the mail. Nothing is sent over any network.

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Enum OlBodyFormat
        olFormatPlain = 1
    End Enum

    Public Enum OlAttachmentType
        olByValue = 1
    End Enum

    Public Interface _Application
        Sub Quit()
    End Interface

    Public Interface _MailItem
        Sub Send()
    End Interface

    <System.Runtime.InteropServices.ProgId("Outlook.Application")>
    Public Class Application
        Implements _Application

        Public Function CreateItem(ByVal ItemType As OlItemType) As Object
            If ItemType <> OlItemType.olMailItem Then Throw New ArgumentException("Only mail items can be made here.", "ItemType")
            Return New MailItem()
        End Function

        ' Mail is written out when sent, so there is nothing left to close.
        Public Sub Quit() Implements _Application.Quit
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class MailItem
        Implements _MailItem

        Public Property [To] As String = ""
        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public Property BodyFormat As OlBodyFormat = OlBodyFormat.olFormatPlain
        Public ReadOnly Property Attachments As New Attachments()

        Public Sub Send() Implements _MailItem.Send
            Dim Outbox As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Outbox")
            System.IO.Directory.CreateDirectory(Outbox)
            Dim Stem As String = Date.Now.ToString("yyyyMMdd-HHmmss-fff")
            Dim N As Integer = 0
            While System.IO.File.Exists(System.IO.Path.Combine(Outbox, Stem & If(N = 0, "", "-" & N) & ".txt"))
                N += 1
            End While
            If N > 0 Then Stem &= "-" & N
            Dim Text As New System.Text.StringBuilder()
            Text.Append("To: ").Append([To]).Append(vbCrLf)
            Text.Append("Subject: ").Append(Subject).Append(vbCrLf)
            For I As Integer = 0 To Attachments.Paths.Count - 1
                Dim Copy As String = Stem & "-" & (I + 1) & "-" & System.IO.Path.GetFileName(Attachments.Paths(I).Replace("\"c, "/"c))
                System.IO.File.Copy(Attachments.Paths(I), System.IO.Path.Combine(Outbox, Copy))
                Text.Append("Attachment: ").Append(Attachments.Paths(I)).Append(" (").Append(Copy).Append(")").Append(vbCrLf)
            Next
            Text.Append(vbCrLf).Append(Body)
            System.IO.File.WriteAllText(System.IO.Path.Combine(Outbox, Stem & ".txt"), Text.ToString(), New System.Text.UTF8Encoding(False))
        End Sub
    End Class

    Public Class Attachments
        Friend ReadOnly Paths As New List(Of String)

        Public Function Add(ByVal Source As Object, Optional ByVal Type As Object = Nothing) As Attachment
            If Not System.IO.File.Exists(CStr(Source)) Then Throw New System.IO.FileNotFoundException("No file to attach.", CStr(Source))
            Paths.Add(CStr(Source))
            Return New Attachment()
        End Function
    End Class

    Public Class Attachment
    End Class

End Namespace
