' Stand-in for the ACE OLE DB text driver, built into the library only where the driver is
' missing (not on Windows). It reads the CSV file that JK_Wczytaj_Pliki asks for: the folder from
' "Data Source", UTF-8 with CharacterSet=65001, column names from the first row, the file from
' "FROM [file]", at most n rows with "TOP n" and the rows that match the "where" condition.
Namespace OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Public ConnectionString As String

        Public Sub New(ByVal _ConnectionString As String)
            ConnectionString = _ConnectionString
        End Sub

        Public ReadOnly Property Folder As String
            Get
                Return Text.RegularExpressions.Regex.Match(ConnectionString, "Data Source=([^;]*)").Groups(1).Value
            End Get
        End Property

        Public Sub Open()
            ' A missing folder throws DirectoryNotFoundException here, while the real provider
            ' raises OleDbException.
            If Not IO.Directory.Exists(Folder) Then Throw New IO.DirectoryNotFoundException("'" & Folder & "' is not a valid path.")
        End Sub

        Public Sub Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public CommandText As String
        Public Connection As OleDbConnection

        Public Sub New(ByVal _CommandText As String, ByVal _Connection As OleDbConnection)
            CommandText = _CommandText
            Connection = _Connection
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public SelectCommand As OleDbCommand

        Public Sub New(ByVal _SelectCommand As OleDbCommand)
            SelectCommand = _SelectCommand
        End Sub

        Public Function Fill(ByVal _Tabela As DataTable) As Integer
            ' Only SELECT [TOP n] * FROM [file] [where …] is parsed here. The real text driver
            ' takes general SQL, such as column lists or ORDER BY.
            Dim _Zapytanie = Text.RegularExpressions.Regex.Match(SelectCommand.CommandText,
                "^\s*SELECT\s+(?:TOP\s+(?<top>\d+)\s+)?\*\s+FROM\s+\[(?<plik>[^\]]+)\]\s*(?:where\s+(?<warunek>.*))?$",
                Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline)
            If Not _Zapytanie.Success Then Throw New InvalidOperationException("Syntax error in query: " & SelectCommand.CommandText)
            Dim _Kodowanie As Text.Encoding = IIf(SelectCommand.Connection.ConnectionString.Contains("CharacterSet=65001"), Text.Encoding.UTF8, Text.Encoding.Default)
            Dim _Linie As String() = IO.File.ReadAllLines(IO.Path.Combine(SelectCommand.Connection.Folder, _Zapytanie.Groups("plik").Value), _Kodowanie)
            Dim _Wczytane As New DataTable
            If _Linie.Length > 0 Then
                For Each _Nazwa As String In Podziel(_Linie(0))
                    ' Every column is String here. The real text driver guesses types from the
                    ' data, so a column of numbers comes back numeric there.
                    _Wczytane.Columns.Add(_Nazwa, GetType(String))
                Next
            End If
            For i As Integer = 1 To _Linie.Length - 1
                If _Linie(i).Trim = "" Then Continue For
                Dim _Pola As List(Of String) = Podziel(_Linie(i))
                _Wczytane.Rows.Add(_Pola.GetRange(0, Math.Min(_Pola.Count, _Wczytane.Columns.Count)).ToArray)
            Next
            Dim _Wiersze As DataRow() = _Wczytane.Select(_Zapytanie.Groups("warunek").Value)
            Dim _Ile As Integer = IIf(_Zapytanie.Groups("top").Success, Val(_Zapytanie.Groups("top").Value), _Wiersze.Length)
            _Tabela.Merge(_Wczytane.Clone)
            For i As Integer = 0 To Math.Min(_Ile, _Wiersze.Length) - 1
                _Tabela.ImportRow(_Wiersze(i))
            Next
            Return Math.Min(_Ile, _Wiersze.Length)
        End Function

        ''' <summary>
        ''' Splits one CSV line at commas outside double quotes; "" inside quotes is one quote.
        ''' </summary>
        Private Shared Function Podziel(ByVal _Linia As String) As List(Of String)
            Dim _Pola As New List(Of String)
            Dim _Pole As New Text.StringBuilder
            Dim _W_Cudzyslowie As Boolean = False
            For i As Integer = 0 To _Linia.Length - 1
                Dim _Znak As Char = _Linia(i)
                If _Znak = """"c Then
                    If _W_Cudzyslowie And i + 1 < _Linia.Length AndAlso _Linia(i + 1) = """"c Then
                        _Pole.Append(""""c)
                        i += 1
                    Else
                        _W_Cudzyslowie = Not _W_Cudzyslowie
                    End If
                ElseIf _Znak = ","c And Not _W_Cudzyslowie Then
                    _Pola.Add(_Pole.ToString)
                    _Pole.Clear()
                Else
                    _Pole.Append(_Znak)
                End If
            Next
            _Pola.Add(_Pole.ToString)
            Return _Pola
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
