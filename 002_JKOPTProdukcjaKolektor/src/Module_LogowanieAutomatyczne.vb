''' <summary>
''' Logs the program into Optima through a CDNBase.Application object and reports each stage to both
''' the status list and the status tree. JK_CDN_LogowanieAutomatyczne reads the operator login,
''' password and company database from the registry or a combo box. It then recreates the shared
''' Application object and applies an optional HASP server setting. Next it logs in, either with
''' module flags parsed from a registry list or with credentials alone, and retries with credentials
''' alone if the module-based login throws. The Application object and the login result are kept in
''' this module's public fields, and the Boolean result reports whether the login check passed.
''' </summary>
Module Module_LogowanieAutomatyczne

    ''' <summary>
    ''' Created once when the module initialises, but replaced by a new instance on every call to
    ''' JK_CDN_LogowanieAutomatyczne, so it holds whatever the last login attempt built.
    ''' </summary>
    Public JK_OPT_Application As New CDNBase.Application
    Public JK_OPT_Nieokreslony = Nothing

    ''' <summary>
    ''' Untyped, so it is late-bound Object; it receives whatever Application.Login returns.
    ''' </summary>
    Public JK_OPT_Login
    Public JK_OPT_Sesja

    ''' <summary>
    ''' Returns True only when the login finished without an exception and Optima reported an empty
    ''' HASP error description; every other path returns False.
    ''' </summary>
    Public Function JK_CDN_LogowanieAutomatyczne(_Moduly As String, _ComboBox_Bazy_Wielofirmowosc As ComboBox) As Boolean

        Dim _Sprawdzenia As Boolean = False

        JK_Bibliotekax_4.Module_Form_Status.Form_Status_Dodaj_Opis("Rozpoczynam logowanie do Optimy...", False)
        ' The tree entry is added at Top_of_Top level, and every later message in this function is
        ' added at Top_of_current.
        JK_Bibliotekax_4.Module_Form_StatusTree.Form_StatusTree_Opis_Dodaj("Rozpoczynam logowanie do Optimy...", JK_Bibliotekax_4.JK_TreeView.JK_Treenode_poziom.Top_of_Top, -1, JK_Bibliotekax_4.JK_TreeView.JK_StatusTree_Image.Klucze, False, JK_Bibliotekax_4.JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Bialy)

        Try

            Dim _Login As String = JK_Bibliotekax_4.JK_Rejestry.Rejestr_Odczytaj("Nakladka_Operator", False)                                                                      'Login do Optimy
            ' The stored password value is passed through JK_Kr before use, so the registry value
            ' is not used as it stands.
            Dim _Haslo As String = JK_Bibliotekax_4.Module_JK_Funkcje.JK_Kr(JK_Bibliotekax_4.JK_Rejestry.Rejestr_Odczytaj("Nakladka_Haslo", False), False, "")       'Hasło do Optimy
            Dim _Baza As String = ""                                                                        'Baza firmowa Optimy do zalogowania

            ' A licence version number above 1 allows choosing the company database from the combo
            ' box; version 1 always takes it from the registry.
            If JK_Bibliotekax_4.Module_JK_Licencja._Licencja_WersjaNr > 1 Then

                '2.0.0.0 (wersja PRO)
                If Not (IsNothing(_ComboBox_Bazy_Wielofirmowosc)) Then

                    ' Only the text before the first ";" is used. For example, "FIRMA1;Opis" gives
                    ' "FIRMA1", and an empty combo text gives an empty database name.
                    Dim TablicaString() As String = _ComboBox_Bazy_Wielofirmowosc.Text.Split(";")
                    _Baza = TablicaString(0)

                Else

                    ' Replace removes every occurrence of "CDN_" from the registry value. For
                    ' example, "CDN_FIRMA1" becomes "FIRMA1".
                    _Baza = Replace(JK_Bibliotekax_4.JK_Rejestry.Rejestr_Odczytaj("Serwer_Baza_Akronim", False), "CDN_", "")

                End If

            Else

                '1.0.0.0 (wersja minimalna - bez wielofirmowości)
                _Baza = Replace(JK_Bibliotekax_4.JK_Rejestry.Rejestr_Odczytaj("Serwer_Baza_Akronim", False), "CDN_", "")

            End If

            Dim _HASPServerCommandLine As String

            JK_Bibliotekax_4.JK_Rejestry.Rejestr_Odczytaj_Sciezka_Optima()
            ' The process working directory is pointed at the Optima path before the Application
            ' object is created on the next lines.
            System.Environment.CurrentDirectory = JK_Bibliotekax_4.JK_Rejestry.Rejestr_Odczytaj_Sciezka_Optima()
            My.Computer.FileSystem.CurrentDirectory = JK_Bibliotekax_4.JK_Rejestry.Rejestr_Odczytaj_Sciezka_Optima()

            JK_OPT_Application = New CDNBase.Application

            ' The HASP command line is set only when the registry key exists and its trimmed value
            ' is non-empty; otherwise the new Application object keeps its own setting.
            If JK_Bibliotekax_4.JK_Rejestry.Rejestr_Czy_jest("Serwer_HASP", False) Then

                _HASPServerCommandLine = JK_Bibliotekax_4.JK_Rejestry.Rejestr_Odczytaj("Serwer_HASP", False).Trim

                If Not _HASPServerCommandLine = "" Then

                    JK_OPT_Application.HASPServerCommandLine = _HASPServerCommandLine     'Server=<Host><Delimiter><Function>[<Delimiter><Function>...]<Delimiter><NetProto> !!! dla starszej wersji Optimy <6.0 (Optima.dll 1.1)

                Else

                    'Nic

                End If

            Else

                'Nic

            End If

            ' The key is written only when it is missing, so _Moduly seeds the list on the first
            ' run and never overwrites a value already stored. A whitespace-only _Moduly is stored
            ' as an empty string.
            If JK_Bibliotekax_4.JK_Rejestry.Rejestr_Czy_jest("Wymagane moduły Optimy <KB;KB+;HA;HA+;KP;KH;KH+>", False) = False Then

                If Not (_Moduly.Trim = "") Then

                    JK_Bibliotekax_4.JK_Rejestry.Rejestr_Zapisz("Wymagane moduły Optimy <KB;KB+;HA;HA+;KP;KH;KH+>", _Moduly, False)

                Else

                    JK_Bibliotekax_4.JK_Rejestry.Rejestr_Zapisz("Wymagane moduły Optimy <KB;KB+;HA;HA+;KP;KH;KH+>", "", False)

                End If
            End If
            'proba-----------------------------------------------------

            Try

                ' A blank module list selects the plain three-argument login; a non-blank list
                ' selects the login with module flags.
                If Not JK_Bibliotekax_4.JK_Rejestry.Rejestr_Odczytaj("Wymagane moduły Optimy <KB;KB+;HA;HA+;KP;KH;KH+>", False).Trim = "" Then

                    ' The whole value is trimmed and upper-cased, but single items are not
                    ' trimmed. For example, "kb;ha+;kp" sets KB, HA+ and KP, while "KB; HA" leaves
                    ' " HA" unmatched. Unknown codes are ignored, and repeated codes are harmless.
                    Dim TablicaString() As String = JK_Bibliotekax_4.JK_Rejestry.Rejestr_Odczytaj("Wymagane moduły Optimy <KB;KB+;HA;HA+;KP;KH;KH+>", False).Trim.ToUpper.Split(";")

                    Dim _czy_KP As Boolean = False
                    Dim _czy_KH As Boolean = False
                    Dim _czy_ST As Boolean = False
                    Dim _czy_FA As Boolean = False
                    Dim _czy_MAG As Boolean = False
                    Dim _czy_PK As Boolean = False
                    Dim _czy_PKPLUS As Boolean = False
                    Dim _czy_ANL As Boolean = False
                    Dim _czy_CRM As Boolean = False
                    Dim _czy_CRMPLUS As Boolean = False
                    Dim _czy_KH_PLUS As Boolean = False
                    Dim _czy_DET As Boolean = False
                    Dim _czy_BIU As Boolean = False
                    Dim _czy_SRW As Boolean = False                                                                     '29.09.2020 - Moduł nowe SRW - NOWE SRW
                    Dim _czy_OBD As Boolean = False
                    Dim _czy_KB As Boolean = False
                    Dim _czy_KBPLUS As Boolean = False
                    Dim _czy_HAPLUS As Boolean = False

                    For Each element As String In TablicaString

                        Select Case element

                            Case "KP" : _czy_KP = True   '1
                            Case "KH" : _czy_KH = True   '2
                            Case "ST" : _czy_ST = True   '3
                            Case "FA" : _czy_FA = True   '4
                            ' MAG and HA both set the same flag.
                            Case "MAG", "HA" : _czy_MAG = True   '5
                            Case "PK" : _czy_PK = True   '6
                            Case "PK+" : _czy_PKPLUS = True   '7
                            Case "ANL" : _czy_ANL = True   '8
                            Case "CRM" : _czy_CRM = True   '9
                            Case "CRM+" : _czy_CRMPLUS = True   '10
                            Case "KH+" : _czy_KH_PLUS = True   '11
                            Case "DET" : _czy_DET = True   '12
                            Case "BIU" : _czy_BIU = True   '13
                            Case "SRW" : _czy_SRW = True   '13.1
                            Case "OBD" : _czy_OBD = True   '14
                            Case "KB" : _czy_KB = True   '15
                            Case "KB+" : _czy_KBPLUS = True   '16
                            Case "HA+" : _czy_HAPLUS = True   '17

                        End Select

                    Next

                    ' The flags are passed in a different order from their declarations; for
                    ' example, KH+ comes third, CRM comes before ANL, and CRM+ comes last. Login
                    ' takes them by position, so the order here must follow its parameter list.
                    JK_OPT_Login = JK_OPT_Application.Login(_Login, _Haslo, _Baza, _czy_KP, _czy_KH, _czy_KH_PLUS, _czy_ST, _czy_FA, _czy_MAG, _czy_PK, _czy_PKPLUS, _czy_CRM, _czy_ANL, _czy_DET, _czy_BIU, _czy_SRW, _czy_OBD, _czy_KB, _czy_KBPLUS, _czy_HAPLUS, _czy_CRMPLUS)

                Else

                    '-------------------------------------------------------------------------------------------------------------
                    'bez sprawdzania modułów - jak był Zegar
                    '-------------------------------------------------------------------------------------------------------------

                    JK_OPT_Login = JK_OPT_Application.Login(_Login, _Haslo, _Baza)

                End If

            Catch ex As Exception

                ' Any exception in this inner block is reported with the inner exception's message
                ' when one exists. The login is then retried with credentials only. That retry is
                ' outside this inner Try, so its failure goes to the outer handler.
                If Not (IsNothing(ex.InnerException)) Then
                    JK_Bibliotekax_4.Module_Form_Status.Form_Status_Dodaj_Opis("#CBłąd logowania do Optimy - problem z modułami - logowanie wg ustawień operatora! " & vbNewLine & ex.Message & vbNewLine & ex.InnerException.Message, False)
                    JK_Bibliotekax_4.Module_Form_StatusTree.Form_StatusTree_Opis_Dodaj("#CBłąd logowania do Optimy - problem z modułami - logowanie wg ustawień operatora! " & vbNewLine & ex.Message & vbNewLine & ex.InnerException.Message, JK_Bibliotekax_4.JK_TreeView.JK_Treenode_poziom.Top_of_current, -1, JK_Bibliotekax_4.JK_TreeView.JK_StatusTree_Image.Uwaga, False, JK_Bibliotekax_4.JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Czerwony)
                    JK_Bibliotekax_4.Module_Form_StatusTree.Form_StatusTree_Opis_Zmien(Nothing, JK_Bibliotekax_4.JK_TreeView.JK_Treenode_poziom.Top_of_current, -1, JK_Bibliotekax_4.JK_TreeView.JK_StatusTree_Image.Uwaga, False, JK_Bibliotekax_4.JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Czerwony)
                Else
                    JK_Bibliotekax_4.Module_Form_Status.Form_Status_Dodaj_Opis("#CBłąd logowania do Optimy - problem z modułami - logowanie wg ustawień operatora! " & vbNewLine & ex.Message, False)
                    JK_Bibliotekax_4.Module_Form_StatusTree.Form_StatusTree_Opis_Dodaj("#CBłąd logowania do Optimy - problem z modułami - logowanie wg ustawień operatora! " & vbNewLine & ex.Message, JK_Bibliotekax_4.JK_TreeView.JK_Treenode_poziom.Top_of_current, -1, JK_Bibliotekax_4.JK_TreeView.JK_StatusTree_Image.Uwaga, False, JK_Bibliotekax_4.JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Czerwony)
                    JK_Bibliotekax_4.Module_Form_StatusTree.Form_StatusTree_Opis_Zmien(Nothing, JK_Bibliotekax_4.JK_TreeView.JK_Treenode_poziom.Top_of_current, -1, JK_Bibliotekax_4.JK_TreeView.JK_StatusTree_Image.Uwaga, False, JK_Bibliotekax_4.JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Czerwony)
                End If

                'Logowanie wg. ustawień operatora
                JK_OPT_Login = JK_OPT_Application.Login(_Login, _Haslo, _Baza)

            End Try

            ' Success is judged only by Optima's HASP error description being blank, not by the
            ' value stored in JK_OPT_Login.
            If Not (JK_OPT_Application.HASPErrorDesc.Trim = "") Then

                JK_Bibliotekax_4.Module_Form_Status.Form_Status_Dodaj_Opis("#CHASPError (sprawdź w konfiguracji aplikacji ustawienia wymaganych modułów): " & JK_OPT_Application.HASPErrorDesc.Trim, False)
                JK_Bibliotekax_4.Module_Form_StatusTree.Form_StatusTree_Opis_Dodaj("#CHASPError (sprawdź w konfiguracji aplikacji ustawienia wymaganych modułów): " & JK_OPT_Application.HASPErrorDesc.Trim, JK_Bibliotekax_4.JK_TreeView.JK_Treenode_poziom.Top_of_current, -1, JK_Bibliotekax_4.JK_TreeView.JK_StatusTree_Image.Uwaga, False, JK_Bibliotekax_4.JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Czerwony)
                JK_Bibliotekax_4.Module_Form_StatusTree.Form_StatusTree_Opis_Zmien(Nothing, JK_Bibliotekax_4.JK_TreeView.JK_Treenode_poziom.Top_of_current, -1, JK_Bibliotekax_4.JK_TreeView.JK_StatusTree_Image.Uwaga, False, JK_Bibliotekax_4.JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Czerwony)

            Else

                ' This is the only place the result is set to True.
                _Sprawdzenia = True

                JK_Bibliotekax_4.Module_Form_Status.Form_Status_Dodaj_Opis("Logowanie do Optimy poprawne.", False)
                JK_Bibliotekax_4.Module_Form_StatusTree.Form_StatusTree_Opis_Dodaj("Logowanie do Optimy poprawne.", JK_Bibliotekax_4.JK_TreeView.JK_Treenode_poziom.Top_of_current, -1, JK_Bibliotekax_4.JK_TreeView.JK_StatusTree_Image.OK, False, JK_Bibliotekax_4.JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Zielony)
                JK_Bibliotekax_4.Module_Form_StatusTree.Form_StatusTree_Opis_Zmien(Nothing, JK_Bibliotekax_4.JK_TreeView.JK_Treenode_poziom.Top_of_current, -1, JK_Bibliotekax_4.JK_TreeView.JK_StatusTree_Image.OK, False, JK_Bibliotekax_4.JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Zielony)

            End If

        Catch ex As Exception

            ' This handler catches failures from the registry reads, object creation, the fallback
            ' login and the HASP check, so the function returns False instead of throwing.
            JK_Bibliotekax_4.Module_Form_Status.Form_Status_Dodaj_Opis("#CBłąd logowania do Optimy! " & vbNewLine & ex.Message, False)
            JK_Bibliotekax_4.Module_Form_StatusTree.Form_StatusTree_Opis_Dodaj("#CBłąd logowania do Optimy! " & vbNewLine & ex.Message, JK_Bibliotekax_4.JK_TreeView.JK_Treenode_poziom.Top_of_current, -1, JK_Bibliotekax_4.JK_TreeView.JK_StatusTree_Image.Uwaga, False, JK_Bibliotekax_4.JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Czerwony)
            JK_Bibliotekax_4.Module_Form_StatusTree.Form_StatusTree_Opis_Zmien(Nothing, JK_Bibliotekax_4.JK_TreeView.JK_Treenode_poziom.Top_of_current, -1, JK_Bibliotekax_4.JK_TreeView.JK_StatusTree_Image.Uwaga, False, JK_Bibliotekax_4.JK_TreeView.Form_StatusTree_Dodaj_Opis_Kolory.Czerwony)

        End Try

        Return _Sprawdzenia

    End Function

End Module
