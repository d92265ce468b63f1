' Helper functions of the library: the stored-password encoding, the interface language, letting
' window messages run and the log file.
Public Module Module_JK_Funkcje

    Private Const JK_Kr_Klucz As String = "JK_Bibliotekax_4"

    ''' <summary>
    ''' Encodes (_Koduj True) a text by XOR with the key into hexadecimal digits, or decodes such
    ''' digits back; an empty key uses the library's own.
    ''' </summary>
    Public Function JK_Kr(ByVal _Tekst As String, ByVal _Koduj As Boolean, ByVal _Klucz As String) As String
        Dim _Klucz_Bajty As Byte() = Text.Encoding.UTF8.GetBytes(IIf(_Klucz = "", JK_Kr_Klucz, _Klucz))
        Dim _Bajty As Byte()
        If _Koduj Then
            _Bajty = Text.Encoding.UTF8.GetBytes(_Tekst)
        Else
            _Bajty = New Byte(_Tekst.Length \ 2 - 1) {}
            For i As Integer = 0 To _Bajty.Length - 1
                _Bajty(i) = Convert.ToByte(_Tekst.Substring(i * 2, 2), 16)
            Next
        End If
        For i As Integer = 0 To _Bajty.Length - 1
            _Bajty(i) = _Bajty(i) Xor _Klucz_Bajty(i Mod _Klucz_Bajty.Length)
        Next
        If _Koduj Then Return BitConverter.ToString(_Bajty).Replace("-", "")
        Return Text.Encoding.UTF8.GetString(_Bajty)
    End Function

    ''' <summary>
    ''' The interface has one language, so the text comes back as it is.
    ''' </summary>
    Public Function JK_Jezyk_Interfejsu_Oddaj(ByVal _Tekst As String) As String
        Return _Tekst
    End Function

    Public Sub oo()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Appends a dated line to _Plik (the program's name with .log when empty) in the folder kept
    ''' under the setting _Ustawienie, or in the program's folder when that is not set.
    ''' </summary>
    Public Sub LOG_Zapisz_do_LOGu(ByVal _Tekst As String, ByVal _Plik As String, ByVal _Ustawienie As String)
        Dim _Folder As String = JK_Rejestry.Rejestr_Odczytaj(_Ustawienie).Trim
        If _Folder = "" Then _Folder = My.Application.Info.DirectoryPath
        If _Plik = "" Then _Plik = My.Application.Info.AssemblyName & ".log"
        IO.File.AppendAllText(IO.Path.Combine(_Folder, _Plik), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & _Tekst & vbNewLine)
    End Sub

End Module
