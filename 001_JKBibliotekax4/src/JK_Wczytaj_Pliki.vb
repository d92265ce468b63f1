' Reads a delimited text file into a DataTable through the ACE OLE DB text driver, showing a
' progress indicator over the given form while it runs.
Public Module JK_Wczytaj_Pliki

    Public Function Wczytaj_plik_CSV(ByVal _Form As Form_Pusta, ByVal _Path As String, ByVal _FileName As String, ByVal _Warunek_SQL As String, ByVal _UTF8 As Boolean) As DataTable
        Dim Progress As New JK_Progress()
        JK_Progres_Pokaz_Center_Form(_Form, Progress)
        Dim conn As OleDb.OleDbConnection = Nothing
        Try


            Dim DTable As New DataTable()
            Dim consString As String
            ' The folder is the data source and the file name becomes the table. HDR=Yes takes
            ' column names from the first row, and CharacterSet=65001 selects UTF-8 when
            ' requested.
            consString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & _Path & _
            ";Extended Properties=""Text;HDR=Yes;IMEX=1;FORMAT=CSVDelimited" & IIf(_UTF8, ";CharacterSet=65001", "") & """"
            ' A blank or whitespace-only condition adds no WHERE clause; otherwise the condition
            ' is appended as written. In demo mode TOP 10 caps the rows.
            Dim query As String = "SELECT " & IIf(_Czy_Wersja_Demo, " TOP  10 ", "") & " * FROM [" & _FileName & "] " & IIf(_Warunek_SQL.Trim <> "", " where " + _Warunek_SQL, "")
            conn = New OleDb.OleDbConnection(consString)
            conn.Open()
            Dim command As OleDb.OleDbCommand = New OleDb.OleDbCommand(query, conn)
            Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(command)

            da.Fill(DTable)

            da.Dispose()
            command.Dispose()
            conn.Close()
            conn.Dispose()

            Wczytaj_plik_CSV_KorektaDanych(DTable)

            JK_Progres_Ukryj(Progress)
            ' Lets pending window messages run so the hidden progress indicator is repainted away
            ' before the caller continues.
            Application.DoEvents()
            Return DTable
        Catch ex As Exception
            ' Any failure, including a Nothing condition failing at Trim, ends in an error message
            ' and an empty table rather than Nothing.
            If Not IsNothing(Progress) Then JK_Progres_Ukryj(Progress)
            ' Disposing the connection also closes it, so a failed fill releases the file.
            If Not IsNothing(conn) Then conn.Dispose()

            JK_Komunikat(_Tlo.Czerwone,
                          _Ikona.ICO_Uwaga, "Błąd", ex.Message, "", _Button_Ikona.ICO_OK, "", _Button_Ikona.ICO_Brak, True, -1, DialogResult.OK, -1)
            Return New DataTable()

        End Try

    End Function

#Region "Korekta Danych"
    Private Sub Wczytaj_plik_CSV_KorektaDanych(ByRef _DataTable As DataTable)

    End Sub

#End Region

End Module
