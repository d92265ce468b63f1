' A data-entry form that collects pairs of typed values into a grid, with an optional quantity for
' each pair. Construction sets up the database connection; Load then requires an operator login
' and ends the application if it fails. The operator fills TextBox1, then TextBox2, then the
' quantity if its panel is shown, moving on with Enter or Tab. The last step adds a grid row and
' returns focus to TextBox1. Saving passes the rows to Zapisz_Dokument and then clears the grid.
Imports JK_Bibliotekax_4

Public Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Keys typed in the quantity box reach its text field, Controls(1), not the box itself.
        AddHandler NumericUpDown1.Controls(1).PreviewKeyDown, AddressOf Skan_PreviewKeyDown
        ' Each entry is a name/value pair; the value of the first pair, "KB;HA+", is what Load
        ' passes to the automatic login.
        DGV_Par_Dodatkowe = New ArrayList
        DGV_Par_Dodatkowe.Add(New String() {"Wymagane moduły Optimy <KB;KB+;HA;HA+;KP;KH;KH+>", "KB;HA+"})
        Operatorzy_Parametry.Add("Czy operator jest administratorem <Tak / Nie>")
        Operatorzy_Parametry.Add("Czy operator jest zablokowany <Tak/Nie>")
        Operatorzy_Parametry.Add("Czy pytać o ilość <Tak/Nie>")


        JK_Funkcje_Graficzne.JK_Dodaj_Handler_MouseEnter_Leave(Me)

        _Wspolpraca_Z_Optima = True
        _Sprawdzac_Wersje = False

        ' Ustal_Connection leaves a Boolean in Tag; False ends the whole application before the
        ' form is shown.
        Ustal_Connection(Me, True)
        If Me.Tag = False Then
            End
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SS_Dolny.Visible = True
        SS_Gorny.Visible = True
        TSL_Status.TextAlign = ContentAlignment.MiddleLeft

        _Czy_Wersja_Demo = _Czy_Wersja_Demo
        JK_Rejestry.Rejestr_Zapisz("Parametry2", JK_Kr(JK_Kr(Now.ToString & 12345, True, ""), True, ""), False)
        My.Application.DoEvents()
        _load = False
        TSL_Status.Visible = True
        TSL_Status.Text = ""

        ' A cancelled or refused login ends the application.
        If Logowanie() = False Then
            End
        End If
        If _Wspolpraca_Z_Optima Then JK_CDN_LogowanieAutomatyczne(DGV_Par_Dodatkowe(0)(1), Nothing)

    End Sub

    Private Function Logowanie() As Boolean
        Dim Formularz As New JK_Bibliotekax_4.JK_Form_Logowanie()
        If Formularz.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Values are trimmed and upper-cased, so " tak " counts as TAK. Only TAK in parameter
            ' 2 blocks login; parameter 1 shows the operator and configuration menus, and
            ' parameter 3 shows the quantity panel.
            If Logowanie_ParamT_2.Trim.ToUpper <> "TAK" Then
                TSMI_Operatorzy.Visible = Logowanie_ParamT_1.Trim.ToUpper = "TAK"
                TSMI_ZmianaHasla.Visible = True
                TSMI_Konfiguracja.Visible = Logowanie_ParamT_1.Trim.ToUpper = "TAK"
                Panel_Ilosc.Visible = Logowanie_ParamT_3.Trim.ToUpper = "TAK"
                Return True
            Else
                JK_Komunikat(_Tlo.Czerwone, _Ikona.ICO_Uwaga, "", "|Operator zablokowany!", "", _Button_Ikona.ICO_OK, "", _Button_Ikona.ICO_Brak, True, -1, Windows.Forms.DialogResult.OK, -1)
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Also runs for the quantity text field through the AddHandler in the constructor.
    ''' </summary>
    Private Sub Skan_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown, TextBox2.PreviewKeyDown
        ' Tab reaches the KeyDown handlers below instead of moving the focus on its own.
        If e.KeyCode = Keys.Tab Then e.IsInputKey = True
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextBox2.SelectAll()
            TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' With the quantity panel shown, the row is added later from the quantity box; otherwise it is
    ''' added now with quantity 1.
    ''' </summary>
    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Panel_Ilosc.Visible Then
                ' Selecting the whole shown value, for example the single digit of 1, lets typing
                ' replace it.
                NumericUpDown1.Select(0, NumericUpDown1.Value.ToString.Length)
                NumericUpDown1.Focus()
            Else
                Dodaj_Do_Dokumentu()
                TextBox2.Text = ""
                TextBox1.Text = ""
                TextBox1.SelectAll()
                TextBox1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the last row is removed. An empty grid does nothing, and any error is ignored; the
    ''' fields are cleared either way.
    ''' </summary>
    Private Sub Button_Usun_Click(sender As Object, e As EventArgs) Handles Button_Usun.Click
        Try
            If DGV.Rows.Count > 0 Then
                DGV.Rows.RemoveAt(DGV.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
        TextBox2.Text = ""
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub Dodaj_Do_Dokumentu()
        ' Both fields must be non-blank. Callers clear the fields regardless, so an incomplete
        ' entry is dropped.
        If TextBox1.Text.Trim <> "" And TextBox2.Text.Trim <> "" Then
            ' Rows.Add returns the new row's index. Cell 0 is left untouched; cells 1 to 3 hold
            ' the first text, the quantity and the second text.
            Dim ID As Integer = DGV.Rows.Add(1)
            DGV.Rows(ID).Cells(1).Value = TextBox1.Text
            DGV.Rows(ID).Cells(2).Value = IIf(Panel_Ilosc.Visible, NumericUpDown1.Value, 1)
            DGV.Rows(ID).Cells(3).Value = TextBox2.Text

        End If
    End Sub
    ''' <summary>
    ''' The grid and fields are cleared once Zapisz_Dokument returns, ready for the next document.
    ''' </summary>
    Private Sub Button_Zapisz_Click(sender As Object, e As EventArgs) Handles Button_Zapisz.Click
        Zapisz_Dokument()
        DGV.Rows.Clear()
        TextBox2.Text = ""
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' The new last row is selected, and delete and save are enabled only while rows exist.
    ''' </summary>
    Private Sub DGV_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGV.RowsAdded
        DGV.Rows(DGV.Rows.Count - 1).Selected = True
        Button_Usun.Enabled = DGV.Rows.Count > 0
        Button_Zapisz.Enabled = DGV.Rows.Count > 0
    End Sub

    Private Sub DGV_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DGV.RowsRemoved
        ' The guard avoids index -1 when the last row was removed.
        If DGV.Rows.Count > 0 Then DGV.Rows(DGV.Rows.Count - 1).Selected = True
        Button_Usun.Enabled = DGV.Rows.Count > 0
        Button_Zapisz.Enabled = DGV.Rows.Count > 0

    End Sub

    Private Sub DGV_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellContentClick

    End Sub

    ''' <summary>
    ''' Any key or click in the grid discards partial input and returns focus to TextBox1.
    ''' </summary>
    Private Sub DGV_KeyUp(sender As Object, e As KeyEventArgs) Handles DGV.KeyUp
        TextBox2.Text = ""
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        TextBox2.Text = ""
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub NumericUpDown1_KeyDown(sender As Object, e As KeyEventArgs) Handles NumericUpDown1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The typed text is taken into Value here, as Mono's box may not have parsed it yet.
            NumericUpDown1.Value = Math.Min(Math.Max(CDec(Val(NumericUpDown1.Text)), NumericUpDown1.Minimum), NumericUpDown1.Maximum)
            Dodaj_Do_Dokumentu()
            TextBox2.Text = ""
            TextBox1.Text = ""
            ' Reset to 1 so the next entry starts from the default quantity.
            NumericUpDown1.Value = 1
            TextBox1.SelectAll()
            TextBox1.Focus()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
