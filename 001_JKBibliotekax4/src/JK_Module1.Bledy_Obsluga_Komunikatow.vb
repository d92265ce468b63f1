' Routes one error message to each output whose switch is on: the log file, the status panel and a
' message box.
Partial Public Module JK_Module1
    ''' <summary>
    ''' The parameter shadows the same-named module field, leaving that field unchanged; with every
    ''' switch off the message goes nowhere.
    ''' </summary>
    Public Sub _Bledy_Obsługa_Komunikatow(ByVal _Bledy_Ostatni_Komunikat As String)
        If _Bledy_Do_Logu Then
            LOG_Zapisz_do_LOGu(_Bledy_Ostatni_Komunikat, "", "Ścieżka do plików LOG")
        End If
        If _Bledy_Do_Statusu Then
            Form_Status_Dodaj_Opis(_Bledy_Ostatni_Komunikat, False)
        End If
        If _Bledy_Do_Komunikatu Then
            JK_Komunikat(_Tlo.Czerwone, _Ikona.ICO_Uwaga, "", _Bledy_Ostatni_Komunikat, "", _Button_Ikona.ICO_OK, "", _Button_Ikona.ICO_Brak, True, -1, DialogResult.OK, -1)
        End If
    End Sub

End Module
