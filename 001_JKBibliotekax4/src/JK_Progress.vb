' Small window without a control box, with a running progress bar, shown over a form while long work runs.
Public Class JK_Progress
    Inherits Form

    Sub New()
        FormBorderStyle = FormBorderStyle.FixedSingle
        ControlBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.Manual
        ClientSize = New Size(220, 24)
        Controls.Add(New ProgressBar With {.Style = ProgressBarStyle.Marquee, .Dock = DockStyle.Fill})
    End Sub
End Class

Public Module JK_Progres_Modul

    Public Sub JK_Progres_Pokaz_Center_Form(ByVal _Form As Form, ByVal _Progress As JK_Progress)
        _Progress.Left = _Form.Left + (_Form.Width - _Progress.Width) \ 2
        _Progress.Top = _Form.Top + (_Form.Height - _Progress.Height) \ 2
        _Progress.Show(_Form)
        Application.DoEvents()
    End Sub

    Public Sub JK_Progres_Ukryj(ByVal _Progress As JK_Progress)
        _Progress.Hide()
    End Sub

End Module
