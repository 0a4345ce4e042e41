Imports JK_Bibliotekax_4.Module_JK_Tabele
Imports JK_Normy_Spektrometr

''' <summary>The rules that the comparison and the imports rest on.</summary>
Public Class Reguly_Test

    ''' <summary>Compares the standard's range texts with the measured values, as the user selects them.</summary>
    Private Shared Function Porownaj(ByVal Zakresy() As String, ByVal Wartosci() As String, Optional ByVal Teksty As List(Of String) = Nothing) As Color()
        ' Only as many element names are taken as there are range texts, so a one-range call
        ' compares Zn alone, and Wartosci must be at least as long as Zakresy.
        Dim Pierwiastki() As String = {"Zn", "Pb", "Sn", "P", "Mn"}.Take(Zakresy.Length).ToArray
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            ' SelectMany interleaves each element with its text, e.g. {"Zn", "- do 0.3", "Pb", "-
            ' do 0.3", ...}.
            Wstaw("Norma", "N.csv", "2026-12-01 08:00:00", Pierwiastki.SelectMany(Function(p, i) {p, Zakresy(i)}).ToArray)
            Wstaw("Badanie", "B.csv", "2026-12-01 09:00:00", Pierwiastki.SelectMany(Function(p, i) {p, Wartosci(i)}).ToArray)
            F.Button_Odswiez.PerformClick()
            ' The replies are set up before the rows are selected, so a message raised by that
            ' selection can be answered and its text collected in Teksty.
            If Teksty IsNot Nothing Then Odpowiedz_Komunikat("Button_1", Teksty)
            F.DGV_Normy.Rows(0).Selected = True
            F.DGV_Badania.Rows(0).Selected = True
            ' Colours come back in the order of Pierwiastki, one ForeColor per element column of
            ' DGV_Wynik.
            Return Pierwiastki.Select(Function(p) F.DGV_Wynik.Columns("DGV_Wynik_" & p).DefaultCellStyle.ForeColor).ToArray
        End Using
    End Function

    ''' <summary>
    ''' 0 lies within 0–0.3 (Black) and 0.31 exceeds 0.3; 2.6 and 0.5 exceed an upper bound of 0
    ''' (Red); an empty value stays Black.
    ''' </summary>
    <Fact>
    Public Sub Zakres_bez_dolnej_granicy_bez_gornej_i_bez_do()
        ' No lower limit reads as 0; no upper limit and a text without "do" leave the bound at 0.
        Assert.Equal({Color.Black, Color.Red, Color.Red, Color.Red, Color.Black},
                     Porownaj({"- do 0.3", "- do 0.3", "2.5 do  ", "0.5", "0.5"}, {"0", "0.31", "2.6", "0.5", ""}))
    End Sub

    <Fact>
    Public Sub Import_badania_zaokragla_najpierw_do_trzech_miejsc_potem_do_dwoch()
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            ' Decimal comma and decimal point are mixed on purpose.
            Wybierz_Plik(Plik_Badania("Zaokraglenia.csv", "Zn", "0,0049", "Pb", "0.0044", "Sn", "1,2"))
            F.Button_WczytajB.PerformClick()
            Dim Wiersz As DataRow = Tabela_Select("*", "dbo.JK_Normy", "", "", False, 0).Rows(0)
            ' 0.0049 becomes 0.005 and then 0.01, although rounding it straight to two places
            ' would give 0, while 0.0044 becomes 0.004 and then 0.
            Assert.Equal({"0.01", "0", "1.2"}, {Wiersz("JK_Normy_Zn"), Wiersz("JK_Normy_Pb"), Wiersz("JK_Normy_Sn")})
        End Using
    End Sub

    <Fact>
    Public Sub Wartosc_badania_ktora_nie_jest_liczba_daje_komunikat_bledu()
        Dim Teksty As New List(Of String)
        Porownaj({"0.1 do 0.3"}, {"n/a"}, Teksty)
        ' Single also requires that exactly one message was shown.
        Assert.Contains("Błąd odczytu danych!", Teksty.Single)
    End Sub

End Class
