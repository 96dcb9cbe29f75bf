' Builds a Windows form that lists items from CDN tables, shows the ingredient rows of the item
' selected in DGV_UZ, and prices each row. Form1_Load completes the SELECT column list, clears
' _load and loads the main grid. After that, the radio buttons, the date picker and the refresh
' and filter buttons reload the grids. Wczytaj_Dane_Surowce reads the ingredient DataRow array
' kept in the Tag of the selected DGV_UZ row, applies the text filter, and computes each row's
' value from the manual or default price and quantity.
Imports System.Data.OleDb
Imports JK_Bibliotekax_4.Module_JK_Funkcje
Imports JK_Bibliotekax_4.Module_JK_Tabele
Imports JK_Bibliotekax_4.Module_JK_Licencja
Imports JK_Bibliotekax_4.JK_Rejestry
Imports JK_Bibliotekax_4.Form_Komunikat_Module
Imports JK_Bibliotekax_4.JK_Module1

Partial Public Class Form1

    ''' <summary>
    ''' Stays True until the end of Form1_Load, so radio-button events raised during setup do not
    ''' trigger reloads.
    ''' </summary>
    Private _load As Boolean = True
    Private GenerujDokumenty_BLAD As Boolean = False
    Dim Lista_Zaznaczonych As New ArrayList
    Dim Zaznaczanie As Boolean = False
    Dim Wczytywanie_Danych As Boolean = False

    ''' <summary>
    ''' Base column list; the constant columns (_ROW_ID_, Receptura, IloscZreki, CenaZreki) create
    ''' fields that later grid code reads. PdS_IloscJM is selected twice so PdS_IloscJM0 keeps the
    ''' original quantity.
    ''' </summary>
    Dim Select_Surowce_Wyroby0 As String = " 0 as _ROW_ID_, CDN.ProdReceptury.PdR_Kod, CDN.ProdReceptury.PdR_JM, CDN.ProdReceptury.PdR_TwrId, CDN.ProdReceptury.PdR_Ilosc as IloscSurowca, '' as Receptura, 0.0000 as IloscZreki,  0.00 as CenaZreki, CDN.ProdSkladniki.PdS_TwrId, CDN.ProdSkladniki.PdS_MagId, CDN.ProdSkladniki.PdS_Ilosc, CDN.ProdSkladniki.PdS_Jm,  CDN.ProdSkladniki.PdS_IloscJM , CDN.ProdSkladniki.PdS_IloscJM as PdS_IloscJM0 , CDN.Towary.Twr_Kod, CDN.Towary.Twr_EAN, CDN.Towary.Twr_Nazwa, CDN.Towary.Twr_Typ, CDN.Magazyny.Mag_Symbol, CDN.Towary.Twr_JM, CDN.TwrCeny.TwC_Wartosc, CDN.TwrCeny.TwC_Waluta, TwrCeny_1.TwC_Wartosc AS CenaSurowca"
    Dim Select_Surowce_Wyroby As String = ""
    ''' <summary>
    ''' TwrCeny is joined on the item id only, so an item with several price rows yields several
    ''' rows. Towary_1/TwrCeny_1 are left-joined through PdS_ProdId, so CenaSurowca is NULL when
    ''' there is no match.
    ''' </summary>
    Dim From_Surowce As String = "CDN.ProdSkladniki INNER JOIN CDN.Towary ON CDN.ProdSkladniki.PdS_TwrId = CDN.Towary.Twr_TwrId INNER JOIN CDN.Magazyny ON CDN.ProdSkladniki.PdS_MagId = CDN.Magazyny.Mag_MagId INNER JOIN CDN.TwrCeny ON CDN.Towary.Twr_TwrId = CDN.TwrCeny.TwC_TwrID INNER JOIN CDN.ProdReceptury ON CDN.ProdSkladniki.PdS_PdRId = CDN.ProdReceptury.PdR_PdRId LEFT OUTER JOIN CDN.Towary AS Towary_1 INNER JOIN CDN.TwrCeny AS TwrCeny_1 ON Towary_1.Twr_TwCNumer = TwrCeny_1.TwC_TwCNumer AND Towary_1.Twr_TwrId = TwrCeny_1.TwC_TwrID ON  CDN.ProdSkladniki.PdS_ProdId = Towary_1.Twr_TwrId"
    ''' <summary>
    ''' Same joins as From_Surowce, but TwrCeny must also match the item's Twr_TwCNumer, leaving one
    ''' price row per item.
    ''' </summary>
    Dim From_Surowce_Wyroby As String = "CDN.ProdSkladniki INNER JOIN CDN.Towary ON CDN.ProdSkladniki.PdS_TwrId = CDN.Towary.Twr_TwrId INNER JOIN CDN.Magazyny ON CDN.ProdSkladniki.PdS_MagId = CDN.Magazyny.Mag_MagId INNER JOIN CDN.TwrCeny ON CDN.Towary.Twr_TwrId = CDN.TwrCeny.TwC_TwrID AND CDN.Towary.Twr_TwCNumer = CDN.TwrCeny.TwC_TwCNumer INNER JOIN CDN.ProdReceptury ON CDN.ProdSkladniki.PdS_PdRId = CDN.ProdReceptury.PdR_PdRId LEFT OUTER JOIN CDN.Towary AS Towary_1 INNER JOIN CDN.TwrCeny AS TwrCeny_1 ON Towary_1.Twr_TwCNumer = TwrCeny_1.TwC_TwCNumer AND Towary_1.Twr_TwrId = TwrCeny_1.TwC_TwrID ON  CDN.ProdSkladniki.PdS_ProdId = Towary_1.Twr_TwrId"
    Public Sub New()
        InitializeComponent()

        ' Each entry is a {label, default value} pair.
        DGV_Par_Dodatkowe = New ArrayList
        DGV_Par_Dodatkowe.Add(New String() {"Dodatkowy filtr SQL usług złożonych", "Twr_Kod like 'Kura%'"})
        DGV_Par_Dodatkowe.Add(New String() {"Symbol dokumentu PW", "PW"})
        DGV_Par_Dodatkowe.Add(New String() {"Symbol dokumentu RW", "RW"})

        DGV_Par_Dodatkowe.Add(New String() {"Pokaż KOD <Tak/Nie>", "Tak"})
        DGV_Par_Dodatkowe.Add(New String() {"Pokaż EAN <Tak/Nie>", "Tak"})
        DGV_Par_Dodatkowe.Add(New String() {"Czy wyciągać dokumenty z bufora <Tak/Nie>", "Nie"})
        DGV_Par_Dodatkowe.Add(New String() {"Wymagane moduły Optimy <KB;KB+;HA;HA+;KP;KH;KH+>", "KB;HA"})
        DGV_Par_Dodatkowe.Add(New String() {"Wiązać dokumenty <Tak/Nie>", "Nie"})


        _Wspolpraca_Z_Optima = True
        _Sprawdzac_Wersje = True
        Ustal_Connection(Me, True)
        ' If Tag is False after Ustal_Connection, the whole application stops here.
        If Me.Tag = False Then End 'rozpoczecie od nowa
    End Sub


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Rejestr_Zapisz("Parametry2", JK_Kr(JK_Kr(Now.ToString & 12345, True, ""), True, ""), False)

        Me.Text = "OPT Produkcja [" & _Licencja_Wersja & " ver." & My.Application.Info.Version.ToString & "]"

        DTP_StanNa.Value = Now

        ' Value = quantity × price × PrzelicznikL / PrzelicznikM, and cena is the price alone
        ' converted the same way. For example, PdS_IloscJM 2, price 10, L 1 and M 1000 give
        ' Wartosc 0.02 and cena 0.01.
        Select_Surowce_Wyroby = Select_Surowce_Wyroby0 & " , (CDN.ProdSkladniki.PdS_IloscJM * CDN.TwrCeny.TwC_Wartosc * CDN.ProdSkladniki.PdS_JMPrzelicznikL / CDN.ProdSkladniki.PdS_JMPrzelicznikM) as Wartosc, CDN.TwrCeny.TwC_Wartosc * CDN.ProdSkladniki.PdS_JMPrzelicznikL / CDN.ProdSkladniki.PdS_JMPrzelicznikM as cena "

        ' Must be cleared before the first load, or the radio handlers would keep ignoring
        ' changes.
        _load = False
        Wczytaj_Dane()

    End Sub

    Private Sub RadioButton_UZ_ALL_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_UZ_ALL.CheckedChanged
        If _load Then Exit Sub
        ' CheckedChanged also fires for the button being unchecked, so the reload runs only for
        ' the newly checked option.
        If RadioButton_UZ_ALL.Checked Then
            Lista_Zaznaczonych = New ArrayList
            Wczytaj_Dane()
            Wczytaj_Dane_Surowce()
            Wczytaj_Dane_Wyroby()
        End If
    End Sub

    Private Sub RadioButton_UZ_BrakSurowca_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_UZ_BrakSurowca.CheckedChanged
        If _load Then Exit Sub
        If RadioButton_UZ_BrakSurowca.Checked Then
            Lista_Zaznaczonych = New ArrayList
            Wczytaj_Dane()
            Wczytaj_Dane_Surowce()
            Wczytaj_Dane_Wyroby()
        End If
    End Sub

    Private Sub RadioButton_UZ_BrakProduktuNaDzien_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_UZ_BrakProduktuNaDzien.CheckedChanged
        If _load Then Exit Sub
        If RadioButton_UZ_BrakProduktuNaDzien.Checked Then
            DTP_StanNa.Enabled = True
            Lista_Zaznaczonych = New ArrayList
            Wczytaj_Dane()
            Wczytaj_Dane_Surowce()
            Wczytaj_Dane_Wyroby()
        Else
            ' The date only matters for this option, so the picker is disabled whenever another
            ' option takes over.
            DTP_StanNa.Enabled = False
        End If
    End Sub

    Private Sub DTP_StanNa_ValueChanged(sender As Object, e As EventArgs) Handles DTP_StanNa.ValueChanged
        ' Only the main list is reloaded here. The ingredient and product grids keep their data
        ' until another action refreshes them.
        If RadioButton_UZ_BrakProduktuNaDzien.Checked Then Wczytaj_Dane()
    End Sub

    Private Sub Button_Odswiez_Click(sender As Object, e As EventArgs) Handles Button_Odswiez.Click
        ' Any answer other than OK leaves the lists untouched.
        If JK_Komunikat(, , , "||Odświeżenie listy usług spowoduje skasowanie zmian w recepturach!||Wszystkie receptury zostaną przywrócone do wartości domyślnych!", "Odśwież", _Button_Ikona.NIC, "Nie odświeżaj", _Button_Ikona.NIC) <> DialogResult.OK Then Exit Sub

        NumericUpDown_Wielokrotnosc.Value = 1
        Lista_Zaznaczonych = New ArrayList

        Wczytaj_Dane()
        ' With no selected row, the following Wczytaj_Dane_Surowce sets DGV_Surowce.DataSource to
        ' Nothing.
        DGV_UZ.ClearSelection()
        Wczytaj_Dane_Surowce()
        Wczytaj_Dane_Wyroby()

    End Sub

    Private Sub Button_Filtruj_UZ_Click(sender As Object, e As EventArgs) Handles Button_Filtruj_UZ.Click
        'FILTR z TextBox_UZ_Filtruj.text

        Dim Poz As Integer

        For Each DGV_CM_row As DataGridViewRow In DGV_UZ.Rows
            ' InStr returns 0 when the text is absent. An empty filter returns 1, so every row
            ' becomes visible again. "KURCZAK" searched for "kur" gives 1, so the row stays
            ' visible.
            Poz = InStr(DGV_CM_row.Cells(0).Value.ToString.ToUpper, TextBox_UZ_Filtruj.Text.Trim.ToUpper)
            If Poz = 0 Then
                DGV_CM_row.Visible = False
            Else
                DGV_CM_row.Visible = True
            End If
        Next
        DGV_UZ.Refresh()

        Wczytaj_Dane_Surowce()
        Wczytaj_Dane_Wyroby()
    End Sub

    Private Sub Button_Filtruj_Surowce_Click(sender As Object, e As EventArgs) Handles Button_Filtruj_Surowce.Click
        'FILTR z TextBox_Surowce_Filtruj.text
        Wczytaj_Dane_Surowce()
    End Sub

    Private Sub Wczytaj_Dane_Surowce()

        ' top(0) returns no rows but the full schema, which serves as the empty fallback when
        ' there is nothing to show.
        Dim DT As DataTable = Tabela_Select(" top(0) " & Select_Surowce_Wyroby, From_Surowce, "", "", False, 0)
        Dim DT2 As DataTable = DT.Copy

        ' Only the designer-defined columns are shown, bound by their DataPropertyName.
        DGV_Surowce.AutoGenerateColumns = False

        DGV_Surowce.Columns("DGV_Surowce_Receptura").Visible = False

        If DGV_UZ.SelectedRows.Count > 0 Then
            ' Only the first selected row is used. Its Tag(0) is expected to hold that item's
            ' ingredient DataRows.
            Dim ZaznaczoneRows() As DataRow = DGV_UZ.SelectedRows(0).Tag(0)

            If ZaznaczoneRows.Length > 0 Then
                DT2 = ZaznaczoneRows.CopyToDataTable
                DGV_Surowce.DataSource = DT2
            End If

            If TextBox_Surowce_Filtruj.Text.Trim <> "" Then
                ' Doubling single quotes keeps the text valid inside the quoted LIKE patterns of
                ' DataTable.Select.
                Dim Elem As String = TextBox_Surowce_Filtruj.Text.Trim.Replace("'", "''")
                Dim Znalezione() As DataRow = DT2.Select(" Receptura like  '%" & Elem & "%' or Twr_Kod like '%" & Elem & "%' or Twr_EAN like '%" & Elem & "%' or Twr_Nazwa like '%" & Elem & "%' or Mag_Symbol like '%" & Elem & "%' ")
                If Znalezione.Length > 0 Then
                    ' CopyToDataTable throws on an empty array, so no match falls back to Clone,
                    ' which gives an empty table with the same columns.
                    DT2 = Znalezione.CopyToDataTable
                Else
                    DT2 = DT2.Clone
                End If
            End If

            DGV_Surowce.DataSource = DT2

            For Each DGVrow As DataGridViewRow In DGV_Surowce.Rows
                ' Rows whose Receptura is "z ręki" are tinted light blue everywhere except in the
                ' two manual-entry columns.
                If DGVrow.Cells("DGV_Surowce_Receptura").Value = "z ręki" Then
                    For Each cell As DataGridViewCell In DGVrow.Cells
                        If DGV_Surowce.Columns(cell.ColumnIndex).Name <> "DGV_Surowce_IloscZreki" And DGV_Surowce.Columns(cell.ColumnIndex).Name <> "DGV_Surowce_CenaZreki" Then
                            cell.Style.BackColor = Color.LightBlue
                        End If
                    Next
                End If
                ' A manual price or quantity above zero overrides the default one. The product is
                ' then rounded to 2 decimals, away from zero. For example, Cena 2.5 and Ilosc 3
                ' give 7.5, and with CenaZreki 4 the result is 12. IIf evaluates both branches
                ' before choosing.
                DGVrow.Cells("DGV_Surowce_Wartosc").Value = Math.Round(IIf(DGVrow.Cells("DGV_Surowce_CenaZreki").Value > 0, DGVrow.Cells("DGV_Surowce_CenaZreki").Value, DGVrow.Cells("DGV_Surowce_Cena").Value) * IIf(DGVrow.Cells("DGV_Surowce_IloscZreki").Value > 0, DGVrow.Cells("DGV_Surowce_IloscZreki").Value, DGVrow.Cells("DGV_Surowce_Ilosc").Value), 2, MidpointRounding.AwayFromZero)
            Next
        Else
            DGV_Surowce.DataSource = Nothing
        End If

        ' Leaves no ingredient row selected after each reload.
        DGV_Surowce.ClearSelection()

    End Sub
End Class
