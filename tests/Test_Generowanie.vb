Imports JK_Bibliotekax_4

''' <summary>
''' Tests of document generation: each reads back from the database the documents saved by one click
''' on "Generuj RW / PW", together with the status lines written meanwhile.
''' </summary>
Public Class Test_Generowanie

    ''' <summary>Clicks "Generuj RW / PW", answers the demo message, and gives the documents it saved and the status lines.</summary>
    Private Shared Function Generuj(ByVal Okno As Form1, ByRef Linie As List(Of ListViewItem)) As DataTable
        ' The highest document id before the click; JK_Nothing turns the DBNull of an empty table
        ' into 0, so every document then counts as new.
        Dim Ostatni As Integer = JK_Nothing(Tabela_Select("max(TrN_TrNID)", "CDN.TraNag").Rows(0)(0), 0)
        W_Oknie(Of Form)(AddressOf Okno.Button_Generuj.PerformClick,
            Sub(Komunikat)
                ' The demo licence makes the program show a message first, and its one button
                ' closes it; Single fails the test if the message has more buttons.
                Assert.Contains("Wersja DEMO", Komunikat.Controls.OfType(Of Label).Single.Text)
                Przyciski(Komunikat).Single.PerformClick()
            End Sub)
        ' Closed here so that the next Form_Status_Dodaj_Opis makes a new window and the next test
        ' reads only its own lines.
        Dim Status As Form_Status = Application.OpenForms.OfType(Of Form_Status).Single
        Linie = Status.Lista.Items.Cast(Of ListViewItem).ToList
        Status.Close()
        ' Gives one row per document element, in id order. Pozycji counts the document's elements,
        ' and Relacja gives its lowest related document id, or DBNull when it has none.
        Dim Dokumenty As DataTable = Tabela_Select("TrN_TrNID, TrN_TypDokumentu, TrN_NumerPelny, Mag_Symbol, TrN_Bufor, TrN_Uwagi, Twr_Kod, TrE_JM, TrE_Ilosc, TrE_Cena, TrE_Opis, " &
                             "(SELECT count(*) FROM CDN.TraElem AS E WHERE E.TrE_TrNId = TrN_TrNID) AS Pozycji, (SELECT min(TrR_RelTrNId) FROM CDN.TraNagRelacje WHERE TrR_TrNId = TrN_TrNID) AS Relacja",
                             "CDN.TraNag JOIN CDN.Magazyny ON Mag_MagId = TrN_MagZrdId JOIN CDN.TraElem ON TrE_TrNId = TrN_TrNID JOIN CDN.Towary ON Twr_TwrId = TrE_TwrId",
                             "", "TrN_TrNID")
        ' Drops documents that existed before the click, leaving only those this click saved.
        For Each Wczesniejszy As DataRow In Dokumenty.Select("TrN_TrNID <= " & Ostatni)
            Dokumenty.Rows.Remove(Wczesniejszy)
        Next
        Return Dokumenty
    End Function

    ''' <summary>
    ''' With the defaults there is an RW for MAG, one for MAG2, then a PW; the "RW/" number of the
    ''' second row shows that type 304 is the RW. The quantity 2 and price 55 typed by hand are the
    ''' ones saved.
    ''' </summary>
    <Fact>
    Sub J15_Generuje_RW_z_kazdego_magazynu_surowcow_i_PW_wyrobow()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            Wpisz(Okno.DGV_Surowce, "KURCZAK", "DGV_Surowce_IloscZreki", "2")
            Wpisz(Okno.DGV_Wyroby, "KURA_W", "DGV_Wyroby_CenaZreki", "55")
            Dim Linie As List(Of ListViewItem) = Nothing
            Dim D As DataTable = Generuj(Okno, Linie)
            Assert.Equal({304, 304, 303}, D.Rows.Cast(Of DataRow).Select(Function(R) CInt(R("TrN_TypDokumentu"))))
            Assert.Equal({"MAG", "MAG2", "MAG"}, D.Rows.Cast(Of DataRow).Select(Function(R) R("Mag_Symbol").ToString))
            Dim Pozycje = D.Rows.Cast(Of DataRow).Select(Function(R) R("Twr_Kod") & " " & CDbl(R("TrE_Ilosc")) & " " & CDbl(R("TrE_Cena"))).ToList
            Assert.Equal("KURCZAK 2 21", Pozycje(0))
            ' The number text comes from concatenating a Double, which uses the current culture,
            ' so these strings expect a comma decimal separator. The MAG2 document may hold either
            ' of two elements.
            Assert.Contains(Pozycje(1), {"PRZYPRAWA 0,2 23,5", "WARZYWA 0,2 23"})
            Assert.Equal("KURA_W 1 55", Pozycje(2))
            Assert.Equal({1L, 1L, 1L}, D.Rows.Cast(Of DataRow).Select(Function(R) CLng(R("Pozycji"))))
            Assert.Equal("do wyrobu: " & Okno.DGV_UZ.CurrentRow.Cells(0).Value, D.Rows(0)("TrE_Opis"))
            Assert.StartsWith("RW/", D.Rows(1)("TrN_NumerPelny"))
            ' The first RW has no remark, the second RW names the PW, and the PW names the second
            ' RW.
            Assert.Equal({"", "do dokumentu: " & D.Rows(2)("TrN_NumerPelny"), "do dokumentu: " & D.Rows(1)("TrN_NumerPelny")}, D.Rows.Cast(Of DataRow).Select(Function(R) R("TrN_Uwagi").ToString))
            ' By default all three stay in the buffer (1) and none is linked.
            Assert.Equal({1, 1, 1}, D.Rows.Cast(Of DataRow).Select(Function(R) CInt(R("TrN_Bufor"))))
            Assert.True(D.Rows.Cast(Of DataRow).All(Function(R) IsDBNull(R("Relacja"))))
            Assert.Equal("Zakładam dokument RW...", Linie(0).Text)
            Assert.DoesNotContain(Linie, Function(L) L.ForeColor = Color.Red)
            Assert.True(Okno.Panel_ALL.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' With both options set to "Tak", KURA_ROSOL gives one RW and two PW documents. The RW is
    ''' linked to the last document, and none stays in the buffer.
    ''' </summary>
    <Fact>
    Sub J15_Wiaze_dokumenty_i_wyciaga_z_bufora_gdy_Tak()
        Using Okno As Form1 = Otworz_Form1()
            Rejestr_Zapisz("Wiązać dokumenty <Tak/Nie>", "Tak")
            Rejestr_Zapisz("Czy wyciągać dokumenty z bufora <Tak/Nie>", "Tak")
            Wybierz_UZ(Okno, "KURA_ROSOL")
            Dim Linie As List(Of ListViewItem) = Nothing
            Dim D As DataTable = Generuj(Okno, Linie)
            Assert.Equal({304, 303, 303}, D.Rows.Cast(Of DataRow).Select(Function(R) CInt(R("TrN_TypDokumentu"))))
            Assert.Equal(D.Rows(2)("TrN_TrNID"), D.Rows(0)("Relacja"))
            Assert.Equal({0, 0, 0}, D.Rows.Cast(Of DataRow).Select(Function(R) CInt(R("TrN_Bufor"))))
        End Using
    End Sub

    <Fact>
    Sub J15_Brak_definicji_dokumentu_to_blad_w_statusie()
        Using Okno As Form1 = Otworz_Form1()
            ' A symbol with no document definition saves nothing, writes a red "Błąd: " line last,
            ' and leaves the panel enabled again.
            Rejestr_Zapisz("Symbol dokumentu RW", "XX")
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            Dim Linie As List(Of ListViewItem) = Nothing
            Dim D As DataTable = Generuj(Okno, Linie)
            Assert.Equal(0, D.Rows.Count)
            Assert.Equal(Color.Red, Linie.Last.ForeColor)
            Assert.StartsWith("Błąd: ", Linie.Last.Text)
            Assert.True(Okno.Panel_ALL.Enabled)
        End Using
    End Sub

    ' A database error while the documents are linked and saved again is an error line; the session ends, the panel is enabled.
    <Fact>
    Sub J15_Blad_bazy_przy_wiazaniu_to_blad_w_statusie()
        ' A separate connection of its own changes the rights, so the program's connections are
        ' not used for that.
        Using Okno As Form1 = Otworz_Form1(), Baza As New Npgsql.NpgsqlConnection(Polaczenie_Bazy)
            Baza.Open()
            Rejestr_Zapisz("Wiązać dokumenty <Tak/Nie>", "Tak")
            Wybierz_UZ(Okno, "KURA_ROSOL")
            Dim Linie As List(Of ListViewItem) = Nothing
            ' Without insert rights on the relations table, the linking step fails; Finally gives
            ' the rights back so later tests have them even when this one fails.
            Call New Npgsql.NpgsqlCommand("REVOKE INSERT ON CDN.TraNagRelacje FROM CURRENT_USER", Baza).ExecuteNonQuery()
            Try
                Generuj(Okno, Linie)
            Finally
                Call New Npgsql.NpgsqlCommand("GRANT INSERT ON CDN.TraNagRelacje TO CURRENT_USER", Baza).ExecuteNonQuery()
            End Try
            Assert.Equal(Color.Red, Linie.Last.ForeColor)
            ' PostgreSQL folds the unquoted table name to lower case, which is why the message
            ' holds "tranagrelacje".
            Assert.Contains("tranagrelacje", Linie.Last.Text)
            Assert.Null(JK_OPT_Sesja)
            Assert.True(Okno.Panel_ALL.Enabled)
        End Using
    End Sub

End Class
