Public Class Form2Tests
    Inherits MainWindowTest

    Private Const Page As String = "Navigate: http://translate.google.com/translate_t?langpair="
    Private Const Notice As String = "La traduzione è limitata ai  1400 primi  caratteri" & vbLf & "Puoi comunque incollare tutta la selezione (già memorizzata in Appunti di Windows)" & vbLf & "direttamente in Google per chiederne poi la traduzione"

    Private ReadOnly Property Translator As Form2
        Get
            Return Global.SintesiVocale.My.MyProject.Forms.Form2
        End Get
    End Property

    <Fact>
    Public Sub TraduciOpensTheTranslatorWithItsPairs()
        Main.Button5.PerformClick()
        Assert.True(Translator.Visible)
        Assert.Equal(12, Translator.ListBox1.Items.Count)
    End Sub

    <Fact>
    Public Sub ImpostaLinguaSendsTheFirst1400CharactersCleaned()
        ' Cutting happens before cleaning: 21 characters precede the x's, so 1379 survive the 1400
        ' limit, then "e'" becomes "è" (sent as UTF-8 %C3%A8), "&" becomes "E" and the two line
        ' breaks become one space.
        Main.TextBox1.Text = "perche' tu & io" & vbCrLf & vbCrLf & "ok" & New String("x"c, 2000)
        Main.Button5.PerformClick()
        Translator.ListBox1.SelectedIndex = 10
        ' Kept in a local because the form is disposed after the click, and the default instance
        ' would then yield a new one.
        Dim form As Form2 = Translator
        Assert.Equal({Page & "it|en&text=perch%C3%A8%20tu%20E%20io%20ok" & New String("x"c, 1379)}, Run(AddressOf form.Button1.PerformClick))
        Assert.Equal("La lingua vale 'it|en'", form.Label1.Text)
        Assert.Equal({Notice}, Messages)
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ASelectionIsSentInsteadOfTheText()
        Main.TextBox1.Text = "uno due " & New String("x"c, 1500)
        Main.Button5.PerformClick()
        Translator.ListBox1.SelectedIndex = 0
        Main.TextBox1.Select(4, 3)
        Dim form As Form2 = Translator
        Assert.Equal({Page & "en|de&text=due"}, Run(AddressOf form.Button1.PerformClick))
        Assert.Empty(Messages)
        Main.Button5.PerformClick()
        Translator.ListBox1.SelectedIndex = 0
        ' Exactly 1400 selected characters, none of them cut, still bring up the notice.
        Main.TextBox1.Select(8, 1400)
        Assert.Equal({Page & "en|de&text=" & New String("x"c, 1400)}, Run(AddressOf Translator.Button1.PerformClick))
        Assert.Equal({Notice}, Messages)
    End Sub

    <Fact>
    Public Sub ImpostaLinguaWithNoPairAsksForOne()
        Main.TextBox1.Text = "ciao"
        Main.Button5.PerformClick()
        ' With no pair chosen nothing is navigated to and the label shows an empty pair.
        Assert.Empty(Run(AddressOf Translator.Button1.PerformClick))
        Assert.Equal("La lingua vale ''", Translator.Label1.Text)
        Assert.Equal({"Devi prima selezionare le lingue per la traduzione"}, Messages)
    End Sub

    <Fact>
    Public Sub ImpostaLinguaWithNoTextSendsNothing()
        Main.Button5.PerformClick()
        Translator.ListBox1.SelectedIndex = 3
        Assert.Empty(Run(AddressOf Translator.Button1.PerformClick))
        Assert.Equal({"Nessun testo selezionato per la traduzione"}, Messages)
    End Sub

    <Fact>
    Public Sub CleanStringAndRemoveCRRules()
        Dim form As New Form2
        ' Control characters below 32 become spaces, while tab, line feed and carriage return
        ' stay.
        Assert.Equal("a b" & vbTab & vbLf & vbCr & " c d", form.CleanString("a" & Chr(1) & "b" & vbTab & vbLf & vbCr & Chr(12) & "c" & Chr(31) & "d"))
        Assert.Equal(",...''""""-TM ", form.CleanString(Chr(130) & Chr(133) & Chr(145) & Chr(146) & Chr(147) & Chr(148) & Chr(149) & Chr(153) & Chr(176)))
        Assert.Equal("àèìòù ÀÈÌÒÙ E", form.CleanString("a'e'i'o'u' A'E'I'O'U' &"))
        ' Each run of line breaks turns into a single space, even a leading one.
        Assert.Equal("a b c", form.RemoveCR("a" & vbCrLf & vbCrLf & "b" & vbLf & "c"))
        Assert.Equal(" a", form.RemoveCR(vbCr & vbLf & "a"))
        Assert.Equal("", form.RemoveCR(""))
    End Sub

End Class
