' Status window: a list of progress messages, one coloured line each. A "#C" prefix marks an
' error and a "#P" prefix a warning; both are counted in Module_Form_Status.
Public Class JK_Form_Status
    Inherits Form_Pusta

    Public Enum Form_Status_Dodaj_Opis_Kolory
        Bialy
        Czerwony
        Pomaranczowy
    End Enum

    Public WithEvents ListView_Status As New ListView With {.View = View.Details, .Dock = DockStyle.Fill, .FullRowSelect = True,
                                                          .HeaderStyle = ColumnHeaderStyle.None}

    Sub New()
        Text = "Status"
        Icon = JK_Ikona_Programu
        ClientSize = New Size(480, 300)
        ' The list has one column and its header is hidden; a width of 460 fits inside the
        ' 480-pixel client area.
        ListView_Status.Columns.Add("", 460)
        Controls.Add(ListView_Status)
        ' BringToFront makes the list dock last, so its Fill takes only the space left by the menu
        ' and strips of Form_Pusta.
        ListView_Status.BringToFront()
    End Sub

    Public Sub Form_Status_Dodaj_Opis_wew(ByVal Tekst As String, ByVal _Ukryj_Liste As Boolean, ByVal _Kolor As Form_Status_Dodaj_Opis_Kolory)
        ' A prefix overrides the colour passed in and is cut off: "#CNo file" is shown in red as
        ' "No file".
        Select Case Mid(Tekst, 1, 2)
            Case "#C"
                Tekst = Mid(Tekst, 3)
                _Kolor = Form_Status_Dodaj_Opis_Kolory.Czerwony
            Case "#P"
                Tekst = Mid(Tekst, 3)
                _Kolor = Form_Status_Dodaj_Opis_Kolory.Pomaranczowy
        End Select
        ' Each message becomes one row: line breaks turn into spaces and the time goes first, as
        ' in "14:03:07  No file".
        Dim _Pozycja As ListViewItem = ListView_Status.Items.Add(Now.ToString("HH:mm:ss") & "  " & Tekst.Replace(vbNewLine, " "))
        Select Case _Kolor
            Case Form_Status_Dodaj_Opis_Kolory.Czerwony
                _Pozycja.BackColor = Color.OrangeRed
                ' Only red and orange lines are counted. The last message is stored without its
                ' prefix.
                Form_Status_Bledow += 1
                Form_Status_Status_Blad = True
                Form_Status_Ostatni_Komunikat = Tekst
            Case Form_Status_Dodaj_Opis_Kolory.Pomaranczowy
                _Pozycja.BackColor = Color.Orange
                Form_Status_Ostrzezen += 1
                Form_Status_Ostatni_Komunikat = Tekst
        End Select
        ListView_Status.Visible = Not _Ukryj_Liste
        _Pozycja.EnsureVisible()
        ' Lets the list repaint while the caller's long work keeps the UI thread busy.
        Application.DoEvents()
    End Sub

End Class
