Imports System.Windows.Forms
Imports Xunit

' Each test drives the real Programm form through its controls, found by name.
Public Class ProgrammTests

    ''' <summary>
    ''' Builds and shows a new form, fills the key and text boxes, then clicks the named buttons in
    ''' order. The caller must dispose the returned form.
    ''' </summary>
    Private Shared Function Press(ByVal key As String, ByVal text As String, ParamArray buttons() As String) As Programm
        Dim form As New Programm()
        ' The form is shown first because PerformClick does nothing on a button that cannot be
        ' selected.
        form.Show()
        form.Controls("tb_key").Text = key
        form.Controls("tb_out").Text = text
        For Each name As String In buttons
            CType(form.Controls(name), Button).PerformClick()
        Next
        Return form
    End Function

    <Fact>
    Public Sub MainFormOpensWithItsIcon()
        Using form As New Programm()
            form.Show()
            Assert.True(form.Visible)
            Assert.Equal("MainForm -текст по Вижинеру", form.Text)
            Assert.Equal(16, form.Icon.Width)
        End Using
    End Sub

    <Fact>
    Public Sub CryptCleansKeyAndSkipsNonLetters()
        ' Ш shifted by Е becomes Э, and by Б becomes Щ. The comma passes through without using up
        ' a key letter. Digits, spaces, Ё, Latin letters and punctuation are removed from the key.
        Using form = Press("Е1 Ё-Б_q!", "ш,ш", "tb_crypt")
            Assert.Equal("ЕБ", form.Controls("tb_key").Text)
            Assert.Equal("Э,Щ", form.Controls("tb_out").Text)
            Assert.Equal("CR, Entropy: " & Programm.getEntopyPercent("Э,Щ"), form.Controls("Label3").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DeCryptGivesBackPlainText()
        ' Encrypting and then decrypting gives back the text in uppercase, with Ё, commas, spaces
        ' and "!" unchanged.
        Using form = Press("Ключ", "Ёжик, в тумане!", "tb_crypt", "bt_de")
            Assert.Equal("ЁЖИК, В ТУМАНЕ!", form.Controls("tb_out").Text)
            Assert.Equal("DE, Entropy: " & Programm.getEntopyPercent("ЁЖИК, В ТУМАНЕ!"), form.Controls("Label3").Text)
        End Using
    End Sub

    <Fact>
    Public Sub EntropyPercent()
        Assert.Equal((81.25).ToString() & "%", Programm.getEntopyPercent("АБ"))
        ' An empty string gives NaN instead of throwing.
        Assert.Equal("NaN%", Programm.getEntopyPercent(""))
    End Sub

    <Fact>
    Public Sub ShiftWrapsPastYa()
        ' Я shifted by one wraps around to А, and decrypting wraps it back.
        Using form = Press("Б", "Я", "tb_crypt")
            Assert.Equal("А", form.Controls("tb_out").Text)
            CType(form.Controls("bt_de"), Button).PerformClick()
            Assert.Equal("Я", form.Controls("tb_out").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ShortKeyRepeats()
        ' Lowercase input comes out in uppercase, and the two-letter key starts over after every
        ' second letter.
        Using form = Press("БВ", "ааааа", "tb_crypt")
            Assert.Equal("БВБВБ", form.Controls("tb_out").Text)
        End Using
    End Sub

End Class
