' Base window of the programs: a menu (operators, own password, configuration, website), a status
' strip at the top and one at the bottom, a tray icon and the options panel _Form_Opcje that the
' windows built on it lay out themselves.
Public Class Form_Pusta
    Inherits Form

    ''' <summary>
    ''' Items start hidden apart from the website item. Nothing in this class shows the operator,
    ''' password or configuration items; they are Public so a window built on this form can turn
    ''' them on.
    ''' </summary>
    Public WithEvents MenuStrip1 As New MenuStrip
    Public WithEvents TSMI_Operatorzy As New ToolStripMenuItem("Operatorzy") With {.Visible = False}
    Public WithEvents TSMI_ZmianaHasla As New ToolStripMenuItem("Zmiana hasła") With {.Visible = False}
    Public WithEvents TSMI_Konfiguracja As New ToolStripMenuItem("Konfiguracja") With {.Visible = False}
    Public WithEvents TSMI_WWW As New ToolStripMenuItem(JK_strona_WWW)
    Public WithEvents SS_Gorny As New StatusStrip With {.Dock = DockStyle.Top, .Visible = False}
    Public WithEvents SS_Dolny As New StatusStrip With {.Visible = False}
    Public WithEvents TSL_Status As New ToolStripStatusLabel With {.Spring = True}
    Public WithEvents NotifyIcon1 As New NotifyIcon
    Public WithEvents _Form_Opcje As New Panel With {.Visible = False}

    Sub New()
        Icon = JK_Ikona_Programu
        NotifyIcon1.Icon = JK_Ikona_Programu
        NotifyIcon1.Text = My.Application.Info.AssemblyName
        MenuStrip1.Items.AddRange({TSMI_Operatorzy, TSMI_ZmianaHasla, TSMI_Konfiguracja, TSMI_WWW})
        SS_Dolny.Items.Add(TSL_Status)
        ' Docking is laid out from the back of the z-order, so MenuStrip1, added last, takes the
        ' top edge first, SS_Gorny docks below it and SS_Dolny takes the bottom.
        Controls.AddRange({_Form_Opcje, SS_Gorny, SS_Dolny, MenuStrip1})
        MainMenuStrip = MenuStrip1
    End Sub

    Private Sub TSMI_Operatorzy_Click(sender As Object, e As EventArgs) Handles TSMI_Operatorzy.Click
        Call New JK_Form_Operatorzy().ShowDialog(Me)
    End Sub

    Private Sub TSMI_ZmianaHasla_Click(sender As Object, e As EventArgs) Handles TSMI_ZmianaHasla.Click
        Call New JK_Form_ZmianaHasla().ShowDialog(Me)
    End Sub

    Private Sub TSMI_Konfiguracja_Click(sender As Object, e As EventArgs) Handles TSMI_Konfiguracja.Click
        Call New JK_Form_Konfiguracja().ShowDialog(Me)
    End Sub

    Private Sub TSMI_WWW_Click(sender As Object, e As EventArgs) Handles TSMI_WWW.Click
        Try
            ' Any exception from opening the address, such as no program registered for it, goes
            ' to _Bledy_Obsługa_Komunikatow instead of leaving the click handler.
            Diagnostics.Process.Start("http://" & JK_strona_WWW)
        Catch ex As Exception
            _Bledy_Obsługa_Komunikatow(ex.Message)
        End Try
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' NotifyIcon1 is not among the form's controls, so the base Dispose would not release it
        ' or take its icon off the tray.
        If disposing Then NotifyIcon1.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
