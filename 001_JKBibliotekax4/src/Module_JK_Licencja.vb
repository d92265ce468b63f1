' Licence state of the library: version 1 in demo mode. Nothing here lifts the demo.
Public Module Module_JK_Licencja

    Public _Licencja_WersjaNr As Integer = 1
    Public _Czy_Wersja_Demo As Boolean = True

    ''' <summary>
    ''' Called at the start of the library's functions; tells whether they run as the demo.
    ''' </summary>
    Public Function JK_Czy_Demo_DLL(ByVal _Funkcja As String) As Boolean
        Return _Czy_Wersja_Demo
    End Function

End Module
