''' <summary>
''' Drives the main window as a user does: it picks an entry with Wybierz_UZ, then filters, types
''' into, sorts or deletes rows of the DGV_Surowce and DGV_Wyroby grids and checks cells after each
''' step. Every test opens its own Form1 inside a Using block, so no state carries between tests.
''' Kody and Komorka find columns by the grid's Name plus a suffix, so the grids' columns must be
''' named like DGV_Surowce_Kod or DGV_Wyroby_Wartosc. Several tests switch to another entry and back
''' to check that multipliers, manual values and deletions stay with the entry they were made on.
''' </summary>
Public Class Test_Receptury

    ''' <summary>
    ''' Reads the code column through Kolumna and sorts it, so the assertions do not depend on row
    ''' order, which sorting in the grid can change.
    ''' </summary>
    Private Shared Function Kody(ByVal Siatka As DataGridView) As String()
        Return Kolumna(Siatka, Siatka.Name & "_Kod").Select(Function(K) K.ToString).OrderBy(Function(K) K).ToArray
    End Function

    ''' <summary>
    ''' Finds the row by code through Wiersz and takes the cell from column Name &amp; "_" &amp;
    ''' Nazwa; for example, Komorka(DGV_Wyroby, "KURA_W", "Wartosc") reads column
    ''' DGV_Wyroby_Wartosc.
    ''' </summary>
    Private Shared Function Komorka(ByVal Siatka As DataGridView, ByVal Kod As String, ByVal Nazwa As String) As DataGridViewCell
        Return Wiersz(Siatka, Kod).Cells(Siatka.Name & "_" & Nazwa)
    End Function

    <Fact>
    Sub J3_Filtr_UZ_ukrywa_niepasujace_wiersze()
        Using Okno As Form1 = Otworz_Form1()
            Okno.TextBox_UZ_Filtruj.Text = "rosol"
            Okno.Button_Filtruj_UZ.PerformClick()
            ' The UZ filter hides rows rather than removing them: "rosol" leaves only the second
            ' of the two rows visible, and an empty text shows both again.
            Assert.Equal({False, True}, Okno.DGV_UZ.Rows.Cast(Of DataGridViewRow).Select(Function(W) W.Visible))
            Okno.TextBox_UZ_Filtruj.Text = ""
            Okno.Button_Filtruj_UZ.PerformClick()
            Assert.Equal({True, True}, Okno.DGV_UZ.Rows.Cast(Of DataGridViewRow).Select(Function(W) W.Visible))
        End Using
    End Sub

    <Fact>
    Sub J4_Filtr_surowcow()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            Okno.TextBox_Surowce_Filtruj.Text = "mag2"
            Okno.Button_Filtruj_Surowce.PerformClick()
            Assert.Equal({"PRZYPRAWA", "WARZYWA"}, Kody(Okno.DGV_Surowce))
            Okno.TextBox_Surowce_Filtruj.Text = "nie ma"
            Okno.Button_Filtruj_Surowce.PerformClick()
            ' Unlike the UZ filter, this one removes rows, so a text matching nothing leaves a
            ' count of 0.
            Assert.Equal(0, Okno.DGV_Surowce.Rows.Count)
        End Using
    End Sub

    <Fact>
    Sub J5_Filtr_wyrobow()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_ROSOL")
            Okno.TextBox_Wyroby_Filtruj.Text = "bulion"
            Okno.Button_Filtruj_Wyroby.PerformClick()
            ' Only BULION_W matches "bulion"; as with DGV_Surowce, no match leaves zero rows.
            Assert.Equal({"BULION_W"}, Kody(Okno.DGV_Wyroby))
            Okno.TextBox_Wyroby_Filtruj.Text = "nie ma"
            Okno.Button_Filtruj_Wyroby.PerformClick()
            Assert.Equal(0, Okno.DGV_Wyroby.Rows.Count)
        End Using
    End Sub

    <Fact>
    Sub J6_Wielokrotnosc_mnozy_ilosci_i_zostaje_przy_UZ()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            ' Multiplier 3 gives KURCZAK 4.5 and KURA_W 3, so their base amounts are 1.5 and 1;
            ' KURA_ROSOL then shows its own multiplier of 1, and returning to KURA_PIECZONA brings
            ' back 3 with the scaled amounts.
            Okno.NumericUpDown_Wielokrotnosc.Value = 3
            Assert.Equal(4.5D, CDec(Komorka(Okno.DGV_Surowce, "KURCZAK", "Ilosc").Value))
            Assert.Equal(3D, CDec(Komorka(Okno.DGV_Wyroby, "KURA_W", "Ilosc").Value))
            Wybierz_UZ(Okno, "KURA_ROSOL")
            Assert.Equal(1D, Okno.NumericUpDown_Wielokrotnosc.Value)
            Assert.Equal(0.5D, CDec(Komorka(Okno.DGV_Surowce, "KURCZAK", "Ilosc").Value))
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            Assert.Equal(3D, Okno.NumericUpDown_Wielokrotnosc.Value)
            Assert.Equal(4.5D, CDec(Komorka(Okno.DGV_Surowce, "KURCZAK", "Ilosc").Value))
        End Using
    End Sub

    ' The value rule: a manual entry above 0 overrides, midpoints round away from zero; entries below 0 or empty
    ' become 0 in red, 0 clears in white.
    <Fact>
    Sub J7_Ilosc_i_cena_z_reki_w_surowcach()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            Dim S As DataGridView = Okno.DGV_Surowce
            Wpisz(S, "KURCZAK", "DGV_Surowce_IloscZreki", "0,25")
            ' A manual quantity of 0.25 gives 5.25, so the stored price of KURCZAK is 21.
            Assert.Equal(5.25D, CDec(Komorka(S, "KURCZAK", "Wartosc").Value))
            Wpisz(S, "KURCZAK", "DGV_Surowce_CenaZreki", "0,5")
            ' 0.25 × 0.5 = 0.125, shown as 0.13 because the midpoint rounds away from zero.
            Assert.Equal(0.13D, CDec(Komorka(S, "KURCZAK", "Wartosc").Value))
            Wpisz(S, "KURCZAK", "DGV_Surowce_IloscZreki", "0")
            ' A manual quantity of 0 falls back to the base quantity: 1.5 × 0.5 = 0.75.
            Assert.Equal(0.75D, CDec(Komorka(S, "KURCZAK", "Wartosc").Value))
            Assert.Equal(Color.White, Komorka(S, "KURCZAK", "IloscZreki").Style.BackColor)
            Wpisz(S, "KURCZAK", "DGV_Surowce_IloscZreki", "-1")
            Assert.Equal(0D, CDec(Komorka(S, "KURCZAK", "IloscZreki").Value))
            Assert.Equal(Color.Red, Komorka(S, "KURCZAK", "IloscZreki").Style.BackColor)
            Wpisz(S, "KURCZAK", "DGV_Surowce_CenaZreki", "")
            Assert.Equal(0D, CDec(Komorka(S, "KURCZAK", "CenaZreki").Value))
            Assert.Equal(Color.Red, Komorka(S, "KURCZAK", "CenaZreki").Style.BackColor)
            ' Both manual cells now hold a red 0, yet the value is 1.5 × 21 = 31.5, so a zero of
            ' either kind acts as no override.
            Assert.Equal(31.5D, CDec(Komorka(S, "KURCZAK", "Wartosc").Value))
            Wpisz(S, "PRZYPRAWA", "DGV_Surowce_CenaZreki", "30")
            ' Switching away and back checks that the manual price of PRZYPRAWA is kept; a value
            ' of 6 at price 30 means its quantity is 0.2.
            Wybierz_UZ(Okno, "KURA_ROSOL")
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            Assert.Equal(30D, CDec(Komorka(S, "PRZYPRAWA", "CenaZreki").Value))
            Assert.Equal(6D, CDec(Komorka(S, "PRZYPRAWA", "Wartosc").Value))
        End Using
    End Sub

    <Fact>
    Sub J8_Ilosc_i_cena_z_reki_w_wyrobach()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            Dim W As DataGridView = Okno.DGV_Wyroby
            Wpisz(W, "KURA_W", "DGV_Wyroby_CenaZreki", "50,5")
            Wpisz(W, "KURA_W", "DGV_Wyroby_IloscZreki", "2")
            ' 50.5 × 2 = 101; after -3 the quantity becomes a red 0 and the value falls back to
            ' 50.5 × the base quantity 1.
            Assert.Equal(101D, CDec(Komorka(W, "KURA_W", "Wartosc").Value))
            Wpisz(W, "KURA_W", "DGV_Wyroby_IloscZreki", "-3")
            Assert.Equal(Color.Red, Komorka(W, "KURA_W", "IloscZreki").Style.BackColor)
            Assert.Equal(50.5D, CDec(Komorka(W, "KURA_W", "Wartosc").Value))
            Wybierz_UZ(Okno, "KURA_ROSOL")
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            Assert.Equal(50.5D, CDec(Komorka(W, "KURA_W", "CenaZreki").Value))
            Assert.Equal(50.5D, CDec(Komorka(W, "KURA_W", "Wartosc").Value))
        End Using
    End Sub

    <Fact>
    Sub J9_Sortowanie_przelicza_wartosci()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            Wpisz(Okno.DGV_Surowce, "KURCZAK", "DGV_Surowce_CenaZreki", "10")
            Okno.DGV_Surowce.Sort(Okno.DGV_Surowce.Columns("DGV_Surowce_Kod"), ComponentModel.ListSortDirection.Descending)
            Assert.Equal("WARZYWA", Okno.DGV_Surowce.Rows(0).Cells("DGV_Surowce_Kod").Value)
            ' KURCZAK at price 10 gives 1.5 × 10 = 15; the values must still fit their codes after
            ' the descending sort puts WARZYWA first, so the computed values move with their rows.
            Assert.Equal({15D, 24D, 4.7D, 4.6D}, {"KURCZAK", "PIECZENIE", "PRZYPRAWA", "WARZYWA"}.Select(Function(K) CDec(Komorka(Okno.DGV_Surowce, K, "Wartosc").Value)))
            Okno.DGV_Wyroby.Sort(Okno.DGV_Wyroby.Columns("DGV_Wyroby_Kod"), ComponentModel.ListSortDirection.Descending)
            Assert.Equal(41D, CDec(Komorka(Okno.DGV_Wyroby, "KURA_W", "Wartosc").Value))
        End Using
    End Sub

    <Fact>
    Sub J10_Odswiez_pyta_i_przywraca_receptury()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            Okno.NumericUpDown_Wielokrotnosc.Value = 2
            Wpisz(Okno.DGV_Surowce, "KURCZAK", "DGV_Surowce_CenaZreki", "10")
            ' Declining keeps the multiplier and the manual price, while accepting resets the
            ' multiplier to 1 and leaves DGV_Surowce empty until an entry is chosen again.
            Odpowiedz("Nie odświeżaj", AddressOf Okno.Button_Odswiez.PerformClick)
            Assert.Equal(2D, Okno.NumericUpDown_Wielokrotnosc.Value)
            Assert.Equal(10D, CDec(Komorka(Okno.DGV_Surowce, "KURCZAK", "CenaZreki").Value))
            Odpowiedz("Odśwież", AddressOf Okno.Button_Odswiez.PerformClick)
            Assert.Equal(1D, Okno.NumericUpDown_Wielokrotnosc.Value)
            Assert.Equal(0, Okno.DGV_Surowce.Rows.Count)
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            ' The reloaded KURCZAK has no manual price and is back at the base quantity of 1.5.
            Assert.Equal(0D, CDec(Komorka(Okno.DGV_Surowce, "KURCZAK", "CenaZreki").Value))
            Assert.Equal(1.5D, CDec(Komorka(Okno.DGV_Surowce, "KURCZAK", "Ilosc").Value))
        End Using
    End Sub

    <Fact>
    Sub J12_Usun_surowiec_po_potwierdzeniu()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_ROSOL")
            ' Deletion acts on the current cell's row; after declining, both codes remain.
            Okno.DGV_Surowce.CurrentCell = Komorka(Okno.DGV_Surowce, "WARZYWA", "Kod")
            Odpowiedz("Nie kasuj", AddressOf Okno.Button_Usun_Surowiec.PerformClick)
            Assert.Equal({"KURCZAK", "WARZYWA"}, Kody(Okno.DGV_Surowce))
            Okno.DGV_Surowce.CurrentCell = Komorka(Okno.DGV_Surowce, "WARZYWA", "Kod")
            Odpowiedz("Skasuj", AddressOf Okno.Button_Usun_Surowiec.PerformClick)
            ' Switching away and back shows that the deletion lasts; with only KURCZAK left, the
            ' delete button is disabled.
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            Wybierz_UZ(Okno, "KURA_ROSOL")
            Assert.Equal({"KURCZAK"}, Kody(Okno.DGV_Surowce))
            Okno.DGV_Surowce.CurrentCell = Komorka(Okno.DGV_Surowce, "KURCZAK", "Kod")
            Assert.False(Okno.Button_Usun_Surowiec.Enabled)
        End Using
    End Sub

    <Fact>
    Sub J14_Usun_wyrob_po_potwierdzeniu()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_ROSOL")
            Okno.DGV_Wyroby.CurrentCell = Komorka(Okno.DGV_Wyroby, "BULION_W", "Kod")
            ' The button is enabled while two products remain and disabled once ROSOL_W is the
            ' only one left.
            Assert.True(Okno.Button_Usun_Wyrob.Enabled)
            Odpowiedz("Skasuj", AddressOf Okno.Button_Usun_Wyrob.PerformClick)
            Assert.Equal({"ROSOL_W"}, Kody(Okno.DGV_Wyroby))
            Okno.DGV_Wyroby.CurrentCell = Komorka(Okno.DGV_Wyroby, "ROSOL_W", "Kod")
            Assert.False(Okno.Button_Usun_Wyrob.Enabled)
        End Using
    End Sub

End Class
