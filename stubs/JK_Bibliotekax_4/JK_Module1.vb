' Stand-in for the maker's library JK_Bibliotekax_4 (not to be had): the program's parameters, the connection to
' the company database, the login to the ERP (stand-in in ERP_COM.vb) and the status window.
Imports Npgsql

Public Module JK_Module1

    ''' <summary>The program's parameters: each a String() {name, default}.</summary>
    Public DGV_Par_Dodatkowe As New ArrayList
    Public _Wspolpraca_Z_Optima As Boolean = False
    Public _Sprawdzac_Wersje As Boolean = False

    Public JK_OPT_Login As Logowanie_OPT
    Public JK_OPT_Sesja As Sesja_OPT

    ''' <summary>The setting JK_BAZA (a connection string), else the stand-in database on this machine.</summary>
    Public ReadOnly Property Polaczenie_Bazy As String
        Get
            Return If(Environment.GetEnvironmentVariable("JK_BAZA"), "Host=localhost;Port=5432;Database=jk_opt;Username=jk_opt;Password=jk_opt")
        End Get
    End Property

    ''' <summary>Opens the company database: Forma.Tag True, or, having said why, False.</summary>
    Public Sub Ustal_Connection(ByVal Forma As Form, Optional ByVal Komunikat As Boolean = True)
        Try
            Using Polaczenie As New NpgsqlConnection(Polaczenie_Bazy)
                Polaczenie.Open()
            End Using
            Forma.Tag = True
        Catch ex As Exception
            If Komunikat Then JK_Komunikat(_Tlo.Blad, _Ikona.Blad, "", "Brak połączenia z bazą danych firmy:||" & ex.Message, "", _Button_Ikona.Brak, "", _Button_Ikona.OK)
            Forma.Tag = False
        End Try
    End Sub

    ''' <summary>Logs in to the ERP; False when the database cannot be reached.</summary>
    Public Function JK_CDN_LogowanieAutomatyczne(ByVal Moduly As String, ByVal _Opcja As Object) As Boolean
        Try
            JK_OPT_Login = New Logowanie_OPT(Polaczenie_Bazy)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub Wylogowanie()
        If JK_OPT_Sesja IsNot Nothing Then JK_OPT_Sesja.Connection.Dispose()
        JK_OPT_Sesja = Nothing
        JK_OPT_Login = Nothing
    End Sub

    Private Status As Form_Status

    ''' <summary>Shows the status window and adds the line; a line that begins with "#C" is an error line (red).</summary>
    Public Sub Form_Status_Dodaj_Opis(ByVal Opis As String)
        If Status Is Nothing OrElse Status.IsDisposed Then Status = New Form_Status
        Status.Show()
        Dim Blad As Boolean = Opis.StartsWith("#C")
        Status.Lista.Items.Add(If(Blad, Opis.Substring(2), Opis)).ForeColor = If(Blad, Color.Red, Color.Black)
        Status.Refresh()
    End Sub

End Module

Public Class Form_Status
    Inherits Form
    Public ReadOnly Lista As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .HeaderStyle = ColumnHeaderStyle.None}

    Public Sub New()
        Text = "Status"
        Size = New Size(600, 300)
        Lista.Columns.Add("Opis", 570)
        Controls.Add(Lista)
    End Sub
End Class
