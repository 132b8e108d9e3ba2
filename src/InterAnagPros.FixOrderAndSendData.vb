Partial Public Class InterAnagPros
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets which browser is in front, as in the sister forms InterKatag and InterOikApox: Zord 0
    ''' shows WebBr(0) and enables PrtBut, Zord 1 shows WebBr(1) and disables it.
    ''' </summary>
    Private Sub FixOrder()
        Select Case Zord
            Case 0
                WebBr(0).BringToFront()
                WebBr(1).SendToBack()
                PrtBut.Enabled = True
            Case 1
                WebBr(0).SendToBack()
                WebBr(1).BringToFront()
                PrtBut.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Starts the run on the portal's first page; every later step is driven from
    ''' WebBr_DocumentComplete. Any error shows its message and closes the form.
    ''' </summary>
    Private Sub SendData()
        On Error GoTo Ler
        WebBr(0).Navigate("https://eservices.yeka.gr")
        WebBr(0).Silent = True
        GoTo LM
Ler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
LM:
        On Error GoTo 0
    End Sub
End Class
