' The operator file of the program (Operatorzy.txt beside it): one operator a line,
' "name;password encoded with JK_Kr;value;value;..." with a value for each entry of
' Operatorzy_Parametry.
Public Module JK_Operatorzy

    ''' <summary>
    ''' The path is fixed once, when the module starts, to the program's own folder.
    ''' </summary>
    Public Operatorzy_Plik As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "Operatorzy.txt")
    ''' <summary>
    ''' Stays "" until a login succeeds. JK_Form_ZmianaHasla looks up the operator's row by this
    ''' name.
    ''' </summary>
    Public Operator_Zalogowany As String = ""

    ''' <summary>
    ''' Blank lines are skipped. Each row is split on ";" with no quoting, so a ";" inside a name or
    ''' value shifts every later field. ReadAllLines throws when the file is missing, and nothing
    ''' here catches it.
    ''' </summary>
    Public Function Operatorzy_Wczytaj() As List(Of String())
        Dim _Lista As New List(Of String())
        For Each _Linia As String In IO.File.ReadAllLines(Operatorzy_Plik)
            If _Linia.Trim <> "" Then _Lista.Add(_Linia.Split(";"c))
        Next
        Return _Lista
    End Function

    ''' <summary>
    ''' Rewrites the whole file, joining each row with ";", the reverse of Operatorzy_Wczytaj.
    ''' </summary>
    Public Sub Operatorzy_Zapisz(ByVal _Lista As List(Of String()))
        Dim _Linie As New List(Of String)
        For Each _Operator As String() In _Lista
            _Linie.Add(String.Join(";", _Operator))
        Next
        IO.File.WriteAllLines(Operatorzy_Plik, _Linie)
    End Sub

    ''' <summary>
    ''' Lays out a dialog: the content filling it and an OK and a Cancel button below.
    ''' </summary>
    Friend Sub Operatorzy_Okno(ByVal _Form As Form, ByVal _Tytul As String, ByVal _Zawartosc As Control, ByVal _Button_OK As Button)
        ' Both buttons dock Right. Anuluj, added second, docks first and sits at the far right,
        ' with OK to its left.
        Dim _Button_Anuluj As New Button With {.Text = "Anuluj", .DialogResult = DialogResult.Cancel, .Dock = DockStyle.Right}
        _Button_OK.Dock = DockStyle.Right
        Dim _Panel As New Panel With {.Dock = DockStyle.Bottom, .Height = 30}
        _Panel.Controls.AddRange({_Button_OK, _Button_Anuluj})
        _Zawartosc.Dock = DockStyle.Fill
        ' The content is added before the panel, so the panel docks first at the bottom and the
        ' Fill content takes the rest.
        _Form.Controls.AddRange({_Zawartosc, _Panel})
        _Form.Text = _Tytul
        _Form.StartPosition = FormStartPosition.CenterScreen
        ' Enter fires the OK button's click handler. The form closes only when that handler sets
        ' DialogResult, because _Button_OK gets no DialogResult of its own here.
        _Form.AcceptButton = _Button_OK
        _Form.CancelButton = _Button_Anuluj
    End Sub

    Friend Sub Operatorzy_Komunikat(ByVal _Tekst As String)
        ' Shows a red, top-most warning. -1 seconds means it never closes by itself, and -1 width
        ' gives the default 420. Only OK appears, since the second button is ICO_Brak with no
        ' text.
        JK_Komunikat(_Tlo.Czerwone, _Ikona.ICO_Uwaga, "", _Tekst, "", _Button_Ikona.ICO_OK, "", _Button_Ikona.ICO_Brak, True, -1, DialogResult.OK, -1)
    End Sub

End Module

''' <summary>
''' Login over the operator file: the operator's values fill Logowanie_ParamT_1.. in the order of
''' Operatorzy_Parametry (Logowanie_Param_n is True where the value is "Tak").
''' </summary>
Public Class JK_Form_Logowanie
    Inherits Form

    Public WithEvents ComboBox_Operator As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Top}
    Public WithEvents TextBox_Haslo As New TextBox With {.UseSystemPasswordChar = True, .Dock = DockStyle.Bottom}
    Public WithEvents Button_OK As New Button With {.Text = "OK"}
    ''' <summary>
    ''' The file is read when the form is built, and the combo items are added in the same order. A
    ''' combo index is therefore also an index into this list.
    ''' </summary>
    Dim Operatorzy As List(Of String()) = Operatorzy_Wczytaj()

    Sub New()
        Dim _Panel As New Panel With {.Padding = New Padding(8)}
        _Panel.Controls.AddRange({ComboBox_Operator, TextBox_Haslo})
        Operatorzy_Okno(Me, "Logowanie", _Panel, Button_OK)
        ClientSize = New Size(280, 100)
        For Each _Operator As String() In Operatorzy
            ComboBox_Operator.Items.Add(_Operator(0))
        Next
        ' IndexOf gives -1 when the remembered name is missing, as on the first run, when it reads
        ' as "". Math.Max then picks the first operator. The file must hold at least one operator
        ' for index 0 to exist.
        ComboBox_Operator.SelectedIndex = Math.Max(ComboBox_Operator.Items.IndexOf(JK_Rejestry.Rejestr_Odczytaj("Ostatni_Operator")), 0)
        ActiveControl = TextBox_Haslo
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Dim _Operator As String() = Operatorzy(ComboBox_Operator.SelectedIndex)
        ' The typed password is encoded with JK_Kr and the library key, and the result is compared
        ' with the stored field as a case-sensitive string.
        If JK_Kr(TextBox_Haslo.Text, True, "") <> _Operator(1) Then
            Operatorzy_Komunikat("Błędne hasło!")
            TextBox_Haslo.SelectAll()
            Exit Sub
        End If
        ' File fields 2 to 10 fill parameters 1 to 9, and fields past 10 are ignored. For the row
        ' "Anna;…;Tak;nie", ParamT_1 is "Tak" and Param_1 True, ParamT_2 is "nie" and Param_2
        ' False, and 3 to 9 are "" and False.
        For i As Integer = 1 To 9
            Dim _Wartosc As String = If(i + 1 < _Operator.Length, _Operator(i + 1), "")
            GetType(JK_Module1).GetField("Logowanie_ParamT_" & i).SetValue(Nothing, _Wartosc)
            ' Trim and ToUpper make " tak " count as yes.
            GetType(JK_Module1).GetField("Logowanie_Param_" & i).SetValue(Nothing, _Wartosc.Trim.ToUpper = "TAK")
        Next
        Operator_Zalogowany = _Operator(0)
        ' Remembered so the next login preselects this operator.
        JK_Rejestry.Rejestr_Zapisz("Ostatni_Operator", Operator_Zalogowany)
        DialogResult = DialogResult.OK
    End Sub

End Class

''' <summary>
''' Operators of the file in a grid: a blank new password keeps the stored one.
''' </summary>
Public Class JK_Form_Operatorzy
    Inherits Form

    Public WithEvents DGV_Operatorzy As New DataGridView
    Public WithEvents Button_Zapisz As New Button With {.Text = "Zapisz"}

    Sub New()
        Operatorzy_Okno(Me, "Operatorzy", DGV_Operatorzy, Button_Zapisz)
        ClientSize = New Size(640, 300)
        DGV_Operatorzy.Columns.Add("Operator", "Operator")
        DGV_Operatorzy.Columns.Add("Haslo", "Hasło")
        ' The stored encoded password sits in a hidden column, so a row saved without a new
        ' password writes it back unchanged.
        DGV_Operatorzy.Columns("Haslo").Visible = False
        DGV_Operatorzy.Columns.Add("Nowe_Haslo", "Nowe hasło")
        ' There is one column per parameter. Because of the extra Nowe_Haslo column, file field i
        ' lands in grid column i + 1.
        For Each _Parametr As String In Operatorzy_Parametry
            DGV_Operatorzy.Columns.Add("", _Parametr)
        Next
        For Each _Operator As String() In Operatorzy_Wczytaj()
            Dim _Wiersz As Integer = DGV_Operatorzy.Rows.Add()
            DGV_Operatorzy.Rows(_Wiersz).Cells(0).Value = _Operator(0)
            DGV_Operatorzy.Rows(_Wiersz).Cells(1).Value = _Operator(1)
            ' With 2 parameters ColumnCount is 5, so a row of 4 fields puts fields 2 and 3 into
            ' cells 3 and 4. Surplus fields are dropped, and a short row leaves its cells empty.
            For i As Integer = 2 To Math.Min(_Operator.Length, DGV_Operatorzy.ColumnCount - 1) - 1
                DGV_Operatorzy.Rows(_Wiersz).Cells(i + 1).Value = _Operator(i)
            Next
        Next
        DGV_Operatorzy.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Private Sub Button_Zapisz_Click(sender As Object, e As EventArgs) Handles Button_Zapisz.Click
        Dim _Lista As New List(Of String())
        For Each _Wiersz As DataGridViewRow In DGV_Operatorzy.Rows
            ' Skips the template new row and any row with a blank name; those rows are absent from
            ' the rewritten file.
            If _Wiersz.IsNewRow OrElse String.IsNullOrWhiteSpace(_Wiersz.Cells(0).Value) Then Continue For
            ' Appending "" turns an empty cell (Nothing) into "". The name is trimmed.
            Dim _Operator As New List(Of String) From {_Wiersz.Cells(0).Value.ToString.Trim, _Wiersz.Cells(1).Value & ""}
            ' A blank new password keeps the stored encoded one. Otherwise the new text is encoded
            ' with the library key and replaces it.
            If _Wiersz.Cells(2).Value & "" <> "" Then _Operator(1) = JK_Kr(_Wiersz.Cells(2).Value, True, "")
            ' Each row gets exactly one field per parameter column. Old rows that were longer or
            ' shorter come out the same length as all the others.
            For i As Integer = 3 To DGV_Operatorzy.ColumnCount - 1
                _Operator.Add(_Wiersz.Cells(i).Value & "")
            Next
            _Lista.Add(_Operator.ToArray)
        Next
        Operatorzy_Zapisz(_Lista)
        DialogResult = DialogResult.OK
    End Sub

End Class

''' <summary>
''' Change of the logged operator's own password: the old one, the new one and the new one again.
''' </summary>
Public Class JK_Form_ZmianaHasla
    Inherits Form

    Public TextBox_Stare As New TextBox With {.UseSystemPasswordChar = True, .Dock = DockStyle.Top}
    Public TextBox_Nowe As New TextBox With {.UseSystemPasswordChar = True, .Dock = DockStyle.Top}
    Public TextBox_Powtorz As New TextBox With {.UseSystemPasswordChar = True, .Dock = DockStyle.Top}
    Public WithEvents Button_OK As New Button With {.Text = "OK"}

    Sub New()
        Dim _Panel As New TableLayoutPanel With {.ColumnCount = 2}
        ' Each pair adds a label and then its box. With two columns the panel fills row by row, so
        ' each label sits to the left of its box.
        For Each _Pole In {New Object() {"Stare hasło:", TextBox_Stare}, New Object() {"Nowe hasło:", TextBox_Nowe}, New Object() {"Powtórz hasło:", TextBox_Powtorz}}
            _Panel.Controls.Add(New Label With {.Text = _Pole(0), .AutoSize = True})
            _Panel.Controls.Add(_Pole(1))
        Next
        Operatorzy_Okno(Me, "Zmiana hasła - " & Operator_Zalogowany, _Panel, Button_OK)
        ClientSize = New Size(300, 120)
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Dim _Lista As List(Of String()) = Operatorzy_Wczytaj()
        Dim _Operator As String() = _Lista.Find(Function(o) o(0) = Operator_Zalogowany)
        If IsNothing(_Operator) OrElse JK_Kr(TextBox_Stare.Text, True, "") <> _Operator(1) Then
            Operatorzy_Komunikat("Błędne hasło!")
        ElseIf TextBox_Nowe.Text <> TextBox_Powtorz.Text Then
            Operatorzy_Komunikat("Nowe hasło i jego powtórzenie się różnią!")
        Else
            _Operator(1) = JK_Kr(TextBox_Nowe.Text, True, "")
            Operatorzy_Zapisz(_Lista)
            DialogResult = DialogResult.OK
        End If
    End Sub

End Class

''' <summary>
''' Settings of the program in a grid, the DGV_Par_Dodatkowe entries among them, saved with
''' Rejestr_Zapisz; the accounting-system password is shown blank and stored through JK_Kr.
''' </summary>
Public Class JK_Form_Konfiguracja
    Inherits Form

    ''' <summary>
    ''' Users cannot add rows, so Save sees only the settings listed below.
    ''' </summary>
    Public WithEvents DGV_Konfiguracja As New DataGridView With {.AllowUserToAddRows = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Public WithEvents Button_Zapisz As New Button With {.Text = "Zapisz"}

    Sub New()
        Operatorzy_Okno(Me, "Konfiguracja", DGV_Konfiguracja, Button_Zapisz)
        ClientSize = New Size(640, 340)
        DGV_Konfiguracja.Columns.Add("Ustawienie", "Ustawienie")
        DGV_Konfiguracja.Columns.Add("Wartosc", "Wartość")
        DGV_Konfiguracja.Columns(0).ReadOnly = True
        ' Each entry pairs a setting name with a default. A stored value wins; otherwise the
        ' default is shown, and it is written to the store only on Save.
        If Not IsNothing(DGV_Par_Dodatkowe) Then
            For Each _Parametr As String() In DGV_Par_Dodatkowe
                DGV_Konfiguracja.Rows.Add(_Parametr(0), IIf(JK_Rejestry.Rejestr_Czy_jest(_Parametr(0)), JK_Rejestry.Rejestr_Odczytaj(_Parametr(0)), _Parametr(1)))
            Next
        End If
        ' These names are read from the program's own key, not the shared one.
        For Each _Nazwa As String In {"Nakladka_Operator", "Nakladka_Haslo", "Serwer_Baza_Akronim", "Serwer_HASP", "Sciezka_Optima",
                                      "Form_Status_Uzywaj", "Form_StatusTree_Uzywaj", "SQL_Connection_String", "Ścieżka do plików LOG"}
            ' The stored password is never decoded into the grid; its cell always starts blank.
            DGV_Konfiguracja.Rows.Add(_Nazwa, IIf(_Nazwa = "Nakladka_Haslo", "", JK_Rejestry.Rejestr_Odczytaj(_Nazwa)))
        Next
    End Sub

    Private Sub Button_Zapisz_Click(sender As Object, e As EventArgs) Handles Button_Zapisz.Click
        For Each _Wiersz As DataGridViewRow In DGV_Konfiguracja.Rows
            Dim _Wartosc As String = _Wiersz.Cells(1).Value & ""
            ' Every other row is written, including defaults that were only shown, so after a Save
            ' each one is stored.
            If _Wiersz.Cells(0).Value <> "Nakladka_Haslo" Then
                JK_Rejestry.Rejestr_Zapisz(_Wiersz.Cells(0).Value, _Wartosc)
            ElseIf _Wartosc <> "" Then
                JK_Rejestry.Rejestr_Zapisz("Nakladka_Haslo", JK_Kr(_Wartosc, True, ""))
            End If
        Next
        DialogResult = DialogResult.OK
    End Sub

End Class
