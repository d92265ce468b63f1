' Microsoft SQL Server helpers of the library. Without a connection string in the settings the
' programs run without SQL (_Czy_Jest_SQL False) and these helpers are not reached.
Public Module Module_JK_SQL

    Public _Czy_Jest_SQL As Boolean = False
    Public JK_SQL_Connection_String As String = ""

    ''' <summary>
    ''' Reads the connection string setting and tries it: none means work without SQL (Tag True),
    ''' one that opens turns SQL on (Tag True), one that fails is reported when _Komunikat is True
    ''' and sets the window's Tag to False.
    ''' </summary>
    Public Sub Ustal_Connection(ByVal _Form As Form, ByVal _Komunikat As Boolean)
        JK_SQL_Connection_String = JK_Rejestry.Rejestr_Odczytaj("SQL_Connection_String").Trim
        _Czy_Jest_SQL = False
        _Form.Tag = True
        If JK_SQL_Connection_String = "" Then Exit Sub
        Try
            Using _Polaczenie As New SqlClient.SqlConnection(JK_SQL_Connection_String)
                _Polaczenie.Open()
            End Using
            _Czy_Jest_SQL = True
        Catch ex As Exception
            _Form.Tag = False
            If _Komunikat Then JK_Komunikat(_Tlo.Czerwone, _Ikona.ICO_Uwaga, "Błąd połączenia z SQL", ex.Message, "", _Button_Ikona.ICO_OK, "", _Button_Ikona.ICO_Brak, True, -1, DialogResult.OK, -1)
        End Try
    End Sub

    Private Function JK_SQL_Polecenie(ByVal _SQL As String, ByVal _Polaczenie As SqlClient.SqlConnection, ByVal _Timeout As Integer) As SqlClient.SqlCommand
        Dim _Polecenie As New SqlClient.SqlCommand(_SQL, _Polaczenie)
        If _Timeout > 0 Then _Polecenie.CommandTimeout = _Timeout
        Return _Polecenie
    End Function

    Private Sub JK_SQL_Blad(ByVal ex As Exception, ByVal _Pokaz_Blad As Boolean)
        If _Pokaz_Blad Then _Bledy_Obsługa_Komunikatow(ex.Message)
    End Sub

    Public Function Tabela_Select(ByVal _Kolumny As String, ByVal _Tabela As String, ByVal _Warunek As String, ByVal _Sortowanie As String,
                                  ByVal _Pokaz_Blad As Boolean, ByVal _Timeout As Integer) As DataTable
        Dim _Wynik As New DataTable
        Try
            Using _Polaczenie As New SqlClient.SqlConnection(JK_SQL_Connection_String)
                Using _Adapter As New SqlClient.SqlDataAdapter(JK_SQL_Polecenie("SELECT " & _Kolumny & " FROM " & _Tabela &
                        IIf(_Warunek.Trim = "", "", " WHERE " & _Warunek) & IIf(_Sortowanie.Trim = "", "", " ORDER BY " & _Sortowanie), _Polaczenie, _Timeout))
                    _Adapter.Fill(_Wynik)
                End Using
            End Using
        Catch ex As Exception
            JK_SQL_Blad(ex, _Pokaz_Blad)
        End Try
        Return _Wynik
    End Function

    ''' <summary>
    ''' Inserts one row and returns the value of _Kolumna_Zwracana (or of _Kolumna_ID) of the new
    ''' row, -1 on failure.
    ''' </summary>
    Public Function Tabela_Insert(ByVal _Tabela As String, ByVal _Kolumny As String, ByVal _Wartosci As String, ByVal _Kolumna_ID As String,
                                  ByVal _Kolumna_Zwracana As String, ByVal _Pokaz_Blad As Boolean, ByVal _Timeout As Integer) As Integer
        Try
            Using _Polaczenie As New SqlClient.SqlConnection(JK_SQL_Connection_String)
                _Polaczenie.Open()
                Return JK_SQL_Polecenie("INSERT INTO " & _Tabela & " (" & _Kolumny & ") OUTPUT INSERTED." & IIf(_Kolumna_Zwracana = "", _Kolumna_ID, _Kolumna_Zwracana) &
                                        " VALUES (" & _Wartosci & ")", _Polaczenie, _Timeout).ExecuteScalar()
            End Using
        Catch ex As Exception
            JK_SQL_Blad(ex, _Pokaz_Blad)
            Return -1
        End Try
    End Function

    Public Function Tabela_WykonajPolecenie(ByVal _SQL As String, ByVal _Pokaz_Blad As Boolean, ByVal _Timeout As Integer) As Boolean
        Try
            Using _Polaczenie As New SqlClient.SqlConnection(JK_SQL_Connection_String)
                _Polaczenie.Open()
                JK_SQL_Polecenie(_SQL, _Polaczenie, _Timeout).ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            JK_SQL_Blad(ex, _Pokaz_Blad)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends to _Tabela the next rows (at most _Ile, all when -1) whose _Kolumna_ID is above the
    ''' largest one it already holds.
    ''' </summary>
    Public Sub JK_Doczytaj_Dane2(ByVal _Form As Form, ByVal _Tabela As DataTable, ByVal _Kolumna_ID As String, ByVal _Kolumny As String,
                                 ByVal _Z_Tabeli As String, ByVal _Warunek As String, ByVal _Sortowanie As String, ByVal _Ile As Integer)
        Try
            Using _Polaczenie As New SqlClient.SqlConnection(JK_SQL_Connection_String)
                Dim _Polecenie As SqlClient.SqlCommand = JK_SQL_Polecenie("SELECT " & IIf(_Ile > 0, "TOP (@ile) ", "") & _Kolumny & " FROM " & _Z_Tabeli &
                    " WHERE " & _Kolumna_ID & " > @max" & IIf(_Warunek.Trim = "", "", " AND (" & _Warunek & ")") &
                    " ORDER BY " & IIf(_Sortowanie.Trim = "", _Kolumna_ID, _Sortowanie), _Polaczenie, 0)
                _Polecenie.Parameters.AddWithValue("@ile", _Ile)
                _Polecenie.Parameters.AddWithValue("@max", IIf(_Tabela.Rows.Count = 0, Integer.MinValue, _Tabela.Compute("MAX(" & _Kolumna_ID & ")", "")))
                Using _Adapter As New SqlClient.SqlDataAdapter(_Polecenie)
                    _Adapter.Fill(_Tabela)
                End Using
            End Using
        Catch ex As Exception
            _Bledy_Obsługa_Komunikatow(ex.Message)
        End Try
    End Sub

    Public Sub JK_Doczytaj_Dane_Wyczysc_Tabele(ByVal _Tabela As DataTable)
        _Tabela.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Creates the status-tree table when the database has none.
    ''' </summary>
    Public Sub Tabela_Status_Tree()
        Tabela_WykonajPolecenie("IF OBJECT_ID('JK_StatusTree') IS NULL CREATE TABLE JK_StatusTree (StatusTree_ID int IDENTITY(1,1) PRIMARY KEY, " &
                                "StatusTree_Aplikacja nvarchar(100), StatusTree_Stanowisko nvarchar(100), StatusTree_ParentID int, StatusTree_Godzina datetime, " &
                                "StatusTree_Komunikat nvarchar(max), StatusTree_Status int, StatusTree_Ikona nvarchar(50))", True, 0)
    End Sub

End Module
