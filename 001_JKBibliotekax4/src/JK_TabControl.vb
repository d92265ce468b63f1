' Implements a tab control made of radio buttons in a FlowLayoutPanel strip, each paired with a
' content panel. The pairs are kept in JK_TabControl_TabPages, whose index is the page number the
' public routines take. The designer button and panel become page 0 at Load, and
' JK_TabControl_Page_Add appends copies styled from them. One shared click handler shows and lays
' out the checked page's panel and hides the rest, while the paint handlers reposition the strip
' and draw borders.
Partial Public Class JK_TabControl
    Dim JK_TabControl_Border_Width As Integer = 1
    Public JK_TabControl_Border_Color As Color = Nothing
    Public JK_TabControl_Page_Border_Color As Color = Color.Blue
    Dim JK_TabControl_Obraz_Wybrany As Image = My.Resources.Pomaranczowy
    Dim JK_TabControl_Obraz As Image = My.Resources.Grad_niebieski_Jasny2
    ''' <summary>
    ''' Indexed by page number. Because the designer pair is added in Load, pages added before Load
    ''' fires would take the lower indexes instead.
    ''' </summary>
    Public JK_TabControl_TabPages As New List(Of _TabControl)
    ''' <summary>
    ''' A copy of this structure still refers to the same controls, so changing properties through a
    ''' For Each copy affects the real button and panel.
    ''' </summary>
    Public Structure _TabControl
        Public RadioButton As RadioButton
        Public Panel As Panel
    End Structure


    Private Sub JK_TabControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RemoveHandler RadioButton.MouseEnter, AddressOf JK_Funkcje_Graficzne.JK_MouseEnter
        RemoveHandler RadioButton.MouseLeave, AddressOf JK_Funkcje_Graficzne.JK_MouseLeave
        JK_TabControl_TabPages.Add(New _TabControl() With {.RadioButton = RadioButton, .Panel = Panel})

    End Sub
    ''' <summary>
    ''' Hiding the checked page first moves the check to the first other visible page in list order
    ''' and only then hides it. If no such page exists, the page stays visible. Showing a page, or
    ''' hiding an unchecked one, just toggles its button. An index outside the list throws from
    ''' List.Item.
    ''' </summary>
    Public Sub JK_TabControl_Page_Visibled(ByVal _TabIndex As Integer, ByVal _Visibled As Boolean)
        If _Visibled Then
            JK_TabControl_TabPages.Item(_TabIndex).RadioButton.Visible = True
        Else 'False
            If JK_TabControl_TabPages.Item(_TabIndex).RadioButton.Checked Then
                For Each _TabControl As _TabControl In JK_TabControl_TabPages
                    If _TabControl.RadioButton.Visible And _TabControl.RadioButton.Checked = False Then
                        _TabControl.RadioButton.Checked = True
                        JK_TabControl_TabPages.Item(_TabIndex).RadioButton.Visible = False
                        RadioButton_Click(Nothing, EventArgs.Empty)
                        Exit For
                    End If
                Next
            Else
                JK_TabControl_TabPages.Item(_TabIndex).RadioButton.Visible = False
            End If


        End If
    End Sub
    ''' <summary>
    ''' Buttons sharing the FlowLayoutPanel form one radio group, so checking this one clears the
    ''' check on the others.
    ''' </summary>
    Public Sub JK_TabControl_Page_Select(ByVal _TabIndex As Integer)
        JK_TabControl_TabPages.Item(_TabIndex).RadioButton.Checked = True
        RadioButton_Click(Nothing, EventArgs.Empty)

    End Sub
    Public Function JK_TabControl_Page_Add(ByVal _Tekst As String) As Integer


        Dim _RadioButton As New RadioButton
        _RadioButton.FlatStyle = Me.RadioButton.FlatStyle
        _RadioButton.Appearance = Me.RadioButton.Appearance
        _RadioButton.FlatAppearance.BorderColor = Me.RadioButton.FlatAppearance.BorderColor
        _RadioButton.FlatAppearance.BorderSize = Me.RadioButton.FlatAppearance.BorderSize
        _RadioButton.BackgroundImage = Me.RadioButton.BackgroundImage
        _RadioButton.BackgroundImageLayout = Me.RadioButton.BackgroundImageLayout
        _RadioButton.Margin = Me.RadioButton.Margin
        _RadioButton.AutoSize = Me.RadioButton.AutoSize
        _RadioButton.Visible = True
        _RadioButton.Enabled = True
        _RadioButton.Text = _Tekst
        ' These are the same handlers the designer pair uses through Handles, so added pages share
        ' the click logic that swaps panels.
        AddHandler _RadioButton.Paint, AddressOf RadioButton_Paint
        AddHandler _RadioButton.Click, AddressOf RadioButton_Click

        Dim _Panel As New Panel()

        _Panel.Top = Panel.Top
        _Panel.Left = Panel.Left
        _Panel.Width = Panel.Width
        _Panel.Height = Panel.Height
        _Panel.BackColor = Panel.BackColor
        _Panel.Visible = False
        AddHandler _Panel.Paint, AddressOf Panel_Paint

        JK_TabControl_TabPages.Add(New _TabControl() With {.RadioButton = _RadioButton, .Panel = _Panel})

        ' Count is read after the Add. With the designer page at index 0, the first added page is
        ' named _RadioButton_2 and _Panel_2, one more than its index.
        _RadioButton.Name = "_RadioButton_" & JK_TabControl_TabPages.Count
        _Panel.Name = "_Panel_" & JK_TabControl_TabPages.Count

        Me.FlowLayoutPanel.Controls.Add(_RadioButton)
        ' The panel sits directly on the control, not inside the strip, so it can be laid out
        ' below the tabs.
        Me.Controls.Add(_Panel)
        Me.Refresh()
        Return JK_TabControl_TabPages.Count - 1
    End Function

    ''' <summary>
    ''' On every paint the strip is pinned 6 pixels from the top left and stretched to leave 6
    ''' pixels on the right. At a width of 813 it becomes 801 wide, and its height follows the
    ''' designer button.
    ''' </summary>
    Private Sub JK_TabControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If Not IsNothing(JK_TabControl_Border_Color) Then ControlPaint.DrawBorder(e.Graphics, New Rectangle(0, 0, Me.Width, Me.Height), JK_TabControl_Border_Color, JK_TabControl_Border_Width, Windows.Forms.ButtonBorderStyle.Solid, JK_TabControl_Border_Color, JK_TabControl_Border_Width, Windows.Forms.ButtonBorderStyle.Solid, JK_TabControl_Border_Color, JK_TabControl_Border_Width, Windows.Forms.ButtonBorderStyle.Solid, JK_TabControl_Border_Color, JK_TabControl_Border_Width, Windows.Forms.ButtonBorderStyle.Solid)
        FlowLayoutPanel.Left = 6
        FlowLayoutPanel.Top = 6
        FlowLayoutPanel.Width = Me.Width - FlowLayoutPanel.Left - 6
        FlowLayoutPanel.Height = RadioButton.Height
    End Sub
    Private Sub Panel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel.Paint
        ' The border follows the clip rectangle of the current paint pass, so it outlines the area
        ' being repainted rather than always the whole panel.
        If Not IsNothing(JK_TabControl_Page_Border_Color) Then ControlPaint.DrawBorder(e.Graphics, e.ClipRectangle, JK_TabControl_Page_Border_Color, JK_TabControl_Border_Width, Windows.Forms.ButtonBorderStyle.Solid, JK_TabControl_Page_Border_Color, JK_TabControl_Border_Width, Windows.Forms.ButtonBorderStyle.Solid, JK_TabControl_Page_Border_Color, JK_TabControl_Border_Width, Windows.Forms.ButtonBorderStyle.Solid, JK_TabControl_Page_Border_Color, JK_TabControl_Border_Width, Windows.Forms.ButtonBorderStyle.Solid)
    End Sub
    ''' <summary>
    ''' Relies on the button's own click having already checked it before this event runs, so the
    ''' clicked page is the one found checked.
    ''' </summary>
    Private Sub RadioButton_Click(sender As Object, e As EventArgs) Handles RadioButton.Click
        For Each _TabControl As _TabControl In JK_TabControl_TabPages
            If _TabControl.RadioButton.Checked Then
                _TabControl.RadioButton.BackgroundImage = JK_TabControl_Obraz_Wybrany
                _TabControl.Panel.Visible = True
                ' Places the panel under the strip, overlapping it by twice the border width. With
                ' the strip at top 6, height 25 and a border width of 1, the panel starts at 29.
                ' On a control 503 pixels tall its height is 503 - 6 - 25 - 6 = 466.
                _TabControl.Panel.Top = FlowLayoutPanel.Top + FlowLayoutPanel.Height - JK_TabControl_Border_Width - JK_TabControl_Border_Width
                _TabControl.Panel.Left = FlowLayoutPanel.Left
                _TabControl.Panel.Width = FlowLayoutPanel.Width
                _TabControl.Panel.Height = Me.Height - FlowLayoutPanel.Top - FlowLayoutPanel.Height - 6
            Else
                _TabControl.RadioButton.BackgroundImage = JK_TabControl_Obraz

                _TabControl.Panel.Visible = False

            End If
        Next
    End Sub
    Private Sub RadioButton_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles RadioButton.Paint
        If Not IsNothing(JK_TabControl_Page_Border_Color) Then ControlPaint.DrawBorder(e.Graphics, e.ClipRectangle, JK_TabControl_Page_Border_Color, JK_TabControl_Border_Width, Windows.Forms.ButtonBorderStyle.Solid, JK_TabControl_Page_Border_Color, JK_TabControl_Border_Width, Windows.Forms.ButtonBorderStyle.Solid, JK_TabControl_Page_Border_Color, JK_TabControl_Border_Width, Windows.Forms.ButtonBorderStyle.Solid, JK_TabControl_Page_Border_Color, JK_TabControl_Border_Width, Windows.Forms.ButtonBorderStyle.Solid)
    End Sub

End Class
