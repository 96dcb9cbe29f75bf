Imports JK_Bibliotekax_4

''' <summary>
''' Tests of the window that adds raw materials and products to the selected composite service: each
''' test opens it from Form1, works in it through W_Oknie, and checks the window's own grid or the
''' rows it leaves in Form1.
''' </summary>
Public Class Test_Dodawanie

    ''' <summary>
    ''' Sorts the grid's codes so the assertions do not depend on the order in which the window
    ''' lists them.
    ''' </summary>
    Private Shared Function Kody(ByVal Siatka As DataGridView) As String()
        Return Kolumna(Siatka, "DGV_Surowce_Kod").Select(Function(K) K.ToString).OrderBy(Function(K) K).ToArray
    End Function

    ''' <summary>
    ''' Makes the row with the code current, as a click does; Single throws when no row, or more
    ''' than one row, has the code.
    ''' </summary>
    Private Shared Sub Wybierz(ByVal Okno As Form2, ByVal Kod As String)
        Okno.DGV_Surowce.CurrentCell = Okno.DGV_Surowce.Rows.Cast(Of DataGridViewRow).Single(Function(W) W.Cells("DGV_Surowce_Kod").Value = Kod).Cells("DGV_Surowce_Kod")
    End Sub

    ''' <summary>
    ''' The window opens on warehouse MAG with the items stocked there. Changing the warehouse or
    ''' the checkboxes re-filters the list at once, while the text filter applies only on
    ''' Button_Filtruj. Neither "tuszka" nor "0000000127" is a code, so the filter matches more than
    ''' the code column.
    ''' </summary>
    <Fact>
    Sub J16_Lista_dostepnych_z_magazynu_lub_wszystkich_z_filtrami()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            W_Oknie(Of Form2)(AddressOf Okno.Button_Dodaj_Surowiec.PerformClick,
                Sub(D)
                    Assert.Equal("MAG", D.ComboBox_Z_Magazynu.Text)
                    Assert.Equal({"KURCZAK", "WARZYWA"}, Kody(D.DGV_Surowce))
                    D.ComboBox_Z_Magazynu.Text = "MAG2"
                    Assert.Equal({"PRZYPRAWA"}, Kody(D.DGV_Surowce))
                    D.RadioButton_Wszystkie.Checked = True
                    Assert.Equal(12, D.DGV_Surowce.Rows.Count)
                    Wybierz(D, "KURCZAK")
                    Assert.Equal(20D, CDec(D.DGV_Surowce.CurrentRow.Cells("DGV_Surowce_Ilosc").Value))
                    ' With goods off, only the five services remain; with services off, seven
                    ' goods remain, and 5 + 7 are the 12 rows counted with all items shown.
                    D.CheckBox_Towary.Checked = False
                    Assert.Equal({"GULASZ", "KURA_PIECZONA", "KURA_ROSOL", "PIECZENIE", "SALATKA"}, Kody(D.DGV_Surowce))
                    D.CheckBox_Towary.Checked = True
                    D.CheckBox_Uslugi.Checked = False
                    Assert.Equal(7, D.DGV_Surowce.Rows.Count)
                    D.TextBox_Filtruj.Text = "tuszka"
                    D.Button_Filtruj.PerformClick()
                    Assert.Equal({"KURCZAK"}, Kody(D.DGV_Surowce))
                    D.TextBox_Filtruj.Text = "0000000127"
                    D.Button_Filtruj.PerformClick()
                    Assert.Equal({"PRZYPRAWA"}, Kody(D.DGV_Surowce))
                    D.Button_Zamknuj.PerformClick()
                End Sub)
            ' Closing with Button_Zamknuj adds nothing, so Form1 keeps the four raw materials of
            ' KURA_PIECZONA.
            Assert.Equal(4, Okno.DGV_Surowce.Rows.Count)
        End Using
    End Sub

    ''' <summary>
    ''' Choosing an item fills the unit list from it and takes "szt" first. It also resets the
    ''' quantity typed before (7) to 1, sets the target warehouse to the one the list was drawn
    ''' from, and enables Button_Wybierz.
    ''' </summary>
    <Fact>
    Sub J17_Wybor_towaru_ustawia_jednostki_ilosc_i_magazyn()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            W_Oknie(Of Form2)(AddressOf Okno.Button_Dodaj_Surowiec.PerformClick,
                Sub(D)
                    D.ComboBox_Z_Magazynu.Text = "MAG2"
                    D.NumericUpDown_Ilosc.Value = 7
                    Wybierz(D, "PRZYPRAWA")
                    Assert.Equal({"szt", "opak"}, D.ComboBox_JM.Items.Cast(Of Object).Select(Function(J) J.ToString))
                    Assert.Equal("szt", D.ComboBox_JM.Text)
                    Assert.Equal(1D, D.NumericUpDown_Ilosc.Value)
                    Assert.Equal("MAG2", D.ComboBox_Magazyn.Text)
                    Assert.True(D.Button_Wybierz.Enabled)
                End Sub)
        End Using
    End Sub

    ' The price follows the chosen unit: an extra unit converts it by its factors, the base unit keeps it.
    <Fact>
    Sub J11_Dodaj_surowiec_z_reki_w_wybranej_jednostce()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_ROSOL")
            ' The same item is added twice with quantity 3, once per unit: 70.5 / 3 gives 23.5 per
            ' "opak" and 7.05 / 3 gives 2.35 per "szt", a factor of ten between the two units.
            For Each Jednostka As String In {"opak", "szt"}
                W_Oknie(Of Form2)(AddressOf Okno.Button_Dodaj_Surowiec.PerformClick,
                    Sub(D)
                        D.ComboBox_Z_Magazynu.Text = "MAG2"
                        Wybierz(D, "PRZYPRAWA")
                        D.ComboBox_JM.Text = Jednostka
                        D.NumericUpDown_Ilosc.Value = 3
                        D.Button_Wybierz.PerformClick()
                    End Sub)
            Next
            ' Switching to another service and back reloads the grids, so the two added rows are
            ' shown to stay with KURA_ROSOL and not only in the grid.
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            Wybierz_UZ(Okno, "KURA_ROSOL")
            Dim Dodane = Okno.DGV_Surowce.Rows.Cast(Of DataGridViewRow).Where(Function(W) W.Cells("DGV_Surowce_Kod").Value = "PRZYPRAWA").ToList
            Assert.Equal({"opak", "szt"}, Dodane.Select(Function(W) W.Cells("DGV_Surowce_JMsurowca").Value.ToString))
            Assert.Equal({70.5D, 7.05D}, Dodane.Select(Function(W) CDec(W.Cells("DGV_Surowce_Wartosc").Value)))
            Assert.Equal("MAG2", Dodane(0).Cells("DGV_Surowce_Magazyn").Value)
            Assert.Equal(3D, CDec(Dodane(0).Cells("DGV_Surowce_IloscZreki").Value))
            ' Light blue marks a row added by hand; Form1 then shows four rows, the two added ones
            ' included.
            Assert.Equal(Color.LightBlue, Dodane(0).Cells("DGV_Surowce_Kod").Style.BackColor)
            Assert.Equal(4, Okno.DGV_Surowce.Rows.Count)
        End Using
    End Sub

    ''' <summary>
    ''' Adding a product opens the same window with all items shown. The product added gets its
    ''' value, warehouse MAG and the light-blue mark on its name.
    ''' </summary>
    <Fact>
    Sub J13_Dodaj_wyrob_ze_wszystkich()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            W_Oknie(Of Form2)(AddressOf Okno.Button_Dodaj_Wyrob.PerformClick,
                Sub(D)
                    Assert.True(D.RadioButton_Wszystkie.Checked)
                    Wybierz(D, "BULION_W")
                    D.Button_Wybierz.PerformClick()
                End Sub)
            Dim Dodany As DataGridViewRow = Okno.DGV_Wyroby.Rows.Cast(Of DataGridViewRow).Single(Function(W) W.Cells("DGV_Wyroby_Kod").Value = "BULION_W")
            Assert.Equal(45D, CDec(Dodany.Cells("DGV_Wyroby_Wartosc").Value))
            Assert.Equal("MAG", Dodany.Cells("DGV_Wyroby_Magazyn").Value)
            Assert.Equal(Color.LightBlue, Dodany.Cells("DGV_Wyroby_Nazwa").Style.BackColor)
        End Using
    End Sub

    ' A UZ with no raw-material recipe loads, and the UZ after it too, with no error window; a raw-materials filter
    ' used on another UZ leaves its grid empty; a raw material can be added to it.
    <Fact>
    Sub J11_UZ_bez_receptury_surowcow()
        Using Okno As Form1 = Otworz_Form1()
            ' Set before the refresh, so the list of services reloads with only the two codes this
            ' filter lets through.
            Rejestr_Zapisz("Dodatkowy filtr SQL usług złożonych", "Twr_Kod in ('GULASZ', 'KURA_ROSOL')")
            Dim Bledy As New List(Of String)
            ' This timer records and closes any modal window titled "Blad", so an error window
            ' cannot block the test and is still counted.
            Using Zegar As New Timer With {.Interval = 100}
                AddHandler Zegar.Tick, Sub()
                                           For Each Blad As Form In Application.OpenForms.OfType(Of Form).Where(Function(O) O.Modal AndAlso O.Text = "Blad").ToList
                                               Bledy.Add(Blad.Controls.OfType(Of Label).Single.Text)
                                               Blad.Close()
                                           Next
                                       End Sub
                Zegar.Start()
                ' The refresh asks for confirmation, which is answered with its "Odśwież" button.
                Odpowiedz("Odśwież", AddressOf Okno.Button_Odswiez.PerformClick)
            End Using
            Assert.Empty(Bledy)
            Assert.Equal(2, Okno.DGV_UZ.Rows.Count)
            Wybierz_UZ(Okno, "KURA_ROSOL")
            ' The filter text stays in place; on GULASZ, which has no raw-material recipe, the
            ' grid stays empty instead of failing.
            Okno.TextBox_Surowce_Filtruj.Text = "kurczak"
            Okno.Button_Filtruj_Surowce.PerformClick()
            Wybierz_UZ(Okno, "GULASZ")
            Assert.Equal(0, Okno.DGV_Surowce.Rows.Count)
            Assert.Equal({"ROSOL_W"}, Kolumna(Okno.DGV_Wyroby, "DGV_Wyroby_Kod").Select(Function(K) K.ToString))
            ' A raw material can still be added to that empty grid.
            W_Oknie(Of Form2)(AddressOf Okno.Button_Dodaj_Surowiec.PerformClick,
                Sub(D)
                    Wybierz(D, "KURCZAK")
                    D.Button_Wybierz.PerformClick()
                End Sub)
            Assert.Equal({"KURCZAK"}, Kody(Okno.DGV_Surowce))
        End Using
    End Sub

End Class
