' Button1 enlarges its own font one point at a time, measuring the text with TextRenderer, and
' keeps the first size whose text is taller or wider than the button. Button2 resets the font to
' 16 points.
Public Class Form_test

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim fntSize As Single
        Dim bFitsInside As Boolean = False
        Dim RozmiarMinimalny As Single = 1
        While bFitsInside = False
            fntSize += RozmiarMinimalny
            Dim _Test_Font As Font = New Font(Button1.Font.Name, fntSize)
            Dim _Wynik_Rozmiar As Size = TextRenderer.MeasureText(Button1.Text, _Test_Font)
            _Test_Font.Dispose()
            ' A zero button width or height ends the loop at size 1 instead of letting it run
            ' without end.
            If _Wynik_Rozmiar.Height > Button1.Height _
            Or _Wynik_Rozmiar.Width > Button1.Width _
            Or Button1.Height = 0 _
            Or Button1.Width = 0 Then
                bFitsInside = True
            End If
        End While
        If fntSize > 0 Then
            Button1.Font = New Font(Button1.Font.Name, fntSize)
            ' Lets the button repaint with the new font at once.
            Application.DoEvents()
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Button1.Font = New Font(Button1.Font.Name, 16)
        Application.DoEvents()
    End Sub
End Class
