' Tree-view helpers of the status tree: the levels a message can be added at, the node images and
' colours, and adding, changing and loading nodes. Every added node becomes the current one, and
' the references below follow it.
Public Module JK_TreeView

    Public Enum JK_Treenode_poziom
        Top_of_Top
        Top_of_current
        Parent_of_current
        Current_Node
        Specific_Node
    End Enum

    Public Enum JK_StatusTree_Image
        Puste
        Drukowanie
        Dzwonek
        Klodka
        Klucze
        Koperta
        Kosz
        Lupa
        OK
        Piorun
        Pytanie
        Plus
        Zapisz
        Uwaga
        Meta_Czerwona
        Meta_Zielona
        Flaga_Zielona
        Flaga_Czerwona
        Stopy1
        Stopy2
        Informacja
    End Enum

    Public Enum Form_StatusTree_Dodaj_Opis_Kolory
        Bialy
        Zielony
        Niebieski
        Rozowy
        Szary
        Czerwony
        Pomaranczowy
    End Enum

    ''' <summary>
    ''' IDs of the top-level node above the current one, of the current node's parent (-1 at the top)
    ''' and of the current node.
    ''' </summary>
    Public _Top_of_current As Integer = -1
    Public _Parent_of_current As Integer = -1
    Public _Current_Node As Integer = -1

    Public JK_StatusTree_Current_ID As Integer = 0
    Public JK_StatusTree_ImageList As New ImageList

    Private Function JK_TreeView_Kolor(ByVal _Kolor As Form_StatusTree_Dodaj_Opis_Kolory) As Color
        Select Case _Kolor
            Case Form_StatusTree_Dodaj_Opis_Kolory.Zielony : Return Color.LightGreen
            Case Form_StatusTree_Dodaj_Opis_Kolory.Niebieski : Return Color.LightBlue
            Case Form_StatusTree_Dodaj_Opis_Kolory.Rozowy : Return Color.Pink
            Case Form_StatusTree_Dodaj_Opis_Kolory.Szary : Return Color.LightGray
            Case Form_StatusTree_Dodaj_Opis_Kolory.Czerwony : Return Color.OrangeRed
            Case Form_StatusTree_Dodaj_Opis_Kolory.Pomaranczowy : Return Color.Orange
            Case Else : Return Color.White
        End Select
    End Function

    Private Function JK_TreeView_Znajdz(ByVal _TreeView As TreeView, ByVal _ID As Integer) As TreeNode
        Dim _Znalezione() As TreeNode = _TreeView.Nodes.Find(_ID.ToString, True)
        If _Znalezione.Length = 0 Then Return Nothing
        Return _Znalezione(0)
    End Function

    ''' <summary>
    ''' Adds a node named by its ID under the node _ParentID, or at the top level when the parent is
    ''' -1 or not in the tree; _Rozwin expands the parent.
    ''' </summary>
    Public Function JK_TreeView_Dodaj(ByVal _Rozwin As Boolean, ByVal _TreeView As TreeView, ByVal _ParentID As Integer, ByVal _ID As Integer,
                                      ByVal _Tekst As String, ByVal _Kolor As Form_StatusTree_Dodaj_Opis_Kolory, ByVal _Ikona As JK_StatusTree_Image) As TreeNode
        Dim _Rodzic As TreeNode = JK_TreeView_Znajdz(_TreeView, _ParentID)
        Dim _Node As New TreeNode(_Tekst) With {.Name = _ID.ToString, .ImageKey = _Ikona.ToString, .SelectedImageKey = _Ikona.ToString,
                                                .BackColor = JK_TreeView_Kolor(_Kolor)}
        If IsNothing(_Rodzic) Then
            _TreeView.Nodes.Add(_Node)
            _Top_of_current = _ID
            _Parent_of_current = -1
        Else
            _Rodzic.Nodes.Add(_Node)
            If _Rozwin Then _Rodzic.Expand()
            Dim _Gora As TreeNode = _Rodzic
            While Not IsNothing(_Gora.Parent)
                _Gora = _Gora.Parent
            End While
            _Top_of_current = CInt(_Gora.Name)
            _Parent_of_current = _ParentID
        End If
        _Current_Node = _ID
        Return _Node
    End Function

    ''' <summary>
    ''' Changes the colour, image and, unless _Tekst is Nothing, the text of the node _ID.
    ''' </summary>
    Public Sub JK_TreeView_Zmien(ByVal _TreeView As TreeView, ByVal _ID As Integer, ByVal _Kolor As Form_StatusTree_Dodaj_Opis_Kolory,
                                 ByVal _Ikona As JK_StatusTree_Image, ByVal _Tekst As String)
        Dim _Node As TreeNode = JK_TreeView_Znajdz(_TreeView, _ID)
        If IsNothing(_Node) Then Exit Sub
        _Node.BackColor = JK_TreeView_Kolor(_Kolor)
        _Node.ImageKey = _Ikona.ToString
        _Node.SelectedImageKey = _Ikona.ToString
        If Not IsNothing(_Tekst) Then _Node.Text = _Tekst
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from the rows, the status column giving the colour: 0 white, 1 error,
    ''' 2 warning, 3 green, 4 blue, 5 pink, 6 grey; the time becomes the tooltip.
    ''' </summary>
    Public Sub JK_TreeView_Wczytaj(ByVal _TreeView As TreeView, ByVal _Tabela As DataTable, ByVal _Kolumna_ParentID As String, ByVal _Kolumna_ID As String,
                                   ByVal _Kolumna_Tekst As String, ByVal _Kolumna_Status As String, ByVal _Kolumna_Czas As String, ByVal _Kolumna_Ikona As String)
        Dim _Kolory() As Form_StatusTree_Dodaj_Opis_Kolory = {Form_StatusTree_Dodaj_Opis_Kolory.Bialy, Form_StatusTree_Dodaj_Opis_Kolory.Czerwony,
            Form_StatusTree_Dodaj_Opis_Kolory.Pomaranczowy, Form_StatusTree_Dodaj_Opis_Kolory.Zielony, Form_StatusTree_Dodaj_Opis_Kolory.Niebieski,
            Form_StatusTree_Dodaj_Opis_Kolory.Rozowy, Form_StatusTree_Dodaj_Opis_Kolory.Szary}
        _TreeView.BeginUpdate()
        _TreeView.Nodes.Clear()
        For Each _Wiersz As DataRow In _Tabela.Rows
            Dim _Node As TreeNode = JK_TreeView_Dodaj(False, _TreeView, _Wiersz(_Kolumna_ParentID), _Wiersz(_Kolumna_ID), _Wiersz(_Kolumna_Tekst).ToString,
                                                      _Kolory(_Wiersz(_Kolumna_Status)), [Enum].Parse(GetType(JK_StatusTree_Image), _Wiersz(_Kolumna_Ikona).ToString))
            _Node.ToolTipText = _Wiersz(_Kolumna_Czas).ToString
        Next
        _TreeView.EndUpdate()
    End Sub

End Module
