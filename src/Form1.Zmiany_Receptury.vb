' Handles the events that edit two lists kept for the row selected in DGV_UZ: raw materials
' (DGV_Surowce) and products (DGV_Wyroby). That row's Tag is an array with three slots: Tag(0)
' holds the raw-material DataRow array, Tag(1) the product array and Tag(2) the multiplier. Add,
' delete and multiplier handlers rebuild or edit these arrays and then call Wczytaj_Dane_Surowce
' or Wczytaj_Dane_Wyroby to refill the grids. The sort handlers only recompute the value column.
Imports JK_Bibliotekax_4

Partial Public Class Form1

#Region "Events"

  Private Sub DGV_Wyroby_Sorted(sender As Object, e As EventArgs) Handles DGV_Wyroby.Sorted

    For Each r As DataGridViewRow In DGV_Wyroby.Rows
      ' Value is the price times the quantity, rounded to two places with midpoints away from
      ' zero. A hand-entered price or quantity wins when it is above zero. Example: CenaZreki 0,
      ' Cena 2.345, IloscZreki 0, Ilosc 3 gives 7.035, which rounds to 7.04. This runs for every
      ' row after each sort.
      r.Cells("DGV_Wyroby_Wartosc").Value = Math.Round(IIf(r.Cells("DGV_Wyroby_CenaZreki").Value > 0, r.Cells("DGV_Wyroby_CenaZreki").Value, r.Cells("DGV_Wyroby_Cena").Value) * IIf(r.Cells("DGV_Wyroby_IloscZreki").Value > 0, r.Cells("DGV_Wyroby_IloscZreki").Value, r.Cells("DGV_Wyroby_Ilosc").Value), 2, MidpointRounding.AwayFromZero)
    Next

  End Sub
  Private Sub DGV_Surowce_Sorted(sender As Object, e As EventArgs) Handles DGV_Surowce.Sorted

    For Each r As DataGridViewRow In DGV_Surowce.Rows
      ' Same calculation as the product grid, using the raw-material column names.
      r.Cells("DGV_Surowce_Wartosc").Value = Math.Round(IIf(r.Cells("DGV_Surowce_CenaZreki").Value > 0, r.Cells("DGV_Surowce_CenaZreki").Value, r.Cells("DGV_Surowce_Cena").Value) * IIf(r.Cells("DGV_Surowce_IloscZreki").Value > 0, r.Cells("DGV_Surowce_IloscZreki").Value, r.Cells("DGV_Surowce_Ilosc").Value), 2, MidpointRounding.AwayFromZero)
    Next


  End Sub

  Private Sub DGV_UZ_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_UZ.SelectionChanged
    ' While Wczytywanie_Danych is True, selection changes do not reload the grids.
    If Wczytywanie_Danych = True Then Exit Sub
    If DGV_UZ.SelectedRows.Count > 0 Then
      ' Setting the multiplier raises ValueChanged. Unless _load is True, that handler writes the
      ' value back to Tag(2) and rescales both arrays before the reloads below.
      NumericUpDown_Wielokrotnosc.Value = JK_Nothing(DGV_UZ.SelectedRows(0).Tag(2), 1)
      Wczytaj_Dane_Surowce()
      Wczytaj_Dane_Wyroby()
    End If


    ' The add handlers index SelectedRows(0), so both add buttons stay disabled while no DGV_UZ
    ' row is selected.
    Button_Dodaj_Surowiec.Enabled = DGV_UZ.SelectedRows.Count > 0
    Button_Dodaj_Wyrob.Enabled = DGV_UZ.SelectedRows.Count > 0


  End Sub
  Private Sub DGV_Surowce_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Surowce.SelectionChanged
    ' Deletion needs exactly one selected row and at least two rows in the grid, so the last raw
    ' material cannot be removed.
    Button_Usun_Surowiec.Enabled = DGV_Surowce.SelectedRows.Count = 1 And DGV_Surowce.Rows.Count > 1
  End Sub
  Private Sub DGV_Wyroby_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Wyroby.SelectionChanged
    Button_Usun_Wyrob.Enabled = DGV_Wyroby.SelectedRows.Count = 1 And DGV_Wyroby.Rows.Count > 1
  End Sub

  Private Sub Button_Dodaj_Surowiec_Click(sender As Object, e As EventArgs) Handles Button_Dodaj_Surowiec.Click

    Dim Form_Dodaj As Form2 = New Form2
    If Form_Dodaj.ShowDialog(Me) = DialogResult.OK Then

      ' CopyToDataTable throws on an empty array, so an empty Tag(0) starts from the empty
      ' top(0) table. The edit works on this copy, and the copy replaces the array at the end.
      Dim Rows() As DataRow = DGV_UZ.SelectedRows(0).Tag(0)
      ' The new row goes into a copy, and the copy then replaces the array in Tag(0).
      Dim DT As DataTable = If(Rows.Length > 0, Rows.CopyToDataTable, Tabela_Select(" top(0) " & Select_Surowce_Wyroby, From_Surowce, "", "", False, 0))
      Dim R As DataRow

      ' Reads the item's base unit, price, currency and unit factors. The filter accepts either an
      ' auxiliary unit or the base unit equal to the chosen unit. isnull turns missing factors
      ' into 1. Apostrophes are doubled so the text stays inside the SQL literal.
      Dim DT_Towar As DataTable = Tabela_Select("Twr_JM, TwC_Wartosc, TwC_Waluta, isnull(TwJZ_JMPrzelicznikL,1) as TwJZ_JMPrzelicznikL, isnull(TwJZ_JMPrzelicznikM,1) as TwJZ_JMPrzelicznikM",
                                                 "CDN.Towary INNER JOIN CDN.TwrCeny ON CDN.Towary.Twr_TwrId = CDN.TwrCeny.TwC_TwrID AND CDN.Towary.Twr_TwCNumer = CDN.TwrCeny.TwC_TwCNumer LEFT OUTER JOIN CDN.TwrJMZ ON CDN.Towary.Twr_TwrId = CDN.TwrJMZ.TwJZ_TwrID",
                                                 "(CDN.Towary.Twr_TwrId = " & Form_Dodaj._TowarID & ") AND (CDN.TwrJMZ.TwJZ_JM = N'" & Replace(Form_Dodaj._JM, "'", "''") & "' or CDN.Towary.Twr_JM = N'" & Replace(Form_Dodaj._JM, "'", "''") & "')")

      Dim DT_Magazyn As DataTable = Tabela_Select("Mag_Magid", "cdn.Magazyny", "Mag_Symbol = '" & Replace(Form_Dodaj._Magazyn, "'", "''") & "'")

      ' Rows.Add(1) puts 1 in the first column. The lines below fill the rest.
      R = DT.Rows.Add(1)

      R("PdR_Kod") = Form_Dodaj._TowarKod
      R("PdR_JM") = Form_Dodaj._JM
      R("PdR_TwrId") = Form_Dodaj._TowarID

      ' A row added here is marked "z ręki". Its quantity comes only from the dialog through
      ' IloscZreki, and its stored and base quantities start at zero.
      R("IloscSurowca") = 0
      R("Receptura") = "z ręki"
      R("IloscZreki") = Form_Dodaj._Ilosc
      R("CenaZreki") = 0.0

      R("PdS_TwrId") = Form_Dodaj._TowarID
      ' Rows(0) assumes the symbol matched a warehouse. With no match this indexing throws.
      R("PdS_MagId") = DT_Magazyn.Rows(0)("Mag_Magid")
      R("PdS_Ilosc") = 0
      R("PdS_IloscJM0") = 0
      R("PdS_Jm") = Form_Dodaj._JM
      R("PdS_IloscJM") = 0


      R("Twr_Kod") = Form_Dodaj._TowarKod
      R("Twr_EAN") = Form_Dodaj._TowarEan
      R("Twr_Nazwa") = Form_Dodaj._TowarNazwa
      R("Twr_Typ") = Form_Dodaj._TowarTyp
      R("Mag_Symbol") = Form_Dodaj._Magazyn
      R("Twr_JM") = DT_Towar.Rows(0)("Twr_JM")
      R("TwC_Wartosc") = 0.0
      R("TwC_Waluta") = DT_Towar.Rows(0)("TwC_Waluta")
      R("CenaSurowca") = DT_Towar.Rows(0)("TwC_Wartosc")
      R("Braki") = 0.0
      R("Wartosc") = 0.0
      ' When the chosen unit differs from the base unit, the base price is scaled by factor L
      ' divided by factor M. Example: price 10 with L 12 and M 1 gives 120. Otherwise the price is
      ' used as is.
      R("cena") = DT_Towar.Rows(0)("TwC_Wartosc") * IIf(DT_Towar.Rows(0)("Twr_JM") <> Form_Dodaj._JM, DT_Towar.Rows(0)("TwJZ_JMPrzelicznikL") / DT_Towar.Rows(0)("TwJZ_JMPrzelicznikM"), 1)


      ' Accepting changes leaves the rows Unchanged, and the loop below does the same after each
      ' renumbering.
      DT.AcceptChanges()

      ' _ROW_ID_ is renumbered 1..n in table order on every add. The delete handlers find a row by
      ' this id.
      Dim i As Integer = 0
      For Each Wiersz As DataRow In DT.Rows
        i += 1
        Wiersz("_ROW_ID_") = i
        Wiersz.AcceptChanges()
      Next

      ' Select() with no filter returns all rows, which become the new Tag(0) array.
      DGV_UZ.SelectedRows(0).Tag(0) = DT.Select()

      Wczytaj_Dane_Surowce()


    Else
      oo()
    End If


  End Sub

  Private Sub Button_Usun_Surowiec_Click(sender As Object, e As EventArgs) Handles Button_Usun_Surowiec.Click

    ' Shows the code and name of the selected row. Only an OK answer deletes.
    If JK_Komunikat(Form_Komunikat_Module._Tlo.Standard, Form_Komunikat_Module._Ikona.Pytanie, "", "|Czy potwierdzasz usunięcie pozycji z receptury?||" & DGV_Surowce.SelectedRows(0).Cells("DGV_Surowce_Kod").Value & "|" & DGV_Surowce.SelectedRows(0).Cells("DGV_Surowce_Nazwa").Value, "Skasuj", Form_Komunikat_Module._Button_Ikona.Brak, "Nie kasuj", Form_Komunikat_Module._Button_Ikona.Brak, True, -1, DialogResult.OK) = DialogResult.OK Then

      Dim R As DataGridViewRow = DGV_Surowce.SelectedRows(0)
      Dim Rows() As DataRow = DGV_UZ.SelectedRows(0).Tag(0)
      Dim DT As DataTable = Rows.CopyToDataTable
      ' Keeps every row whose _ROW_ID_ differs from the selected grid row's id. Ids are not
      ' renumbered here, so gaps stay until the next add.
      DGV_UZ.SelectedRows(0).Tag(0) = DT.Select("_ROW_ID_ <> " & R.Cells("DGV_Surowce_ROWid").Value)

      Wczytaj_Dane_Surowce()


    End If

  End Sub
  Private Sub Button_Dodaj_Wyrob_Click(sender As Object, e As EventArgs) Handles Button_Dodaj_Wyrob.Click

    Dim Form_Dodaj As Form2 = New Form2
    ' This flag on Form2 is the only difference from the raw-material add. The result goes to
    ' Tag(1).
    Form_Dodaj._Wszystkie = True

    If Form_Dodaj.ShowDialog(Me) = DialogResult.OK Then

      Dim Rows() As DataRow = DGV_UZ.SelectedRows(0).Tag(1)
      ' Same empty-array handling as the raw-material add, applied to Tag(1).
      Dim DT As DataTable = If(Rows.Length > 0, Rows.CopyToDataTable, Tabela_Select(" top(0) " & Select_Surowce_Wyroby, From_Surowce, "", "", False, 0))
      Dim R As DataRow

      Dim DT_Towar As DataTable = Tabela_Select("Twr_JM, TwC_Wartosc, TwC_Waluta, isnull(TwJZ_JMPrzelicznikL,1) as TwJZ_JMPrzelicznikL, isnull(TwJZ_JMPrzelicznikM,1) as TwJZ_JMPrzelicznikM",
                                                 "CDN.Towary INNER JOIN CDN.TwrCeny ON CDN.Towary.Twr_TwrId = CDN.TwrCeny.TwC_TwrID AND CDN.Towary.Twr_TwCNumer = CDN.TwrCeny.TwC_TwCNumer LEFT OUTER JOIN CDN.TwrJMZ ON CDN.Towary.Twr_TwrId = CDN.TwrJMZ.TwJZ_TwrID",
                                                 "(CDN.Towary.Twr_TwrId = " & Form_Dodaj._TowarID & ") AND (CDN.TwrJMZ.TwJZ_JM = N'" & Replace(Form_Dodaj._JM, "'", "''") & "' or CDN.Towary.Twr_JM = N'" & Replace(Form_Dodaj._JM, "'", "''") & "')")

      Dim DT_Magazyn As DataTable = Tabela_Select("Mag_Magid", "cdn.Magazyny", "Mag_Symbol = '" & Replace(Form_Dodaj._Magazyn, "'", "''") & "'")

      R = DT.Rows.Add(1)

      R("PdR_Kod") = Form_Dodaj._TowarKod
      R("PdR_JM") = Form_Dodaj._JM
      R("PdR_TwrId") = Form_Dodaj._TowarID

      R("IloscSurowca") = 0
      R("Receptura") = "z ręki"
      R("IloscZreki") = Form_Dodaj._Ilosc
      R("CenaZreki") = 0.0

      R("PdS_TwrId") = Form_Dodaj._TowarID
      R("PdS_MagId") = DT_Magazyn.Rows(0)("Mag_Magid")
      R("PdS_Ilosc") = 0
      R("PdS_IloscJM0") = 0
      R("PdS_Jm") = Form_Dodaj._JM
      R("PdS_IloscJM") = 0


      R("Twr_Kod") = Form_Dodaj._TowarKod
      R("Twr_EAN") = Form_Dodaj._TowarEan
      R("Twr_Nazwa") = Form_Dodaj._TowarNazwa
      R("Twr_Typ") = Form_Dodaj._TowarTyp
      R("Mag_Symbol") = Form_Dodaj._Magazyn
      R("Twr_JM") = DT_Towar.Rows(0)("Twr_JM")
      R("TwC_Wartosc") = 0.0
      R("TwC_Waluta") = DT_Towar.Rows(0)("TwC_Waluta")
      R("CenaSurowca") = DT_Towar.Rows(0)("TwC_Wartosc")
      R("Braki") = 0.0
      R("Wartosc") = 0.0
      ' Same unit conversion as for raw materials: base price times L/M when the units differ.
      R("cena") = DT_Towar.Rows(0)("TwC_Wartosc") * IIf(DT_Towar.Rows(0)("Twr_JM") <> Form_Dodaj._JM, DT_Towar.Rows(0)("TwJZ_JMPrzelicznikL") / DT_Towar.Rows(0)("TwJZ_JMPrzelicznikM"), 1)

      DT.AcceptChanges()

      Dim i As Integer = 0
      For Each Wiersz As DataRow In DT.Rows
        i += 1
        Wiersz("_ROW_ID_") = i
        Wiersz.AcceptChanges()
      Next

      ' All product rows, renumbered, replace the Tag(1) array.
      DGV_UZ.SelectedRows(0).Tag(1) = DT.Select()

      Wczytaj_Dane_Wyroby()


    Else
      oo()
    End If


  End Sub

  Private Sub Button_Usun_Wyrob_Click(sender As Object, e As EventArgs) Handles Button_Usun_Wyrob.Click

    If JK_Komunikat(Form_Komunikat_Module._Tlo.Standard, Form_Komunikat_Module._Ikona.Pytanie, "", "|Czy potwierdzasz usunięcie pozycji z receptury?||" & DGV_Wyroby.SelectedRows(0).Cells("DGV_Wyroby_Kod").Value & "|" & DGV_Wyroby.SelectedRows(0).Cells("DGV_Wyroby_Nazwa").Value, "Skasuj", Form_Komunikat_Module._Button_Ikona.Brak, "Nie kasuj", Form_Komunikat_Module._Button_Ikona.Brak, True, -1, DialogResult.OK) = DialogResult.OK Then

      Dim R As DataGridViewRow = DGV_Wyroby.SelectedRows(0)
      Dim Rows() As DataRow = DGV_UZ.SelectedRows(0).Tag(1)
      Dim DT As DataTable = Rows.CopyToDataTable
      ' Filters Tag(1) by _ROW_ID_, as the raw-material delete does.
      DGV_UZ.SelectedRows(0).Tag(1) = DT.Select("_ROW_ID_ <> " & R.Cells("DGV_Wyroby_ROWid").Value)

      Wczytaj_Dane_Wyroby()


    End If

  End Sub


  Private Sub NumericUpDown_Wielokrotnosc_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Wielokrotnosc.ValueChanged

    ' While _load is True, value changes touch neither Tag nor the arrays.
    If _load = True Then Exit Sub

    ' Stores the multiplier on the selected row so it is restored on reselection.
    DGV_UZ.SelectedRows(0).Tag(2) = NumericUpDown_Wielokrotnosc.Value

    Dim Rows_Surowce() As DataRow = DGV_UZ.SelectedRows(0).Tag(0)
    For Each r As DataRow In Rows_Surowce
      ' The displayed quantity is the base quantity times the multiplier, for example 2.5 × 3 =
      ' 7.5. Rows added by hand have a base quantity of 0, so they stay 0. The array holds the
      ' same DataRow objects as Tag(0), so the edit persists there.
      r("PDS_IloscJM") = r("PDS_IloscJM0") * NumericUpDown_Wielokrotnosc.Value
      r.AcceptChanges()

    Next
    Wczytaj_Dane_Surowce()


    Dim Rows_Wyroby() As DataRow = DGV_UZ.SelectedRows(0).Tag(1)
    For Each r As DataRow In Rows_Wyroby
      ' Applies the same rescaling to the product rows in Tag(1).
      r("PDS_IloscJM") = r("PDS_IloscJM0") * NumericUpDown_Wielokrotnosc.Value
      r.AcceptChanges()

    Next
    Wczytaj_Dane_Wyroby()


  End Sub


  Private Sub DGV_Surowce_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGV_Surowce.RowsAdded
  End Sub
  Private Sub DGV_Wyroby_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGV_Wyroby.RowsAdded
  End Sub
  Private Sub DGV_Surowce_DataSourceChanged(sender As Object, e As EventArgs) Handles DGV_Surowce.DataSourceChanged
  End Sub
  Private Sub DGV_Wyroby_DataSourceChanged(sender As Object, e As EventArgs) Handles DGV_Wyroby.DataSourceChanged
  End Sub
#End Region

End Class
