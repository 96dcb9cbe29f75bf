' Stand-in for the maker's library JK_Bibliotekax_4 (not to be had): table reads on the company database.
' The company database is the PostgreSQL stand-in (stubs/baza); the SQL of the program is bridged here, once.
Imports System.Text.RegularExpressions
Imports Npgsql

Public Module Module_JK_Tabele

    ''' <summary>
    ''' Runs SELECT ... FROM ... [WHERE ...] [ORDER BY ...] on the company database. The program always passes
    ''' False and 0 as the last two arguments.
    ''' </summary>
    Public Function Tabela_Select(ByVal _Select As String, ByVal _From As String, Optional ByVal _Where As String = "", Optional ByVal _Order As String = "", Optional ByVal _Opcja As Boolean = False, Optional ByVal _Ile As Integer = 0) As DataTable
        Dim Zapytanie As String = "SELECT " & _Select & " FROM " & _From
        If _Where.Trim <> "" Then Zapytanie &= " WHERE " & _Where
        If _Order.Trim <> "" Then Zapytanie &= " ORDER BY " & _Order
        Using Polaczenie As New NpgsqlConnection(JK_Module1.Polaczenie_Bazy)
            Polaczenie.Open()
            Return Wykonaj_Select(Zapytanie, Polaczenie)
        End Using
    End Function

    Friend Function Wykonaj_Select(ByVal Zapytanie As String, ByVal Polaczenie As NpgsqlConnection) As DataTable
        Dim DT As New DataTable
        Using Adapter As New NpgsqlDataAdapter(Dialekt(Zapytanie), Polaczenie)
            Adapter.Fill(DT)
        End Using
        Return DT
    End Function

    ''' <summary>
    ''' T-SQL forms that PostgreSQL lacks: TOP (n) becomes LIMIT n at the end of its own SELECT, and a leading
    ''' "SELECT name = expression" becomes "SELECT expression AS name". '+' on text, ISNULL and GETDATE() are
    ''' database objects of the stand-in.
    ''' </summary>
    Friend Function Dialekt(ByVal Zapytanie As String) As String
        Dim Alias_ As Match = Regex.Match(Zapytanie, "^\s*select\s+(\w+)\s*=\s*(.+)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If Alias_.Success Then Zapytanie = "SELECT " & Alias_.Groups(2).Value & " AS " & Alias_.Groups(1).Value
        Dim Top As Match = Regex.Match(Zapytanie, "\bselect\s+top\s*\(\s*(\d+)\s*\)", RegexOptions.IgnoreCase)
        While Top.Success
            Dim Koniec As Integer = Zapytanie.Length
            Dim Otwarcie As Integer = Zapytanie.Substring(0, Top.Index).TrimEnd.Length - 1
            If Otwarcie >= 0 AndAlso Zapytanie(Otwarcie) = "("c Then Koniec = Zamkniecie(Zapytanie, Otwarcie)
            Zapytanie = Zapytanie.Substring(0, Koniec) & " LIMIT " & Top.Groups(1).Value & Zapytanie.Substring(Koniec)
            Zapytanie = Zapytanie.Substring(0, Top.Index) & "SELECT " & Zapytanie.Substring(Top.Index + Top.Length)
            Top = Regex.Match(Zapytanie, "\bselect\s+top\s*\(\s*(\d+)\s*\)", RegexOptions.IgnoreCase)
        End While
        Return Zapytanie
    End Function

    ' Index of the parenthesis that closes the one at Otwarcie, skipping quoted text.
    Private Function Zamkniecie(ByVal Tekst As String, ByVal Otwarcie As Integer) As Integer
        Dim Glebokosc As Integer = 0
        Dim WCudzyslowie As Boolean = False
        For i As Integer = Otwarcie To Tekst.Length - 1
            If Tekst(i) = "'"c Then WCudzyslowie = Not WCudzyslowie
            If WCudzyslowie Then Continue For
            If Tekst(i) = "("c Then Glebokosc += 1
            If Tekst(i) = ")"c Then Glebokosc -= 1
            If Glebokosc = 0 Then Return i
        Next
        Return Tekst.Length
    End Function

End Module
