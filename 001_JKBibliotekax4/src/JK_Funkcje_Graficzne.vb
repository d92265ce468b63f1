' Hover look of the buttons: the background turns orange under the mouse and light blue again
' when it leaves.
Public Module JK_Funkcje_Graficzne

    ''' <summary>
    ''' Adds both handlers to every button, check box and radio button on the control, at any depth.
    ''' </summary>
    Public Sub JK_Dodaj_Handler_MouseEnter_Leave(ByVal _Kontrolka As Control)
        For Each _Dziecko As Control In _Kontrolka.Controls
            If TypeOf _Dziecko Is ButtonBase Then
                AddHandler _Dziecko.MouseEnter, AddressOf JK_MouseEnter
                AddHandler _Dziecko.MouseLeave, AddressOf JK_MouseLeave
            End If
            JK_Dodaj_Handler_MouseEnter_Leave(_Dziecko)
        Next
    End Sub

    Public Sub JK_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        sender.BackgroundImage = My.Resources.Pomaranczowy
    End Sub

    Public Sub JK_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        sender.BackgroundImage = My.Resources.Grad_niebieski_Jasny2
    End Sub

End Module
