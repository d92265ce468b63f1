' Stand-in for the accounting system's automation object (CDNBase.Application), which cannot be
' had here. It lets the program's automatic login run: a login without an operator or a database
' is refused, any other login succeeds and leaves no HASP error.
Public Class Application

    Public HASPServerCommandLine As String = ""
    Public HASPErrorDesc As String = ""

    Public Class Sesja_Logowania
        Public Operator_Nazwa As String
        Public Baza As String
    End Class

    Public Function Login(ByVal _Operator As String, ByVal _Haslo As String, ByVal _Baza As String) As Object
        If String.IsNullOrWhiteSpace(_Operator) Or String.IsNullOrWhiteSpace(_Baza) Then Throw New ArgumentException("Nie podano operatora lub bazy firmowej.")
        Return New Sesja_Logowania With {.Operator_Nazwa = _Operator, .Baza = _Baza}
    End Function

    ''' <summary>
    ''' Login that also asks for the modules whose flags are set; the stand-in has every module.
    ''' </summary>
    Public Function Login(ByVal _Operator As String, ByVal _Haslo As String, ByVal _Baza As String,
                          ByVal KP As Boolean, ByVal KH As Boolean, ByVal KHPlus As Boolean, ByVal ST As Boolean, ByVal FA As Boolean,
                          ByVal MAG As Boolean, ByVal PK As Boolean, ByVal PKPlus As Boolean, ByVal CRM As Boolean, ByVal ANL As Boolean,
                          ByVal DET As Boolean, ByVal BIU As Boolean, ByVal SRW As Boolean, ByVal OBD As Boolean, ByVal KB As Boolean,
                          ByVal KBPlus As Boolean, ByVal HAPlus As Boolean, ByVal CRMPlus As Boolean) As Object
        Return Login(_Operator, _Haslo, _Baza)
    End Function

End Class
