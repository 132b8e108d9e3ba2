Partial Public Class SymbAnal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the visible window of lines between the screen and the Proyps and Epids arrays: 15
    ''' lines from LinNo and 8 amount columns from SthlNo. Save = True reads the boxes back into the
    ''' arrays, Save = False shows the arrays and the column titles. Line R shows its position code
    ''' in Sproyp(R) and amount column C in Sepid(R + C*15), as the tab order in Load lays them out.
    ''' Amounts are kept in hundredths, as SymbRst stores them.
    ''' </summary>
    Private Sub Transfer(ByVal Save As Boolean)
        Dim R, C, K As Short

        If Not Save Then
            ' Title 0 belongs to the position code; titles 1-29 belong to amount columns 0-28.
            For K = 0 To 2
                Lepid(K).Text = EpidLekt(0, K)
            Next K
        End If
        For R = 0 To 14
            If Save Then
                Proyps(LinNo + R) = Val(Sproyp(R).Text)
            Else
                Sproyp(R).Text = CStr(Proyps(LinNo + R))
                FixNumTxt(Sproyp(R), 0, False)
            End If
            For C = 0 To 7
                ' Only the 29 amount columns exist, so a window past the last one shows nothing.
                If C + SthlNo <= 28 Then
                    If Save Then
                        Epids(LinNo + R, C + SthlNo) = CDbl(Sepid(R + C * 15).Text) * 100
                    Else
                        Sepid(R + C * 15).Text = CStr(Epids(LinNo + R, C + SthlNo) / 100)
                        FixNumTxt(Sepid(R + C * 15), 2, True)
                        If R = 0 Then
                            For K = 0 To 2
                                Lepid((C + 1) * 3 + K).Text = EpidLekt(C + 1 + SthlNo, K)
                            Next K
                        End If
                    End If
                End If
            Next C
        Next R
    End Sub

End Class
