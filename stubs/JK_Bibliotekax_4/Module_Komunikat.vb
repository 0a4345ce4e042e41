' Stand-in for the maker's library JK_Bibliotekax_4, which can't be had (see README.md):
' the program's message window.
Public Module Module_Komunikat

    ''' <summary>
    ''' A modal message; "|" in the text starts a new line. The first button answers OK, the second
    ''' button or closing the window answers Cancel. With no button texts there is one "OK" button.
    ''' </summary>
    Public Function JK_Komunikat(Optional ByVal Tlo As _Tlo = _Tlo.Niebieskie, Optional ByVal Ikona As _Ikona = _Ikona.Informacja,
                                 Optional ByVal Tytul As String = "", Optional ByVal Tekst As String = "",
                                 Optional ByVal Przycisk_1 As String = "", Optional ByVal Przycisk_1_Ikona As _Button_Ikona = _Button_Ikona.Zatwierdz_2,
                                 Optional ByVal Przycisk_2 As String = "") As DialogResult
        Using Okno As New Form With {.Name = "JK_Komunikat", .BackColor = If(Tlo = _Tlo.Czerwone, Color.MistyRose, Color.AliceBlue)}
            Okno_Dialogowe(Okno, Tytul, New Size(440, 170))
            Okno.StartPosition = FormStartPosition.CenterScreen
            Dim Obraz As Icon = Nothing
            Select Case Ikona
                Case _Ikona.Blad : Obraz = SystemIcons.Error
                Case _Ikona.Informacja : Obraz = SystemIcons.Information
                Case _Ikona.Pytanie : Obraz = SystemIcons.Question
            End Select
            If Obraz IsNot Nothing Then Okno.Controls.Add(New PictureBox With {.Image = Obraz.ToBitmap, .Location = New Point(12, 12), .Size = New Size(32, 32)})
            Okno.Controls.Add(New Label With {.Name = "Label_Tekst", .Text = Tekst.Replace("|", vbCrLf), .Location = New Point(56, 12), .Size = New Size(372, 110)})

            Dim Przyciski As New List(Of Button) From {New Button With {.Name = "Button_1", .Text = If(Przycisk_1 = "", "OK", Przycisk_1), .DialogResult = DialogResult.OK}}
            If Przycisk_2 <> "" Then Przyciski.Add(New Button With {.Name = "Button_2", .Text = Przycisk_2, .DialogResult = DialogResult.Cancel})
            Okno.Controls.Add(Pasek_Przyciskow(Okno, Przyciski.ToArray))
            Return Okno.ShowDialog()
        End Using
    End Function

    ''' <summary>The error's text and the exception's message in a red message window.</summary>
    Public Sub _Bledy_Obsluga_Komunikatow_Catch(ByVal Tekst As String, ByVal ex As Exception, Optional ByVal Tlo As _Tlo = _Tlo.Czerwone, Optional ByVal Ikona As _Ikona = _Ikona.Blad)
        JK_Komunikat(Tlo, Ikona, "Błąd", Tekst & "||" & ex.Message)
    End Sub

    ''' <summary>A modal window of fixed size in the middle of its owner.</summary>
    Friend Sub Okno_Dialogowe(ByVal Okno As Form, ByVal Tytul As String, ByVal Rozmiar As Size)
        Okno.Text = Tytul
        Okno.FormBorderStyle = FormBorderStyle.FixedDialog
        Okno.StartPosition = FormStartPosition.CenterParent
        Okno.MaximizeBox = False
        Okno.MinimizeBox = False
        Okno.ClientSize = Rozmiar
    End Sub

    ''' <summary>
    ''' A bar at the bottom of the window with its buttons, right to left; the first one is the
    ''' window's accept button and a Cancel one its cancel button.
    ''' </summary>
    Friend Function Pasek_Przyciskow(ByVal Okno As Form, ByVal ParamArray Przyciski() As Button) As FlowLayoutPanel
        Dim Pasek As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40, .FlowDirection = FlowDirection.RightToLeft}
        For Each Przycisk As Button In Przyciski
            Przycisk.Size = New Size(130, 28)
            If Przycisk.DialogResult = DialogResult.Cancel Then Okno.CancelButton = Przycisk
            Pasek.Controls.Add(Przycisk)
        Next
        Okno.AcceptButton = Przyciski(0)
        Return Pasek
    End Function

End Module
