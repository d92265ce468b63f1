' Writes progress messages into one shared status-tree window, creating and showing it on demand.
' Every public routine first reads the enable switch from the registry on its first use and quits
' at once when the switch is off. Otherwise it runs the demo check, rebuilds the window if it is
' missing or disposed, shows it if hidden, and only then acts. Adding and changing text both turn
' the requested tree level into a node reference for JK_TreeView, so the window's TreeView_Status
' is the state all of them share.
Public Module Module_Form_StatusTree
    Public Form_StatusTree_Bledow As Integer = 0
    Public Form_StatusTree_Ostrzezen As Integer = 0

    Public Form_StatusTree_Czy_Drukowanie As Boolean = False
    Public Form_StatusTree_Status_Blad As Boolean = False
    ''' <summary>
    ''' Single window reused by every call. Once it has been shown and closed it is disposed, so the
    ''' next call sees IsDisposed and builds a fresh one.
    ''' </summary>
    Public Form_StatusTree_Formatka As JK_Form_StatusTree = Nothing
    Public Form_StatusTree_Button_WyslijPoczte As Boolean = True
    Public Form_StatusTree_Ostatni_Komunikat As String = ""

    ''' <summary>
    ''' Declared without a type and left Nothing so the first call can tell that the registry has
    ''' not been read yet. After that it holds a Boolean for the rest of the run.
    ''' </summary>
    Public Form_StatusTree_Uzywaj = Nothing
    ''' <summary>
    ''' Only a stored value of "1", after trimming, turns the window on. "0" is passed as the
    ''' default, so any other value leaves it off.
    ''' </summary>
    Private Sub Form_StatusTree_Uzywaj_Sprawdz()
        Form_StatusTree_Uzywaj = JK_Rejestry.Rejestr_Odczytaj_DopiszJakNieMa("Form_StatusTree_Uzywaj", "0").Trim = "1"
    End Sub


    ''' <summary>
    ''' Returns whatever Form_StatusTree_Dodaj_Opis_wew gives back for the new entry. A disabled
    ''' switch, or a level with no case below such as Specific_Node, ends the function with the
    ''' Integer default 0. _Node_ID is not read here.
    ''' </summary>
    Public Function Form_StatusTree_Opis_Dodaj(ByVal Tekst As String,
                                            Optional ByVal _Poziom As JK_TreeView.JK_Treenode_poziom = JK_TreeView.JK_Treenode_poziom.Current_Node,
                                            Optional ByVal _Node_ID As Integer = -1,
                                            Optional ByVal _Ikona As JK_TreeView.JK_StatusTree_Image = JK_TreeView.JK_StatusTree_Image.Puste,
                                            Optional ByVal _Ukryj_Liste As Boolean = False,
                                            Optional ByVal _kolor As JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory = JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Bialy) As Integer
        If IsNothing(Form_StatusTree_Uzywaj) Then Form_StatusTree_Uzywaj_Sprawdz()
        If Form_StatusTree_Uzywaj = False Then Exit Function

        JK_Czy_Demo_DLL("Form_StatusTree_Opis_Dodaj")
        If IsNothing(Form_StatusTree_Formatka) Then Form_StatusTree_Formatka = New JK_Form_StatusTree()
        If Form_StatusTree_Formatka.IsDisposed Then Form_StatusTree_Formatka = New JK_Form_StatusTree()
        If Form_StatusTree_Formatka.Visible = False Then Form_StatusTree_Formatka.Show()
        Select Case _Poziom
            ' -1 is passed for this level, while the other levels use the shared node references
            ' held by JK_TreeView.
            Case JK_TreeView.JK_Treenode_poziom.Top_of_Top
                Return Form_StatusTree_Formatka.Form_StatusTree_Dodaj_Opis_wew(-1, Tekst, _Ikona, _Ukryj_Liste,
                                                                            _kolor)
            Case JK_TreeView.JK_Treenode_poziom.Top_of_current
                Return Form_StatusTree_Formatka.Form_StatusTree_Dodaj_Opis_wew(JK_TreeView._Top_of_current, Tekst,
                                                                            _Ikona, _Ukryj_Liste, _kolor)
            Case JK_TreeView.JK_Treenode_poziom.Parent_of_current
                Return Form_StatusTree_Formatka.Form_StatusTree_Dodaj_Opis_wew(JK_TreeView._Parent_of_current, Tekst,
                                                                            _Ikona, _Ukryj_Liste, _kolor)
            Case JK_TreeView.JK_Treenode_poziom.Current_Node
                Return Form_StatusTree_Formatka.Form_StatusTree_Dodaj_Opis_wew(JK_TreeView._Current_Node, Tekst,
                                                                            _Ikona, _Ukryj_Liste, _kolor)
        End Select
    End Function

    ''' <summary>
    ''' Uses the same level mapping as Form_StatusTree_Opis_Dodaj, but it edits an existing node
    ''' through JK_TreeView_Zmien. It also accepts Specific_Node, where _Node_ID picks the node.
    ''' _Ukryj_Liste is not read.
    ''' </summary>
    Public Sub Form_StatusTree_Opis_Zmien(Optional _Tekst As String = Nothing,
                                          Optional ByVal _Poziom As JK_TreeView.JK_Treenode_poziom = JK_TreeView.JK_Treenode_poziom.Current_Node,
                                          Optional ByVal _Node_ID As Integer = -1,
                                          Optional ByVal _Ikona As JK_TreeView.JK_StatusTree_Image = JK_TreeView.JK_StatusTree_Image.Puste,
                                          Optional ByVal _Ukryj_Liste As Boolean = False,
                                          Optional ByVal _Kolor As JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory = JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Bialy)
        If IsNothing(Form_StatusTree_Uzywaj) Then Form_StatusTree_Uzywaj_Sprawdz()
        If (Form_StatusTree_Uzywaj = False) Then Exit Sub
        JK_Czy_Demo_DLL("Form_StatusTree_Opis_Zmien")
        If IsNothing(Form_StatusTree_Formatka) Then Form_StatusTree_Formatka = New JK_Form_StatusTree()
        If Form_StatusTree_Formatka.IsDisposed Then Form_StatusTree_Formatka = New JK_Form_StatusTree()
        If Form_StatusTree_Formatka.Visible = False Then Form_StatusTree_Formatka.Show()
        Select Case _Poziom
            Case JK_TreeView.JK_Treenode_poziom.Top_of_Top
                JK_TreeView.JK_TreeView_Zmien(Form_StatusTree_Formatka.TreeView_Status, -1, _Kolor, _Ikona, _Tekst)
            Case JK_TreeView.JK_Treenode_poziom.Top_of_current
                JK_TreeView.JK_TreeView_Zmien(Form_StatusTree_Formatka.TreeView_Status, JK_TreeView._Top_of_current,
                                              _Kolor, _Ikona, _Tekst)
            Case JK_TreeView.JK_Treenode_poziom.Parent_of_current
                JK_TreeView.JK_TreeView_Zmien(Form_StatusTree_Formatka.TreeView_Status, JK_TreeView._Parent_of_current,
                                              _Kolor, _Ikona, _Tekst)
            Case JK_TreeView.JK_Treenode_poziom.Current_Node
                JK_TreeView.JK_TreeView_Zmien(Form_StatusTree_Formatka.TreeView_Status, JK_TreeView._Current_Node, _Kolor,
                                              _Ikona, _Tekst)
            Case JK_TreeView.JK_Treenode_poziom.Specific_Node
                JK_TreeView.JK_TreeView_Zmien(Form_StatusTree_Formatka.TreeView_Status, _Node_ID, _Kolor, _Ikona, _Tekst)
        End Select
    End Sub


    ''' <summary>
    ''' Goes through the same create-and-show steps as the other routines, so if no window exists
    ''' one is built and shown just before Close. After Close the instance is disposed and the next
    ''' message opens a new window.
    ''' </summary>
    Public Sub Form_StatusTree_Zamknij_Okno()
        If IsNothing(Form_StatusTree_Uzywaj) Then Form_StatusTree_Uzywaj_Sprawdz()
        If (Form_StatusTree_Uzywaj = False) Then Exit Sub
        JK_Czy_Demo_DLL("Dodaj_Opis")
        If IsNothing(Form_StatusTree_Formatka) Then Form_StatusTree_Formatka = New JK_Form_StatusTree()
        If Form_StatusTree_Formatka.IsDisposed Then Form_StatusTree_Formatka = New JK_Form_StatusTree()
        If Form_StatusTree_Formatka.Visible = False Then Form_StatusTree_Formatka.Show()
        Form_StatusTree_Formatka.Close()
    End Sub

End Module
