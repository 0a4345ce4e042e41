Imports JK_Bibliotekax_4
Imports JK_Bibliotekax_4.Module_JK_Tabele
Imports JK_Normy_Spektrometr

''' <summary>The jobs of the main window, driven as a user does.</summary>
Public Class Form1_Test

    ''' <summary>
    ''' Reads every row of JK_Normy, ordered by id so rows come back in the order Wstaw wrote them.
    ''' It goes through the module's shared connection, where the test's database file is attached
    ''' as dbo, while Wstaw writes through its own connection to the same file.
    ''' </summary>
    Private Shared Function Normy() As DataTable
        Return Tabela_Select("*", "dbo.JK_Normy", "", "JK_Normy_ID", False, 0)
    End Function

    <Fact>
    Public Sub Listy_pokazuja_niezarchiwizowane_od_najnowszych_a_Odswiez_czysci_wynik()
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            ' Wstaw writes straight into the database file, so the grids see these rows only after
            ' the refresh below. The third row has JK_Normy_Archiv set to 1 and is expected to
            ' stay out of the standards list.
            Wstaw("Norma", "N_stara.csv", "2026-01-01 08:00:00")
            Wstaw("Norma", "N_nowa.csv", "2026-02-01 08:00:00")
            Wstaw("Norma", "N_archiwum.csv", "2026-03-01 08:00:00", "Archiv", "1")
            Wstaw("Badanie", "B.csv", "2026-01-05 08:00:00")
            ' A results row of each type with the same file name and time forms one saved pair,
            ' and the results list is expected to show it once.
            Wstaw("Wynik Norma", "W.csv", "2026-01-06 08:00:00")
            Wstaw("Wynik Badania", "W.csv", "2026-01-06 08:00:00")
            F.Button_Odswiez.PerformClick()
            ' Only the two unarchived standards are listed, newer first, though they were inserted
            ' oldest first.
            Assert.Equal({"N_nowa.csv", "N_stara.csv"}, Komorki(F.DGV_Normy, "DGV_Normy_Plik"))
            Assert.Equal({"B.csv"}, Komorki(F.DGV_Badania, "DGV_Badania_Plik"))
            Assert.Equal({"W.csv"}, Komorki(F.DGV_AWyniki, "DGV_AWyniki_Plik"))

            ' Selecting one standard and one test is enough to fill the comparison grid with two
            ' rows: the standard's and the test's.
            F.DGV_Normy.Rows(0).Selected = True
            F.DGV_Badania.Rows(0).Selected = True
            Assert.Equal(2, F.DGV_Wynik.Rows.Count)
            F.Button_Odswiez.PerformClick()
            Assert.Null(F.DGV_Wynik.DataSource)
        End Using
    End Sub

    ''' <summary>Two rows of each type, the older from 2025-03-04, the newer from 2026-05-06.</summary>
    Private Shared Sub Stary_i_nowy_kazdego_typu()
        ' Each older and each newer results pair shares a file name and time stamp, so every list
        ' ends with one stary.csv and one nowy.csv entry.
        For Each Typ As String In {"Norma", "Badanie", "Wynik Norma", "Wynik Badania"}
            Wstaw(Typ, "stary.csv", "2025-03-04 10:00:00")
            Wstaw(Typ, "nowy.csv", "2026-05-06 10:00:00")
        Next
    End Sub

    <Fact>
    Public Sub Filtr_kazdej_listy_po_dacie_lub_nazwie_i_kasowanie_filtra()
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            Stary_i_nowy_kazdego_typu()
            ' Each entry holds the letter that ends the names of that list's filter box and
            ' buttons, the grid, and its file-name column.
            For Each Lista In {("N", F.DGV_Normy, "DGV_Normy_Plik"), ("B", F.DGV_Badania, "DGV_Badania_Plik"), ("W", F.DGV_AWyniki, "DGV_AWyniki_Plik")}
                Dim Pole = Kontrolka(F, "TextBox_Filtruj_" & Lista.Item1)
                ' This text is a prefix of the older rows' time stamp only, so filtering by date
                ' is expected to keep stary.csv alone.
                Pole.Text = "2025-03"
                CType(Kontrolka(F, "Button_Filtruj_" & Lista.Item1), Button).PerformClick()
                Assert.Equal({"stary.csv"}, Komorki(Lista.Item2, Lista.Item3))
                Pole.Text = "nowy"
                CType(Kontrolka(F, "Button_Filtruj_" & Lista.Item1), Button).PerformClick()
                Assert.Equal({"nowy.csv"}, Komorki(Lista.Item2, Lista.Item3))
                CType(Kontrolka(F, "Button_FiltrujKasuj_" & Lista.Item1), Button).PerformClick()
                Assert.Equal("", Pole.Text)
                Assert.Equal({"nowy.csv", "stary.csv"}, Komorki(Lista.Item2, Lista.Item3))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Import_normy_zapisuje_zakresy_zastepuje_plik_o_tej_nazwie_a_anulowanie_nic_nie_wczytuje()
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            ' Elements come as name, lower, upper: Pb 2,5 to 3,5, Sn with no lower limit up to
            ' 0,3, and so on. Decimal commas and dots are mixed, so both must be read.
            Wybierz_Plik(Plik_Normy("CW614N.csv", "Pb", "2,5", "3,5", "Sn", "", "0,3", "Fe", "", "0.35", "Cu", "57", "59"))
            F.Button_WczytajN.PerformClick()
            ' The second file has the same name but only Pb and Cu, so it replaces the first
            ' standard instead of adding a row.
            Wybierz_Plik(Plik_Normy("CW614N.csv", "Pb", "1,6", "2,2", "Cu", "58", "60"))
            F.Button_WczytajN.PerformClick()
            Wybierz_Plik(Nothing)
            F.Button_WczytajN.PerformClick()

            ' Single proves one row is left. Pb 1,6 and 2,2 become "1.6 do 2.2", Sn from the first
            ' file is gone, and the operator is the one signed in.
            Dim Wiersz As DataRow = Normy.Rows.Cast(Of DataRow).Single
            Assert.Equal({"Norma", "CW614N.csv", "1.6 do 2.2", "58 do 60", "", "Administrator"},
                         {Wiersz("JK_Normy_Typ"), Wiersz("JK_Normy_NazwaPliku"), Wiersz("JK_Normy_Pb"), Wiersz("JK_Normy_Cu"), Wiersz("JK_Normy_Sn"), Wiersz("JK_Normy_Operator")})
            Assert.Equal({"CW614N.csv"}, Komorki(F.DGV_Normy, "DGV_Normy_Plik"))
        End Using
    End Sub

    <Fact>
    Public Sub Import_badania_dodaje_wiersz_za_kazdym_razem_a_pusta_wartosc_zapisuje_jako_kreske()
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            ' Each value goes in the second of the element's two columns. Fe is empty and Sn is
            ' absent.
            Dim Plik As String = Plik_Badania("Wytop 12.csv", "Cu", "58,412", "Pb", "3.1", "Fe", "", "Zn", "38,35")
            Wybierz_Plik(Plik)
            F.Button_WczytajB.PerformClick()
            Wybierz_Plik(Plik)
            F.Button_WczytajB.PerformClick()

            Assert.Equal(2, Normy.Rows.Count)
            For Each Wiersz As DataRow In Normy.Rows
                ' 58,412 becomes 58.41, 3.1 keeps its one decimal, the empty Fe is stored as "-",
                ' and the missing Sn stays empty. Unlike a standard, each import added its own
                ' row.
                Assert.Equal({"Badanie", "Wytop 12.csv", "58.41", "3.1", "-", "38.35", ""},
                             {Wiersz("JK_Normy_Typ"), Wiersz("JK_Normy_NazwaPliku"), Wiersz("JK_Normy_Cu"), Wiersz("JK_Normy_Pb"), Wiersz("JK_Normy_Fe"), Wiersz("JK_Normy_Zn"), Wiersz("JK_Normy_Sn")})
            Next
            Assert.Equal({"Wytop 12.csv", "Wytop 12.csv"}, Komorki(F.DGV_Badania, "DGV_Badania_Plik"))
        End Using
    End Sub

    ''' <summary>A standard and a test as the imports write them, the test's empty Fe as "-", both selected for the comparison.</summary>
    Private Shared Sub Norma_i_badanie(ByVal F As Form1)
        Wstaw("Norma", "CW614N.csv", "2026-12-01 08:00:00", "Pb", "2.5 do 3.5", "Sn", "- do 0.3", "Cu", "57 do 59", "Zn", "35 do 40")
        Wstaw("Badanie", "Wytop 12.csv", "2026-12-02 09:00:00", "Pb", "3.5", "Sn", "0.31", "Fe", "-", "Cu", "58.2", "Zn", "37.99")
        F.Button_Odswiez.PerformClick()
        F.DGV_Normy.Rows(0).Selected = True
        F.DGV_Badania.Rows(0).Selected = True
    End Sub

    <Fact>
    Public Sub Porownanie_koloruje_pierwiastki_spoza_zakresu_i_liczy_sume()
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            Norma_i_badanie(F)

            Assert.Equal({"Norma", "Badanie"}, Komorki(F.DGV_Wynik, "DGV_Wynik_Typ"))
            ' Pb 3.5 sits on its upper limit and stays black, so a limit counts as inside. Sn 0.31
            ' is over 0.3 and turns red. Fe "-" has no range.
            Assert.Equal({Color.Black, Color.Red, Color.Black, Color.Black, Color.Black},
                         {"Pb", "Sn", "Fe", "Cu", "Zn"}.Select(Function(p) F.DGV_Wynik.Columns("DGV_Wynik_" & p).DefaultCellStyle.ForeColor))
            ' The sum skips "-": 3.5 + 0.31 + 58.2 + 37.99 = 100.00, shown with two decimals.
            Assert.Equal("100.00", F.DGV_Wynik.Rows(1).Cells("DGV_Wynik_Suma").Value)
        End Using
    End Sub

    <Fact>
    Public Sub Korekta_wartosci_zmienia_kolor_i_sume_a_Nie_przy_odswiezeniu_ja_porzuca()
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            Norma_i_badanie(F)

            ' Each answer is set up before its double-click, because the number window is modal
            ' and the click returns only once the timer's answer closes it. Proponowane collects
            ' the value each window offered.
            Dim Proponowane As New List(Of Decimal)
            Wprowadz_Liczbe(0D, Proponowane)
            Kliknij(F.DGV_Wynik, "DGV_Wynik_Fe", 1, True)
            Wprowadz_Liczbe(0.3D, Proponowane)
            Kliknij(F.DGV_Wynik, "DGV_Wynik_Sn", 1, True)
            Wprowadz_Liczbe(58.5D, Proponowane)
            Kliknij(F.DGV_Wynik, "DGV_Wynik_Cu", 1, True)
            ' Fe "-" offers 0 and Sn offers its 0.31. Cu offers 58.21, which is 100 less the
            ' others after the first two edits: 3.5 + 0.3 + 0 + 37.99 = 41.79.
            Assert.Equal({0D, 0.31D, 58.21D}, Proponowane)
            Assert.Equal({"0.30", "58.50"}, {F.DGV_Wynik.Rows(1).Cells("DGV_Wynik_Sn").Value, F.DGV_Wynik.Rows(1).Cells("DGV_Wynik_Cu").Value})
            Assert.Equal(Color.Black, F.DGV_Wynik.Columns("DGV_Wynik_Sn").DefaultCellStyle.ForeColor)
            ' Sn 0.30 is now in range and black, and the sum is 3.5 + 0.3 + 0 + 58.5 + 37.99 =
            ' 100.29.
            Assert.Equal("100.29", F.DGV_Wynik.Rows(1).Cells("DGV_Wynik_Suma").Value)

            Dim Teksty As New List(Of String)
            ' Button_2 answers Cancel. The refresh asks whether to save the new result and, on
            ' that answer, restores the imported 0.31 with its red colour.
            Odpowiedz_Komunikat("Button_2", Teksty)
            F.Button_Odswiez2.PerformClick()
            Assert.Contains("czy zapisać nowy wynik?", Teksty.Single)
            Assert.Equal("0.31", F.DGV_Wynik.Rows(1).Cells("DGV_Wynik_Sn").Value)
            Assert.Equal(Color.Red, F.DGV_Wynik.Columns("DGV_Wynik_Sn").DefaultCellStyle.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub Zapisz_w_wersji_demo_tylko_mowi_ze_nie_zapisuje()
        Dim Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "wyniki_" & Guid.NewGuid.ToString("N"))).FullName
        JK_Rejestry.Rejestr_Zapisz("Ścieżka do plików wyników", Folder)
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            Norma_i_badanie(F)

            Dim Teksty As New List(Of String)
            Odpowiedz_Komunikat("Button_1", Teksty)
            F.Button_Zapisz_W.PerformClick()
            ' _Czy_Wersja_Demo starts True and nothing here changes it, so saving only shows this
            ' message. JK_Normy keeps its two rows and the configured folder stays empty.
            Assert.Contains("Wersja demo NIE zapisuje danych!", Teksty.Single)
            Assert.Equal(2, Normy.Rows.Count)
            Assert.Empty(IO.Directory.GetFiles(Folder))
        End Using
    End Sub

    <Fact>
    Public Sub Zapisany_wynik_pokazuje_pare_bez_edycji_z_nazwa_normy_w_tytule()
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            Wstaw("Wynik Norma", "Wytop 12 [2026-12-02_10-00-00].csv", "2026-12-02 10:00:00", "NazwaPlikuZrod", "CW614N", "Pb", "2.5 do 3.5")
            Wstaw("Wynik Badania", "Wytop 12 [2026-12-02_10-00-00].csv", "2026-12-02 10:00:00", "NazwaPlikuZrod", "CW614N", "Pb", "3.6", "Cu", "96.4")
            F.Button_Odswiez.PerformClick()
            F.DGV_AWyniki.Rows(0).Selected = True

            Assert.Equal({"Wynik Norma", "Wynik Badania"}, Komorki(F.DGV_Wynik, "DGV_Wynik_Typ"))
            ' Pb 3.6 is over the stored upper limit 3.5, so it is red. The sum is 3.6 + 96.4 =
            ' 100.00, and the grid is disabled, so a saved result can't be edited.
            Assert.Equal(Color.Red, F.DGV_Wynik.Columns("DGV_Wynik_Pb").DefaultCellStyle.ForeColor)
            Assert.Equal("100.00", F.DGV_Wynik.Rows(1).Cells("DGV_Wynik_Suma").Value)
            Assert.False(F.DGV_Wynik.Enabled)
            Assert.Equal("Porównanie normy [CW614N] z badaniem", Kontrolka(F, "GroupBox_Wynik").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Archiwizacja_ukrywa_zaznaczone_wiersze_kazdej_listy()
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            Stary_i_nowy_kazdego_typu()
            F.Button_Odswiez.PerformClick()
            For Each Lista In {(F.DGV_Normy, "DGV_Normy", F.Button_ArchivN), (F.DGV_Badania, "DGV_Badania", F.Button_ArchivB), (F.DGV_AWyniki, "DGV_AWyniki", F.Button_ArchivAWynik)}
                ' A single click on the tick cell of row 1, the older stary.csv, ticks it.
                Kliknij(Lista.Item1, Lista.Item2 & "_Check", 1)
                Assert.Equal(True, Lista.Item1.Rows(1).Cells(Lista.Item2 & "_Check").Value)
                Lista.Item1.Rows(0).Selected = True
                ' Button_2 answers Cancel, so nothing is archived.
                Odpowiedz_Komunikat("Button_2")
                Lista.Item3.PerformClick()
                Assert.Equal({"nowy.csv", "stary.csv"}, Komorki(Lista.Item1, Lista.Item2 & "_Plik"))

                Kliknij(Lista.Item1, Lista.Item2 & "_Check", 1)
                Lista.Item1.Rows(0).Selected = True
                ' Confirmed with Button_1, the ticked row 1 is archived rather than the selected
                ' row 0, leaving only nowy.csv.
                Odpowiedz_Komunikat("Button_1")
                Lista.Item3.PerformClick()
                Assert.Equal({"nowy.csv"}, Komorki(Lista.Item1, Lista.Item2 & "_Plik"))
            Next
        End Using
    End Sub

End Class
