' Stand-in for the maker's library JK_Bibliotekax_4 (not to be had): the licence.
' No licence can be had here, so the check always refuses and the program runs as the demo; nothing switches that off.
Public Module Module_JK_Licencja

    Public ReadOnly Property _Czy_Wersja_Demo As Boolean
        Get
            Return Not Licencja_Potwierdzona()
        End Get
    End Property

    Public ReadOnly Property _Licencja_Wersja As String
        Get
            Return "DEMO"
        End Get
    End Property

    Private Function Licencja_Potwierdzona() As Boolean
        Return False
    End Function

End Module
