''' <summary>
''' Tests the main window's start and its first selection. Two tests open Form1 in this process on a
''' fresh registry. The test without a database runs the built program under mono in a process of
''' its own, so its real exit code can be checked, and answers its error window through xdotool. The
''' selection test checks the values of the raw materials and products loaded for a composite
''' service.
''' </summary>
Public Class Test_Okno_Glowne

    <Fact>
    Sub J1_Start_laczy_z_baza_i_wczytuje_UZ_z_filtra()
        Using Okno As Form1 = Otworz_Form1()
            Assert.Equal("OPT Produkcja [DEMO ver.1.0.0.0]", Okno.Text)
            Assert.Equal(2, Okno.DGV_UZ.Rows.Count)
            Assert.Equal("[KURA_PIECZONA] [5900000000011] " & vbCrLf & "Kura pieczona", Okno.DGV_UZ.Rows(0).Cells(0).Value)
            Assert.Contains("[KURA_ROSOL]", Okno.DGV_UZ.Rows(1).Cells(0).Value.ToString)
            ' The row's Tag holds two DataRow arrays, whose lengths match the four raw materials
            ' and one product that J2 shows for the same service.
            Assert.Equal(4, CType(Okno.DGV_UZ.Rows(0).Tag(0), DataRow()).Length)
            Assert.Equal(1, CType(Okno.DGV_UZ.Rows(0).Tag(1), DataRow()).Length)
            ' Starting writes a non-empty "Parametry2" value that does not contain the current
            ' year.
            Dim Stempel As String = JK_Bibliotekax_4.Rejestr_Odczytaj("Parametry2")
            Assert.False(String.IsNullOrEmpty(Stempel))
            Assert.DoesNotContain(Now.Year.ToString, Stempel)
        End Using
    End Sub

    ' The program as started: with no database it says why (a window "Blad", answered with Enter) and ends.
    <Fact>
    Sub J1_Bez_bazy_program_mowi_dlaczego_i_konczy_sie()
        Dim Start As New ProcessStartInfo("mono", """" & New Uri(GetType(Form1).Assembly.CodeBase).LocalPath & """") With {.UseShellExecute = False}
        ' Port 1 makes the connection fail, so the program shows its "Blad" window.
        Start.EnvironmentVariables("JK_BAZA") = "Host=localhost;Port=1;Database=jk_opt;Username=jk_opt;Password=jk_opt"
        Using Program As Process = Process.Start(Start)
            Try
                ' xdotool waits for a window titled exactly "Blad", focuses it and presses Return.
                ' The program must then exit with code 0 within 30 seconds; Finally kills it if it
                ' has not.
                Dim Uzytkownik As Process = Process.Start(New ProcessStartInfo("xdotool", "search --sync --limit 1 --name ^Blad$ windowfocus --sync key Return") With {.UseShellExecute = False})
                Assert.True(Uzytkownik.WaitForExit(30000) AndAlso Uzytkownik.ExitCode = 0)
                Assert.True(Program.WaitForExit(30000))
                Assert.Equal(0, Program.ExitCode)
            Finally
                If Not Program.HasExited Then Program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Sub J2_Wybor_UZ_pokazuje_surowce_i_wyroby_z_wartosciami()
        Using Okno As Form1 = Otworz_Form1()
            Wybierz_UZ(Okno, "KURA_PIECZONA")
            Dim Wartosci As New Dictionary(Of String, Decimal)
            For Each Wiersz As DataGridViewRow In Okno.DGV_Surowce.Rows
                ' Add throws on a repeated code, so each raw material must appear only once.
                Wartosci.Add(Wiersz.Cells("DGV_Surowce_Kod").Value, Wiersz.Cells("DGV_Surowce_Wartosc").Value)
            Next
            Assert.Equal(New Dictionary(Of String, Decimal) From {{"KURCZAK", 31.5D}, {"PRZYPRAWA", 4.7D}, {"PIECZENIE", 24D}, {"WARZYWA", 4.6D}}, Wartosci)
            Assert.Equal({"KURA_W"}, Kolumna(Okno.DGV_Wyroby, "DGV_Wyroby_Kod").Select(Function(x) x.ToString))
            Assert.Equal(41D, CDec(Okno.DGV_Wyroby.Rows(0).Cells("DGV_Wyroby_Wartosc").Value))
            Assert.Equal(1D, Okno.NumericUpDown_Wielokrotnosc.Value)
        End Using
    End Sub

End Class
