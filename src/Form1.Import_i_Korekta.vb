' Imports a norm or test-result CSV into dbo.JK_Normy and lets the user correct test values in the
' DGV_Wynik grid. Each import asks for a file, reads it into _DataTable_N or _DataTable_B and
' builds one INSERT from the first data row. Only columns that already exist in dbo.JK_Normy are
' included. A grid edit and Policz_Procenty both work on a copy of the grid's DataTable, then bind
' the copy back as the new DataSource. The edit then calls Wypelnij_Wynik and Policz_Procenty in
' that order.
Imports JK_Bibliotekax_4


Partial Public Class Form1

#Region "   -  *** WCZYTAJ PLIK csv  ***   "

    Private Function Tekst_SQL(tekst As String) As String
        ' Doubles every single quote so the text can sit inside an SQL string literal, e.g. O'Neil
        ' becomes O''Neil; Nothing becomes an empty string.
        Return If(tekst, "").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns "Ok." after the insert, and "" when the dialog is cancelled or any step throws.
    ''' </summary>
    Private Function Wczytaj_PLIK_N_csv(_form As Object) As String
        Dim result_txt As String = ""
        ' Reset before the dialog, so a cancelled pick leaves an empty table rather than the
        ' previous file.
        _DataTable_N = New DataTable

        Dim dialog As New OpenFileDialog
        dialog.InitialDirectory = Module_JK_Funkcje.JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do plików norm", False).ToString.Trim, "\")
        dialog.Filter = "Plik CSV|*.csv"
        dialog.FileName = "*.csv"
        dialog.ShowDialog()
        ' The dialog starts with FileName "*.csv", so an unchanged name means no file was chosen.
        If dialog.FileName <> "*.csv" Then
            Try
                _DataTable_N = JK_Wczytaj_Pliki.Wczytaj_Plik_do_DataTab(dialog.FileName, JK_Form_Mapowanie_Module.JK_Form_Mapowanie_Format.CSV, JK_CRC32_Module._Encoding_Enum.UTF8, False, ";", "", 1)

                Application.DoEvents()
                If IsNothing(_DataTable_N) = False Then
                    ' Looks up rows with the same file name; if any exist, only the 'Norma' rows
                    ' for that file are deleted, so re-importing a norm replaces it while
                    ' 'Badanie' rows with that name stay.
                    Dim sql_test As Data.DataTable = Tabela_Select("JK_Normy_NazwaPliku", "dbo.JK_Normy", "JK_Normy_NazwaPliku = '" & Tekst_SQL(dialog.SafeFileName) & "' ", "", False, 0)
                    If sql_test.Rows.Count > 0 Then
                        Tabela_WykonajPolecenie("delete from dbo.JK_Normy where JK_Normy_Typ = 'Norma' and JK_Normy_NazwaPliku = '" & Tekst_SQL(dialog.SafeFileName) & "' ", False, 0)
                    End If

                    Dim Kolumny_SQL As String = "JK_Normy_Typ, JK_Normy_NazwaPliku, JK_Normy_NazwaPlikuZrod, JK_Normy_Operator"
                    Dim Values As String = "'Norma','" & Tekst_SQL(dialog.SafeFileName) & "','" & Tekst_SQL(dialog.SafeFileName) & "', '" & Tekst_SQL(zalogowany_Oper) & "'"
                    ' top(0) returns no rows, only the table's columns, which the loop uses to
                    ' check that a target column exists.
                    Dim test As Data.DataTable = Tabela_Select("top(0) * ", "dbo.JK_Normy", "", "", False, 0)
                    ' Only row 0 is read. From column 3 the cells come in groups of five: name at
                    ' jj, lower bound at jj+1, upper bound at jj+3. For example, "Cu", "57,0",
                    ' ..., "59,0" gives JK_Normy_Cu = '57.0 do 59.0'.
                    Dim jj As Integer = 3
                    While jj < _DataTable_N.Columns.Count
                        If test.Columns.IndexOf(("JK_Normy_" & _DataTable_N.Rows(0)(jj)).ToString) > -1 Then
                            Kolumny_SQL = Kolumny_SQL & ", JK_Normy_" & _DataTable_N.Rows(0)(jj)
                            ' A missing lower bound becomes "-" and a missing upper bound a space;
                            ' commas become dots in both.
                            Values = Values & ", '" &
                                Tekst_SQL(JK_Null(_DataTable_N.Rows(0)(jj + 1), "-").ToString.Replace(",", ".")) & " do " & Tekst_SQL(JK_Null(_DataTable_N.Rows(0)(jj + 3), " ").ToString.Replace(",", ".")) & "' "
                        End If

                        jj = jj + 3 + 1 + 1
                    End While
                    Tabela_WykonajPolecenie("Insert into dbo.JK_Normy (" & Kolumny_SQL & ") values (" & Values & ")", False, 0)
                    result_txt = "Ok."

                End If
            Catch ex As Exception
                _Bledy_Obsluga_Komunikatow_Catch("", ex, JK_Funkcje_Graficzne._Tlo.Czerwone, JK_Funkcje_Graficzne._Ikona.Blad)
                result_txt = ""
            End Try
        Else

        End If
        Return result_txt
    End Function

    ''' <summary>
    ''' Same flow as the norm import, but the row is typed 'Badanie' and earlier rows with that file
    ''' name are never deleted.
    ''' </summary>
    Private Function Wczytaj_PLIK_B_csv(_form As Object) As String
        Dim result_txt As String = ""
        _DataTable_B = New DataTable

        Dim dialog As New OpenFileDialog
        dialog.InitialDirectory = Module_JK_Funkcje.JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do plików badań", False).ToString.Trim, "\")
        dialog.Filter = "Plik CSV|*.csv"
        dialog.FileName = "*.csv"
        dialog.ShowDialog()
        If dialog.FileName <> "*.csv" Then
            Try
                _DataTable_B = JK_Wczytaj_Pliki.Wczytaj_Plik_do_DataTab(dialog.FileName, JK_Form_Mapowanie_Module.JK_Form_Mapowanie_Format.CSV, JK_CRC32_Module._Encoding_Enum.UTF8, True, ";", "", 1)

                Application.DoEvents()
                Dim _Kolumny_SQL As String = "JK_Normy_Typ, JK_Normy_NazwaPliku, JK_Normy_NazwaPlikuZrod, JK_Normy_Operator"
                Dim _Values As String = "'Badanie','" & Tekst_SQL(dialog.SafeFileName) & "','" & Tekst_SQL(dialog.SafeFileName) & "', '" & Tekst_SQL(zalogowany_Oper) & "'"

                Dim _test As Data.DataTable = Tabela_Select("top(0) * ", "dbo.JK_Normy", "", "", False, 0)

                ' Scans from column 25 up to, but not including, the last column. Names come from
                ' the column headers. Only a header containing "#" counts, and the part before the
                ' first "#" names the target, e.g. "Cu#1" maps to JK_Normy_Cu.
                Dim j As Integer = 25
                While j < _DataTable_B.Columns.Count - 1
                    If _DataTable_B.Columns(j).ColumnName.Split("#").Length > 1 Then
                        Dim ColumnName As String = _DataTable_B.Columns(j).ColumnName
                        Dim value As String = JK_Null(_DataTable_B.Rows(0)(ColumnName), "-").ToString
                        ' Dots become commas before CDbl, so the parse relies on the current
                        ' culture reading a comma as the decimal separator.
                        value = value.Replace(".", ",").Trim

                        If _test.Columns.IndexOf("JK_Normy_" & ColumnName.Split("#")(0)) > -1 Then
                            _Kolumny_SQL = _Kolumny_SQL & ", JK_Normy_" & ColumnName.Split("#")(0)
                            If value <> "-" Then
                                Dim d As Double = CDbl(value)
                                ' Rounds to three places first, then two, both away from zero. For
                                ' example, 0.1249 becomes 0.125 and then 0.13, where direct
                                ' rounding would give 0.12.
                                d = Math.Round(Math.Round(d, 3, MidpointRounding.AwayFromZero), 2, MidpointRounding.AwayFromZero)
                                ' d.ToString follows the current culture, so any comma is turned
                                ' back into a dot for storage.
                                _Values = _Values & ", '" & d.ToString.Replace(",", ".") & "' "
                            Else
                                ' A missing value is stored as the literal "-".
                                _Values = _Values & ", '" & value.Replace(",", ".") & "' "

                            End If
                        End If
                    End If
                    j = j + 1
                End While
                Tabela_WykonajPolecenie("Insert into dbo.JK_Normy (" & _Kolumny_SQL & ") values (" & _Values & ")", False, 0)
                result_txt = "Ok."

            Catch ex As Exception
                _Bledy_Obsluga_Komunikatow_Catch("", ex, JK_Funkcje_Graficzne._Tlo.Czerwone, JK_Funkcje_Graficzne._Ikona.Blad)
                result_txt = ""
            End Try
        Else

        End If
        Return result_txt
    End Function

#End Region
#Region "   -  *** DGV ***  "

    Private Sub DGV_Wynik_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Wynik.CellDoubleClick
        ' Header clicks report index -1 and are ignored.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        ' Typ and Suma cells are not editable here; only 'Badanie' rows open the editor.
        If DGV_Wynik.Columns(e.ColumnIndex).DataPropertyName <> "JK_Normy_Typ" And DGV_Wynik.Columns(e.ColumnIndex).DataPropertyName <> "JK_Normy_Suma" Then

            If DGV_Wynik.Rows(e.RowIndex).Cells.Item("DGV_Wynik_Typ").Value = "Badanie" Then
                Dim _wpisz_wartosc As New JK_Form_Wprowadz_Liczba
                _wpisz_wartosc.Label_Grupy.Text = "nową wartość z badania dla " & DGV_Wynik.Columns(e.ColumnIndex).HeaderText
                _wpisz_wartosc.NumericUpDown.DecimalPlaces = 2
                _wpisz_wartosc.NumericUpDown.Minimum = 0
                _wpisz_wartosc.NumericUpDown.Maximum = 999999
                If DGV_Wynik.Columns(e.ColumnIndex).Name = "DGV_Wynik_Cu" Then
                    ' Offers Cu as the balance to 100%. Suma already includes the current Cu, so
                    ' Suma 99.20 with Cu 60.00 proposes 100 - 99.20 + 60.00 = 60.80. An empty Cu, or
                    ' the import's "-", counts as 0.
                    _wpisz_wartosc.NumericUpDown.Value = 100 - CDbl(DGV_Wynik.Rows(e.RowIndex).Cells.Item("DGV_Wynik_Suma").Value.ToString.Replace(".", ",")) + CDbl(IIf(JK_Null(DGV_Wynik.Rows(e.RowIndex).Cells.Item("DGV_Wynik_Cu").Value, "0").ToString.Trim = "" Or JK_Null(DGV_Wynik.Rows(e.RowIndex).Cells.Item("DGV_Wynik_Cu").Value, "0").ToString.Trim = "-", 0, JK_Null(DGV_Wynik.Rows(e.RowIndex).Cells.Item("DGV_Wynik_Cu").Value, "0")).ToString.Replace(".", ","))
                    ' Selects the shown text so that typing replaces the proposed value.
                    _wpisz_wartosc.NumericUpDown.Select(0, Format(_wpisz_wartosc.NumericUpDown.Value, "########0.00").Length + 1)
                Else

                    ' An empty cell, or the import's "-", starts the editor at 0.
                    _wpisz_wartosc.NumericUpDown.Value = CDbl(IIf(JK_Null(DGV_Wynik.Rows(e.RowIndex).Cells.Item(e.ColumnIndex).Value, "0").ToString.Trim = "" Or JK_Null(DGV_Wynik.Rows(e.RowIndex).Cells.Item(e.ColumnIndex).Value, "0").ToString.Trim = "-", 0, JK_Null(DGV_Wynik.Rows(e.RowIndex).Cells.Item(e.ColumnIndex).Value, "0")).ToString.Replace(".", ","))
                    _wpisz_wartosc.NumericUpDown.Select(0, Format(_wpisz_wartosc.NumericUpDown.Value, "########0.00").Length + 1)
                End If
                If _wpisz_wartosc.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Zmieniono_cos = True
                    ' Edits a copy of the bound table and then rebinds it. The new value is
                    ' written to the clicked column of every 'Badanie' row, not only the clicked
                    ' one.
                    Dim dt As DataTable = CType(DGV_Wynik.DataSource, DataTable)
                    Dim _temp_DataTable_FX As DataTable = dt.Select().CopyToDataTable()
                    For Each row As Data.DataRow In _temp_DataTable_FX.Rows
                        If row.Item("JK_Normy_Typ") = "Badanie" Then
                            ' Stored as text with two decimals and a dot, matching the import's
                            ' format.
                            row.Item(DGV_Wynik.Columns(e.ColumnIndex).DataPropertyName) = Format(_wpisz_wartosc.NumericUpDown.Value, "########0.00").Replace(",", ".")
                        End If
                    Next
                    _temp_DataTable_FX.AcceptChanges()
                    DGV_Wynik.DataSource = _temp_DataTable_FX

                    ' Policz_Procenty runs last, so Suma is computed from whatever DataSource
                    ' holds after Wypelnij_Wynik.
                    Wypelnij_Wynik(False)
                    Policz_Procenty()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' For "Badanie" and "Wynik Badania" rows, Suma is the sum of every grid column except ID, Typ,
    ''' both file names, Data and Suma itself. Empty cells and the import's "-" are skipped. The result
    ''' is written with two decimals and a dot, e.g. 60.80 + 39.20 gives "100.00".
    ''' </summary>
    Private Sub Policz_Procenty()


        Dim dt_DGV As DataTable = CType(DGV_Wynik.DataSource, DataTable)
        ' CopyToDataTable throws InvalidOperationException when the table has no rows.
        Dim _temp_DataTable_FX As DataTable = dt_DGV.Select().CopyToDataTable()
        For Each row As Data.DataRow In _temp_DataTable_FX.Rows
            If row.Item("JK_Normy_Typ") = "Badanie" Or row.Item("JK_Normy_Typ") = "Wynik Badania" Then
                Dim Suma_procentow As Double = 0
                ' Only columns present in the grid are summed, so columns missing from DGV_Wynik
                ' do not count toward Suma.
                For Each DGVColumn As DataGridViewColumn In DGV_Wynik.Columns
                    If DGVColumn.DataPropertyName <> "JK_Normy_ID" And _
                       DGVColumn.DataPropertyName <> "JK_Normy_Typ" And _
                       DGVColumn.DataPropertyName <> "JK_Normy_NazwaPliku" And _
                       DGVColumn.DataPropertyName <> "JK_Normy_NazwaPlikuZrod" And _
                       DGVColumn.DataPropertyName <> "JK_Normy_Data" And _
                       DGVColumn.DataPropertyName <> "JK_Normy_Suma" Then
                        If row.Item(DGVColumn.DataPropertyName).ToString.Trim <> "" And row.Item(DGVColumn.DataPropertyName).ToString.Trim <> "-" Then
                            ' Stored values use a dot, which is swapped for a comma before CDbl,
                            ' as in the import.
                            Suma_procentow = Suma_procentow + CDbl(row.Item(DGVColumn.DataPropertyName).ToString.Replace(".", ","))
                        End If

                    End If
                Next
                row.Item("JK_Normy_Suma") = Format(Suma_procentow, "###0.00").Replace(",", ".")
            End If
        Next
        _temp_DataTable_FX.AcceptChanges()
        DGV_Wynik.DataSource = _temp_DataTable_FX

    End Sub

#End Region

#Region "   -  *** ZMIENNE GLOBALNE ***   "

#End Region

End Class
