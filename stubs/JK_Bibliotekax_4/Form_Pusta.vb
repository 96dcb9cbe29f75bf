' Stand-in for the maker's library JK_Bibliotekax_4 (not to be had): the base form of the program's windows,
' with its status strip and its options window, opened from the strip's "Opcje".
Public Class Form_Pusta
    Inherits Form

    Protected Friend WithEvents TS_Lewy As New StatusStrip
    Protected Friend WithEvents TSL_Status As New ToolStripStatusLabel With {.Spring = True, .TextAlign = ContentAlignment.MiddleLeft}
    Protected Friend WithEvents TSP1 As New ToolStripProgressBar With {.Visible = False, .Style = ProgressBarStyle.Marquee}
    Protected Friend WithEvents TSL_Opcje As New ToolStripStatusLabel With {.Text = "Opcje", .IsLink = True}
    Public _Form_Opcje As New Form_Opcje

    Public Sub New()
        ' Made now: under Mono a binding context made later, by the first bound grid, rebinds and reselects every grid.
        BindingContext = New BindingContext
        TS_Lewy.Items.AddRange(New ToolStripItem() {TSL_Status, TSP1, TSL_Opcje})
        Controls.Add(TS_Lewy)
    End Sub

    Private Sub TSL_Opcje_Click(sender As Object, e As EventArgs) Handles TSL_Opcje.Click
        _Form_Opcje.Wczytaj()
        _Form_Opcje.ShowDialog(Me)
    End Sub

End Class
