' Settings store of the programs: values under HKEY_CURRENT_USER\Software\<program name>, or under
' the key shared by all programs of the library when _Wspolny is True (Mono keeps it in a file).
Public Module JK_Rejestry

    Private Function Rejestr_Klucz(ByVal _Wspolny As Boolean) As Microsoft.Win32.RegistryKey
        Return Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\" & IIf(_Wspolny, "JK_Bibliotekax_4", My.Application.Info.AssemblyName))
    End Function

    Public Sub Rejestr_Zapisz(ByVal _Nazwa As String, ByVal _Wartosc As Object, Optional ByVal _Wspolny As Boolean = False)
        Using _Klucz = Rejestr_Klucz(_Wspolny)
            _Klucz.SetValue(_Nazwa, _Wartosc.ToString)
        End Using
    End Sub

    ''' <summary>
    ''' A missing value reads as "".
    ''' </summary>
    Public Function Rejestr_Odczytaj(ByVal _Nazwa As String, Optional ByVal _Wspolny As Boolean = False) As String
        Using _Klucz = Rejestr_Klucz(_Wspolny)
            Return _Klucz.GetValue(_Nazwa, "").ToString
        End Using
    End Function

    Public Function Rejestr_Czy_jest(ByVal _Nazwa As String, Optional ByVal _Wspolny As Boolean = False) As Boolean
        Using _Klucz = Rejestr_Klucz(_Wspolny)
            Return Not IsNothing(_Klucz.GetValue(_Nazwa))
        End Using
    End Function

    ''' <summary>
    ''' Reads the value, first writing _Domyslna when there is none.
    ''' </summary>
    Public Function Rejestr_Odczytaj_DopiszJakNieMa(ByVal _Nazwa As String, ByVal _Domyslna As String, Optional ByVal _Wspolny As Boolean = False) As String
        If Not Rejestr_Czy_jest(_Nazwa, _Wspolny) Then Rejestr_Zapisz(_Nazwa, _Domyslna, _Wspolny)
        Return Rejestr_Odczytaj(_Nazwa, _Wspolny)
    End Function

    ''' <summary>
    ''' Folder of the accounting system; the program's own folder until one is set.
    ''' </summary>
    Public Function Rejestr_Odczytaj_Sciezka_Optima() As String
        Return Rejestr_Odczytaj_DopiszJakNieMa("Sciezka_Optima", My.Application.Info.DirectoryPath)
    End Function

End Module
