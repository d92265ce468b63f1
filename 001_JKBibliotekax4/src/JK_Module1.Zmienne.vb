' Declares the shared starting values for error routing, vendor branding and the Logowanie
' parameter set, which Ustaw_Dane_Dystrybutora and _Bledy_Obsługa_Komunikatow read or overwrite at
' run time.
Partial Public Module JK_Module1

    ''' <summary>
    ''' Stays Nothing until some code assigns a list, unlike Operatorzy_Parametry, which starts as
    ''' an empty list.
    ''' </summary>
    Public DGV_Par_Dodatkowe As Collections.ArrayList

#Region "JK_Bledy_Obsługa_Komunikatow"


    ''' <summary>
    ''' By default errors go to the log file and a message box but not to the status panel.
    ''' </summary>
    Public _Bledy_Do_Statusu As Boolean = False
    Public _Bledy_Do_Logu As Boolean = True
    Public _Bledy_Do_Komunikatu As Boolean = True
    Public _Bledy_Ostatni_Komunikat As String = ""
#End Region


#Region "Ikona programu"
    ''' <summary>
    ''' The icon, website, logo and caption defaults below hold until Ustaw_Dane_Dystrybutora
    ''' overwrites them.
    ''' </summary>
    Public JK_Ikona_Programu As System.Drawing.Icon = My.Resources.ZENTEZO_IC_16x161
#End Region

#Region "Strona WWW"
    Public JK_strona_WWW As String = "www.vendor.example"
    Public JK_strona_WWW2 As String = "www.vendor2.example"
    Public JK_Poczta_Adres_Dla_Bledow As String = ""
#End Region

#Region "Wspolpraca"
    Public _Wspolpraca_Z_Optima As Boolean = False
    Public _Sprawdzac_Wersje As Boolean = True
#End Region

#Region "Logo Autora programu"
    Public JK_Logo_Autora As System.Drawing.Bitmap = My.Resources.JK_soft
#End Region
#Region "Tekst Tytuł 'Autora programu"
    Public JK_Form_Autor_Text As String = "Autor"
#End Region

#Region "Parametry pliku Logowania"
    Public Operatorzy_Parametry As New ArrayList
    ''' <summary>
    ''' Nine flag slots and nine text slots, all starting False or empty.
    ''' </summary>
    Public Logowanie_Param_1 As Boolean = False
    Public Logowanie_Param_2 As Boolean = False
    Public Logowanie_Param_3 As Boolean = False
    Public Logowanie_Param_4 As Boolean = False
    Public Logowanie_Param_5 As Boolean = False
    Public Logowanie_Param_6 As Boolean = False
    Public Logowanie_Param_7 As Boolean = False
    Public Logowanie_Param_8 As Boolean = False
    Public Logowanie_Param_9 As Boolean = False
    Public Logowanie_ParamT_1 As String = ""
    Public Logowanie_ParamT_2 As String = ""
    Public Logowanie_ParamT_3 As String = ""
    Public Logowanie_ParamT_4 As String = ""
    Public Logowanie_ParamT_5 As String = ""
    Public Logowanie_ParamT_6 As String = ""
    Public Logowanie_ParamT_7 As String = ""
    Public Logowanie_ParamT_8 As String = ""
    Public Logowanie_ParamT_9 As String = ""
#End Region

End Module
