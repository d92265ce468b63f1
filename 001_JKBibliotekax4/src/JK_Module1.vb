' Stores the given vendor branding in the shared module fields and applies the icon and website to
' a window.
Partial Public Module JK_Module1
    ''' <summary>
    ''' The late-bound window must expose Icon, NotifyIcon1 and TSMI_WWW at run time; a missing
    ''' member throws after the logo and icon fields are already set.
    ''' </summary>
    Public Sub Ustaw_Dane_Dystrybutora(ByVal _Form As Object, _
                                       ByVal _JK_Logo_Autora As System.Drawing.Bitmap, _
                                       ByVal _JK_Ikona_Programu As System.Drawing.Icon, _
                                       ByVal _JK_Form_Autor_Text As String, _
                                       ByVal _JK_Adres_WWW As String, _
                                       ByVal _JK_Poczta_Adres_Dla_Bledow As String)

        JK_Logo_Autora = _JK_Logo_Autora
        JK_Ikona_Programu = _JK_Ikona_Programu

        _Form.Icon = _JK_Ikona_Programu
        _Form.NotifyIcon1.Icon = _JK_Ikona_Programu

        JK_Form_Autor_Text = _JK_Form_Autor_Text
        _Form.TSMI_WWW.Text = _JK_Adres_WWW
        ' Both website fields get the same address, replacing their differing defaults.
        JK_strona_WWW = _JK_Adres_WWW
        JK_strona_WWW2 = _JK_Adres_WWW

        JK_Poczta_Adres_Dla_Bledow = _JK_Poczta_Adres_Dla_Bledow

    End Sub
End Module
