' Form1 compares chemical-composition standards (rows of type 'Norma') with measured test results
' ('Badanie'), all kept in the single table dbo.JK_Normy. The constructor registers settings and
' operator parameters, checks the SQL connection and makes sure the table has every column. Load
' then runs the login dialog and uses the operator's two parameters to show or enable features.
' Odswiez fills three grids from the table, each filtered by row type. Selecting a norm and a
' test, or a stored result, makes Wypelnij_Wynik query the matching rows into DGV_Wynik and colour
' each element column by whether the measured value lies inside the norm's range. The shared
' Zmieniono_cos flag makes every reload of the comparison offer to save pending edits first.
Imports JK_Bibliotekax_4.JK_Module1
Imports JK_Bibliotekax_4.Module_JK_Licencja
Imports JK_Bibliotekax_4.Module_JK_Foldery
Imports JK_Bibliotekax_4.Module_JK_Funkcje
Imports JK_Bibliotekax_4.JK_Funkcje_Graficzne
Imports JK_Bibliotekax_4.Module_Komunikat
Imports JK_Bibliotekax_4.Module_JK_Tabele

Partial Public Class Form1
    Public WithEvents Button_Filtruj_B As System.Windows.Forms.Button
    Public WithEvents Button_FiltrujKasuj_W As System.Windows.Forms.Button
    Public WithEvents Button_Filtruj_W As System.Windows.Forms.Button

    ''' <summary>
    ''' Unsaved-edit flag for the comparison grid. When it is true, Wypelnij_Wynik(True) and
    ''' Button_Odswiez2 ask whether to call Zapisz. The flag is cleared after the question whatever
    ''' the answer, so edits are dropped if the user declines.
    ''' </summary>
    Private Zmieniono_cos As Boolean = False
    Private _DataTable_N As New DataTable
    Private _DataTable_B As New DataTable
    Private _DataTable_W As New DataTable
    Private _load As Boolean = True

    Sub New()

        MyBase.New()

        InitializeComponent() 'The InitializeComponent() call is required for Windows Forms Designer support.

        'Dodaj nowe parametry
        JK_Bibliotekax_4.JK_Module1.MyApp_Par_Dodatkowe.AddNew("Ścieżka do plików norm", "D:\VS-projekty\JK_Normy_Spektrometr\Pliki\NORMY", "", Nothing)
        ' Each additional parameter gets a display name and a default folder. The import routines
        ' called from the load buttons read these folders.
        JK_Bibliotekax_4.JK_Module1.MyApp_Par_Dodatkowe.AddNew("Ścieżka do plików badań", "D:\VS-projekty\JK_Normy_Spektrometr\Pliki\WYTOPY", "", Nothing)
        JK_Bibliotekax_4.JK_Module1.MyApp_Par_Dodatkowe.AddNew("Ścieżka do plików wyników", "D:\VS-projekty\JK_Normy_Spektrometr\Pliki\Wyniki", "", Nothing)

        'Dodaj parametry
        Operatorzy_Parametry.Add("Czy operator jest administratorem <Tak / Nie>")  'Logowanie_ParamT_1
        ' The order of these Add calls matters. The trailing comments tie the first one to
        ' Logowanie_ParamT_1 (administrator) and the second to Logowanie_ParamT_2 (may load
        ' norms), and Form1_Load reads those two values.
        Operatorzy_Parametry.Add("Czy może wczytywać nowe normy <Tak / Nie>")  'Logowanie_ParamT_2

        'Ustawienie rodzaju bazydanych ( True - SubiektGT, False - MS SQL )
        _Wspolpraca_Z_Optima = False
        ' With both flags False, the program works against plain MS SQL rather than an accounting
        ' database, as the comment above says.
        _Wspolpraca_Z_Subiekt = False

        'Konfiguracja i sprawdzenie połączenia z SERWER SQL
        Ustal_Connection(Me, "KB;KP", True)
        ' Ustal_Connection reports its outcome through Me.Tag. If it is False, End stops the whole
        ' application before the table check runs.
        If Me.Tag = False Then End

        ' *** KONTROLA BAZY DANYCH ***
        'Sprawdzenie bazy danych i utworzenie nowych tabel, kolumn
        Dim Kontrola_Tabel As New Tabele_Baza_Tabela_Kolumny_Dodaj_Class("dbo", "JK_Normy", "JK_Normy_ID", "JK_Normy")
        ' The element columns (Zn through Cu) are nvarchar(50), not numbers. A norm stores a range
        ' as text such as "0.10do0.30", and a test stores a single value. Wypelnij_Wynik parses
        ' both at comparison time.
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Typ", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_NazwaPliku", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_NazwaPlikuZrod", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Data", "datetime", False, "getdate()")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_parentID", "int", True, "0")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Operator", "nvarchar(50)", True, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Zn", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Pb", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Sn", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_P", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Mn", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Fe", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Ni", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Si", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Mg", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Al", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_S", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Sb", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Cu", "nvarchar(50)", False, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Plik", "nvarchar(50)", True, "''")
        Kontrola_Tabel.Dodaj_Kolumne("JK_Normy_Archiv", "int", True, "0")
        ' The column definitions above are only collected. Nothing is applied to the database
        ' until Wykonaj runs.
        Kontrola_Tabel.Wykonaj()

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        _Czy_Wersja_Demo = _Czy_Wersja_Demo

        _load = False


        ' *** LOGOWANIE ***
        'Okienko logowania
        Dim Frm As New JK_Bibliotekax_4.JK_Form_Logowanie_Kafelki
        ' Any dialog result other than OK, for example closing the login window, terminates the
        ' application.
        If Frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then End

        'Przypisanie zalogowanego usera
        TSMI_Konfiguracja.Visible = (Logowanie_ParamT_1.Trim.ToUpper = "TAK")
        TSMI_Operatorzy.Visible = (Logowanie_ParamT_1.Trim.ToUpper = "TAK")

        Button_WczytajN.Enabled = (Logowanie_ParamT_2.Trim.ToUpper = "TAK")


        Button_ArchivN.Visible = (Logowanie_ParamT_2.Trim.ToUpper = "TAK")
        ' Archiving needs the check column, so it is shown only to operators allowed to load
        ' norms. ReadOnly is cleared so the boxes can be ticked. The same pattern repeats for the
        ' tests grid and the results grid.
        DGV_Normy.Columns("DGV_Normy_Check").Visible = (Logowanie_ParamT_2.Trim.ToUpper = "TAK")
        DGV_Normy.Columns("DGV_Normy_Check").ReadOnly = False

        Button_ArchivB.Visible = (Logowanie_ParamT_2.Trim.ToUpper = "TAK")
        DGV_Badania.Columns("DGV_Badania_Check").Visible = (Logowanie_ParamT_2.Trim.ToUpper = "TAK")
        DGV_Badania.Columns("DGV_Badania_Check").ReadOnly = False

        Button_ArchivAWynik.Visible = (Logowanie_ParamT_2.Trim.ToUpper = "TAK")
        DGV_AWyniki.Columns("DGV_AWyniki_Check").Visible = (Logowanie_ParamT_2.Trim.ToUpper = "TAK")
        DGV_AWyniki.Columns("DGV_AWyniki_Check").ReadOnly = False

        TSMI_ZmianaHasla.Visible = True

        TSL_Status.Text = "operator: " & Frm.Wybrany_Operator
        zalogowany_Oper = Frm.Wybrany_Operator

        ' An empty argument reloads all three grids and clears the comparison grid.
        Odswiez("") 'Wczytanie danych

        Application.DoEvents()

    End Sub

    Private Sub Button_Odswiez_Click(sender As Object, e As EventArgs) Handles Button_Odswiez.Click
        Odswiez("")
    End Sub

    ''' <summary>
    ''' _Co picks which grid to reload: "N" for norms, "B" for tests, "W" for stored results, or
    ''' blank for all three. Any other value reloads nothing but still clears DGV_Wynik. For every
    ''' grid, rows with JK_Normy_Archiv = 1 are left out (NULL counts as 0) and the newest rows come
    ''' first.
    ''' </summary>
    Private Sub Odswiez(ByVal _Co As String)
        'Odczytanie z bazy danych plików NORM
        If _Co.Trim = "" Or _Co.Trim = "N" Then
            Dim _Filtr As Boolean = (TextBox_Filtruj_N.Text.Trim <> "")
            ' A non-empty filter matches either part of the date written as yyyy-MM-dd or part of
            ' the file name. For example, "2023-05" finds every row from that month. Single quotes
            ' are doubled so the text stays inside the SQL literal.
            Dim _Filtr_Text As String = IIf(_Filtr, " ( format(JK_Normy_Data , 'yyyy-MM-dd') like '%" & TextBox_Filtruj_N.Text.Trim.Replace("'", "''") & "%' or JK_Normy_NazwaPliku like '%" & TextBox_Filtruj_N.Text.Trim.Replace("'", "''") & "%' ) and ", "")
            Dim _DataTable_N As DataTable = Tabela_Select("*", "dbo.JK_Normy", _Filtr_Text & " isnull(JK_Normy_Archiv,0) <> 1 and JK_Normy_Typ = 'Norma'", "JK_Normy_Data desc", False, 0)
            DGV_Normy.AutoGenerateColumns = False
            DGV_Normy.DataSource = _DataTable_N
            ' Clearing the selection right after binding means no row starts selected, so no
            ' comparison is triggered by a default first-row selection.
            DGV_Normy.ClearSelection()
        End If

        'Odczytanie z bazy danych plików badań
        If _Co.Trim = "" Or _Co.Trim = "B" Then
            Dim _Filtr As Boolean = (TextBox_Filtruj_B.Text.Trim <> "")
            Dim _Filtr_Text As String = IIf(_Filtr, " ( format(JK_Normy_Data , 'yyyy-MM-dd') like '%" & TextBox_Filtruj_B.Text.Trim.Replace("'", "''") & "%' or JK_Normy_NazwaPliku like '%" & TextBox_Filtruj_B.Text.Trim.Replace("'", "''") & "%' ) and ", "")
            Dim _DataTable_B As DataTable = Tabela_Select("*", "dbo.JK_Normy", _Filtr_Text & " isnull(JK_Normy_Archiv,0) <> 1 and JK_Normy_Typ = 'Badanie'", "JK_Normy_Data desc", False, 0)
            DGV_Badania.AutoGenerateColumns = False
            DGV_Badania.DataSource = _DataTable_B
            DGV_Badania.ClearSelection()
        End If

        'Odczytanie z bazy danych wyników badań
        If _Co.Trim = "" Or _Co.Trim = "W" Then
            Dim _Filtr As Boolean = (TextBox_Filtruj_W.Text.Trim <> "")
            Dim _Filtr_Text As String = IIf(_Filtr, " ( format(JK_Normy_Data , 'yyyy-MM-dd') like '%" & TextBox_Filtruj_W.Text.Trim.Replace("'", "''") & "%' or JK_Normy_NazwaPliku like '%" & TextBox_Filtruj_W.Text.Trim.Replace("'", "''") & "%' ) and ", "")
            Dim _DataTable_W As DataTable = Tabela_Select("*", "dbo.JK_Normy", _Filtr_Text & " isnull(JK_Normy_Archiv,0) <> 1 and JK_Normy_Typ = 'Wynik Badania' ", "JK_Normy_Data desc", False, 0)
            DGV_AWyniki.AutoGenerateColumns = False
            DGV_AWyniki.DataSource = _DataTable_W
            DGV_AWyniki.ClearSelection()
        End If

        'Czyścimy wyniki
        DGV_Wynik.DataSource = Nothing

    End Sub



    Private Sub Button_WczytajN_Click(sender As Object, e As EventArgs) Handles Button_WczytajN.Click
        Wczytaj_PLIK_N_csv(Me)
        ' Only the norms grid is reloaded after an import, which leaves the filters and selections
        ' in the other grids alone.
        Odswiez("N")
    End Sub

    Private Sub Button_WczytajB_Click(sender As Object, e As EventArgs) Handles Button_WczytajB.Click
        Wczytaj_PLIK_B_csv(Me)
        Odswiez("B")
    End Sub

    Private Sub Button_Odswiez2_Click(sender As Object, e As EventArgs) Handles Button_Odswiez2.Click
        If Zmieniono_cos Then
            ' The prompt returns OK for "Tak". Because Zmieniono_cos is reset before
            ' Wypelnij_Wynik(True) is called, that call does not ask the same question a second
            ' time.
            If JK_Komunikat(,, "", "|Zmieniono dane, czy zapisać nowy wynik?", "Tak",, "Nie") = Windows.Forms.DialogResult.OK Then
                Zapisz()
            End If
        End If
        Zmieniono_cos = False

        Wypelnij_Wynik(True)

    End Sub

    Private Sub Button_Zapisz_W_Click(sender As Object, e As EventArgs) Handles Button_Zapisz_W.Click
        Zapisz()
    End Sub


#Region "DataGrid *******************************************************************"

    Private Sub DGV_Normy_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Normy.SelectionChanged
        If DGV_Normy.SelectedCells.Count > 0 Then
            GroupBox_Wynik.Text = "Porównanie normy z badaniem"
            ' Clearing the stored-results selection makes Wypelnij_Wynik take the norm-plus-test
            ' branch instead of showing an old result.
            DGV_AWyniki.ClearSelection()
            Wypelnij_Wynik(True)
            ' Archiving is enabled only when a row is selected and the operator has the second
            ' permission. Losing the selection always disables it.
            Button_ArchivN.Enabled = (Logowanie_ParamT_2.Trim.ToUpper = "TAK")
        Else
            Button_ArchivN.Enabled = False
        End If
    End Sub

    Private Sub DGV_Badania_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Badania.SelectionChanged
        If DGV_Badania.SelectedCells.Count > 0 Then
            GroupBox_Wynik.Text = "Porównanie normy z badaniem"
            DGV_AWyniki.ClearSelection()
            Wypelnij_Wynik(True)
            Button_ArchivB.Enabled = (Logowanie_ParamT_2.Trim.ToUpper = "TAK")
        Else
            Button_ArchivB.Enabled = False
        End If
    End Sub


    Private Sub DGV_AWyniki_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_AWyniki.SelectionChanged
        If DGV_AWyniki.SelectedCells.Count > 0 Then
            ' Viewing a stored result is exclusive with picking a new pair, so both source grids
            ' are deselected and the "Wynik" branch of the query is used.
            DGV_Normy.ClearSelection()
            DGV_Badania.ClearSelection()
            Wypelnij_Wynik(True)
            Button_ArchivAWynik.Enabled = (Logowanie_ParamT_2.Trim.ToUpper = "TAK")
        Else
            Button_ArchivAWynik.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' With _Czy_Zapis True, the method may offer to save, then reloads the comparison rows from
    ''' the database and recolours them. With False, it skips the query and only recolours whatever
    ''' DGV_Wynik already holds.
    ''' </summary>
    Private Sub Wypelnij_Wynik(ByVal _Czy_Zapis As Boolean)
        'Sprawdzanie czy są dane do zapisu
        If _Czy_Zapis Then
            If Zmieniono_cos Then
                If JK_Komunikat(,, "", "|Zmieniono dane, czy zapisać nowy wynik?", "Tak",, "Nie") = Windows.Forms.DialogResult.OK Then
                    Zapisz()
                End If
            End If
            Zmieniono_cos = False
        End If

        'Wypelnij wynikami
        Dim _DGV As New DataTable

        ' In VB, And binds tighter than Or, so this reads as (a norm and a test are selected) or
        ' (a stored result is selected).
        If DGV_Normy.SelectedRows.Count > 0 And DGV_Badania.SelectedRows.Count > 0 Or DGV_AWyniki.SelectedRows.Count > 0 Then
            Try

                If _Czy_Zapis Then
                    Dim _SQL As String = ""
                    If DGV_Normy.SelectedRows.Count > 0 And DGV_Badania.SelectedRows.Count > 0 Then
                        ' Rows are matched by file name plus timestamp to the second, because the
                        ' grids expose those columns rather than the ID. UNION ALL puts the norm
                        ' row before the test row, and the colouring below relies on that order:
                        ' row 0 holds the bounds and row 1 holds the measurements. JK_Normy_Suma
                        ' is an empty extra column that the colouring skips.
                        _SQL &= "SELECT '' as JK_Normy_Suma, * FROM dbo.JK_Normy " _
                            & "WHERE JK_Normy_Typ = 'Norma' and JK_Normy_NazwaPliku = '" & (DGV_Normy.SelectedRows(0).Cells("DGV_Normy_Plik").Value & "").Replace("'", "''") & "' and format(JK_Normy_Data,'yyyy-MM-dd HH:mm:ss') = '" & Format(DGV_Normy.SelectedRows(0).Cells("DGV_Normy_Data").Value, "yyyy-MM-dd HH:mm:ss") & "'"
                        _SQL &= " union all "
                        _SQL &= "SELECT '' as JK_Normy_Suma, * FROM dbo.JK_Normy " _
                            & "WHERE JK_Normy_Typ = 'Badanie' and JK_Normy_NazwaPliku = '" & (DGV_Badania.SelectedRows(0).Cells("DGV_Badania_Plik").Value & "").Replace("'", "''") & "' and format(JK_Normy_Data,'yyyy-MM-dd HH:mm:ss') = '" & Format(DGV_Badania.SelectedRows(0).Cells("DGV_Badania_Data").Value, "yyyy-MM-dd HH:mm:ss") & "'"
                    Else
                        _SQL &= "SELECT '' as JK_Normy_Suma, * FROM dbo.JK_Normy " _
                            & "WHERE (JK_Normy_Typ = 'Wynik Norma' or JK_Normy_Typ = 'Wynik Badania') and JK_Normy_NazwaPliku = '" & (DGV_AWyniki.SelectedRows(0).Cells("DGV_AWyniki_Plik").Value & "").Replace("'", "''") & "' and format(JK_Normy_Data,'yyyy-MM-dd HH:mm:ss') = '" & Format(DGV_AWyniki.SelectedRows(0).Cells("DGV_AWyniki_Data").Value, "yyyy-MM-dd HH:mm:ss") & "'"
                    End If

                    DGV_Wynik.AutoGenerateColumns = False
                    _DGV = Tabela_WykonajPolecenie_ExecuteReader(_SQL, False, 0)
                    DGV_Wynik.DataSource = _DGV
                    ' Only a freshly picked pair may be edited and saved. A stored result is shown
                    ' disabled and cannot be saved again.
                    If DGV_Normy.SelectedRows.Count > 0 And DGV_Badania.SelectedRows.Count > 0 Then
                        DGV_Wynik.ClearSelection()
                        DGV_Wynik.Enabled = True
                        Button_Zapisz_W.Enabled = True
                    Else
                        DGV_Wynik.ClearSelection()
                        DGV_Wynik.Enabled = False
                        Button_Zapisz_W.Enabled = False
                    End If
                End If

                ' When _Czy_Zapis is False, _DGV stays empty, so the Or is what lets a
                ' recolour-only call reach the loop.
                If _DGV.Rows.Count > 0 Or (Not _Czy_Zapis) Then  'Tylko jak jest jakiś wynik

                    GroupBox_Wynik.Text = "Porównanie normy z badaniem"
                    If DGV_AWyniki.SelectedRows.Count > 0 Then
                        ' For a stored result, the group box title includes the source file name
                        ' taken from its PlikZrod column.
                        GroupBox_Wynik.Text = "Porównanie normy [" & DGV_AWyniki.SelectedRows(0).Cells("DGV_AWyniki_PlikZrod").Value & "] z badaniem"
                    End If

                    'Kolorujemy dane
                    Dim _Kol As DataGridViewColumn
                    For Each _Kol In DGV_Wynik.Columns

                        'Pomijamy kolumny opisowe, porównujemy tylko pierwiastki
                        If Not _Kol.DataPropertyName = "JK_Normy_ID" And Not _Kol.DataPropertyName = "JK_Normy_Typ" And Not _Kol.DataPropertyName = "JK_Normy_NazwaPliku" And Not _Kol.DataPropertyName = "JK_Normy_NazwaPlikuZrod" And Not _Kol.DataPropertyName = "JK_Normy_Data" And Not _Kol.DataPropertyName = "JK_Normy_Suma" Then

                            'Konwersja wyniku normy
                            Dim _WynikText As String = DGV_Wynik.Rows(0).Cells(_Kol.Index).Value & ""
                            ' Both bounds start at 0. A norm without "do" therefore keeps the
                            ' range 0 to 0, and only a measured 0 passes it.
                            Dim _OD As Double = 0 : Dim _DO As Double = 0
                            If _WynikText.Trim <> "" Then
                                If InStr(_WynikText, "do") > 0 Then
                                    Dim _Split As Array

                                    _Split = JK_Split(_WynikText, "do", StringSplitOptions.None)
                                    If _Split(0).Trim <> "" Then
                                        ' The text before the first "d" is the lower bound and the
                                        ' text after it is the upper bound. The upper part still
                                        ' starts with "o", so that letter is stripped. A "-" side
                                        ' reads as 0. Dots become commas because CDbl parses with
                                        ' the current culture. For example, "0.10do0.30" gives _OD
                                        ' 0.1 and _DO 0.3 under a comma-decimal culture.
                                        _OD = CDbl(_WynikText.Split("d")(0).Replace("-", "0").Replace(".", ","))
                                    End If

                                    If _Split(1).Trim <> "" Then
                                        _DO = CDbl(_WynikText.Split("d")(1).Replace("-", "0").Replace("o", "").Replace(".", ","))
                                    End If
                                End If
                            Else
                                oo()
                            End If


                            'Konwersja wyniku badania
                            Dim _WynikText1 As String = DGV_Wynik.Rows(1).Cells(_Kol.Index).Value & ""

                            ' An empty measured value, or the import's "-" for a missing one,
                            ' counts as 0, so it passes only when the lower bound is 0.
                            If _WynikText1.Trim = "" Or _WynikText1.Trim = "-" Then
                                ' The integer 0 is stored as the string "0", which CDbl below
                                ' reads as zero.
                                _WynikText1 = 0
                            Else
                                ' Dots become commas because CDbl uses the current culture,
                                ' matching the treatment of the norm bounds.
                                _WynikText1 = _WynikText1.Replace(".", ",")
                            End If

                            'Porownanie wynikow
                            If Not (CDbl(_WynikText1) >= _OD And CDbl(_WynikText1) <= _DO) Then
                                _Kol.DefaultCellStyle.ForeColor = Color.Red
                                _Kol.DefaultCellStyle.SelectionForeColor = Color.Red
                            Else
                                _Kol.DefaultCellStyle.ForeColor = Color.Black
                                _Kol.DefaultCellStyle.SelectionForeColor = Color.Black
                            End If

                            _Kol.DefaultCellStyle.ApplyStyle(_Kol.DefaultCellStyle)

                        End If
                    Next

                    Policz_Procenty()

                End If

            Catch ex As Exception
                ' Any failure in the query or the parsing ends up here. This includes text CDbl
                ' cannot read, or a query that returns fewer than two rows so Rows(1) does not
                ' exist. The user sees a read-error message and the colouring stops where it
                ' failed.
                _Bledy_Obsluga_Komunikatow_Catch("Błąd odczytu danych!", ex, , 20)
            End Try

        Else
            ' Without a complete norm-and-test pair and without a stored result, the comparison
            ' grid is emptied.
            DGV_Wynik.DataSource = Nothing
        End If
    End Sub

#End Region


End Class
