Imports JK_Bibliotekax_4

''' <summary>
''' Checks that values edited in the options grid and saved there change what the main window shows
''' after a refresh.
''' </summary>
Public Class Test_Opcje

    ''' <summary>Opens the options from the status strip's "Opcje", as a user does, and does Dzialanie in them.</summary>
    Private Shared Sub W_Opcjach(ByVal Okno As Form1, ByVal Dzialanie As Action(Of Form_Opcje))
        W_Oknie(Of Form_Opcje)(AddressOf Okno.Controls.OfType(Of StatusStrip).Single.Items.Cast(Of ToolStripItem).Single(Function(I) I.Text = "Opcje").PerformClick, Dzialanie)
    End Sub

    ''' <summary>
    ''' Maps each row of the options grid from its first cell to its second, so the parameter name
    ''' is the key; ToDictionary throws on a repeated name and ToString throws on an empty cell, so
    ''' every row needs both cells filled.
    ''' </summary>
    Private Shared Function Wartosci(ByVal Opcje As Form_Opcje) As Dictionary(Of String, String)
        Return Opcje.DGV_Parametry.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(W) W.Cells(0).Value.ToString, Function(W) W.Cells(1).Value.ToString)
    End Function

    <Fact>
    Sub J18_Zmiana_parametru_w_opcjach_dziala_w_programie()
        Using Okno As Form1 = Otworz_Form1()
            W_Opcjach(Okno, Sub(Opcje)
                                Assert.Equal("Tak", Wartosci(Opcje)("Pokaż KOD <Tak/Nie>"))
                                ' The new value goes through the cell's editing control rather
                                ' than Value, so the grid's own edit path runs as when typing;
                                ' BeginEdit works on the current cell, which is why CurrentCell is
                                ' set first.
                                Opcje.DGV_Parametry.CurrentCell = Opcje.DGV_Parametry.Rows.Cast(Of DataGridViewRow).Single(Function(W) W.Cells(0).Value = "Pokaż KOD <Tak/Nie>").Cells(1)
                                Opcje.DGV_Parametry.BeginEdit(True)
                                Opcje.DGV_Parametry.EditingControl.Text = "Nie"
                                Przyciski(Opcje).Single(Function(B) B.Text = "Zapisz").PerformClick()
                            End Sub)
            Odpowiedz("Odśwież", AddressOf Okno.Button_Odswiez.PerformClick)
            ' Unlike the default seen in the other test, no bracketed product code comes before
            ' the barcode once "Nie" is saved.
            Assert.Equal("[5900000000011] " & vbCrLf & "Kura pieczona", Okno.DGV_UZ.Rows(0).Cells(0).Value)
        End Using
    End Sub

    <Fact>
    Sub J18_Niezmienione_parametry_czytane_jako_domyslne()
        Using Okno As Form1 = Otworz_Form1()
            W_Opcjach(Okno, Sub(Opcje)
                                ' Before any change the grid must hold exactly the pairs of
                                ' DGV_Par_Dodatkowe, each array giving the name first and the
                                ' value second.
                                Assert.Equal(DGV_Par_Dodatkowe.Cast(Of String()).ToDictionary(Function(P) P(0), Function(P) P(1)), Wartosci(Opcje))
                                ' Only row 0 is changed, and the single row expected after the
                                ' refresh shows that this value narrows the list by Twr_Kod while
                                ' the other rows keep their defaults; Single fails if more than
                                ' one row remains.
                                Opcje.DGV_Parametry.Rows(0).Cells(1).Value = "Twr_Kod like 'Sal%'"
                                Przyciski(Opcje).Single(Function(B) B.Text = "Zapisz").PerformClick()
                            End Sub)
            Odpowiedz("Odśwież", AddressOf Okno.Button_Odswiez.PerformClick)
            Assert.Equal("[SALATKA] [5900000000035] " & vbCrLf & "Sałatka warzywna", Okno.DGV_UZ.Rows.Cast(Of DataGridViewRow).Single.Cells(0).Value)
        End Using
    End Sub

End Class
