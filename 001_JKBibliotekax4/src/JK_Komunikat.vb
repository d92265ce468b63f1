' Message dialog of the library: a modal window with a coloured background, an icon, the text
' ("|" starts a new line) and up to two buttons; it returns the DialogResult of the button pressed.
Public Module JK_Komunikat_Modul

    Public Enum _Tlo
        Czerwone = 0
        Szare
    End Enum

    Public Enum _Ikona
        ICO_Uwaga = 0
        ICO_Informacja
    End Enum

    Public Enum _Button_Ikona
        ICO_OK = 0
        ICO_Brak = 5
    End Enum

    ''' <summary>
    ''' Button 1 answers OK, button 2 Cancel; a second button with ICO_Brak and no text is not shown.
    ''' _Zawsze_Na_Wierzchu keeps the window on top, _Sekund above 0 closes it by itself after that
    ''' many seconds with _Wynik_Domyslny, and _Szerokosc above 0 sets the width.
    ''' </summary>
    Public Function JK_Komunikat(ByVal _Tlo_Koloru As _Tlo, ByVal _Ikona_Komunikatu As _Ikona, ByVal _Tytul As String, ByVal _Tekst As String,
                                 ByVal _Button1_Tekst As String, ByVal _Button1_Ikona As _Button_Ikona,
                                 ByVal _Button2_Tekst As String, ByVal _Button2_Ikona As _Button_Ikona,
                                 ByVal _Zawsze_Na_Wierzchu As Boolean, ByVal _Sekund As Integer,
                                 ByVal _Wynik_Domyslny As DialogResult, ByVal _Szerokosc As Integer) As DialogResult
        Using _Form As New Form
            _Form.Name = "JK_Komunikat"
            _Form.Text = IIf(_Tytul = "", My.Application.Info.AssemblyName, _Tytul)
            _Form.FormBorderStyle = FormBorderStyle.FixedDialog
            _Form.StartPosition = FormStartPosition.CenterScreen
            _Form.MinimizeBox = False
            _Form.MaximizeBox = False
            _Form.TopMost = _Zawsze_Na_Wierzchu
            _Form.BackColor = IIf(_Tlo_Koloru = _Tlo.Czerwone, Color.MistyRose, Color.Gainsboro)
            _Form.Width = IIf(_Szerokosc > 0, _Szerokosc, 420)

            Dim _Obraz As New PictureBox With {.Image = IIf(_Ikona_Komunikatu = _Ikona.ICO_Uwaga, SystemIcons.Warning, SystemIcons.Information).ToBitmap,
                                              .Location = New Point(12, 12), .Size = New Size(32, 32)}
            Dim _Etykieta As New Label With {.Text = _Tekst.Replace("|", vbNewLine), .Location = New Point(56, 12), .AutoSize = True,
                                            .MaximumSize = New Size(_Form.ClientSize.Width - 68, 0)}
            _Form.Controls.Add(_Obraz)
            _Form.Controls.Add(_Etykieta)
            _Form.ClientSize = New Size(_Form.ClientSize.Width, Math.Max(_Etykieta.PreferredHeight, 32) + 64)

            Dim _Button1 As New Button With {.Text = IIf(_Button1_Tekst = "", "OK", _Button1_Tekst), .DialogResult = DialogResult.OK,
                                            .Size = New Size(90, 28), .Location = New Point(_Form.ClientSize.Width - 102, _Form.ClientSize.Height - 40)}
            _Form.Controls.Add(_Button1)
            _Form.AcceptButton = _Button1
            If Not (_Button2_Ikona = _Button_Ikona.ICO_Brak And _Button2_Tekst = "") Then
                Dim _Button2 As New Button With {.Text = IIf(_Button2_Tekst = "", "Anuluj", _Button2_Tekst), .DialogResult = DialogResult.Cancel,
                                                .Size = New Size(90, 28), .Location = New Point(_Form.ClientSize.Width - 200, _Form.ClientSize.Height - 40)}
                _Form.Controls.Add(_Button2)
                _Form.CancelButton = _Button2
            End If

            If _Sekund > 0 Then
                Dim _Zegar As New Timer With {.Interval = _Sekund * 1000}
                AddHandler _Zegar.Tick, Sub()
                                            _Zegar.Stop()
                                            _Form.DialogResult = _Wynik_Domyslny
                                        End Sub
                _Zegar.Start()
            End If
            Return _Form.ShowDialog()
        End Using
    End Function

    ''' <summary>
    ''' Breaks a long text at spaces into lines of at most 60 characters joined by _Separator.
    ''' </summary>
    Public Function Komunikat_Podziel(ByVal _Tekst As String, ByVal _Separator As String) As String
        Dim _Linie As New List(Of String)
        Dim _Linia As String = ""
        For Each _Slowo As String In _Tekst.Split(" "c)
            If _Linia <> "" And (_Linia & " " & _Slowo).Length > 60 Then
                _Linie.Add(_Linia)
                _Linia = _Slowo
            Else
                _Linia = IIf(_Linia = "", _Slowo, _Linia & " " & _Slowo)
            End If
        Next
        _Linie.Add(_Linia)
        Return String.Join(_Separator, _Linie)
    End Function

End Module
