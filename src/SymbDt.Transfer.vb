Partial Public Class SymbDt

    ''' <summary>
    ''' Moves the 15 visible rows between the screen and the Types and Epids arrays, starting at
    ''' row LinNo. Save = True reads the boxes back into the arrays, Save = False shows the arrays.
    ''' Row R on screen is Stype(R) and the three Sepid boxes R*3 to R*3+2.
    ''' </summary>
    Private Sub Transfer(ByVal Save As Boolean)
        Dim R As Short
        For R = 0 To 14
            If Save Then
                Types(LinNo + R) = Stype(R).SelectedIndex
                Epids(LinNo + R, 0) = Sepid(R * 3).Text
                Epids(LinNo + R, 1) = Sepid(R * 3 + 1).Text
                Epids(LinNo + R, 2) = Sepid(R * 3 + 2).Text
            Else
                Stype(R).SelectedIndex = Types(LinNo + R)
                Sepid(R * 3).Text = Epids(LinNo + R, 0)
                Sepid(R * 3 + 1).Text = Epids(LinNo + R, 1)
                Sepid(R * 3 + 2).Text = Epids(LinNo + R, 2)
            End If
        Next R
    End Sub

End Class
