' Helpers of the tests: the main window as the program opens it, on a fresh registry (the test command gives it its own HOME), and a user's answer to a modal window.
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Pomocnik

    Function Otworz_Form1() As Form1
        Registry.CurrentUser.DeleteSubKeyTree("Software\JK", False)
        Dim Okno As New Form1
        Okno.Show()
        Application.DoEvents()
        Return Okno
    End Function

    ''' <summary>Selects the composite service whose row shows the code, as a click on it does.</summary>
    Sub Wybierz_UZ(ByVal Okno As Form1, ByVal Kod As String)
        For Each Wiersz As DataGridViewRow In Okno.DGV_UZ.Rows
            If Wiersz.Cells(0).Value.ToString.Contains(Kod) Then Okno.DGV_UZ.CurrentCell = Wiersz.Cells(0)
        Next
    End Sub

    ''' <summary>Runs the action; the modal window it opens is answered by a click on the button with the text.</summary>
    Sub Odpowiedz(ByVal Przycisk As String, ByVal Akcja As Action)
        W_Oknie(Of Form)(Akcja, Sub(Okno) Przyciski(Okno).First(Function(B) B.Text = Przycisk).PerformClick())
    End Sub

    ''' <summary>Runs Otworz; the user's Dzialanie is done in the modal window of type T that it opens, which is closed then.</summary>
    Sub W_Oknie(Of T As Form)(ByVal Otworz As Action, ByVal Dzialanie As Action(Of T))
        Dim Blad As Exception = Nothing
        Dim Zegar As New Timer With {.Interval = 100}
        AddHandler Zegar.Tick, Sub()
                                   Dim Okno As T = Application.OpenForms.OfType(Of T).LastOrDefault(Function(O) O.Modal AndAlso O.Visible)
                                   If Okno Is Nothing Then Exit Sub
                                   Zegar.Stop()
                                   Try
                                       Dzialanie(Okno)
                                   Catch ex As Exception
                                       Blad = ex
                                   End Try
                                   If Okno.Visible Then Okno.Close()
                               End Sub
        Zegar.Start()
        Otworz()
        Zegar.Dispose()
        If Blad IsNot Nothing Then Throw New Exception("W oknie: " & Blad.Message, Blad)
    End Sub

    Function Przyciski(ByVal Rodzic As Control) As List(Of Button)
        Przyciski = New List(Of Button)
        For Each C As Control In Rodzic.Controls
            If TypeOf C Is Button Then Przyciski.Add(C)
            Przyciski.AddRange(Przyciski(C))
        Next
    End Function

    ''' <summary>Types the text into the cell of the row whose code is Kod, as a user does, and leaves the cell.</summary>
    Sub Wpisz(ByVal Siatka As DataGridView, ByVal Kod As String, ByVal Nazwa As String, ByVal Tekst As String)
        Siatka.CurrentCell = Wiersz(Siatka, Kod).Cells(Nazwa)
        Siatka.BeginEdit(True)
        Siatka.EditingControl.Text = Tekst
        Siatka.EndEdit()
    End Sub

    Function Wiersz(ByVal Siatka As DataGridView, ByVal Kod As String) As DataGridViewRow
        Return Siatka.Rows.Cast(Of DataGridViewRow).Single(Function(W) W.Cells(Siatka.Name & "_Kod").Value = Kod)
    End Function

    Function Kolumna(ByVal Siatka As DataGridView, ByVal Nazwa As String) As List(Of Object)
        Kolumna = New List(Of Object)
        For Each Wiersz As DataGridViewRow In Siatka.Rows
            Kolumna.Add(Wiersz.Cells(Nazwa).Value)
        Next
    End Function

End Module
