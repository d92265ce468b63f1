' Test helpers: answering the modal windows the program opens.
Module Pomocnik

    ''' <summary>
    ''' Once a shown modal window matches, runs the action on it.
    ''' </summary>
    Sub Gdy_Okno(warunek As Func(Of Form, Boolean), akcja As Action(Of Form))
        ' Polls every 50 ms with a Windows Forms timer. Its Tick runs on the UI thread and keeps
        ' firing inside the message loop of a modal ShowDialog, so the action can reach a window
        ' whose caller is still blocked. Register it before the call that shows the window.
        Dim zegar As New Timer With {.Interval = 50}
        AddHandler zegar.Tick, Sub()
                                   For Each okno As Form In Application.OpenForms
                                       If okno.Visible AndAlso okno.Modal AndAlso warunek(okno) Then
                                           ' Stopped before the action so the action runs once,
                                           ' even when it opens further modal windows whose loops
                                           ' would tick this timer again.
                                           zegar.Stop()
                                           akcja(okno)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        zegar.Start()
    End Sub

    Function Tekst_Okna(okno As Form) As String
        Dim tekst As String = ""
        For Each c As Control In okno.Controls
            If TypeOf c Is Label Then tekst &= c.Text
        Next
        Return tekst
    End Function

    Function Wywolaj(obiekt As Object, metoda As String, ParamArray argumenty As Object()) As Object
        ' Reaches non-public instance methods by name, such as event handlers and WndProc. An
        ' unknown name gives Nothing from GetMethod, which makes the Invoke call fail.
        Return obiekt.GetType.GetMethod(metoda, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(obiekt, argumenty)
    End Function

    ''' <summary>
    ''' Answers the next JK_Komunikat window with its first button and hands back its text.
    ''' </summary>
    Function Komunikat_Zamknij() As Func(Of String)
        ' The timer fills in the text later. Call the returned function only after the code that
        ' shows the message has run, because before that it gives Nothing.
        Dim tekst As String = Nothing
        Gdy_Okno(Function(f) f.Name = "JK_Komunikat", Sub(f)
                                                          tekst = Tekst_Okna(f)
                                                          f.AcceptButton.PerformClick()
                                                      End Sub)
        Return Function() tekst
    End Function

    Sub Operatorzy_Testowi()
        Operatorzy_Plik = IO.Path.GetTempFileName()
        ' Fields are split by semicolons: the name, the password as JK_Kr produces it, then three
        ' Tak/Nie flags. The tests expect ADMIN to see the operators menu, JAN (password jan) to
        ' get the quantity panel and ZABL to be refused as blocked.
        IO.File.WriteAllLines(Operatorzy_Plik, {"ADMIN;;Tak;Nie;Nie", "JAN;" & JK_Kr("jan", True, "") & ";Nie;Nie;Tak", "ZABL;;Nie;Tak;Nie"})
    End Sub

    Sub Zaloguj(operator_nazwa As String, haslo As String)
        Gdy_Okno(Function(f) TypeOf f Is JK_Form_Logowanie, Sub(f)
                                                                Dim l As JK_Form_Logowanie = f
                                                                l.ComboBox_Operator.SelectedItem = operator_nazwa
                                                                l.TextBox_Haslo.Text = haslo
                                                                l.Button_OK.PerformClick()
                                                            End Sub)
    End Sub

    Function Form1_Zalogowany(operator_nazwa As String, haslo As String) As JK_OPT_Produkcja_Kolektor.Form1
        Operatorzy_Testowi()
        Zaloguj(operator_nazwa, haslo)
        Dim f As New JK_OPT_Produkcja_Kolektor.Form1
        f.Show()
        Return f
    End Function

End Module
