' Stand-in for the ERP's COM API (the ERP program is a host that cannot be had here): the login and session, the
' document, warehouse, contractor, item and definition objects the program uses, and ADODB's Recordset.
' Objects are made by ProgId through the session; documents are written to tables of the stand-in database.
Imports System.Runtime.InteropServices
Imports Npgsql
Imports JK_Bibliotekax_4

Public Class Logowanie_OPT
    Private ReadOnly Polaczenie As String

    Public Sub New(ByVal Polaczenie_Bazy As String)
        Using Test As New NpgsqlConnection(Polaczenie_Bazy)
            Test.Open()
        End Using
        Polaczenie = Polaczenie_Bazy
    End Sub

    Public Function CreateSession() As Sesja_OPT
        Return New Sesja_OPT(Polaczenie)
    End Function
End Class

Public Class Sesja_OPT
    Public ReadOnly Connection As NpgsqlConnection
    Friend ReadOnly Dokumenty As New List(Of CDNHlmn.DokumentHaMag)

    Friend Sub New(ByVal Polaczenie As String)
        Connection = New NpgsqlConnection(Polaczenie)
        Connection.Open()
    End Sub

    ''' <summary>The stand-in class whose ProgId fits.</summary>
    Public Function CreateObject(ByVal ProgId As String) As Object
        For Each Typ As Type In GetType(Sesja_OPT).Assembly.GetTypes()
            Dim Atrybut = CType(Attribute.GetCustomAttribute(Typ, GetType(ProgIdAttribute)), ProgIdAttribute)
            If Atrybut IsNot Nothing AndAlso Atrybut.Value = ProgId Then
                Dim Obiekt As Object = Activator.CreateInstance(Typ)
                If TypeOf Obiekt Is Kolekcja_OPT Then CType(Obiekt, Kolekcja_OPT).Sesja = Me
                Return Obiekt
            End If
        Next
        Throw New COMException("Nie można utworzyć obiektu " & ProgId)
    End Function

    ''' <summary>Writes what is new or changed.</summary>
    Public Sub save()
        For Each Dokument As CDNHlmn.DokumentHaMag In Dokumenty
            Dokument.Zapisz(Connection)
        Next
    End Sub
End Class

''' <summary>A collection of the ERP: Item(filter) reads the one row that the filter selects, and fails when there is none.</summary>
Public MustInherit Class Kolekcja_OPT
    Friend Sesja As Sesja_OPT
    Protected MustOverride ReadOnly Property Tabela As String

    Public Function Item(ByVal Filtr As String) As Object
        Dim DT As DataTable = Wykonaj_Select("SELECT * FROM " & Tabela & " WHERE " & Filtr, Sesja.Connection)
        If DT.Rows.Count = 0 Then Throw New COMException("Nie znaleziono obiektu: " & Tabela & " (" & Filtr & ")")
        Return If(TypeOf Me Is CDNHlmn.Magazyny, New CDNHlmn.MagazynClass(DT.Rows(0)), New Obiekt_OPT(DT.Rows(0)))
    End Function
End Class

''' <summary>A row of the ERP read through a collection: a definition, contractor, warehouse or item.</summary>
Public Class Obiekt_OPT
    Implements CDNHeal.IPodmiot
    Public ReadOnly Wiersz As DataRow

    Friend Sub New(ByVal Wiersz_Tabeli As DataRow)
        Wiersz = Wiersz_Tabeli
    End Sub

    Public ReadOnly Property ID As Integer Implements CDNHeal.IPodmiot.ID
        Get
            Return Wiersz(0)
        End Get
    End Property
End Class

Namespace Global.CDNHeal
    Public Interface IPodmiot
        ReadOnly Property ID As Integer
    End Interface

    <ProgId("CDN.Kontrahenci")>
    Public Class Kontrahenci
        Inherits Kolekcja_OPT
        Protected Overrides ReadOnly Property Tabela As String = "CDN.Kontrahenci"
    End Class

    <ProgId("CDN.DefinicjeDokumentow")>
    Public Class DefinicjeDokumentow
        Inherits Kolekcja_OPT
        Protected Overrides ReadOnly Property Tabela As String = "CDN.DokDefinicje"
    End Class

    <ProgId("CDN.Towary")>
    Public Class Towary
        Inherits Kolekcja_OPT
        Protected Overrides ReadOnly Property Tabela As String = "CDN.Towary"
    End Class
End Namespace

Namespace Global.OP_KASBOLib
    ''' <summary>The document's numbering: its definition gives the document its symbol.</summary>
    Public Class Numerator
        Public DefinicjaDokumentu As Object
    End Class
End Namespace

Namespace Global.CDNHlmn
    Public Class MagazynClass
        Inherits Obiekt_OPT
        Friend Sub New(ByVal Wiersz_Tabeli As DataRow)
            MyBase.New(Wiersz_Tabeli)
        End Sub
    End Class

    <ProgId("CDN.Magazyny")>
    Public Class Magazyny
        Inherits Kolekcja_OPT
        Protected Overrides ReadOnly Property Tabela As String = "CDN.Magazyny"
    End Class

    <ProgId("CDN.DokumentyHaMag")>
    Public Class DokumentyHaMag
        Inherits Kolekcja_OPT
        Protected Overrides ReadOnly Property Tabela As String = "CDN.TraNag"
        Public Function AddNew() As DokumentHaMag
            AddNew = New DokumentHaMag
            Sesja.Dokumenty.Add(AddNew)
        End Function
    End Class

    <ProgId("CDN.SerwisHaMag")>
    Public Class SerwisHaMag
    End Class

    Public Class ElementHaMagClass
        Public Towar As Object
        Public JM As String
        Public IloscJM As Double
        Public CenaT As Double
        Public TowarOpis As String

        Public ReadOnly Property TowarKod As String
            Get
                Return Towar.Wiersz("Twr_Kod")
            End Get
        End Property

        Public ReadOnly Property Ilosc As Double
            Get
                Return IloscJM
            End Get
        End Property
    End Class

    Public Class ElementyHaMag
        Inherits List(Of ElementHaMagClass)
        Public Function AddNew() As ElementHaMagClass
            AddNew = New ElementHaMagClass
            Add(AddNew)
        End Function
    End Class

    Public Class DokumentHaMag
        Public DataDok As Date
        Public DataWys As Date
        Public Rodzaj As Integer
        Public TypDokumentu As Integer
        Public ReadOnly Numerator As New OP_KASBOLib.Numerator
        Public Podmiot As CDNHeal.IPodmiot
        Public MagazynZrodlowyID As Integer
        Public Bufor As Integer = 1
        Public Uwagi As String = ""
        Public ReadOnly Elementy As New ElementyHaMag
        Public ID As Integer
        Public NumerPelny As String = ""
        Private ReadOnly Relacje As New List(Of Integer)

        ''' <summary>Relates the document to the documents whose ID the recordset holds; stored on the next save.</summary>
        Public Sub DodajRelacje(ByVal Dokumenty As ADODB.Recordset, ByVal _Opcja1 As Integer, ByVal _Typ As Integer, ByVal _Opcja2 As Integer, ByVal _DokumentID As Integer)
            For Each Wiersz As DataRow In Dokumenty.Tabela.Rows
                Relacje.Add(Wiersz("ID"))
            Next
        End Sub

        Friend Sub Zapisz(ByVal Polaczenie As NpgsqlConnection)
            If ID = 0 Then
                Dim Symbol As String = Numerator.DefinicjaDokumentu.Wiersz("DDf_Symbol")
                Dim Numer As Integer = Wartosc(Polaczenie, "SELECT count(*) + 1 FROM CDN.TraNag WHERE TrN_Symbol = @s AND extract(year FROM TrN_DataDok) = @r", "@s", Symbol, "@r", DataDok.Year)
                NumerPelny = Symbol & "/" & Numer & "/" & DataDok.Year
                ID = Wartosc(Polaczenie, "INSERT INTO CDN.TraNag (TrN_TypDokumentu, TrN_Rodzaj, TrN_Symbol, TrN_NumerPelny, TrN_DataDok, TrN_DataWys, TrN_MagZrdId, TrN_PodID, TrN_Bufor, TrN_Uwagi) " &
                             "VALUES (@t, @r, @s, @n, @dd, @dw, @m, @p, @b, @u) RETURNING TrN_TrNID", "@t", TypDokumentu, "@r", Rodzaj, "@s", Symbol, "@n", NumerPelny,
                             "@dd", DataDok, "@dw", DataWys, "@m", MagazynZrodlowyID, "@p", Podmiot.ID, "@b", Bufor, "@u", Uwagi)
                For Each Element As ElementHaMagClass In Elementy
                    Wartosc(Polaczenie, "INSERT INTO CDN.TraElem (TrE_TrNId, TrE_TwrId, TrE_JM, TrE_Ilosc, TrE_Cena, TrE_Opis) VALUES (@n, @t, @j, @i, @c, @o)",
                            "@n", ID, "@t", Element.Towar.ID, "@j", Element.JM, "@i", Element.IloscJM, "@c", Element.CenaT, "@o", Element.TowarOpis)
                Next
            Else
                Wartosc(Polaczenie, "UPDATE CDN.TraNag SET TrN_Bufor = @b, TrN_Uwagi = @u WHERE TrN_TrNID = @n", "@b", Bufor, "@u", Uwagi, "@n", ID)
            End If
            For Each Powiazany As Integer In Relacje
                Wartosc(Polaczenie, "INSERT INTO CDN.TraNagRelacje (TrR_TrNId, TrR_RelTrNId) VALUES (@n, @r)", "@n", ID, "@r", Powiazany)
            Next
            Relacje.Clear()
        End Sub

        Private Shared Function Wartosc(ByVal Polaczenie As NpgsqlConnection, ByVal Zapytanie As String, ByVal ParamArray Parametry() As Object) As Object
            Using Polecenie As New NpgsqlCommand(Zapytanie, Polaczenie)
                For i As Integer = 0 To Parametry.Length - 1 Step 2
                    Polecenie.Parameters.AddWithValue(Parametry(i), If(Parametry(i + 1), DBNull.Value))
                Next
                Return Polecenie.ExecuteScalar()
            End Using
        End Function
    End Class
End Namespace

Namespace Global.ADODB
    Public Enum CursorTypeEnum
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockOptimistic = 3
    End Enum

    <ProgId("ADODB.Recordset")>
    Public Class Recordset
        Friend Tabela As DataTable

        ''' <summary>Runs the query on the session's connection.</summary>
        Public Sub Open(ByVal Zapytanie As String, ByVal Polaczenie As Object, ByVal _Kursor As CursorTypeEnum, ByVal _Blokada As LockTypeEnum, ByVal _Opcje As Integer)
            ' The cursor type, lock type and options arguments are ignored: the query is read at
            ' once into a DataTable. In ADO, Open uses them to choose how the recordset's cursor
            ' moves and whether rows can be edited through it.
            Tabela = Wykonaj_Select(Zapytanie, Polaczenie)
        End Sub

        ''' <summary>Releases the rows read.</summary>
        Public Sub Close()
            ' Closing only drops the rows, so a second Close passes silently. ADO raises an error
            ' when Close is called on a recordset that is already closed.
            Tabela = Nothing
        End Sub
    End Class
End Namespace
