Public Class Form1Tests
    Inherits MainWindowTest

    <Fact>
    Public Sub StartListsTheTxtFilesAndTheVoices()
        Assert.Equal("File *.txt presenti in " & Folder, Main.Label1.Text)
        ' DUE.TXT is listed and tre.doc is not, so the extension match ignores case and names
        ' appear without it; sorting keeps the check independent of listing order.
        Assert.Equal({"DUE", "lungo", "quattro", "uno"}, Main.ListBoxFile.Items.Cast(Of String).OrderBy(Function(name) name))
        Assert.Equal(New SpeechLib.SpVoice().GetVoices().Select(Function(voice) voice.GetDescription()), Main.ComboBoxVoci.Items.Cast(Of String))
        Assert.Equal(0, Main.ComboBoxVoci.SelectedIndex)
    End Sub

    <Fact>
    Public Sub ChoosingAFileCopiesItsTextIntoTheTextBox()
        Main.ListBoxFile.SelectedItem = "uno"
        Assert.Equal("Buongiorno a tutti" & vbCrLf & "seconda riga", Main.TextBox1.Text)
        Main.ListBoxFile.SelectedItem = "lungo"
        ' The long file is bigger than Form1's read buffer, so this checks that every chunk is
        ' joined and decoded in the system code page.
        Assert.Equal(LongText, Main.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub TheChosenVoiceReadsTheNextText()
        Main.ComboBoxVoci.SelectedIndex = 1
        Main.TextBox1.Text = "ciao"
        Assert.Equal({"Silvia: ciao"}, Run(AddressOf Main.Button1.PerformClick))
    End Sub

    <Fact>
    Public Sub LeggiReadsTheSelectionElseTheWholeTextAndNothingWhenEmpty()
        Main.TextBox1.Text = "ciao a tutti"
        Assert.Equal({"Microsoft Sam: ciao a tutti"}, Run(AddressOf Main.Button1.PerformClick))
        ' Characters 5 to 5 of "ciao a tutti" are "a", so only the selection is read.
        Main.TextBox1.Select(5, 1)
        Assert.Equal({"Microsoft Sam: a"}, Run(AddressOf Main.Button1.PerformClick))
        Main.TextBox1.Text = ""
        Assert.Empty(Run(AddressOf Main.Button1.PerformClick))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub PausaAndRiprendiPauseAndResumeTheSpeech()
        Assert.Equal({"pause", "resume"}, Run(Sub()
                                                  Main.Button2.PerformClick()
                                                  Main.Button4.PerformClick()
                                              End Sub))
    End Sub

    <Fact>
    Public Sub StopPurgesTheSpeech()
        Assert.Equal({"purge"}, Run(AddressOf Main.Button3.PerformClick))
    End Sub

End Class
