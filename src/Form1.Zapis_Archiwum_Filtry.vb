' Saves the selected norm and test results, archives checked rows and runs the per-grid filters of
' the form. Zapisz turns the rows of DGV_Wynik into two INSERT statements for dbo.JK_Normy, a
' comma-separated .csv file and a semicolon-separated .jk_csv file. All four carry one shared
' timestamp. The three archive buttons collect the checked IDs of their grid and set
' JK_Normy_Archiv = 1 on those rows of the same table, using the check marks that the CellClick
' handlers toggle. The save, archive and filter handlers end by calling Odswiez, passing an empty
' string or N, B or W for the grid being filtered.
Imports System.Data.SqlClient
Imports JK_Bibliotekax_4

Partial Public Class Form1

    ''' <summary>
    ''' Needs a selected row in both DGV_Badania and DGV_Normy, since SelectedRows.Item(0) is read
    ''' from each of them without a check.
    ''' </summary>
    Private Sub Zapisz()

        ' In the demo build it leaves before the dialog opens, so no file is written, no row is
        ' inserted and Odswiez is not called.
        If _Czy_Wersja_Demo Then
            JK_Komunikat(_Tlo.Niebieskie, _Ikona.Informacja, , "|Wersja demo NIE zapisuje danych!")
            Exit Sub
        End If

        Dim Zapisz_Plik = New SaveFileDialog
        Zapisz_Plik.InitialDirectory = JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do plików wyników", False).ToString.Trim, "\")
        Zapisz_Plik.Filter = "Plik CSV|*.csv"
        ' Only the text before the first dot of the test's file name is kept, so "probka.v1.txt"
        ' becomes "probka [timestamp].csv".
        Zapisz_Plik.FileName = DGV_Badania.SelectedRows.Item(0).Cells("DGV_Badania_Plik").Value.ToString.Split(".")(0) &
                               " [" & Format(Now, "yyyy-MM-dd_HH-mm-ss") & "].csv"

        If Zapisz_Plik.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' One timestamp is shared by both database rows and both files, so they can be matched
            ' later.
            Dim Data_Zapisu = Format(Now, "yyyy-MM-dd HH:mm:ss")
            ' Takes the text after the last backslash, so the database stores the file name
            ' without its folder.
            Dim Nazwa_pliku_Wyniku As String = Mid(Zapisz_Plik.FileName, InStrRev(Zapisz_Plik.FileName, "\") + 1)
            Dim Nazwa_pliku_Normy As String = DGV_Normy.SelectedRows.Item(0).Cells("DGV_Normy_Plik").Value.ToString.Split(".")(0)


            ' Six fixed columns come first. The loop below adds one name per exported column, but
            ' only while it is on a Badanie row.
            Dim Linia_Tytul As String = "JK_Normy_Typ, JK_Normy_NazwaPliku, JK_Normy_NazwaPlikuZrod, " &
                                        "JK_Normy_Data, JK_Normy_parentID, JK_Normy_Operator"

            ' Apostrophes are doubled so that a name such as a'b is kept inside the SQL literal as
            ' 'a''b'. The parentID of this row is the norm's id.
            Dim Linia_Dane_Norma As String = "'Wynik Norma','" & Replace(Nazwa_pliku_Wyniku, "'", "''") & "','" &
                                            Replace(Nazwa_pliku_Normy, "'", "''") & "','" &
                                            Data_Zapisu & "'," &
                                            CLng(DGV_Normy.SelectedRows.Item(0).Cells("DGV_Normy_id").Value) &
                                           ",'" & Replace(zalogowany_Oper, "'", "''") & "'"


            ' Built the same way as the norm row, but its parentID is the ID of the selected test.
            Dim Linia_Dane_Badanie As String = "'Wynik Badania','" & Replace(Nazwa_pliku_Wyniku, "'", "''") & "','" &
                                            Replace(Nazwa_pliku_Normy, "'", "''") & "','" &
                                            Data_Zapisu & "'," &
                                            CLng(DGV_Badania.SelectedRows.Item(0).Cells("DGV_Badania_ID").Value) &
                                           ",'" & Replace(zalogowany_Oper, "'", "''") & "'"


            Dim Linia1 As String = """Date"",""Program Name"",""Grade"",""ID 1"",""ID 2"",""ID 3"",""ID 4"",""ID 5"",""ID 6"",""ID 7"",""ID 8"",""ID 9"",""ID 10"",""ID 11"",""ID 12"",""ID 13"",""ID 14"",""ID 15"",""ID 16"",""ID 17"",""ID 18"",""ID 19"",""ID 20"",""Mode"",""Burn"""
            Dim Linia2 As String = """" & Data_Zapisu & """,""" &
                                    My.Application.Info.AssemblyName & " v." & My.Application.Info.Version.ToString & """,""" &
                                      """,,,,,,,,,,,,,,,,,,,,,""""" & ",0"


            ' Starts the .jk_csv line as timestamp;program v.version. Each exported column then
            ' adds ^Name;value, so a column JK_Normy_C holding 0.5 adds ^C;0.50.
            Dim Linia4 As String = Data_Zapisu & ";" & My.Application.Info.AssemblyName & " v." & My.Application.Info.Version.ToString


            ' Values from other rows go into the norm INSERT, but column names are added only on
            ' Badanie rows. The two INSERTs therefore line up only when DGV_Wynik holds one
            ' Badanie row and one other row.
            For Each wiersz As DataGridViewRow In DGV_Wynik.Rows
                ' Any type other than Badanie, including the norm's row, goes to the Else branch.
                If wiersz.Cells.Item("DGV_Wynik_Typ").Value = "Badanie" Then
                    For Each kolumna As DataGridViewColumn In DGV_Wynik.Columns
                        ' These six columns are left out of the loop. The fixed part of each line
                        ' already covers ID, Typ, the two file names and Data, and Suma is not
                        ' saved.
                        If kolumna.DataPropertyName <> "JK_Normy_ID" And kolumna.DataPropertyName <> "JK_Normy_Typ" And
                           kolumna.DataPropertyName <> "JK_Normy_NazwaPliku" And kolumna.DataPropertyName <> "JK_Normy_NazwaPlikuZrod" And
                           kolumna.DataPropertyName <> "JK_Normy_Data" And kolumna.DataPropertyName <> "JK_Normy_Suma" Then
                            ' The database gets the raw cell text, while the files get the value
                            ' rounded to two decimals.
                            Linia_Dane_Badanie = Linia_Dane_Badanie & ", '" & Replace(CStr(JK_Null(wiersz.Cells.Item(kolumna.Index).Value, "")), "'", "''") & "'"
                            Linia_Tytul = Linia_Tytul & ", " & kolumna.DataPropertyName

                            ' Each column adds two header cells with the same name, with the
                            ' JK_Normy_ prefix removed.
                            Linia1 = Linia1 & ",""" & kolumna.DataPropertyName.Replace("JK_Normy_", "") &
                                     """,""" & kolumna.DataPropertyName.Replace("JK_Normy_", "") & """"

                            ' The dot-to-comma swap before CDbl and the comma-to-dot swap after
                            ' Format expect a comma decimal separator. For example, "12.345"
                            ' becomes 12.345, rounds away from zero to 12.35 and is written as
                            ' "12.35". A blank cell, or the import's "-", writes 0.00.
                            Linia2 = Linia2 & ",""" & " """"," &
                                     Format(Math.Round(CDbl(IIf(JK_Null(wiersz.Cells.Item(kolumna.Index).Value, "0").ToString.Trim = "" Or JK_Null(wiersz.Cells.Item(kolumna.Index).Value, "0").ToString.Trim = "-", 0,
                                                                JK_Null(wiersz.Cells.Item(kolumna.Index).Value, 0).ToString.Replace(".", ","))),
                                                       2, MidpointRounding.AwayFromZero), "###0.00").Replace(",", ".")

                            ' The column name is written before its value, so each pair reads
                            ' ^Name;value.
                            Linia4 = Linia4 & "^" & kolumna.DataPropertyName.Replace("JK_Normy_", "")

                            Linia4 = Linia4 & ";" &
                                     Format(Math.Round(CDbl(IIf(JK_Null(wiersz.Cells.Item(kolumna.Index).Value, "0").ToString.Trim = "" Or JK_Null(wiersz.Cells.Item(kolumna.Index).Value, "0").ToString.Trim = "-", 0,
                                                                JK_Null(wiersz.Cells.Item(kolumna.Index).Value, 0).ToString.Replace(".", ","))),
                                                       2, MidpointRounding.AwayFromZero), "###0.00").Replace(",", ".")

                        End If
                    Next
                Else
                    For Each kolumna As DataGridViewColumn In DGV_Wynik.Columns
                        If kolumna.DataPropertyName <> "JK_Normy_ID" And kolumna.DataPropertyName <> "JK_Normy_Typ" And
                           kolumna.DataPropertyName <> "JK_Normy_NazwaPliku" And kolumna.DataPropertyName <> "JK_Normy_NazwaPlikuZrod" And
                           kolumna.DataPropertyName <> "JK_Normy_Data" And kolumna.DataPropertyName <> "JK_Normy_Suma" Then
                            ' Uses the same column filter as the Badanie branch, so the values are
                            ' added in the same column order as the names.
                            Linia_Dane_Norma = Linia_Dane_Norma & ", '" & Replace(CStr(JK_Null(wiersz.Cells.Item(kolumna.Index).Value, "")), "'", "''") & "'"
                        End If
                    Next
                End If
            Next


            ' The norm row is inserted before the test row. Both INSERTs use the column list that
            ' was built from the Badanie row.
            Tabela_WykonajPolecenie("Insert into dbo.JK_Normy (" & Linia_Tytul & ") values (" & Linia_Dane_Norma & ")", False, 0)
            Tabela_WykonajPolecenie("Insert into dbo.JK_Normy (" & Linia_Tytul & ") values (" & Linia_Dane_Badanie & ")", False, 0)

            ' StreamWriter on a path replaces any existing file, and the save dialog has already
            ' asked before overwriting.
            Dim strumien_Zapisz As New IO.StreamWriter(Zapisz_Plik.FileName)
            strumien_Zapisz.WriteLine(Linia1)
            strumien_Zapisz.WriteLine(Linia2)
            strumien_Zapisz.Flush()    'zakancza strumień zapisu
            strumien_Zapisz.Close()    'zamyka

            ' The second file uses the chosen path with a new extension, so "x [ts].csv" gets a
            ' companion file "x [ts].jk_csv".
            Dim Nazwa_Zapis As String = IO.Path.ChangeExtension(Zapisz_Plik.FileName, ".jk_csv")

            Dim strumien_Zapisz_JK As New IO.StreamWriter(Nazwa_Zapis)
            strumien_Zapisz_JK.WriteLine(Linia4)
            strumien_Zapisz_JK.Flush()    'zakancza strumień zapisu
            strumien_Zapisz_JK.Close()    'zamyka

            ' Cleared only after both files are written. A cancelled dialog leaves the flag as it
            ' was.
            Me.Zmieniono_cos = False
        End If

        ' Runs whether or not the dialog was confirmed.
        Odswiez("")


    End Sub

    Private Sub DGV_Wynik_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Wynik.CellContentClick

    End Sub

    Private Sub DGV_AWyniki_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_AWyniki.CellContentClick

    End Sub

    Private Sub Button_ArchivN_Click(sender As System.Object, e As System.EventArgs) Handles Button_ArchivN.Click

        ' Only the OK answer archives. Any other answer skips straight to the refresh.
        If JK_Komunikat(, _Ikona.Pytanie, , "||Czy zarchiwizować zaznaczone pozycje ?||Nie będą widoczne.",
                        "Tak - archiwizuj", _Button_Ikona.Zatwierdz_2,
                        "Nie archiwizuj") = Windows.Forms.DialogResult.OK Then

            Dim Tekst As String = ""

            ' Builds a comma list of the checked IDs, so rows 5 and 9 give "5,9,".
            For Each Wiersz As DataGridViewRow In DGV_Normy.Rows
                If Wiersz.Cells.Item("DGV_Normy_Check").Value = True Then
                    Tekst = Tekst & CLng(Wiersz.Cells.Item("DGV_Normy_id").Value) & ","
                End If
            Next

            ' The trailing -1 closes the list after the last comma and keeps IN ( ) from being
            ' empty when nothing is checked.
            Tekst = Tekst & "-1"

            Tabela_WykonajPolecenie("Update dbo.JK_Normy set JK_Normy_Archiv = 1 where JK_Normy_ID in ( " & Tekst & " ) ", False, 0)
        End If

        Odswiez("")

    End Sub

    ''' <summary>
    ''' Same steps as the norm archive, but it reads DGV_Badania and updates the same JK_Normy
    ''' table.
    ''' </summary>
    Private Sub Button_ArchivB_Click(sender As System.Object, e As System.EventArgs) Handles Button_ArchivB.Click
        If JK_Komunikat(, _Ikona.Pytanie, , "||Czy zarchiwizować zaznaczone pozycje ?||Nie będą widoczne.",
                        "Tak - archiwizuj", _Button_Ikona.Zatwierdz_2,
                        "Nie archiwizuj") = Windows.Forms.DialogResult.OK Then

            Dim Tekst As String = ""

            For Each Wiersz As DataGridViewRow In DGV_Badania.Rows
                If Wiersz.Cells.Item("DGV_Badania_Check").Value = True Then
                    Tekst = Tekst & CLng(Wiersz.Cells.Item("DGV_Badania_id").Value) & ","
                End If
            Next

            Tekst = Tekst & "-1"

            Tabela_WykonajPolecenie("Update dbo.JK_Normy set JK_Normy_Archiv = 1 where JK_Normy_ID in ( " & Tekst & " ) ", False, 0)
        End If

        Odswiez("")

    End Sub

    ''' <summary>
    ''' Same steps again for DGV_AWyniki, also writing to JK_Normy.
    ''' </summary>
    Private Sub Button_ArchivAWynik_Click(sender As System.Object, e As System.EventArgs) Handles Button_ArchivAWynik.Click
        If JK_Komunikat(, _Ikona.Pytanie, , "||Czy zarchiwizować zaznaczone pozycje ?||Nie będą widoczne.",
                        "Tak - archiwizuj", _Button_Ikona.Zatwierdz_2,
                        "Nie archiwizuj") = Windows.Forms.DialogResult.OK Then

            Dim Tekst As String = ""

            For Each Wiersz As DataGridViewRow In DGV_AWyniki.Rows
                If Wiersz.Cells.Item("DGV_AWyniki_Check").Value = True Then
                    Tekst = Tekst & CLng(Wiersz.Cells.Item("DGV_AWyniki_ID").Value) & ","
                End If
            Next

            Tekst = Tekst & "-1"

            Tabela_WykonajPolecenie("Update dbo.JK_Normy set JK_Normy_Archiv = 1 where JK_Normy_ID in ( " & Tekst & " ) ", False, 0)
        End If

        Odswiez("")

    End Sub

    Private Sub DGV_Normy_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Normy.CellContentClick

    End Sub

    Private Sub DGV_Badania_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Badania.CellContentClick

    End Sub

    Private Sub DGV_Normy_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Normy.CellClick
        ' A header click gives an index of -1, and it is ignored so that no row or column lookup
        ' runs on it.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub

        If DGV_Normy.Columns.Item(e.ColumnIndex).Name = "DGV_Normy_Check" Then
            ' An unset cell counts as unchecked, so the first click sets it to True and the next
            ' click sets it back to False.
            If IsNothing(DGV_Normy.Rows.Item(e.RowIndex).Cells.Item(e.ColumnIndex).Value) OrElse
                DGV_Normy.Rows.Item(e.RowIndex).Cells.Item(e.ColumnIndex).Value = False Then
                DGV_Normy.Rows.Item(e.RowIndex).Cells.Item(e.ColumnIndex).Value = True
            Else
                DGV_Normy.Rows.Item(e.RowIndex).Cells.Item(e.ColumnIndex).Value = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the DGV_Badania check column in the same way as the norm grid.
    ''' </summary>
    Private Sub DGV_Badania_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Badania.CellClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub

        If DGV_Badania.Columns.Item(e.ColumnIndex).Name = "DGV_Badania_Check" Then
            If IsNothing(DGV_Badania.Rows.Item(e.RowIndex).Cells.Item(e.ColumnIndex).Value) OrElse
                DGV_Badania.Rows.Item(e.RowIndex).Cells.Item(e.ColumnIndex).Value = False Then
                DGV_Badania.Rows.Item(e.RowIndex).Cells.Item(e.ColumnIndex).Value = True
            Else
                DGV_Badania.Rows.Item(e.RowIndex).Cells.Item(e.ColumnIndex).Value = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the DGV_AWyniki check column in the same way.
    ''' </summary>
    Private Sub DGV_AWyniki_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_AWyniki.CellClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub

        If DGV_AWyniki.Columns.Item(e.ColumnIndex).Name = "DGV_AWyniki_Check" Then
            If IsNothing(DGV_AWyniki.Rows.Item(e.RowIndex).Cells.Item(e.ColumnIndex).Value) OrElse
                DGV_AWyniki.Rows.Item(e.RowIndex).Cells.Item(e.ColumnIndex).Value = False Then
                DGV_AWyniki.Rows.Item(e.RowIndex).Cells.Item(e.ColumnIndex).Value = True
            Else
                DGV_AWyniki.Rows.Item(e.RowIndex).Cells.Item(e.ColumnIndex).Value = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The letter passed to Odswiez tells it which grid to filter: N for norms, B for tests and W
    ''' for results.
    ''' </summary>
    Private Sub Button_Filtruj_N_Click(sender As System.Object, e As System.EventArgs) Handles Button_Filtruj_N.Click
        Odswiez("N")
    End Sub

    Private Sub Button_FiltrujKasuj_N_Click(sender As System.Object, e As System.EventArgs) Handles Button_FiltrujKasuj_N.Click
        ' The filter text is cleared before the same grid is refreshed.
        TextBox_Filtruj_N.Text = ""
        Odswiez("N")
    End Sub

    Private Sub Button_Filtruj_B_Click(sender As System.Object, e As System.EventArgs) Handles Button_Filtruj_B.Click
        Odswiez("B")
    End Sub

    Private Sub Button_FiltrujKasuj_B_Click(sender As System.Object, e As System.EventArgs) Handles Button_FiltrujKasuj_B.Click
        TextBox_Filtruj_B.Text = ""
        Odswiez("B")
    End Sub

    Private Sub Button_Filtruj_W_Click(sender As System.Object, e As System.EventArgs) Handles Button_Filtruj_W.Click
        Odswiez("W")
    End Sub

    Private Sub Button_FiltrujKasuj_W_Click(sender As System.Object, e As System.EventArgs) Handles Button_FiltrujKasuj_W.Click
        TextBox_Filtruj_W.Text = ""
        Odswiez("W")
    End Sub
End Class
