' Loads the composite products listed in DGV_UZ and the components of their recipes, and keeps
' manual quantity and price edits of those components. Wczytaj_Dane queries the active product
' items, reads each one's SUROWCE and WYROBY recipes, and stores the resulting row arrays with the
' multiplicity value in that product row's Tag. Wczytaj_Dane_Wyroby reads Tag(1) of the selected
' product to fill DGV_Wyroby. DGV_Surowce_CellEndEdit writes edits back into Tag(0), matched by
' the per-recipe number _ROW_ID_. Wczytaj_Dane rebuilds the shared query text
' Select_Surowce_Wyroby on each run, and Wczytaj_Dane_Wyroby uses it for its column layout, so it
' must run first.
Option Explicit On
Imports ADODB
Imports JK_Bibliotekax_4
Imports JK_Bibliotekax_4.Module_JK_Tabele
Imports JK_Bibliotekax_4.Module_JK_Funkcje
Imports JK_Bibliotekax_4.JK_Rejestry
Imports JK_Bibliotekax_4.Form_Komunikat_Module
Partial Public Class Form1

#Region "Wczytywanie danych"
    ''' <summary>
    ''' Fills DGV_Wyroby from the row array at Tag(1) of the selected DGV_UZ row, applies the text
    ''' filter, tints manually entered lines and computes each line value; with no selection the
    ''' grid is unbound.
    ''' </summary>
    Private Sub Wczytaj_Dane_Wyroby()
        Dim TMP_RowsA As Data.DataTable
        Dim TMP_Rows_Wyroby As Data.DataRow()
        Dim TMP_DGV_Wyroby As Data.DataTable
        ' The top(0) query returns no rows but carries the columns of Select_Surowce_Wyroby, so a
        ' product without WYROBY rows still binds a table with the expected columns.
        TMP_RowsA = Tabela_Select(" top(0) " & Select_Surowce_Wyroby, From_Surowce, "", "", False, 0)
        TMP_DGV_Wyroby = TMP_RowsA.Copy
        DGV_Wyroby.AutoGenerateColumns = False

        DGV_Wyroby.Columns("DGV_Wyroby_Receptura").Visible = False

        If DGV_UZ.SelectedRows.Count > 0 Then
            ' Copying the array into a new table lets the filter below drop rows from the grid
            ' without touching the rows held in the Tag.
            TMP_Rows_Wyroby = DGV_UZ.SelectedRows.Item(0).Tag(1)
            If TMP_Rows_Wyroby.Length > 0 Then
                TMP_DGV_Wyroby = TMP_Rows_Wyroby.CopyToDataTable
                DGV_Wyroby.DataSource = TMP_DGV_Wyroby
            End If

            If TextBox_Wyroby_Filtruj.Text.Trim <> "" Then
                ' Single quotes are doubled so the text stays inside the LIKE literals of the
                ' DataTable.Select expression; the text may match anywhere in recipe, code, EAN,
                ' name or warehouse symbol.
                Dim STR_Filtr As String = TextBox_Wyroby_Filtruj.Text.Trim.Replace("'", "''")
                ' CopyToDataTable throws when given no rows, so an empty match gives an empty clone.
                Dim TMP_Znalezione As Data.DataRow() = TMP_DGV_Wyroby.Select(" Receptura like  '%" & STR_Filtr & "%' or Twr_Kod like '%" & STR_Filtr & "%' or Twr_EAN like '%" & STR_Filtr & "%' or Twr_Nazwa like '%" & STR_Filtr & "%' or Mag_Symbol like '%" & STR_Filtr & "%' ")
                TMP_DGV_Wyroby = If(TMP_Znalezione.Length > 0, TMP_Znalezione.CopyToDataTable, TMP_DGV_Wyroby.Clone)
            End If

            DGV_Wyroby.DataSource = TMP_DGV_Wyroby
            For Each DGV_Wyroby_CDR As DataGridViewRow In DGV_Wyroby.Rows
                ' Lines whose recipe is "z ręki" are tinted light blue except IloscZreki and
                ' CenaZreki, which keep their normal colour.
                If DGV_Wyroby_CDR.Cells("DGV_Wyroby_Receptura").Value = "z ręki" Then
                    For Each DGV_Wyroby_CDR_Komorka As DataGridViewCell In DGV_Wyroby_CDR.Cells
                        If DGV_Wyroby.Columns(DGV_Wyroby_CDR_Komorka.ColumnIndex).Name <> "DGV_Wyroby_IloscZreki" And
                           DGV_Wyroby.Columns(DGV_Wyroby_CDR_Komorka.ColumnIndex).Name <> "DGV_Wyroby_CenaZreki" Then
                            DGV_Wyroby_CDR_Komorka.Style.BackColor = Color.LightBlue
                        End If
                    Next
                End If
                ' A manual price or quantity above zero replaces the catalogue one; e.g. Cena
                ' 12.5, CenaZreki 0, Ilosc 3, IloscZreki 2 gives 12.5 × 2 = 25.00, rounded to two
                ' places with halves away from zero.
                DGV_Wyroby_CDR.Cells("DGV_Wyroby_Wartosc").Value = Math.Round(IIf(DGV_Wyroby_CDR.Cells("DGV_Wyroby_CenaZreki").Value > 0, DGV_Wyroby_CDR.Cells("DGV_Wyroby_CenaZreki").Value, DGV_Wyroby_CDR.Cells("DGV_Wyroby_Cena").Value) * IIf(DGV_Wyroby_CDR.Cells("DGV_Wyroby_IloscZreki").Value > 0, DGV_Wyroby_CDR.Cells("DGV_Wyroby_IloscZreki").Value, DGV_Wyroby_CDR.Cells("DGV_Wyroby_Ilosc").Value), 2, MidpointRounding.AwayFromZero)
            Next
        Else
            DGV_Wyroby.DataSource = Nothing
        End If

        DGV_Wyroby.ClearSelection()
    End Sub

    ''' <summary>
    ''' Rebuilds DGV_UZ with one row per active product item matching the configured and typed
    ''' filters, each carrying its recipe components in the Tag; any error is shown in a message
    ''' box.
    ''' </summary>
    Private Sub Wczytaj_Dane()

        If _load Then
            Exit Sub
        End If

        Try
            ' Wczytywanie_Danych stays True for the whole rebuild and is reset on both the normal
            ' and the error path.
            Wczytywanie_Danych = True
            TextBox_Surowce_Filtruj.Text = ""
            Lista_Zaznaczonych = New ArrayList
            Dim STR_Status As String = TSL_Status.Text
            Refresh()
            TSP1.Visible = True
            TS_Lewy.Refresh()
            Const STR_Select As String = "Twr_TwrId, '[' + Twr_Kod + '] ' as kod, '[' + Twr_EAN + '] ' as EAN, Twr_Nazwa as Nazwa"
            Const STR_From As String = "CDN.Towary"
            ' Only items of type 0 that are flagged as products and not inactive are listed.
            Dim STR_Where As String = " (Twr_Typ = 0) AND (Twr_Produkt = 1) AND (Twr_NieAktywny = 0)"
            ' The extra condition read from the registry is appended verbatim in parentheses and
            ' ANDed with the base condition.
            If JK_Rejestry.Rejestr_Odczytaj("Dodatkowy filtr SQL usług złożonych", False).ToString.Trim <> "" Then
                STR_Where &= " and (" & JK_Rejestry.Rejestr_Odczytaj("Dodatkowy filtr SQL usług złożonych", False).ToString.Trim & ") "
            End If
            TS_Lewy.Refresh()
            If TextBox_UZ_Filtruj.Text.Trim <> "" Then
                ' The typed text may match anywhere in code, EAN or name; quotes are doubled to
                ' keep it inside the SQL literals.
                STR_Where &= " and (Twr_Kod like '%" & TextBox_UZ_Filtruj.Text.Trim.Replace("'", "''") & "%' or " &
                    "Twr_EAN like '%" & TextBox_UZ_Filtruj.Text.Trim.Replace("'", "''") & "%' or  " &
                    "Twr_Nazwa like '%" & TextBox_UZ_Filtruj.Text.Trim.Replace("'", "''") & "%' ) "
            End If
            Dim TMP_V_Uslugi As Data.DataTable = Tabela_Select(STR_Select, STR_From, STR_Where, "Twr_Kod", False, 0)
            Dim pokaz_kod As Boolean = JK_Rejestry.Rejestr_Odczytaj("Pokaż KOD <Tak/Nie>", False).ToString.Trim.ToUpper = "TAK"
            Dim pokaz_ean As Boolean = JK_Rejestry.Rejestr_Odczytaj("Pokaż EAN <Tak/Nie>", False).ToString.Trim.ToUpper = "TAK"
            ' Braki comes from JK_Dostepne_MAG_TWR for the chosen date and each component's
            ' warehouse and item, or is the constant 0.00, so the column exists either way.
            If RadioButton_UZ_BrakProduktuNaDzien.Checked Then
                Select_Surowce_Wyroby = Select_Surowce_Wyroby0 & _
                    ", (SELECT TwI_Braki FROM dbo.JK_Dostepne_MAG_TWR('" & Format(DTP_StanNa.Value, "yyyy-MM-dd") & "', CDN.ProdSkladniki.PdS_MagId, CDN.ProdSkladniki.PdS_TwrId) AS JK_Dostepne_MAG_TWR_1) AS Braki"
            Else
                Select_Surowce_Wyroby = Select_Surowce_Wyroby0 & ", 0.00 AS Braki"
            End If
            ' The price is converted by PdS_JMPrzelicznikL / PdS_JMPrzelicznikM; e.g. TwC_Wartosc
            ' 10, L 1, M 4 and PdS_IloscJM 2 give cena 2.5 and Wartosc 5.
            If RadioButton_CenaCennik.Checked Then
                Select_Surowce_Wyroby &= " , (CDN.ProdSkladniki.PdS_IloscJM * CDN.TwrCeny.TwC_Wartosc * CDN.ProdSkladniki.PdS_JMPrzelicznikL / CDN.ProdSkladniki.PdS_JMPrzelicznikM) as Wartosc," & _
                    " CDN.TwrCeny.TwC_Wartosc * CDN.ProdSkladniki.PdS_JMPrzelicznikL / CDN.ProdSkladniki.PdS_JMPrzelicznikM as cena "
            End If
            If RadioButton_CenaWazona.Checked Then
                Select_Surowce_Wyroby &= " , (CDN.ProdSkladniki.PdS_IloscJM * CDN.TwrCeny.TwC_Wartosc * CDN.ProdSkladniki.PdS_JMPrzelicznikL / CDN.ProdSkladniki.PdS_JMPrzelicznikM) as Wartosc," & _
                    " CDN.TwrCeny.TwC_Wartosc * CDN.ProdSkladniki.PdS_JMPrzelicznikL / CDN.ProdSkladniki.PdS_JMPrzelicznikM as cena "
            End If
            ' Rows and their Tags are rebuilt entirely from the query, so nothing from the
            ' previous load survives.
            DGV_UZ.Rows.Clear()

            Dim ROW_UZ As Integer
            For Each V_Row_Usluga As Data.DataRow In TMP_V_Uslugi.Rows
                ROW_UZ = DGV_UZ.Rows.Add(1)
                ' The first line shows the bracketed code and/or EAN, the second the name; a blank
                ' name falls back to the code when codes are shown.
                DGV_UZ.Rows(ROW_UZ).Cells(0).Value = IIf(pokaz_kod, V_Row_Usluga("Kod"), "") & IIf(pokaz_ean, V_Row_Usluga("EAN"), "") & vbCrLf & IIf(V_Row_Usluga("Nazwa").ToString.Trim = "" And pokaz_kod, V_Row_Usluga("KOD"), V_Row_Usluga("Nazwa"))

                TS_Lewy.Refresh()

                Dim TMP_V_Receptury As Data.DataTable = Tabela_Select("PdR_PdRId, PdR_TwrId, '[' + PdR_Kod +'] '+ PdR_Nazwa as Nazwa, PdR_Domyslna, PdR_Kod", "CDN.ProdReceptury", "PdR_TwrId = " & V_Row_Usluga("Twr_TwrId"), "PdR_TwrId, PdR_Kod", False, 0)
                Dim PierwszyPDR As Boolean = True
                ' Empty until a SUROWCE or WYROBY recipe is read, so a missing recipe gives no rows.
                Dim TMP_V_Surowce As DataTable = New DataTable
                Dim TMP_V_Wyroby As DataTable = New DataTable
                For Each V_Row_Receptura As Data.DataRow In TMP_V_Receptury.Rows
                    ' Only recipes coded SUROWCE or WYROBY are read; if two share a code, the one
                    ' read last replaces the earlier.
                    Select Case V_Row_Receptura("PdR_Kod")

                            '### SUROWCE ###
                        Case "SUROWCE"

                            ' SUROWCE components are limited to price number 1 (TwC_TwCNumer = 1).
                            TMP_V_Surowce = Tabela_Select(Select_Surowce_Wyroby, From_Surowce, "(CDN.ProdSkladniki.PdS_PdRId = " & V_Row_Receptura("PdR_PdRId") & ") AND (CDN.TwrCeny.TwC_TwCNumer = 1)", "", False, 0)
                            Dim _ROW_ID_Licznik_S As Integer = 0
                            For Each V_Row_Skladnik As Data.DataRow In TMP_V_Surowce.Rows
                                ' _ROW_ID_ numbers the components 1, 2, 3… within this recipe for
                                ' DGV_Surowce_CellEndEdit to match on; AcceptChanges keeps the
                                ' numbering from counting as a pending change.
                                _ROW_ID_Licznik_S += 1
                                V_Row_Skladnik.Item("_ROW_ID_") = _ROW_ID_Licznik_S
                                V_Row_Skladnik.AcceptChanges()
                            Next


                            '### WYROBY ###
                        Case "WYROBY"
                            ' WYROBY components come from From_Surowce_Wyroby with no price-number
                            ' condition and get their own numbering from 1.
                            TMP_V_Wyroby = Tabela_Select(Select_Surowce_Wyroby, From_Surowce_Wyroby, "(CDN.ProdSkladniki.PdS_PdRId = " & V_Row_Receptura("PdR_PdRId") & ")  ", "", False, 0)
                            Dim _ROW_ID_Licznik_W As Integer = 0
                            For Each V_Row_Skladnik As Data.DataRow In TMP_V_Wyroby.Rows
                                _ROW_ID_Licznik_W += 1
                                V_Row_Skladnik.Item("_ROW_ID_") = _ROW_ID_Licznik_W
                                V_Row_Skladnik.AcceptChanges()
                            Next

                    End Select
                Next
                ' Tag layout read elsewhere: index 0 SUROWCE rows, index 1 WYROBY rows, index 2
                ' the multiplicity value at load time.
                DGV_UZ.Rows(ROW_UZ).Tag = New Object() {TMP_V_Surowce.Select(), TMP_V_Wyroby.Select(), NumericUpDown_Wielokrotnosc.Value}

            Next
            If RadioButton_UZ_BrakSurowca.Checked Then
                ' Called only when RadioButton_UZ_BrakSurowca is checked, after every row and its
                ' Tag exist.
                oo()
            End If
            ' Mono sizes no row by AutoSizeRowsMode: without this the first row shows blank.
            DGV_UZ.AutoResizeRows()
            DGV_UZ.ClearSelection()
            ' No product is selected after a reload, so both add buttons start disabled.
            Button_Dodaj_Surowiec.Enabled = False
            Button_Dodaj_Wyrob.Enabled = False
            TSP1.Visible = False
            Wczytywanie_Danych = False
        Catch ex As Exception
            ' The error path also hides TSP1 and clears the flag, so a failed load does not leave
            ' the form in the loading state.
            JK_Komunikat(_Tlo.Blad, _Ikona.Blad, "", "Błąd: " & ex.Message, "", _Button_Ikona.Brak, "", _Button_Ikona.OK, True, -1, DialogResult.OK)
            TSP1.Visible = False
            Wczytywanie_Danych = False
        End Try
    End Sub
#End Region

    Private Sub Form1_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        ' The panel stays hidden for the whole drag-resize and is shown again at ResizeEnd, so it
        ' is not redrawn at each step.
        Panel_ALL.Visible = False
    End Sub

    Private Sub Form1_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Panel_ALL.Visible = True
    End Sub

    ''' <summary>
    ''' Checks a manual quantity or price typed into DGV_Surowce, recomputes the line value and
    ''' copies both manual values into the matching SUROWCE row in Tag(0).
    ''' </summary>
    Private Sub DGV_Surowce_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Surowce.CellEndEdit
        Dim CDR As DataGridViewRow = DGV_Surowce.Rows(e.RowIndex)
        ' This runs outside the Try blocks, so the handler needs a selected DGV_UZ row.
        Dim Rows_Surowce As Data.DataRow() = DGV_UZ.SelectedRows.Item(0).Tag(0)
        Try
            If e.ColumnIndex = CDR.Cells("DGV_Surowce_IloscZreki").ColumnIndex Then
                ' Dots become commas and spaces are dropped before VB converts the string to
                ' Double with the current culture; e.g. "1 234.5" becomes "1234,5", which is
                ' 1234.5 where the comma is the decimal separator.
                If CDR.Cells("DGV_Surowce_IloscZreki").Value.ToString.Replace(".", ",").Replace(" ", "") < 0 Then
                    ' Negative input becomes 0 in red; zero is kept in white; empty or non-numeric
                    ' text throws and lands in the Catch.
                    CDR.Cells("DGV_Surowce_IloscZreki").Value = 0
                    CDR.Cells("DGV_Surowce_IloscZreki").Style.BackColor = Color.Red
                    CDR.Cells("DGV_Surowce_IloscZreki").Style.SelectionBackColor = Color.Red
                ElseIf CDR.Cells("DGV_Surowce_IloscZreki").Value.ToString.Replace(".", ",").Replace(" ", "") = 0 Then
                    CDR.Cells("DGV_Surowce_IloscZreki").Value = 0
                    CDR.Cells("DGV_Surowce_IloscZreki").Style.BackColor = Color.White
                    CDR.Cells("DGV_Surowce_IloscZreki").Style.SelectionBackColor = Color.White
                Else
                    CDR.Cells("DGV_Surowce_IloscZreki").Value = CType(CDR.Cells("DGV_Surowce_IloscZreki").Value.ToString.Replace(".", ",").Replace(" ", ""), Double)
                    CDR.Cells("DGV_Surowce_IloscZreki").Style.BackColor = Color.White
                    CDR.Cells("DGV_Surowce_IloscZreki").Style.SelectionBackColor = Color.White
                End If
            End If
        Catch ex As Exception
            ' Unusable input is set to 0 in red, and the line value falls back to catalogue price
            ' × quantity.
            CDR.Cells("DGV_Surowce_IloscZreki").Value = 0
            CDR.Cells("DGV_Surowce_IloscZreki").Style.BackColor = Color.Red
            CDR.Cells("DGV_Surowce_IloscZreki").Style.SelectionBackColor = Color.Red
            CDR.Cells("DGV_Surowce_Wartosc").Value = Math.Round(CDR.Cells("DGV_Surowce_Cena").Value * CDR.Cells("DGV_Surowce_Ilosc").Value, 2, MidpointRounding.AwayFromZero)
        End Try
        Try
            If e.ColumnIndex = CDR.Cells("DGV_Surowce_CenaZreki").ColumnIndex Then
                If CDR.Cells("DGV_Surowce_CenaZreki").Value.ToString.Replace(".", ",").Replace(" ", "") < 0 Then
                    CDR.Cells("DGV_Surowce_CenaZreki").Value = 0
                    CDR.Cells("DGV_Surowce_CenaZreki").Style.BackColor = Color.Red
                    CDR.Cells("DGV_Surowce_CenaZreki").Style.SelectionBackColor = Color.Red
                ElseIf CDR.Cells("DGV_Surowce_CenaZreki").Value.ToString.Replace(".", ",").Replace(" ", "") = 0 Then
                    CDR.Cells("DGV_Surowce_CenaZreki").Value = 0
                    CDR.Cells("DGV_Surowce_CenaZreki").Style.BackColor = Color.White
                    CDR.Cells("DGV_Surowce_CenaZreki").Style.SelectionBackColor = Color.White
                Else
                    CDR.Cells("DGV_Surowce_CenaZreki").Value = CType(CDR.Cells("DGV_Surowce_CenaZreki").Value.ToString.Replace(".", ",").Replace(" ", ""), Double)
                    CDR.Cells("DGV_Surowce_CenaZreki").Style.BackColor = Color.White
                    CDR.Cells("DGV_Surowce_CenaZreki").Style.SelectionBackColor = Color.White
                End If
            End If
        Catch ex As Exception
            CDR.Cells("DGV_Surowce_CenaZreki").Value = 0
            CDR.Cells("DGV_Surowce_CenaZreki").Style.BackColor = Color.Red
            CDR.Cells("DGV_Surowce_CenaZreki").Style.SelectionBackColor = Color.Red
            CDR.Cells("DGV_Surowce_Wartosc").Value = Math.Round(CDR.Cells("DGV_Surowce_Cena").Value * CDR.Cells("DGV_Surowce_Ilosc").Value, 2, MidpointRounding.AwayFromZero)
        End Try
        ' Each manual value counts only when above zero; e.g. Cena 8, CenaZreki 0, Ilosc 2,
        ' IloscZreki 5 gives 40.00.
        CDR.Cells("DGV_Surowce_Wartosc").Value = Math.Round(IIf(CDR.Cells("DGV_Surowce_CenaZreki").Value > 0, CDR.Cells("DGV_Surowce_CenaZreki").Value, CDR.Cells("DGV_Surowce_Cena").Value) * IIf(CDR.Cells("DGV_Surowce_IloscZreki").Value > 0, CDR.Cells("DGV_Surowce_IloscZreki").Value, CDR.Cells("DGV_Surowce_Ilosc").Value), 2, MidpointRounding.AwayFromZero)
        ' The manual values are written back into the rows held in the product's Tag, so they
        ' survive reselecting the product. Matching is by the row id (_ROW_ID_), so a second
        ' component with the same item id receives its own edit.
        For Each Rows_Surowce_CDR As DataRow In Rows_Surowce
            If Rows_Surowce_CDR.Item("_ROW_ID_") = CDR.Cells("DGV_Surowce_ROWid").Value Then
                ' The values are stored as Doubles after the same dot-to-comma conversion.
                Rows_Surowce_CDR.Item("IloscZreki") = CType(CDR.Cells("DGV_Surowce_IloscZreki").Value.ToString.Replace(".", ",").Replace(" ", ""), Double)
                Rows_Surowce_CDR.Item("CenaZreki") = CType(CDR.Cells("DGV_Surowce_CenaZreki").Value.ToString.Replace(".", ",").Replace(" ", ""), Double)
                Rows_Surowce_CDR.AcceptChanges()
                Exit For
            End If
        Next
    End Sub

End Class
