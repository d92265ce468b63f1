' Collects status messages in a tree view and stores each one as a row, either in the
' JK_StatusTree database table for this assembly name and computer name, or in an in-memory
' DataTable when there is no database. Load clears earlier rows for this application and
' workstation, builds the node image list and then clears _load, so that from then on the filter
' radio buttons react. Callers add entries through Form_StatusTree_Dodaj_Opis_wew, directly or
' through its wrappers, which picks a status code, stores the row, updates the error and warning
' counters shown on the radio buttons and, while the tree is visible, reloads the data and adds
' the node. Switching the filter rebuilds the whole tree through WczytajTree, which also keeps the
' filter in pom_where for later reads on mouse wheel. While the tree is hidden, each added entry
' skips the reload and the node insertion.
Public Class JK_Form_StatusTree
    ''' <summary>
    ''' Cache of database rows for this application and workstation, filled by Load and WczytajTree
    ''' and handed to JK_TreeView_Wczytaj to build the nodes.
    ''' </summary>
    Dim pom_StatusTree_tab_SQL As New DataTable
    ''' <summary>
    ''' In-memory store used instead of the database table, with the same column names, so the same
    ''' filter text from WczytajTree works against it.
    ''' </summary>
    Dim pom_StatusTree_tab_NO_SQL As New DataTable
    Dim Sekund As Integer = 0
    ''' <summary>
    ''' Holds the status code (0 to 6) chosen for the entry being added; the first
    ''' half of Form_StatusTree_Dodaj_Opis_wew sets it and the later halves read it for the row, the
    ''' colour and the filter check.
    ''' </summary>
    Dim pom_StatusTree_Status As Integer = 0
    ''' <summary>
    ''' Filter last built by WczytajTree; the mouse wheel handler reuses it, so it stays empty until
    ''' WczytajTree has run once.
    ''' </summary>
    Dim pom_where As String = ""

    Sub New()
        InitializeComponent()
        ' The schema must exist before any entry is added without a database, because the add path
        ' writes these columns by name.
        pom_StatusTree_tab_NO_SQL.Columns.Add("StatusTree_ID", GetType(Integer))
        pom_StatusTree_tab_NO_SQL.Columns.Add("StatusTree_Aplikacja", GetType(String))
        pom_StatusTree_tab_NO_SQL.Columns.Add("StatusTree_Stanowisko", GetType(String))
        pom_StatusTree_tab_NO_SQL.Columns.Add("StatusTree_ParentID", GetType(Integer))
        pom_StatusTree_tab_NO_SQL.Columns.Add("StatusTree_Godzina", GetType(DateTime))
        pom_StatusTree_tab_NO_SQL.Columns.Add("StatusTree_Komunikat", GetType(String))
        pom_StatusTree_tab_NO_SQL.Columns.Add("StatusTree_Status", GetType(Integer))
        pom_StatusTree_tab_NO_SQL.Columns.Add("StatusTree_Ikona", GetType(String))
    End Sub
    Private Sub Form_StatusTree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = JK_Ikona_Programu
        SS_Gorny.Visible = True
        SS_Dolny.Visible = False

        AddHandler Button_Zamknij.MouseEnter, AddressOf JK_MouseEnter
        AddHandler Button_Zamknij.MouseLeave, AddressOf JK_MouseLeave

        ' Both counters start at zero on each Load, so the numbers on the radio buttons count only
        ' entries added since the window was loaded.
        Form_StatusTree_Bledow = 0
        Form_StatusTree_Ostrzezen = 0

        Button_Drukuj.Visible = False

        '---------------------------
        '       Czy jest SQL

        If _Czy_Jest_SQL Then
            Tabela_Status_Tree()
            ' Rows of earlier runs for the same application and workstation are deleted first, so
            ' the list starts fresh while rows of other programs or computers stay in the table.
            Tabela_WykonajPolecenie("DELETE FROM JK_StatusTree where StatusTree_Aplikacja ='" & My.Application.Info.AssemblyName.Trim & "' and StatusTree_Stanowisko ='" & My.Computer.Name.Trim & "'", False, 0)
            ' Uses the same application and workstation filter as the delete above, so the cache
            ' covers exactly the rows this window owns.
            pom_StatusTree_tab_SQL = Tabela_Select("*", "JK_StatusTree", "StatusTree_Aplikacja ='" & My.Application.Info.AssemblyName.Trim & "' and StatusTree_Stanowisko ='" & My.Computer.Name.Trim & "'", "", False, 0)
        Else
            ' Without a database, clearing the table also restarts the row IDs at 1, because new
            ' IDs are derived from the row count.
            pom_StatusTree_tab_NO_SQL.Rows.Clear()
        End If

        ' Colour depth and image size are set before any image is added, because changing either
        ' one in an ImageList discards the images it already holds.
        JK_StatusTree_ImageList.ColorDepth = ColorDepth.Depth32Bit
        JK_StatusTree_ImageList.ImageSize = New Size(16, 16)
        JK_StatusTree_ImageList.TransparentColor = Color.Transparent

        ' The keys are written the same way as the JK_StatusTree_Image member names, such as
        ' Puste, whose ToString value is stored in StatusTree_Ikona.
        JK_StatusTree_ImageList.Images.Add("Drukowanie", My.Resources.DRUKUJ_16x16)
        JK_StatusTree_ImageList.Images.Add("Dzwonek", My.Resources.DZWONEK_32x32)
        JK_StatusTree_ImageList.Images.Add("Klodka", My.Resources.KLODKA_32X32)
        JK_StatusTree_ImageList.Images.Add("Klucze", My.Resources.KLUCZE_win_16X16)
        JK_StatusTree_ImageList.Images.Add("Koperta", My.Resources.koperta_zamknieta_16x16x32bit)
        JK_StatusTree_ImageList.Images.Add("Kosz", My.Resources.KOSZ16x16)
        JK_StatusTree_ImageList.Images.Add("Lupa", My.Resources.LUPA_16x16)
        JK_StatusTree_ImageList.Images.Add("OK", My.Resources.OK_16x16)
        JK_StatusTree_ImageList.Images.Add("Piorun", My.Resources.Piorun_16x16)
        JK_StatusTree_ImageList.Images.Add("Pytanie", My.Resources.Pytanie)
        JK_StatusTree_ImageList.Images.Add("Plus", My.Resources.PLUS_16x16)
        JK_StatusTree_ImageList.Images.Add("Zapisz", My.Resources.ZAPISZ_OK_16x16)
        JK_StatusTree_ImageList.Images.Add("Uwaga", My.Resources.Uwaga)
        JK_StatusTree_ImageList.Images.Add("Meta_Czerwona", My.Resources.META_CZERWONA_16x16)
        JK_StatusTree_ImageList.Images.Add("Meta_Zielona", My.Resources.META_ZIELONA_16x16)
        JK_StatusTree_ImageList.Images.Add("Flaga_Zielona", My.Resources.FLAGA_ZIELONA_16x16)
        JK_StatusTree_ImageList.Images.Add("Flaga_Czerwona", My.Resources.FLAGA_CZERWONA_16x16)
        JK_StatusTree_ImageList.Images.Add("Stopy1", My.Resources.STOPY_16x16)
        JK_StatusTree_ImageList.Images.Add("Stopy2", My.Resources.STOPY2_16x16)
        JK_StatusTree_ImageList.Images.Add("Informacja", My.Resources.Informacja)
        JK_StatusTree_ImageList.Images.Add("Puste", My.Resources.Puste_16x16)

        TreeView_Status.ImageList = JK_StatusTree_ImageList
        ' Until this point, CheckedChanged events raised during setup (RB_Wszystko is checked in
        ' InitializeComponent) return at once instead of loading the tree.
        _load = False
    End Sub

    Private Sub Button_Zamknij_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zamknij.Click
        Me.Close()
    End Sub

    Private Sub RB_Wszystko_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_Wszystko.CheckedChanged
        ' CheckedChanged fires for the button that is cleared as well as for the one that is
        ' checked; the Checked test lets only the new choice rebuild, so a switch costs a single
        ' reload.
        If _load Then Exit Sub
        If RB_Wszystko.Checked Then
            ' The progress bar is shown and the tree hidden while the data is reloaded and the
            ' nodes rebuilt, then both are restored; the same sequence is repeated for the other
            ' two filters.
            ProgressBar2.Visible = True
            TreeView_Status.Visible = False
            If _Czy_Jest_SQL Then JK_Doczytaj_Dane_Wyczysc_Tabele(pom_StatusTree_tab_SQL)
            WczytajTree(-1)
            JK_TreeView_Wczytaj(TreeView_Status, pom_StatusTree_tab_SQL, "StatusTree_ParentID", "StatusTree_ID", "StatusTree_Komunikat", "StatusTree_Status", "StatusTree_Godzina", "StatusTree_Ikona")
            TreeView_Status.Visible = True
            ProgressBar2.Visible = False
        End If
    End Sub

    Private Sub RB_Bledy_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_Bledy.CheckedChanged
        If _load Then Exit Sub
        If RB_Bledy.Checked Then
            ProgressBar2.Visible = True
            TreeView_Status.Visible = False
            If _Czy_Jest_SQL Then JK_Doczytaj_Dane_Wyczysc_Tabele(pom_StatusTree_tab_SQL)
            WczytajTree(-1)
            JK_TreeView_Wczytaj(TreeView_Status, pom_StatusTree_tab_SQL, "StatusTree_ParentID", "StatusTree_ID", "StatusTree_Komunikat", "StatusTree_Status", "StatusTree_Godzina", "StatusTree_Ikona")
            TreeView_Status.Visible = True
            ProgressBar2.Visible = False
        End If
    End Sub

    Private Sub RB_Ostrzezenia_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_Ostrzezenia.CheckedChanged
        If _load Then Exit Sub
        If RB_Ostrzezenia.Checked Then
            ProgressBar2.Visible = True
            TreeView_Status.Visible = False
            If _Czy_Jest_SQL Then JK_Doczytaj_Dane_Wyczysc_Tabele(pom_StatusTree_tab_SQL)
            WczytajTree(-1)
            JK_TreeView_Wczytaj(TreeView_Status, pom_StatusTree_tab_SQL, "StatusTree_ParentID", "StatusTree_ID", "StatusTree_Komunikat", "StatusTree_Status", "StatusTree_Godzina", "StatusTree_Ikona")
            TreeView_Status.Visible = True
            ProgressBar2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' With _ile = -1 the cached table is emptied before reading, which the full rebuilds use; any
    ''' other value keeps the rows already cached and passes the count on to JK_Doczytaj_Dane2.
    ''' </summary>
    Private Sub WczytajTree(_ile As Integer)
        Dim pom_status As Integer = -1

        ' The status codes match those set in Form_StatusTree_Dodaj_Opis_wew: warnings filter on
        ' 2, errors on 1, and "show all" (-1) adds no status condition.
        If RB_Ostrzezenia.Checked Then
            pom_status = 2
        ElseIf RB_Bledy.Checked Then
            pom_status = 1
        End If

        If pom_status = -1 Then
            pom_where = "StatusTree_Aplikacja ='" & My.Application.Info.AssemblyName.Trim & "' and StatusTree_Stanowisko ='" & My.Computer.Name.Trim & "'"
        Else
            pom_where = "StatusTree_Aplikacja ='" & My.Application.Info.AssemblyName.Trim & "' and StatusTree_Stanowisko ='" & My.Computer.Name.Trim & "' and StatusTree_Status=" & pom_status
        End If
        ' Lets queued window messages run, so the progress bar can paint before a read that may be
        ' slow.
        Application.DoEvents()

        If _Czy_Jest_SQL Then
            If _ile = -1 Then pom_StatusTree_tab_SQL.Rows.Clear()
            JK_Doczytaj_Dane2(Me, pom_StatusTree_tab_SQL, "StatusTree_ID", "*", "JK_StatusTree", pom_where, "", _ile)
        Else
            Dim pom_tab As New DataTable
            Dim pom_row As DataRow
            pom_tab.Columns.Add("StatusTree_ID", GetType(Integer))
            pom_tab.Columns.Add("StatusTree_Aplikacja", GetType(String))
            pom_tab.Columns.Add("StatusTree_Stanowisko", GetType(String))
            pom_tab.Columns.Add("StatusTree_ParentID", GetType(Integer))
            pom_tab.Columns.Add("StatusTree_Godzina", GetType(DateTime))
            pom_tab.Columns.Add("StatusTree_Komunikat", GetType(String))
            pom_tab.Columns.Add("StatusTree_Status", GetType(Integer))
            pom_tab.Columns.Add("StatusTree_Ikona", GetType(String))
            For Each pom_row In pom_StatusTree_tab_NO_SQL.Select(pom_where)
                pom_tab.ImportRow(pom_row)
            Next
            pom_StatusTree_tab_SQL = pom_tab
        End If
        Application.DoEvents()
    End Sub

    Public Sub Form_StatusTree_Zmien_Opis_Jezyk(_ParentID As Integer, Tekst As String)
        JK_Czy_Demo_DLL("Zmien_Opis_Jezyk")
        Form_StatusTree_Dodaj_Opis_wew(_ParentID, JK_Jezyk_Interfejsu_Oddaj(Tekst), JK_StatusTree_Image.Puste, , Form_StatusTree_Dodaj_Opis_Kolory.Bialy)
    End Sub
    ''' <summary>
    ''' The returned value is the ID of the new entry, which callers can pass back as _ParentID to
    ''' nest later messages under it; the status comes from a two-character '#' prefix when there is
    ''' one, otherwise from _kolor.
    ''' </summary>
    Public Function Form_StatusTree_Dodaj_Opis_wew(_ParentID As Integer, Tekst As String, Optional _Ikona As JK_StatusTree_Image = JK_StatusTree_Image.Puste, Optional _Ukryj_Liste As Boolean = False, Optional _kolor As Form_StatusTree_Dodaj_Opis_Kolory = Form_StatusTree_Dodaj_Opis_Kolory.Bialy) As Integer
        Dim pom_row As DataRow
        Dim pom_treenode As TreeNode
        '------------------------------------------------------------------------------------------------------------------------
        '  ------------> KOLORY
        '------------------------------------------------------------------------------------------------------------------------

        JK_Czy_Demo_DLL("Dodaj_Opis")

        ' Example: "#CDisk full" gives prefix "#C", status 1 and text "Disk full", adds one to the
        ' error count and becomes the last message. An unknown prefix such as "#X..." keeps its
        ' text unchanged with status 0. Empty text has no '#' and falls through to _kolor.
        If Mid(Tekst, 1, 1) = "#" Then
            Select Case Mid(Tekst, 1, 2)
                Case "#Z"
                    pom_StatusTree_Status = 3
                    Tekst = Mid(Tekst, 3)
                    ' Only errors (1) and warnings (2) set Form_StatusTree_Ostatni_Komunikat;
                    ' every other status clears it.
                    Form_StatusTree_Ostatni_Komunikat = ""
                Case "#N"
                    pom_StatusTree_Status = 4
                    Tekst = Mid(Tekst, 3)
                    Form_StatusTree_Ostatni_Komunikat = ""
                Case "#R"
                    pom_StatusTree_Status = 5
                    Tekst = Mid(Tekst, 3)
                    Form_StatusTree_Ostatni_Komunikat = ""
                Case "#S"
                    pom_StatusTree_Status = 6
                    Tekst = Mid(Tekst, 3)
                    Form_StatusTree_Ostatni_Komunikat = ""
                Case "#C"
                    pom_StatusTree_Status = 1
                    Tekst = Mid(Tekst, 3)
                    Form_StatusTree_Bledow = Form_StatusTree_Bledow + 1
                    Form_StatusTree_Ostatni_Komunikat = Tekst
                Case "#P"
                    pom_StatusTree_Status = 2
                    Tekst = Mid(Tekst, 3)
                    Form_StatusTree_Ostrzezen = Form_StatusTree_Ostrzezen + 1
                    Form_StatusTree_Ostatni_Komunikat = Tekst
                Case Else
                    pom_StatusTree_Status = 0
                    Form_StatusTree_Ostatni_Komunikat = ""
            End Select

        Else
            ' With no prefix the colour decides: Zielony 3, Niebieski 4, Rozowy 5, Szary 6,
            ' Czerwony 1 (error), Pomaranczowy 2 (warning), and Bialy or any other value 0.
            Select Case _kolor
                Case Form_StatusTree_Dodaj_Opis_Kolory.Zielony
                    pom_StatusTree_Status = 3
                    Form_StatusTree_Ostatni_Komunikat = ""
                Case Form_StatusTree_Dodaj_Opis_Kolory.Niebieski
                    pom_StatusTree_Status = 4
                    Form_StatusTree_Ostatni_Komunikat = ""
                Case Form_StatusTree_Dodaj_Opis_Kolory.Rozowy
                    pom_StatusTree_Status = 5
                    Form_StatusTree_Ostatni_Komunikat = ""
                Case Form_StatusTree_Dodaj_Opis_Kolory.Szary
                    pom_StatusTree_Status = 6
                    Form_StatusTree_Ostatni_Komunikat = ""
                Case Form_StatusTree_Dodaj_Opis_Kolory.Czerwony
                    pom_StatusTree_Status = 1
                    Form_StatusTree_Bledow = Form_StatusTree_Bledow + 1
                    Form_StatusTree_Ostatni_Komunikat = Tekst
                Case Form_StatusTree_Dodaj_Opis_Kolory.Pomaranczowy
                    pom_StatusTree_Status = 2
                    Form_StatusTree_Ostrzezen = Form_StatusTree_Ostrzezen + 1
                    Form_StatusTree_Ostatni_Komunikat = Tekst
                Case Form_StatusTree_Dodaj_Opis_Kolory.Bialy
                    pom_StatusTree_Status = 0
                    Form_StatusTree_Ostatni_Komunikat = ""
                Case Else
                    pom_StatusTree_Status = 0
                    Form_StatusTree_Ostatni_Komunikat = ""
            End Select
        End If

        '------------------------------------------------------------------------------------------------------------------------
        '  ------------> WSTAWIANIE I AKTUALIZACJA
        '------------------------------------------------------------------------------------------------------------------------

        If _Czy_Jest_SQL Then
            ' Single quotes in the text are doubled, so "It's" is sent as 'It''s' and stays one
            ' SQL string; the server's getdate() sets the time, and the value returned by
            ' Tabela_Insert becomes the current ID.
            JK_StatusTree_Current_ID =
                Tabela_Insert("JK_StatusTree",
                          "StatusTree_Aplikacja, StatusTree_Stanowisko, StatusTree_ParentID, StatusTree_Godzina, StatusTree_Komunikat, StatusTree_Status, StatusTree_Ikona",
                          "'" & My.Application.Info.AssemblyName.Trim & "','" & My.Computer.Name.Trim & "'," & _ParentID & ", getdate() ,'" & Tekst.Replace("'", "''") & "'," & pom_StatusTree_Status & ",'" & _Ikona.ToString & "'",
                          "StatusTree_ID", "StatusTree_ID", False, 0)
            oo()
        Else
            ' Without a database the row is built by hand with the local clock, and its ID is the
            ' row count plus one, so the first entry after Load gets 1, the next 2, and so on.
            pom_row = pom_StatusTree_tab_NO_SQL.NewRow()
            pom_row("StatusTree_ID") = pom_StatusTree_tab_NO_SQL.Rows.Count + 1
            pom_row("StatusTree_Aplikacja") = My.Application.Info.AssemblyName.Trim
            pom_row("StatusTree_Stanowisko") = My.Computer.Name.Trim
            pom_row("StatusTree_ParentID") = _ParentID
            pom_row("StatusTree_Godzina") = Now()
            pom_row("StatusTree_Komunikat") = Tekst
            pom_row("StatusTree_Status") = pom_StatusTree_Status
            pom_row("StatusTree_Ikona") = _Ikona.ToString

            pom_StatusTree_tab_NO_SQL.Rows.Add(pom_row)
            ' The new row's ID becomes the current ID, which the function returns at the end
            ' exactly as the database path does.
            JK_StatusTree_Current_ID = pom_row("StatusTree_ID")
            oo()
        End If

        '------------------------------------------------------------------------------------------------------------------------
        '  ------------> LICZNIK BLEDOW I OSTRZEZEN
        '------------------------------------------------------------------------------------------------------------------------


        If Form_StatusTree_Bledow > 0 Then
            ' The counters are updated before the tree, so the labels change even while the list
            ' is hidden.
            Form_StatusTree_Status_Blad = True
            RB_Bledy.ForeColor = Color.Red
            ' A new Font is built each time, keeping the family and size and changing only bold or
            ' regular.
            RB_Bledy.Font = New Font(RB_Bledy.Font.Name, RB_Bledy.Font.SizeInPoints, FontStyle.Bold)
            RB_Bledy.Text = "Pokoaż błędy (" & Form_StatusTree_Bledow & ")"
            RB_Bledy.Refresh()
        Else
            RB_Bledy.ForeColor = Color.Black
            RB_Bledy.Font = New Font(RB_Bledy.Font.Name, RB_Bledy.Font.SizeInPoints, FontStyle.Regular)
            RB_Bledy.Text = "Pokoaż błędy"
            RB_Bledy.Refresh()
        End If

        If Form_StatusTree_Ostrzezen > 0 Then
            RB_Ostrzezenia.ForeColor = Color.OrangeRed
            RB_Ostrzezenia.Font = New Font(RB_Ostrzezenia.Font.Name, RB_Ostrzezenia.Font.SizeInPoints, FontStyle.Bold)
            RB_Ostrzezenia.Text = "Pokaż ostrzeżenia (" & Form_StatusTree_Ostrzezen & ")"
            RB_Ostrzezenia.Refresh()
        Else
            RB_Ostrzezenia.ForeColor = Color.Black
            RB_Ostrzezenia.Font = New Font(RB_Bledy.Font.Name, RB_Bledy.Font.SizeInPoints, FontStyle.Regular)
            RB_Ostrzezenia.Text = "Pokaż ostrzeżenia"
            RB_Ostrzezenia.Refresh()
        End If

        ' Lets the relabelled radio buttons repaint before the reload below.
        Application.DoEvents()

        ' Hiding is done before the visibility check below, so a caller asking to hide the list
        ' also skips this entry's reload and node insertion.
        If _Ukryj_Liste Then
            If TreeView_Status.Visible Then
                TreeView_Status.Visible = False
                Button_Ukryj_Pokaz.Image = My.Resources.Rozwin_16x16
            End If
        End If

        If TreeView_Status.Visible Then
            ' Reads only new data into the cache, without the clearing a full rebuild does.
            WczytajTree(1)
            ' The colour is mapped back from the status, so a prefixed message such as "#PLow
            ' disk" sent with the default Bialy still gets the Pomaranczowy colour its prefix
            ' chose.
            Select Case pom_StatusTree_Status
                Case 3
                    _kolor = Form_StatusTree_Dodaj_Opis_Kolory.Zielony
                Case 4
                    _kolor = Form_StatusTree_Dodaj_Opis_Kolory.Niebieski
                Case 5
                    _kolor = Form_StatusTree_Dodaj_Opis_Kolory.Rozowy
                Case 6
                    _kolor = Form_StatusTree_Dodaj_Opis_Kolory.Szary
                Case 1
                    _kolor = Form_StatusTree_Dodaj_Opis_Kolory.Czerwony
                Case 2
                    _kolor = Form_StatusTree_Dodaj_Opis_Kolory.Pomaranczowy
                Case 0
                    _kolor = Form_StatusTree_Dodaj_Opis_Kolory.Bialy
            End Select

            ' The node is added only when the active filter admits it: with "errors" checked, a
            ' warning (status 2) is stored and counted but gets no node.
            If (RB_Ostrzezenia.Checked And pom_StatusTree_Status = 2) Or (RB_Bledy.Checked And pom_StatusTree_Status = 1) Or RB_Wszystko.Checked Then
                pom_treenode = JK_TreeView_Dodaj(False, TreeView_Status, _ParentID, JK_StatusTree_Current_ID, Tekst, _kolor, _Ikona)
                ' Selecting the new node scrolls it into view, and AfterSelect then copies its
                ' Name into JK_StatusTree_Current_ID.
                TreeView_Status.SelectedNode = pom_treenode
            End If

            oo()

        End If

        Return JK_StatusTree_Current_ID
    End Function

    ''' <summary>
    ''' Despite its name this adds a new plain white entry with no icon, the same as calling
    ''' Form_StatusTree_Dodaj_Opis_wew with its defaults.
    ''' </summary>
    Public Sub Form_StatusTree_Zmien_Opis(_ParentID As Integer, Tekst As String)
        Form_StatusTree_Dodaj_Opis_wew(_ParentID, Tekst, JK_StatusTree_Image.Puste, , Form_StatusTree_Dodaj_Opis_Kolory.Bialy)
    End Sub
    ''' <summary>
    ''' Passes the text through JK_Jezyk_Interfejsu_Oddaj and then adds it as a plain white entry
    ''' with no icon.
    ''' </summary>
    Public Sub Form_StatusTree_Dodaj_Opis_Jezyk(_ParentID As Integer, Tekst As String)
        JK_Czy_Demo_DLL("Dodaj_Opis_Jezyk")
        Form_StatusTree_Dodaj_Opis_wew(_ParentID, JK_Jezyk_Interfejsu_Oddaj(Tekst), JK_StatusTree_Image.Puste, , Form_StatusTree_Dodaj_Opis_Kolory.Bialy)
    End Sub

    Private Sub Form_StatusTree_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.Refresh()
    End Sub


    Private Sub Button_Zamknij_EnabledChanged(sender As System.Object, e As System.EventArgs) Handles Button_Zamknij.EnabledChanged
        ' When the close button becomes enabled, the mail button is shown and the tree's
        ' visibility is set again from the window state.
        If Button_Zamknij.Enabled Then
            Button_WyslijPoczte.Visible = True
            Form_StatusTree_ResizeEnd(sender, e)
        End If
    End Sub

    Private Sub Button_Drukuj_Click(sender As System.Object, e As System.EventArgs) Handles Button_Drukuj.Click

    End Sub
    ''' <summary>
    ''' A minimized window keeps the tree hidden and any other state shows it, so this also undoes a
    ''' hide made with Button_Ukryj_Pokaz.
    ''' </summary>
    Private Sub Form_StatusTree_ResizeEnd(sender As Object, e As System.EventArgs) Handles Me.ResizeEnd
        If WindowState = FormWindowState.Minimized Then
            TreeView_Status.Visible = False
        Else
            TreeView_Status.Visible = True
        End If

    End Sub

    Private Sub Button_WyslijPoczte_Click(sender As System.Object, e As System.EventArgs) Handles Button_WyslijPoczte.Click

        MsgBox("Button_WyslijPoczte_Click")

    End Sub

    ''' <summary>
    ''' Hiding only swaps the button image; showing again reads new rows into the cache with
    ''' WczytajTree(1) but does not rebuild the nodes here.
    ''' </summary>
    Private Sub Button_Ukryj_Pokaz_Click(sender As Object, e As System.EventArgs) Handles Button_Ukryj_Pokaz.Click
        If TreeView_Status.Visible Then
            TreeView_Status.Visible = False
            Button_Ukryj_Pokaz.Image = My.Resources.Rozwin_16x16
        Else
            TreeView_Status.Visible = True
            Button_Ukryj_Pokaz.Image = My.Resources.Zwin_16x16
            WczytajTree(1)
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the hide branch of Button_Ukryj_Pokaz_Click, and leaves the list alone when
    ''' it is already hidden.
    ''' </summary>
    Private Sub Form_StatusTree_Ukryj_Liste()
        JK_Czy_Demo_DLL("Ukryj_Liste")

        If TreeView_Status.Visible Then
            TreeView_Status.Visible = False
            Button_Ukryj_Pokaz.Image = My.Resources.Rozwin_16x16
        End If
    End Sub

    Private Sub TreeView_Status_DrawNode(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawTreeNodeEventArgs) Handles TreeView_Status.DrawNode

    End Sub

    Private Sub TreeView_Status_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TreeView_Status.MouseWheel
        ' Reads up to 50 more rows with the filter last built by WczytajTree; nothing happens when
        ' there is no database.
        If _Czy_Jest_SQL Then JK_Doczytaj_Dane2(Me, pom_StatusTree_tab_SQL, "StatusTree_ID", "*", "JK_StatusTree", pom_where, "", 50)
    End Sub

    Private Sub TreeView_Status_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView_Status.NodeMouseClick
        ' The node's Name is converted to the current ID, so clicking makes that entry the current
        ' one.
        JK_StatusTree_Current_ID = e.Node.Name
    End Sub

    Private Sub TreeView_Status_NodeMouseDoubleClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView_Status.NodeMouseDoubleClick
        If Not IsNothing(e.Node) Then
            JK_StatusTree_Current_ID = e.Node.Name
            Dim pom As String = ""

            ' The kind of entry is read back from the node's background colour: Orange adds the
            ' warning suffix, OrangeRed the error suffix, and any other colour adds none.
            If e.Node.BackColor = Color.Orange Then
                pom = " - ostrzeżenie."
            End If
            If e.Node.BackColor = Color.OrangeRed Then
                pom = " - błąd."
            End If


            Call JK_Komunikat(_Tlo.Szare, _Ikona.ICO_Informacja, "Pozycja statusu" & pom, Komunikat_Podziel(e.Node.Text, "|"), "", _Button_Ikona.ICO_OK, "", _Button_Ikona.ICO_Brak, True, -1, DialogResult.OK, -1)
        End If
    End Sub

    ''' <summary>
    ''' Keeping the ID in step here as well covers selection made with the keyboard and the
    ''' selection set when a node is added.
    ''' </summary>
    Private Sub TreeView_Status_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView_Status.AfterSelect
        JK_StatusTree_Current_ID = e.Node.Name
    End Sub


    Private Sub Button_TreeView_Rozwin_Click(sender As System.Object, e As System.EventArgs) Handles Button_TreeView_Rozwin.Click
        ' The tree is hidden while it expands so it is not redrawn for every node; afterwards it
        ' is shown again even if it was hidden before.
        TreeView_Status.Visible = False
        TreeView_Status.ExpandAll()
        TreeView_Status.Visible = True
    End Sub

    Private Sub Button_TreeView_Zwin_Click(sender As System.Object, e As System.EventArgs) Handles Button_TreeView_Zwin.Click
        ' Same hide and show around CollapseAll as for expanding, for the same reason.
        TreeView_Status.Visible = False
        TreeView_Status.CollapseAll()
        TreeView_Status.Visible = True
    End Sub

    Private Sub TreeView_Status_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TreeView_Status.MouseDoubleClick

    End Sub

    Private Sub TreeView_Status_DoubleClick(sender As Object, e As System.EventArgs) Handles TreeView_Status.DoubleClick

    End Sub

    Private Sub TreeView_Status_NodeMouseHover(sender As Object, e As System.Windows.Forms.TreeNodeMouseHoverEventArgs) Handles TreeView_Status.NodeMouseHover

    End Sub

    ''' <summary>
    ''' Starts True, so every radio button handler returns at once until Load has finished.
    ''' </summary>
    Private _load As Boolean = True
End Class
