' Stand-in for the maker's library JK_Bibliotekax_4 (not to be had): the options window of the base form. It lists
' the program's parameters (DGV_Par_Dodatkowe) with their current values; "Zapisz" writes the changed ones.
Public Class Form_Opcje
    Inherits Form

    Public ReadOnly DGV_Parametry As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
        .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Private WithEvents Button_Zapisz As New Button With {.Text = "Zapisz", .Dock = DockStyle.Bottom}

    Public Sub New()
        Text = "Opcje"
        StartPosition = FormStartPosition.Manual
        Size = New Size(600, 320)
        DGV_Parametry.Columns.Add("Parametr", "Parametr")
        DGV_Parametry.Columns.Add("Wartosc", "Wartość")
        DGV_Parametry.Columns("Parametr").ReadOnly = True
        Controls.Add(DGV_Parametry)
        Controls.Add(Button_Zapisz)
    End Sub

    Public Sub Wczytaj()
        DGV_Parametry.Rows.Clear()
        For Each Parametr As String() In DGV_Par_Dodatkowe
            DGV_Parametry.Rows.Add(Parametr(0), Rejestr_Odczytaj(Parametr(0)).ToString)
        Next
    End Sub

    Private Sub Button_Zapisz_Click(sender As Object, e As EventArgs) Handles Button_Zapisz.Click
        DGV_Parametry.EndEdit()
        For Each Wiersz As DataGridViewRow In DGV_Parametry.Rows
            Dim Wartosc As String = If(Wiersz.Cells(1).Value, "").ToString
            If Wartosc <> Rejestr_Odczytaj(Wiersz.Cells(0).Value).ToString Then Rejestr_Zapisz(Wiersz.Cells(0).Value, Wartosc)
        Next
        DialogResult = DialogResult.OK
    End Sub

End Class
