' Stand-in for the maker's library JK_Bibliotekax_4, which can't be had (see README.md):
' reading a text file of fields into a DataTable.
Public Module JK_Form_Mapowanie_Module

    Public Enum JK_Form_Mapowanie_Format
        CSV
    End Enum

End Module

Public Module JK_CRC32_Module

    Public Enum _Encoding_Enum
        UTF8
    End Enum

End Module

Public Module JK_Wczytaj_Pliki

    ''' <summary>
    ''' A DataTable of strings from the file, read from line Pierwsza_Linia (1 is the first). With
    ''' Naglowek the first line read names the columns, and a name already taken gets "#" and a
    ''' running number (Zn, Zn#1, ...); without it the columns are numbered. Every further line is a
    ''' row; an empty field is DBNull, and a qualifier is stripped from around the fields.
    ''' </summary>
    Public Function Wczytaj_Plik_do_DataTab(ByVal Plik As String, ByVal Format As JK_Form_Mapowanie_Format, ByVal Kodowanie As _Encoding_Enum,
                                            ByVal Naglowek As Boolean, ByVal Separator As String, ByVal Kwalifikator As String,
                                            ByVal Pierwsza_Linia As Integer) As DataTable
        Dim Tabela As New DataTable
        Dim Linie() As String = IO.File.ReadAllLines(Plik, Text.Encoding.UTF8)
        For n As Integer = Pierwsza_Linia - 1 To Linie.Length - 1
            If Linie(n).Trim = "" Then Continue For
            Dim Pola() As String = JK_Split(Linie(n), Separator, StringSplitOptions.None)
            If Kwalifikator <> "" Then
                For i As Integer = 0 To Pola.Length - 1
                    If Pola(i).StartsWith(Kwalifikator) AndAlso Pola(i).EndsWith(Kwalifikator) AndAlso Pola(i).Length >= 2 * Kwalifikator.Length Then
                        Pola(i) = Pola(i).Substring(Kwalifikator.Length, Pola(i).Length - 2 * Kwalifikator.Length)
                    End If
                Next
            End If

            If Naglowek AndAlso Tabela.Columns.Count = 0 Then
                For Each Pole As String In Pola
                    Dim Nazwa As String = Pole
                    Dim Numer As Integer = 0
                    While Nazwa <> "" AndAlso Tabela.Columns.Contains(Nazwa)
                        Numer += 1
                        Nazwa = Pole & "#" & Numer
                    End While
                    Tabela.Columns.Add(Nazwa)
                Next
            Else
                While Tabela.Columns.Count < Pola.Length
                    Tabela.Columns.Add((Tabela.Columns.Count + 1).ToString)
                End While
                Dim Wiersz As DataRow = Tabela.NewRow
                For i As Integer = 0 To Pola.Length - 1
                    If Pola(i) <> "" Then Wiersz(i) = Pola(i)
                Next
                Tabela.Rows.Add(Wiersz)
            End If
        Next
        Return Tabela
    End Function

End Module
