' Stand-in for the maker's library JK_Bibliotekax_4, which can't be had (see README.md):
' the operators screen. The table dbo.JK_Operatorzy, with a column for each entry of
' Operatorzy_Parametry; operators are added, changed and removed in the grid, and Zapisz stores them.
Public Class JK_Form_Operatorzy
    Inherits Form

    Public DGV_Operatorzy As New DataGridView With {.Name = "DGV_Operatorzy", .Dock = DockStyle.Fill,
                                                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Public WithEvents Button_Zapisz As New Button With {.Name = "Button_Zapisz", .Text = "Zapisz", .DialogResult = DialogResult.OK}
    Public Button_Anuluj As New Button With {.Name = "Button_Anuluj", .Text = "Anuluj", .DialogResult = DialogResult.Cancel}
    Private ReadOnly Operatorzy As DataTable = Tabela_Select("*", "dbo.JK_Operatorzy", "", "JK_Operatorzy_ID", False, 0)

    Public Sub New()
        Text = "Operatorzy"
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(900, 320)
        Controls.AddRange({DGV_Operatorzy, Pasek_Przyciskow(Me, Button_Zapisz, Button_Anuluj)})
    End Sub

    ''' <summary>The grid makes its columns once the window is there: then they get their headers.</summary>
    Private Sub JK_Form_Operatorzy_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        DGV_Operatorzy.DataSource = Operatorzy
        DGV_Operatorzy.Columns("JK_Operatorzy_ID").Visible = False
        DGV_Operatorzy.Columns("JK_Operatorzy_Nazwa").HeaderText = "Operator"
        DGV_Operatorzy.Columns("JK_Operatorzy_Haslo").HeaderText = "Hasło"
        For i As Integer = 1 To Operatorzy_Parametry.Count
            DGV_Operatorzy.Columns("JK_Operatorzy_Param" & i).HeaderText = Operatorzy_Parametry(i - 1)
        Next
    End Sub

    Private Sub Button_Zapisz_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Zapisz.Click
        DGV_Operatorzy.EndEdit()
        BindingContext(Operatorzy).EndCurrentEdit()
        Dim Kolumny = Operatorzy.Columns.Cast(Of DataColumn).Where(Function(k) k.ColumnName <> "JK_Operatorzy_ID").Select(Function(k) k.ColumnName).ToList
        For Each Wiersz As DataRow In Operatorzy.Rows
            If Wiersz.RowState = DataRowState.Deleted Then
                Polecenie("DELETE FROM dbo.JK_Operatorzy WHERE JK_Operatorzy_ID = @id", "@id", Wiersz("JK_Operatorzy_ID", DataRowVersion.Original)).ExecuteNonQuery()
                Continue For
            End If
            Dim Parametry As New List(Of Object) From {"@id", JK_Null(Wiersz("JK_Operatorzy_ID"), 0)}
            For Each Kolumna As String In Kolumny
                Parametry.AddRange({"@" & Kolumna, JK_Null(Wiersz(Kolumna), "")})
            Next
            If Wiersz.RowState = DataRowState.Added AndAlso JK_Null(Wiersz("JK_Operatorzy_Nazwa"), "").ToString.Trim <> "" Then
                Polecenie("INSERT INTO dbo.JK_Operatorzy (" & String.Join(", ", Kolumny) & ") VALUES (@" & String.Join(", @", Kolumny) & ")", Parametry.ToArray).ExecuteNonQuery()
            ElseIf Wiersz.RowState = DataRowState.Modified Then
                Polecenie("UPDATE dbo.JK_Operatorzy SET " & String.Join(", ", Kolumny.Select(Function(k) k & " = @" & k)) & " WHERE JK_Operatorzy_ID = @id", Parametry.ToArray).ExecuteNonQuery()
            End If
        Next
    End Sub

End Class
