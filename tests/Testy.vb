' Tests of the program's jobs through Form1 and of the library parts they rest on.
Imports JK_OPT_Produkcja_Kolektor

Public MustInherit Class Testy_Baza

    <SetUp>
    Public Sub Przygotuj()
        ' Deletes the current user's registry subtree named after the entry assembly, or after the
        ' assembly of JK_Rejestry when there is no entry assembly. False stops a missing key from
        ' throwing. With the resets below, this keeps one test's settings and module state from
        ' reaching the next test.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\" & If(Reflection.Assembly.GetEntryAssembly(), GetType(JK_Rejestry).Assembly).GetName().Name, False)
        Operatorzy_Parametry.Clear()
        Form_Status_Uzywaj = Nothing
        Form_StatusTree_Uzywaj = Nothing
    End Sub

    <TearDown>
    Public Sub Sprzatnij()
        ' Copied to a list first because closing a window removes it from OpenForms while that
        ' collection is being enumerated.
        For Each okno As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            okno.Close()
        Next
    End Sub

    Protected Function Tabela(f As Form1) As DataGridView
        Return f.Controls.Find("DGV", True)(0)
    End Function

    Protected Sub Skanuj(f As Form1, produkt As String, cecha As String)
        f.TextBox1.Text = produkt
        f.TextBox2.Text = cecha
        ' Calls the private key handler directly with Enter instead of sending keys, so only that
        ' handler's logic is exercised.
        Wywolaj(f, "TextBox2_KeyDown", f.TextBox2, New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Types the quantity over the selected text of the box and ends it with the key, sending the
    ''' window messages a keyboard sends to the box's text field.
    ''' </summary>
    Protected Sub Wpisz_Ilosc(f As Form1, ilosc As String, klawisz As Keys)
        ' The NumericUpDown's second child is its text field; the first child holds the up and
        ' down buttons.
        Dim pole As Control = f.NumericUpDown1.Controls(1)
        For Each znak As Char In ilosc
            Komunikat(pole, &H102, AscW(znak))
        Next
        ' &H100 is WM_KEYDOWN and &H102 is WM_CHAR. Following the key-down with a WM_CHAR of the
        ' same code works because Enter and Tab have equal key and character codes (13 and 9).
        Komunikat(pole, &H100, klawisz)
        Komunikat(pole, &H102, klawisz)
    End Sub

    Private Sub Komunikat(pole As Control, rodzaj As Integer, kod As Integer)
        Dim m As Message = Message.Create(pole.Handle, rodzaj, New IntPtr(kod), IntPtr.Zero)
        ' PreProcessControlMessage runs the key preprocessing a message loop would do, where a
        ' dialog key such as Tab may already be handled and reported MessageProcessed. Only
        ' otherwise does the message reach the control's protected WndProc, through reflection.
        If pole.PreProcessControlMessage(m) <> PreProcessControlState.MessageProcessed Then Wywolaj(pole, "WndProc", m)
    End Sub

End Class

<TestFixture>
Public Class Testy_Form1
    Inherits Testy_Baza

    ''' <summary>
    ''' ADMIN works without the quantity panel. Each scan with a feature adds a row of product,
    ''' quantity 1 and feature, and a scan with an empty feature adds nothing. Saving shows a
    ''' message box, empties the grid and disables saving.
    ''' </summary>
    <Test>
    Public Sub Skan_Usun_Zapisz()
        Dim f As Form1 = Form1_Zalogowany("ADMIN", "")
        Assert.IsTrue(f.TSMI_Operatorzy.Visible)
        Skanuj(f, "P1", "S1")
        Assert.AreEqual(1, Tabela(f).Rows.Count)
        Assert.AreEqual("P1", Tabela(f).Rows(0).Cells(1).Value)
        Assert.AreEqual(1, Tabela(f).Rows(0).Cells(2).Value)
        Assert.AreEqual("S1", Tabela(f).Rows(0).Cells(3).Value)
        Skanuj(f, "P2", "")
        Assert.AreEqual(1, Tabela(f).Rows.Count, "bez cechy wiersza nie ma")
        Skanuj(f, "P2", "S2")
        ' With P1 and P2 in the grid, the delete leaves only P1, so it removes the P2 row.
        f.Button_Usun.PerformClick()
        Assert.AreEqual(1, Tabela(f).Rows.Count)
        Assert.AreEqual("P1", Tabela(f).Rows(0).Cells(1).Value)
        Dim pokazany As Boolean = False
        ' Registered before the click because the message box keeps the click from returning until
        ' the box closes. It is matched by type name because it is none of the program's forms.
        Gdy_Okno(Function(o) o.GetType.Name = "MessageBoxForm", Sub(o)
                                                                   pokazany = True
                                                                   o.Close()
                                                               End Sub)
        f.Button_Zapisz.PerformClick()
        Assert.IsTrue(pokazany)
        Assert.AreEqual(0, Tabela(f).Rows.Count)
        Assert.IsFalse(f.Button_Zapisz.Enabled)
    End Sub

    ''' <summary>
    ''' JAN has the quantity panel, so a scan adds its row only once a quantity is confirmed, and
    ''' Tab counts as Enter. After each row the field goes back to 1. Both Value and the displayed
    ''' Text are checked because the two can differ while typed text is not yet taken in.
    ''' </summary>
    <Test>
    Public Sub Skan_Z_Iloscia()
        Dim f As Form1 = Form1_Zalogowany("JAN", "jan")
        Assert.IsTrue(f.Panel_Ilosc.Visible)
        Assert.IsFalse(f.TSMI_Operatorzy.Visible)
        Skanuj(f, "P1", "S1")
        Assert.AreEqual(0, Tabela(f).Rows.Count)
        Wpisz_Ilosc(f, "7", Keys.Enter)
        Assert.AreEqual(7D, Tabela(f).Rows(0).Cells(2).Value)
        Skanuj(f, "P2", "S2")
        Wpisz_Ilosc(f, "8", Keys.Enter)
        Assert.AreEqual(8D, Tabela(f).Rows(1).Cells(2).Value)
        Skanuj(f, "P3", "S3")
        Wpisz_Ilosc(f, "5", Keys.Tab)
        Assert.AreEqual(3, Tabela(f).Rows.Count, "Tab dodaje wiersz jak Enter")
        Assert.AreEqual(5D, Tabela(f).Rows(2).Cells(2).Value)
        Assert.AreEqual(1D, f.NumericUpDown1.Value)
        Assert.AreEqual("1", f.NumericUpDown1.Text)
    End Sub

    ''' <summary>
    ''' The answerer is registered before OK because the wrong-password message is modal. The login
    ''' window must not end with OK afterwards.
    ''' </summary>
    <Test>
    Public Sub Bledne_Haslo_Odrzucone()
        Operatorzy_Testowi()
        Dim l As New JK_Form_Logowanie
        l.Show()
        l.ComboBox_Operator.SelectedItem = "JAN"
        l.TextBox_Haslo.Text = "zle"
        Dim komunikat = Komunikat_Zamknij()
        l.Button_OK.PerformClick()
        StringAssert.Contains("Błędne hasło!", komunikat())
        Assert.AreNotEqual(DialogResult.OK, l.DialogResult)
    End Sub

    <Test>
    Public Sub Zablokowany_Operator_Odrzucony()
        Operatorzy_Testowi()
        ' Form1 is only constructed, so its login runs only through the private Logowanie call
        ' below. Two answerers poll at once: one for the login window and one for the
        ' blocked-operator message it then shows.
        Dim f As New Form1
        Zaloguj("ZABL", "")
        Dim komunikat = Komunikat_Zamknij()
        Assert.AreEqual(False, Wywolaj(f, "Logowanie"))
        StringAssert.Contains("Operator zablokowany!", komunikat())
    End Sub

    <Test>
    Public Sub Operatorzy_Nowe_Haslo()
        Dim f As Form1 = Form1_Zalogowany("ADMIN", "")
        Gdy_Okno(Function(o) TypeOf o Is JK_Form_Operatorzy, Sub(o)
                                                                  Dim d As JK_Form_Operatorzy = o
                                                                  ' Cell 2 takes the password in plain text. The saved
                                                                  ' file is expected to hold its JK_Kr form in field
                                                                  ' 1, and the number of operators stays at three.
                                                                  d.DGV_Operatorzy.Rows(0).Cells(2).Value = "nowe"
                                                                  d.Button_Zapisz.PerformClick()
                                                              End Sub)
        f.TSMI_Operatorzy.PerformClick()
        Dim operatorzy = Operatorzy_Wczytaj()
        Assert.AreEqual({"ADMIN", JK_Kr("nowe", True, ""), "Tak", "Nie", "Nie"}, operatorzy(0))
        Assert.AreEqual(3, operatorzy.Count)
    End Sub

    <Test>
    Public Sub Zmiana_Hasla()
        Dim f As Form1 = Form1_Zalogowany("ADMIN", "")
        Dim komunikat = Komunikat_Zamknij()
        ' The first OK with differing entries shows a message. The other timer answers it while
        ' this action is still inside PerformClick, because that message's modal loop keeps
        ' ticking. The window stays open, so the second OK, with matching entries, saves.
        Gdy_Okno(Function(o) TypeOf o Is JK_Form_ZmianaHasla, Sub(o)
                                                                   Dim d As JK_Form_ZmianaHasla = o
                                                                   d.TextBox_Nowe.Text = "x"
                                                                   d.TextBox_Powtorz.Text = "y"
                                                                   d.Button_OK.PerformClick()
                                                                   d.TextBox_Powtorz.Text = "x"
                                                                   d.Button_OK.PerformClick()
                                                               End Sub)
        f.TSMI_ZmianaHasla.PerformClick()
        StringAssert.Contains("różnią", komunikat())
        Assert.AreEqual(JK_Kr("x", True, ""), Operatorzy_Wczytaj()(0)(1))
    End Sub

    <Test>
    Public Sub Konfiguracja_Zapisana()
        Dim f As Form1 = Form1_Zalogowany("ADMIN", "")
        Gdy_Okno(Function(o) TypeOf o Is JK_Form_Konfiguracja, Sub(o)
                                                                    Dim d As JK_Form_Konfiguracja = o
                                                                    Assert.AreEqual("KB;HA+", d.DGV_Konfiguracja.Rows(0).Cells(1).Value)
                                                                    For Each w As DataGridViewRow In d.DGV_Konfiguracja.Rows
                                                                        If w.Cells(0).Value = "Nakladka_Operator" Then w.Cells(1).Value = "OP"
                                                                        If w.Cells(0).Value = "Nakladka_Haslo" Then w.Cells(1).Value = "tajne"
                                                                    Next
                                                                    d.Button_Zapisz.PerformClick()
                                                                End Sub)
        f.TSMI_Konfiguracja.PerformClick()
        Assert.AreEqual("OP", JK_Rejestry.Rejestr_Odczytaj("Nakladka_Operator"))
        ' The password is kept in the registry in JK_Kr form. JK_Kr with False is expected to give
        ' the typed text back.
        Assert.AreEqual("tajne", JK_Kr(JK_Rejestry.Rejestr_Odczytaj("Nakladka_Haslo"), False, ""))
    End Sub

    <Test>
    Public Sub Dane_Dystrybutora()
        Operatorzy_Testowi()
        Dim f As New Form1
        ' Form1 is only constructed, not shown. The values are expected on the tray icon, on the
        ' web menu item and in the shared JK_strona_WWW2.
        Ustaw_Dane_Dystrybutora(f, Nothing, SystemIcons.Application, "Autor", "www.test.example", "blad@test.example")
        Assert.AreSame(SystemIcons.Application, f.NotifyIcon1.Icon)
        Assert.AreEqual("www.test.example", f.TSMI_WWW.Text)
        Assert.AreEqual("www.test.example", JK_strona_WWW2)
    End Sub

End Class

<TestFixture>
Public Class Testy_Biblioteka
    Inherits Testy_Baza

    <Test>
    Public Sub Bledy_Trafiaja_Gdzie_Wlaczone()
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
        JK_Rejestry.Rejestr_Zapisz("Ścieżka do plików LOG", folder)
        ' The three switches send each reported error to the log file, the status window and a
        ' message window. This half turns on only the log.
        _Bledy_Do_Logu = True : _Bledy_Do_Statusu = False : _Bledy_Do_Komunikatu = False
        _Bledy_Obsługa_Komunikatow("błąd A")
        StringAssert.Contains("błąd A", IO.File.ReadAllText(IO.Directory.GetFiles(folder)(0)))
        Assert.IsTrue(IsNothing(Form_Status_Formatka) OrElse Not Form_Status_Formatka.Visible)

        _Bledy_Do_Logu = False : _Bledy_Do_Statusu = True : _Bledy_Do_Komunikatu = True
        Dim komunikat = Komunikat_Zamknij()
        _Bledy_Obsługa_Komunikatow("błąd B")
        StringAssert.Contains("błąd B", komunikat())
        StringAssert.EndsWith("błąd B", Form_Status_Formatka.ListView_Status.Items(Form_Status_Formatka.ListView_Status.Items.Count - 1).Text)
        ' The first file in the folder is taken as the log, and the second error must not have
        ' been written to it.
        Assert.IsFalse(IO.File.ReadAllText(IO.Directory.GetFiles(folder)(0)).Contains("błąd B"))
    End Sub

    <Test>
    Public Sub Okno_Statusu_Listuje_I_Zamyka()
        ' The #C prefix is expected to be stripped and to colour the row OrangeRed. The text must
        ' end with two spaces and awaria, so something is placed in front of it.
        Form_Status_Dodaj_Opis("#Cawaria")
        Dim pozycja = Form_Status_Formatka.ListView_Status.Items(Form_Status_Formatka.ListView_Status.Items.Count - 1)
        StringAssert.EndsWith("  awaria", pozycja.Text)
        Assert.AreEqual(Color.OrangeRed, pozycja.BackColor)
        Form_Status_Zamknij_Okno()
        ' Closing is expected to hide the window, not dispose of it, because the same instance is
        ' read afterwards.
        Assert.IsFalse(Form_Status_Formatka.Visible)
    End Sub

    <Test>
    Public Sub Drzewo_Statusu_Liczniki_Filtry_Zmiana()
        ' #C lines count as errors (two here) and #P as a warning. The text with an apostrophe and
        ' double quotes must come through unchanged. Opis_Zmien with Nothing on Current_Node
        ' recolours the last added node, uwaga, green with the OK image.
        Form_StatusTree_Uzywaj = True
        Form_StatusTree_Opis_Dodaj("start", JK_TreeView.JK_Treenode_poziom.Top_of_Top)
        Dim bledow As Integer = Form_StatusTree_Bledow
        Form_StatusTree_Opis_Dodaj("#Cawaria", JK_TreeView.JK_Treenode_poziom.Top_of_current)
        Form_StatusTree_Opis_Dodaj("#CP'1 ""S""", JK_TreeView.JK_Treenode_poziom.Top_of_current)
        Form_StatusTree_Opis_Dodaj("#Puwaga", JK_TreeView.JK_Treenode_poziom.Top_of_current)
        Dim drzewo As JK_Form_StatusTree = Form_StatusTree_Formatka
        Assert.AreEqual(bledow + 2, Form_StatusTree_Bledow)
        Assert.IsNotNull(Wezly(drzewo.TreeView_Status).Find(Function(n) n.Text = "P'1 ""S"""))
        StringAssert.Contains("(" & Form_StatusTree_Bledow & ")", drzewo.RB_Bledy.Text)
        Form_StatusTree_Opis_Zmien(Nothing, JK_TreeView.JK_Treenode_poziom.Current_Node, -1, JK_TreeView.JK_StatusTree_Image.OK, False, JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Zielony)
        Dim uwaga As TreeNode = Wezly(drzewo.TreeView_Status).Find(Function(n) n.Text = "uwaga")
        Assert.AreEqual(Color.LightGreen, uwaga.BackColor)
        Assert.AreEqual("OK", uwaga.ImageKey)

        ' The radio buttons filter the tree. Errors shows both #C nodes but not uwaga or start,
        ' warnings shows uwaga but not awaria, and everything brings start back.
        drzewo.RB_Bledy.Checked = True
        Dim teksty = Wezly(drzewo.TreeView_Status).ConvertAll(Function(n) n.Text)
        Assert.Contains("awaria", teksty)
        Assert.Contains("P'1 ""S""", teksty)
        Assert.IsFalse(teksty.Contains("uwaga") Or teksty.Contains("start"))
        drzewo.RB_Ostrzezenia.Checked = True
        Assert.AreEqual({"uwaga"}, Wezly(drzewo.TreeView_Status).ConvertAll(Function(n) n.Text).FindAll(Function(t) t = "uwaga" Or t = "awaria"))
        drzewo.RB_Wszystko.Checked = True
        Assert.Contains("start", Wezly(drzewo.TreeView_Status).ConvertAll(Function(n) n.Text))
    End Sub

    ''' <summary>
    ''' Flattens the tree depth-first, each node before its children. The lambda calls itself
    ''' through dodaj, which already holds it when the first call runs.
    ''' </summary>
    Private Function Wezly(drzewo As TreeView) As List(Of TreeNode)
        Dim lista As New List(Of TreeNode)
        Dim dodaj As Action(Of TreeNodeCollection) = Sub(galezie)
                                                         For Each n As TreeNode In galezie
                                                             lista.Add(n)
                                                             dodaj(n.Nodes)
                                                         Next
                                                     End Sub
        dodaj(drzewo.Nodes)
        Return lista
    End Function

    <Test>
    Public Sub Zakladki_Dodaj_Wybierz_Ukryj()
        Dim okno As New Form
        Dim zakladki As New JK_TabControl
        okno.Controls.Add(zakladki)
        okno.Show()
        ' Page_Add returns the new page's index, so two adds give consecutive numbers.
        Dim a As Integer = zakladki.JK_TabControl_Page_Add("A")
        Dim b As Integer = zakladki.JK_TabControl_Page_Add("B")
        Assert.AreEqual(a + 1, b)
        Assert.AreEqual("B", zakladki.JK_TabControl_TabPages(b).RadioButton.Text)
        zakladki.JK_TabControl_Page_Select(b)
        Assert.IsTrue(zakladki.JK_TabControl_TabPages(b).RadioButton.Checked)
        Assert.IsTrue(zakladki.JK_TabControl_TabPages(b).Panel.Visible)
        Assert.IsFalse(zakladki.JK_TabControl_TabPages(0).Panel.Visible)
        ' Hiding the selected page is expected to uncheck and hide it and to show the first page's
        ' panel instead.
        zakladki.JK_TabControl_Page_Visibled(b, False)
        Assert.IsFalse(zakladki.JK_TabControl_TabPages(b).RadioButton.Visible)
        Assert.IsFalse(zakladki.JK_TabControl_TabPages(b).RadioButton.Checked)
        Assert.IsFalse(zakladki.JK_TabControl_TabPages(b).Panel.Visible)
        Assert.IsTrue(zakladki.JK_TabControl_TabPages(0).Panel.Visible)
    End Sub

    <Test>
    Public Sub Przycisk_Dopasowuje_Czcionke()
        ' After Button1's click its text is expected to overflow the button in width or height.
        ' After Button2's click the font is expected to be 16 points.
        Dim f As New Form_test
        f.Show()
        f.Button1.PerformClick()
        Dim rozmiar As Size = TextRenderer.MeasureText(f.Button1.Text, f.Button1.Font)
        Assert.IsTrue(rozmiar.Width > f.Button1.Width Or rozmiar.Height > f.Button1.Height)
        f.Button2.PerformClick()
        Assert.AreEqual(16.0F, f.Button1.Font.Size)
    End Sub

    <Test>
    Public Sub Komunikat_Dzielony_Na_Linie()
        ' Thirty five-letter words joined by spaces make 179 characters, so at least three lines
        ' of at most 60. Putting spaces back for the separators must give the original text, which
        ' shows that breaks fall only at spaces and that no word is lost.
        Dim tekst As String = Komunikat_Podziel(String.Join(" ", Enumerable.Repeat("słowo", 30)), "|")
        Assert.IsTrue(tekst.Split("|"c).All(Function(l) l.Length <= 60))
        Assert.AreEqual(String.Join(" ", Enumerable.Repeat("słowo", 30)), tekst.Replace("|", " "))
    End Sub

End Class

<TestFixture>
Public Class Testy_Logowanie_Optima
    Inherits Testy_Baza

    <Test>
    Public Sub Logowanie_Udane_I_Bez_Operatora()
        ' The login moves the current directory to the Optima path, so the directory is saved here
        ' and restored in Finally.
        Dim katalog As String = Environment.CurrentDirectory
        Try
            Form_StatusTree_Uzywaj = True
            JK_Rejestry.Rejestr_Zapisz("Nakladka_Operator", "OP")
            JK_Rejestry.Rejestr_Zapisz("Nakladka_Haslo", JK_Kr("h", True, ""))
            JK_Rejestry.Rejestr_Zapisz("Serwer_Baza_Akronim", "CDN_Firma")
            JK_Rejestry.Rejestr_Zapisz("Sciezka_Optima", IO.Path.GetTempPath)
            Assert.IsTrue(Module_LogowanieAutomatyczne.JK_CDN_LogowanieAutomatyczne("KB;HA+", Nothing))
            ' Trailing slashes are trimmed so the two paths compare equal with or without one.
            Assert.AreEqual(IO.Path.GetFullPath(IO.Path.GetTempPath).TrimEnd("/"c), Environment.CurrentDirectory.TrimEnd("/"c))
            Dim wezel As TreeNode = Form_StatusTree_Formatka.TreeView_Status.Nodes(Form_StatusTree_Formatka.TreeView_Status.Nodes.Count - 1)
            Assert.AreEqual(Color.LightGreen, wezel.BackColor)

            ' With the operator blanked, the login must fail, raise the status error count and
            ' leave a message naming the Optima login.
            JK_Rejestry.Rejestr_Zapisz("Nakladka_Operator", "")
            Dim bledow As Integer = Form_Status_Bledow
            Assert.IsFalse(Module_LogowanieAutomatyczne.JK_CDN_LogowanieAutomatyczne("KB;HA+", Nothing))
            Assert.Greater(Form_Status_Bledow, bledow)
            StringAssert.Contains("Błąd logowania do Optimy", Form_Status_Ostatni_Komunikat)
        Finally
            Environment.CurrentDirectory = katalog
        End Try
    End Sub

End Class

<TestFixture>
Public Class Testy_CSV
    Inherits Testy_Baza

    <Test>
    Public Sub Plik_CSV_Z_Warunkiem_I_Bez()
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
        ' A header and three data rows. Kod = 'A' keeps two of them, the second with Ilosc 3,
        ' which is compared as text so the column's type does not matter.
        IO.File.WriteAllLines(IO.Path.Combine(folder, "dane.csv"), {"Kod,Ilosc", "A,1", "B,2", "A,3"})
        Dim okno As New Form_Pusta
        Assert.AreEqual(3, Wczytaj_plik_CSV(okno, folder, "dane.csv", "", False).Rows.Count)
        Dim tabela As DataTable = Wczytaj_plik_CSV(okno, folder, "dane.csv", "Kod = 'A'", False)
        Assert.AreEqual(2, tabela.Rows.Count)
        Assert.AreEqual("3", tabela.Rows(1)("Ilosc").ToString)

        Dim komunikat = Komunikat_Zamknij()
        ' A missing file gives an empty table and a message window, which the timer registered
        ' just before answers.
        Assert.AreEqual(0, Wczytaj_plik_CSV(okno, folder, "brak.csv", "", False).Rows.Count)
        Assert.IsNotNull(komunikat())
    End Sub

End Class
