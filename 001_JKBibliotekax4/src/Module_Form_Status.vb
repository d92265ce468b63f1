' Shows a status window for progress messages, enabled by a stored setting that is read once and
' cached in Form_Status_Uzywaj. Both public routines return at once when the setting is off.
' Otherwise each ensures a visible, undisposed JK_Form_Status, creating one when needed, and then
' adds white text to it or closes it.
Public Module Module_Form_Status
    Public Form_Status_Formatka As JK_Form_Status = Nothing
    Public Form_Status_Bledow As Integer = 0
    Public Form_Status_Ostrzezen As Integer = 0
    Public Form_Status_Czy_Drukowanie As Boolean = False
    Public Form_Status_Status_Blad As Boolean = False
    Public Form_Status_Button_WyslijPoczte As Boolean = True
    Public Form_Status_Ostatni_Komunikat As String = ""
    ''' <summary>
    ''' Declared as Object so that Nothing means the setting has not been read yet; after the first
    ''' check it holds a Boolean.
    ''' </summary>
    Public Form_Status_Uzywaj As Object = Nothing


    Private Sub Form_Status_Uzywaj_Sprawdz()
        ' Only a stored value that trims to exactly "1" enables the window, and "1" is also the
        ' default passed in.
        Form_Status_Uzywaj = JK_Rejestry.Rejestr_Odczytaj_DopiszJakNieMa("Form_Status_Uzywaj", "1").Trim = "1"


    End Sub

    Public Sub Form_Status_Dodaj_Opis(ByVal Tekst As String, Optional ByVal _Ukryj_Liste As Boolean = False)


        If IsNothing(Form_Status_Uzywaj) Then Form_Status_Uzywaj_Sprawdz()
        If Form_Status_Uzywaj = False Then Exit Sub

        JK_Czy_Demo_DLL("Dodaj_Opis")
        If IsNothing(Form_Status_Formatka) Then Form_Status_Formatka = New JK_Form_Status
        If Form_Status_Formatka.IsDisposed Then Form_Status_Formatka = New JK_Form_Status
        If Form_Status_Formatka.Visible = False Then Form_Status_Formatka.Show()
        Form_Status_Formatka.Form_Status_Dodaj_Opis_wew(Tekst, _Ukryj_Liste, JK_Form_Status.Form_Status_Dodaj_Opis_Kolory.Bialy)




    End Sub

    Public Sub Form_Status_Zamknij_Okno()
        If IsNothing(Form_Status_Uzywaj) Then Form_Status_Uzywaj_Sprawdz()
        If Form_Status_Uzywaj = False Then Exit Sub
        JK_Czy_Demo_DLL("Dodaj_Opis")
        If IsNothing(Form_Status_Formatka) Then Form_Status_Formatka = New JK_Form_Status
        If Form_Status_Formatka.IsDisposed Then Form_Status_Formatka = New JK_Form_Status
        If Form_Status_Formatka.Visible = False Then Form_Status_Formatka.Show()
        Form_Status_Formatka.Close()

    End Sub





End Module
