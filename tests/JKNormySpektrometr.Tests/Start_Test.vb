Imports JK_Bibliotekax_4.Module_JK_Tabele
Imports JK_Normy_Spektrometr

Public Class Start_Test

    <Fact>
    Public Sub Start_tworzy_baze_i_loguje_administratora()
        Using F As Form1 = Nowy_Form1()
            ' top(0) returns no rows, only the column layout.
            Dim Kolumny = Tabela_Select("top(0) *", "dbo.JK_Normy", "", "", False, 0).Columns.Cast(Of DataColumn).Select(Function(k) k.ColumnName)
            ' Equal compares in sequence, so the column order is checked as well as the names.
            Assert.Equal(("ID Typ NazwaPliku NazwaPlikuZrod Data parentID Operator Zn Pb Sn P Mn Fe Ni Si Mg Al S Sb Cu Plik Archiv").Split(" "c).Select(Function(k) "JK_Normy_" & k), Kolumny)

            Zaloguj(F)
            Assert.Equal("operator: Administrator", F.TSL_Status.Text)
            ' Both menu items are expected to be visible once the administrator is logged in.
            Assert.True(F.TSMI_Konfiguracja.Visible)
            Assert.True(F.TSMI_Operatorzy.Visible)
        End Using
    End Sub

End Class
