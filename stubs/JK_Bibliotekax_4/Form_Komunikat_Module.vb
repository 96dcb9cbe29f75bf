' Stand-in for the maker's library JK_Bibliotekax_4 (not to be had): the modal message window.
Public Module Form_Komunikat_Module

    Public Enum _Tlo
        Standard
        Blad
    End Enum

    Public Enum _Ikona
        Informacja
        Pytanie
        Blad
    End Enum

    Public Enum _Button_Ikona
        Brak
        NIC
        OK
        Anuluj
    End Enum

    ''' <summary>
    ''' Shows the message ('|' starts a new line) with up to two buttons: the first answers OK, the second Cancel.
    ''' A button with no text whose icon is Brak or NIC is not shown; one with an icon and no text shows the icon's
    ''' name. The program always passes True, -1 and DialogResult.OK as the last three arguments.
    ''' </summary>
    Public Function JK_Komunikat(Optional ByVal Tlo As _Tlo = _Tlo.Standard, Optional ByVal Ikona As _Ikona = _Ikona.Informacja, Optional ByVal Tytul As String = "", Optional ByVal Tresc As String = "",
                                 Optional ByVal Przycisk1 As String = "", Optional ByVal Ikona1 As _Button_Ikona = _Button_Ikona.Brak,
                                 Optional ByVal Przycisk2 As String = "", Optional ByVal Ikona2 As _Button_Ikona = _Button_Ikona.Brak,
                                 Optional ByVal _Opcja As Boolean = True, Optional ByVal _Czas As Integer = -1, Optional ByVal _Wynik As DialogResult = DialogResult.OK) As DialogResult
        Using Okno As New Form With {.Text = If(Tytul <> "", Tytul, Ikona.ToString), .StartPosition = FormStartPosition.CenterScreen,
                                     .Size = New Size(460, 240), .BackColor = If(Tlo = _Tlo.Blad, Color.MistyRose, SystemColors.Control)}
            Dim Przyciski As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40, .FlowDirection = FlowDirection.RightToLeft}
            Okno.Controls.Add(New Label With {.Text = Tresc.Replace("|", vbCrLf), .Dock = DockStyle.Fill, .Padding = New Padding(10)})
            Okno.Controls.Add(Przyciski)
            For Each P As Object() In {New Object() {Przycisk2, Ikona2, DialogResult.Cancel}, New Object() {Przycisk1, Ikona1, DialogResult.OK}}
                If P(0) = "" AndAlso (P(1) = _Button_Ikona.Brak OrElse P(1) = _Button_Ikona.NIC) Then Continue For
                Przyciski.Controls.Add(New Button With {.Text = If(P(0) <> "", P(0), P(1).ToString), .DialogResult = P(2), .AutoSize = True})
            Next
            Return Okno.ShowDialog()
        End Using
    End Function

End Module
