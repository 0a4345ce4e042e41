' Stand-in for the maker's library JK_Bibliotekax_4, which can't be had (see README.md):
' the looks that a message window can take.
Public Module JK_Funkcje_Graficzne

    Public Enum _Tlo
        Czerwone
        Niebieskie
    End Enum

    Public Enum _Ikona
        Blad
        Informacja
        Pytanie
    End Enum

    Public Enum _Button_Ikona
        Zatwierdz_2
    End Enum

End Module
