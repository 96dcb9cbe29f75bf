' Turns the two grids into warehouse documents through the CDN session. After an automatic login
' it builds one RW document for each distinct warehouse symbol in DGV_Surowce, then one PW for
' each warehouse in DGV_Wyroby, saving each as it goes. It then writes each side's full number
' into the other's notes and, if the register says so, adds a relation between them. All of this
' uses the shared session JK_OPT_Sesja and the _Czy_Wersja_Demo flag. The radio buttons reload all
' three data sets unless _load is set, and the grid DataError handlers send empty or unparsable
' entries through the grids' CellEndEdit handlers.
Imports JK_Bibliotekax_4
Imports JK_Bibliotekax_4.JK_Rejestry
Partial Public Class Form1

    Private Sub Button_Generuj_Click(sender As Object, e As EventArgs) Handles Button_Generuj.Click

        Dim DokumentHaMag As CDNHlmn.DokumentHaMag
        Dim DokumentHaMag_Wyjsciowy As CDNHlmn.DokumentHaMag
        Dim Magaz_Zrod As CDNHlmn.MagazynClass

        ' The demo notice only informs; the run continues, and the demo limit is applied inside
        ' the item loops.
        If _Czy_Wersja_Demo = True Then
            JK_Komunikat(Form_Komunikat_Module._Tlo.Standard, Form_Komunikat_Module._Ikona.Informacja, "", "||Wersja DEMO generuje tylko 1 pozycję dokumentów!", "", Form_Komunikat_Module._Button_Ikona.Brak, "", Form_Komunikat_Module._Button_Ikona.Anuluj, True, -1, DialogResult.OK)
        End If

        ' The panel stays disabled for the whole run; each exit point below (both error exits and
        ' the end) turns it back on.
        Panel_ALL.Enabled = False

        ' If the login returns False, no session is created and no document is made, but logout
        ' and re-enabling the panel still run at the end.
        If JK_CDN_LogowanieAutomatyczne("KB;HA", Nothing) = True Then

            JK_OPT_Sesja = JK_OPT_Login.CreateSession

            Dim dokumenty_HA As New ArrayList


            '_________________________TWORZENIE DOKUMENTU____RW_CENNIK_______________________________________________________________
            If DGV_Surowce.Rows.Count > 0 Then

                ' DataSource must be a DataTable; this cast sits outside any Try, so another
                ' source throws before any document is started.
                Dim Tabela_DGV As DataTable = DirectCast(DGV_Surowce.DataSource, DataTable)

                Dim Magazyny_RW As New ArrayList

                For Each wiersz As DataRow In Tabela_DGV.Rows

                    ' ArrayList.IndexOf compares with Equals, so each symbol is kept once, in
                    ' first-seen order. Rows A, B, A give [A, B], and so two RW documents.
                    If Magazyny_RW.IndexOf(wiersz("Mag_Symbol")) = -1 Then

                        Magazyny_RW.Add(wiersz("Mag_Symbol"))

                    End If

                Next

                For Each magaz As String In Magazyny_RW

                    Try


                        Dim Numerator_J As New OP_KASBOLib.Numerator


                        Form_Status_Dodaj_Opis("Zakładam dokument RW...")
                        ' The definition is found by the symbol stored in the register, trimmed,
                        ' with single quotes doubled so it stays inside the quoted filter (O'B
                        ' becomes O''B).
                        Dim DefRW = JK_OPT_Sesja.CreateObject("CDN.DefinicjeDokumentow").Item("DDf_Symbol='" & Rejestr_Odczytaj("Symbol dokumentu RW", False).ToString.Trim.Replace("'", "''") & "'")

                        DokumentHaMag_Wyjsciowy = CType(JK_OPT_Sesja.CreateObject("CDN.DokumentyHaMag").addnew, CDNHlmn.DokumentHaMag)

                        With DokumentHaMag_Wyjsciowy
                            .DataDok = Format(Now, "yyyy-MM-dd")
                            .DataWys = Format(Now, "yyyy-MM-dd")
                            ' These type and kind codes are what distinguish this document from
                            ' the PW built below, which uses 303 and 303000.
                            .Rodzaj = 304000
                            .TypDokumentu = 304
                            ' Numerator_J is rebound to the document's own numerator, so setting
                            ' its definition applies the register's symbol to this document's
                            ' numbering.
                            Numerator_J = .Numerator
                            Numerator_J.DefinicjaDokumentu = DefRW
                            ' Every generated document gets the contractor record with ID 1 as its
                            ' party.
                            .Podmiot = CType(JK_OPT_Sesja.CreateObject("CDN.Kontrahenci").Item("Knt_KntID= 1"), CDNHeal.IPodmiot)
                        End With

                        Magaz_Zrod = JK_OPT_Sesja.CreateObject("CDN.Magazyny").Item("Mag_Symbol='" & magaz.Replace("'", "''") & "'")
                        DokumentHaMag_Wyjsciowy.MagazynZrodlowyID = Magaz_Zrod.ID

                        ' The setting matches "Tak" in any letter case, ignoring surrounding
                        ' spaces. Only then is Bufor set to 0; otherwise it keeps its default.
                        If Rejestr_Odczytaj("Czy wyciągać dokumenty z bufora <Tak/Nie>", False).ToString.Trim.ToUpper = "TAK" Then
                            DokumentHaMag_Wyjsciowy.Bufor = 0
                        End If

                        ' Select with the same escaped filter returns only this warehouse's rows,
                        ' so each document holds only its own warehouse's lines.
                        For Each wiersz In Tabela_DGV.Select("Mag_Symbol = '" & magaz.Replace("'", "''") & "'")
                            ' Rows whose Twr_Typ is not 1 produce no item.
                            If wiersz("Twr_Typ") = 1 Then

                                Dim Pozycja_HaMag As CDNHlmn.ElementHaMagClass
                                Pozycja_HaMag = CType(DokumentHaMag_Wyjsciowy.Elementy.AddNew, CDNHlmn.ElementHaMagClass)
                                With Pozycja_HaMag
                                    .Towar = JK_OPT_Sesja.CreateObject("CDN.Towary").Item("Twr_TwrID=" & CInt(wiersz("PdS_TwrId")))
                                    .JM = wiersz("PdS_Jm")
                                    ' IIf evaluates both branches and takes the override when it
                                    ' is above zero. For example, with IloscZreki 0 and
                                    ' PDS_IloscJM 2.5 the quantity is 2.5. The price on the next
                                    ' line is chosen the same way.
                                    .IloscJM = IIf(wiersz("IloscZreki") > 0, wiersz("IloscZreki"), wiersz("PDS_IloscJM"))
                                    .CenaT = IIf(wiersz("CenaZreki") > 0, wiersz("CenaZreki"), wiersz("Cena"))
                                    ' This needs a selected row in DGV_UZ. Without one, Item(0)
                                    ' throws and the warehouse's Catch ends the whole run.
                                    .TowarOpis = "do wyrobu: " & DGV_UZ.SelectedRows.Item(0).Cells("DGV_UZ_Nazwa").Value
                                    Form_Status_Dodaj_Opis("      dodaję pozycję: KOD: " & .TowarKod & ", Ilość: " & .Ilosc & ", Cena: " & .CenaT)
                                    ' Exit For leaves the row loop after the first qualifying
                                    ' item, so in demo each document carries one line.
                                    If _Czy_Wersja_Demo = True Then Exit For
                                End With

                            End If
                        Next

                        Form_Status_Dodaj_Opis("Zapisuję dokument RW do bazy...")
                        ' The document's ID and full number are read only after this save.
                        JK_OPT_Sesja.save()
                        dokumenty_HA.Add(New Integer() {DokumentHaMag_Wyjsciowy.TypDokumentu, DokumentHaMag_Wyjsciowy.ID})
                        Form_Status_Dodaj_Opis("Zapisałem dokument RW (" & DokumentHaMag_Wyjsciowy.NumerPelny & ") do bazy.")

                    Catch ex As Exception
                        If IsNothing(ex.InnerException) = False Then
                            Form_Status_Dodaj_Opis("#CBłąd: " & ex.Message & " " & ex.InnerException.Message)
                        Else
                            Form_Status_Dodaj_Opis("#CBłąd: " & ex.Message)
                        End If
                        Wylogowanie()
                        Panel_ALL.Enabled = True
                        Exit Sub
                    End Try

                Next

            End If

            '_________________________TWORZENIE DOKUMENTU____PW_WYROBY______________________________________________________________
            If DGV_Wyroby.Rows.Count > 0 Then

                ' The PW stage repeats the RW steps, this time reading the product grid.
                Dim Tabela_DGV As DataTable = DirectCast(DGV_Wyroby.DataSource, DataTable)

                Dim Magazyny_PW As New ArrayList

                For Each wiersz As DataRow In Tabela_DGV.Rows

                    If Magazyny_PW.IndexOf(wiersz("Mag_Symbol")) = -1 Then

                        Magazyny_PW.Add(wiersz("Mag_Symbol"))

                    End If

                Next

                For Each magaz As String In Magazyny_PW

                    Try


                        Dim Numerator_J As New OP_KASBOLib.Numerator


                        Form_Status_Dodaj_Opis("Zakładam dokument PW...")
                        Dim DefPW = JK_OPT_Sesja.CreateObject("CDN.DefinicjeDokumentow").Item("DDf_Symbol='" & Rejestr_Odczytaj("Symbol dokumentu PW", False).ToString.Trim.Replace("'", "''") & "'")

                        DokumentHaMag = CType(JK_OPT_Sesja.CreateObject("CDN.DokumentyHaMag").addnew, CDNHlmn.DokumentHaMag)

                        With DokumentHaMag
                            .DataDok = Format(Now, "yyyy-MM-dd")
                            .DataWys = Format(Now, "yyyy-MM-dd")
                            .Rodzaj = 303000
                            .TypDokumentu = 303
                            Numerator_J = .Numerator
                            Numerator_J.DefinicjaDokumentu = DefPW
                            .Podmiot = CType(JK_OPT_Sesja.CreateObject("CDN.Kontrahenci").Item("Knt_KntID= 1"), CDNHeal.IPodmiot)
                        End With

                        Magaz_Zrod = JK_OPT_Sesja.CreateObject("CDN.Magazyny").Item("Mag_Symbol='" & magaz.Replace("'", "''") & "'")
                        DokumentHaMag.MagazynZrodlowyID = Magaz_Zrod.ID

                        ' The same buffer setting as for RW is read again, so both document kinds
                        ' follow one register value.
                        If Rejestr_Odczytaj("Czy wyciągać dokumenty z bufora <Tak/Nie>", False).ToString.Trim.ToUpper = "TAK" Then
                            DokumentHaMag.Bufor = 0
                        End If

                        For Each wiersz In Tabela_DGV.Select("Mag_Symbol = '" & magaz.Replace("'", "''") & "'")
                            If wiersz("Twr_Typ") = 1 Then

                                Dim Pozycja_HaMag As CDNHlmn.ElementHaMagClass
                                Pozycja_HaMag = CType(DokumentHaMag.Elementy.AddNew, CDNHlmn.ElementHaMagClass)
                                With Pozycja_HaMag
                                    .Towar = JK_OPT_Sesja.CreateObject("CDN.Towary").Item("Twr_TwrID=" & CInt(wiersz("PdS_TwrId")))
                                    .JM = wiersz("PdS_Jm")
                                    .IloscJM = IIf(wiersz("IloscZreki") > 0, wiersz("IloscZreki"), wiersz("PDS_IloscJM"))
                                    .CenaT = IIf(wiersz("CenaZreki") > 0, wiersz("CenaZreki"), wiersz("Cena"))
                                    .TowarOpis = "do wyrobu: " & DGV_UZ.SelectedRows.Item(0).Cells("DGV_UZ_Nazwa").Value
                                    Form_Status_Dodaj_Opis("      dodaję pozycję: KOD: " & .TowarKod & ", Ilość: " & .Ilosc & ", Cena: " & .CenaT)
                                    If _Czy_Wersja_Demo = True Then Exit For
                                End With
                            End If
                        Next

                        Form_Status_Dodaj_Opis("Zapisuję dokument PW do bazy...")
                        JK_OPT_Sesja.save()
                        dokumenty_HA.Add(New Integer() {DokumentHaMag.TypDokumentu, DokumentHaMag.ID})
                        Form_Status_Dodaj_Opis("Zapisałem dokument PW (" & DokumentHaMag.NumerPelny & ") do bazy.")

                    Catch ex As Exception
                        If IsNothing(ex.InnerException) = False Then
                            Form_Status_Dodaj_Opis("#CBłąd: " & ex.Message & " " & ex.InnerException.Message)
                        Else
                            Form_Status_Dodaj_Opis("#CBłąd: " & ex.Message)
                        End If
                        Wylogowanie()
                        Panel_ALL.Enabled = True
                        Exit Sub
                    End Try

                Next

            End If


            ' Each variable holds only the last document built in its loop, so with several
            ' warehouses only the last RW and the last PW are cross-referenced. Each link has its
            ' own Try, so a missing document is only logged and does not stop the later steps.
            Try
                DokumentHaMag.Uwagi = "do dokumentu: " & DokumentHaMag_Wyjsciowy.NumerPelny
            Catch ex As Exception
                If IsNothing(ex.InnerException) = False Then
                    Form_Status_Dodaj_Opis("#CBłąd: " & ex.Message & " " & ex.InnerException.Message)
                Else
                    Form_Status_Dodaj_Opis("#CBłąd: " & ex.Message)
                End If
            End Try

            Try
                DokumentHaMag_Wyjsciowy.Uwagi = "do dokumentu: " & DokumentHaMag.NumerPelny
            Catch ex As Exception
                If IsNothing(ex.InnerException) = False Then
                    Form_Status_Dodaj_Opis("#CBłąd: " & ex.Message & " " & ex.InnerException.Message)
                Else
                    Form_Status_Dodaj_Opis("#CBłąd: " & ex.Message)
                End If
            End Try

            Try
                ' AndAlso short-circuits, so the relation is attempted only when the setting is
                ' "Tak" and both documents exist.
                If Rejestr_Odczytaj("Wiązać dokumenty <Tak/Nie>", False).ToString.Trim.ToUpper = "TAK" AndAlso DokumentHaMag IsNot Nothing AndAlso DokumentHaMag_Wyjsciowy IsNot Nothing Then
                    Dim SerwisHaMag As CDNHlmn.SerwisHaMag = JK_OPT_Sesja.CreateObject("CDN.SerwisHaMag")
                    Dim Recordset1 As ADODB.Recordset = JK_OPT_Sesja.CreateObject("ADODB.Recordset")

                    ' The literal select returns one row with a column named ID holding the PW's
                    ' ID, without reading any table. The final argument 1 is adCmdText.
                    Recordset1.Open("select ID= " & DokumentHaMag.ID, JK_OPT_Sesja.Connection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic, 1)

                    DokumentHaMag_Wyjsciowy.DodajRelacje(Recordset1, 0, 304, 0, DokumentHaMag.ID)
                    Recordset1.Close()
                End If

                ' This save also commits the two note changes above, which were made after the
                ' documents' own saves.
                JK_OPT_Sesja.save()
            Catch ex As Exception
                If IsNothing(ex.InnerException) = False Then
                    Form_Status_Dodaj_Opis("#CBłąd: " & ex.Message & " " & ex.InnerException.Message)
                Else
                    Form_Status_Dodaj_Opis("#CBłąd: " & ex.Message)
                End If
            End Try


        End If


        ' Logout runs after success and after a failed login alike. The error exits above call it
        ' themselves.
        Wylogowanie()
        Panel_ALL.Enabled = True

    End Sub

    Private Sub RadioButton_CenaCennik_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_CenaCennik.CheckedChanged
        ' While _load is set, toggling the option does not reload anything.
        If _load = True Then Exit Sub
        ' Switching options also raises this event on the button being unchecked. The Checked test
        ' makes only the newly checked button reload surface data, raw materials and products.
        If RadioButton_CenaCennik.Checked = True Then
            Wczytaj_Dane()
            Wczytaj_Dane_Surowce()
            Wczytaj_Dane_Wyroby()
        End If
    End Sub

    Private Sub RadioButton_CenaWazona_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_CenaWazona.CheckedChanged
        If _load = True Then Exit Sub
        If RadioButton_CenaWazona.Checked = True Then
            Wczytaj_Dane()
            Wczytaj_Dane_Surowce()
            Wczytaj_Dane_Wyroby()
        End If
    End Sub

    Private Sub DGV_Surowce_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGV_Surowce.DataError
        ' Mono's grid cannot parse an entry that is empty (or not a number): it ends the edit as no value (DBNull).
        If e.Context = DataGridViewDataErrorContexts.Commit Then DGV_Surowce.CurrentCell.Value = DBNull.Value : DGV_Surowce.CancelEdit() : DGV_Surowce_CellEndEdit(sender, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
    End Sub

    Private Sub DGV_Wyroby_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGV_Wyroby.DataError
        ' Mono's grid cannot parse an entry that is empty (or not a number): it ends the edit as no value (DBNull).
        If e.Context = DataGridViewDataErrorContexts.Commit Then DGV_Wyroby.CurrentCell.Value = DBNull.Value : DGV_Wyroby.CancelEdit() : DGV_Wyroby_CellEndEdit(sender, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
    End Sub

    Private Sub Button_Filtruj_Wyroby_Click(sender As Object, e As EventArgs) Handles Button_Filtruj_Wyroby.Click
        ' Only the product grid is reloaded; the other grids keep their data.
        Wczytaj_Dane_Wyroby()
    End Sub

End Class
