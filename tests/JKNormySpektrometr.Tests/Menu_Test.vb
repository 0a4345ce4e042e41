Imports JK_Bibliotekax_4
Imports JK_Normy_Spektrometr

''' <summary>The screens behind the menus of the main window.</summary>
Public Class Menu_Test

    <Fact>
    Public Sub Konfiguracja_zapisuje_folder_norm_i_wczytaj_norme_otwiera_go()
        Dim Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "normy_" & Guid.NewGuid.ToString("N"))).FullName
        ' One line in the standard's layout: three descriptive fields, then Zn with lower limit 1
        ' and upper limit 2, each followed by a field that is not read.
        IO.File.WriteAllText(IO.Path.Combine(Folder, "N1.csv"), "N1;opis;opis;Zn;1;x;2;x")
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            ' This is set up before the menu click, since the configuration window is modal and
            ' the click returns only after the timer's answer presses OK.
            Odpowiedz(Function(o) TypeOf o Is JK_Form_Konfiguracja,
                      Sub(o)
                          Dim Okno = CType(o, JK_Form_Konfiguracja)
                          Okno.DGV_Parametry.Rows.Cast(Of DataGridViewRow).First(Function(w) w.Cells("Nazwa").Value = "Ścieżka do plików norm").Cells("Wartosc").Value = Folder
                          Okno.Button_OK.PerformClick()
                      End Sub)
            F.TSMI_Konfiguracja.PerformClick()
            Assert.Equal(Folder, JK_Rejestry.Rejestr_Odczytaj("Ścieżka do plików norm", False))

            ' Only the bare file name is typed, so finding the file proves the dialog opens in the
            ' configured folder.
            Wybierz_Plik("N1.csv")
            F.Button_WczytajN.PerformClick()
            Assert.Equal("N1.csv", F.DGV_Normy.Rows(0).Cells("DGV_Normy_Plik").Value)
        End Using
    End Sub

    <Fact>
    Public Sub Operatorzy_dodaje_operatora_bez_praw()
        Dim Naglowek As String = ""
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            Odpowiedz(Function(o) TypeOf o Is JK_Form_Operatorzy,
                      Sub(o)
                          Dim Okno = CType(o, JK_Form_Operatorzy)
                          ' The table has a column for each operator parameter. The row below
                          ' gives id, name, password and Nie for the first two parameters.
                          Naglowek = Okno.DGV_Operatorzy.Columns("JK_Operatorzy_Param2").HeaderText
                          CType(Okno.DGV_Operatorzy.DataSource, DataTable).Rows.Add(Nothing, "Jan", "jan1", "Nie", "Nie")
                          Okno.Button_Zapisz.PerformClick()
                      End Sub)
            F.TSMI_Operatorzy.PerformClick()
        End Using
        Assert.Equal("Czy może wczytywać nowe normy <Tak / Nie>", Naglowek)

        ' False keeps the same database file, so Jan, saved above, can sign in.
        Using F As Form1 = Nowy_Form1(False)
            Zaloguj(F, "Jan", "jan1")
            Assert.Equal("operator: Jan", F.TSL_Status.Text)
            ' With Nie in his rights, Jan sees no configuration or operator menus and can neither
            ' import nor archive standards.
            Assert.False(F.TSMI_Konfiguracja.Visible)
            Assert.False(F.TSMI_Operatorzy.Visible)
            Assert.False(F.Button_WczytajN.Enabled)
            Assert.False(F.Button_ArchivN.Visible)
            Assert.False(F.DGV_Normy.Columns("DGV_Normy_Check").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Zmiana_hasla_obowiazuje_przy_nastepnym_logowaniu()
        Using F As Form1 = Nowy_Form1()
            Zaloguj(F)
            Odpowiedz(Function(o) TypeOf o Is JK_Form_Zmiana_Hasla,
                      Sub(o)
                          CType(o, JK_Form_Zmiana_Hasla).TextBox_Haslo.Text = "tajne"
                          CType(o, JK_Form_Zmiana_Hasla).Button_OK.PerformClick()
                      End Sub)
            F.TSMI_ZmianaHasla.PerformClick()
        End Using

        Dim Teksty As New List(Of String)
        Using F As Form1 = Nowy_Form1(False)
            ' The message answer is set first. The first tile click, with the old empty password,
            ' raises a modal message inside the login window, and only after the timer closes it
            ' does the handler go on to type tajne and click again.
            Odpowiedz_Komunikat("Button_1", Teksty)
            Odpowiedz(Function(o) TypeOf o Is JK_Form_Logowanie_Kafelki,
                      Sub(o)
                          Dim Kafelek = CType(Kontrolka(o, "Kafelek_Administrator"), Button)
                          Kafelek.PerformClick()
                          CType(o, JK_Form_Logowanie_Kafelki).TextBox_Haslo.Text = "tajne"
                          Kafelek.PerformClick()
                      End Sub)
            F.Show()
            ' Single proves only the first attempt failed. The second attempt, with the new
            ' password, signs the Administrator in.
            Assert.Contains("Błędne hasło", Teksty.Single)
            Assert.Equal("operator: Administrator", F.TSL_Status.Text)
        End Using
    End Sub

End Class
