' Lists the .txt files in the current directory, loads the chosen one into TextBox1 and reads it
' aloud through a SAPI SpVoice. On Load, the file list is filled first and then MostraElencoVoci
' creates the shared Voice object, which every button and the voice combo box then use. Speech
' runs asynchronously, so the pause, resume and stop buttons can act on speech that is still
' playing.
Imports SpeechLib
Imports System.Text
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        AddHandler TextBox1.TextChanged, AddressOf TextBox1_TextChanged
    End Sub

#Region " Variabili Module Level "
    Private Voice As SpVoice
#End Region
#Region " Pulsanti e menù "

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' If text exists but nothing is selected, the whole text is spoken; otherwise only the
            ' selection is spoken.
            If TextBox1.Text <> "" And TextBox1.SelectedText = "" Then
                ' The async flag makes Speak return at once, so the form stays responsive while
                ' the voice talks.
                Voice.Speak(Me.TextBox1.Text, SpeechVoiceSpeakFlags.SVSFlagsAsync)
            Else
                Voice.Speak(Me.TextBox1.SelectedText, SpeechVoiceSpeakFlags.SVSFlagsAsync)
            End If
        Catch ex As Exception
            MsgBox("Errore di lettura")
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Voice.Pause()
    End Sub

#End Region
#Region " Procedure "

    Private Sub MostraListaDeiFile()

        ' CurDir is read on each call, so the list follows the current directory at the time of
        ' the call.
        Dim strFiles() As String = System.IO.Directory.GetFiles(CurDir())
        Dim strEstensione As String
        Dim strfile As String

        Me.ListBoxFile.Items.Clear()

        For Each strfile In strFiles

            strEstensione = Path.GetExtension(strfile)
            ' The comparison ignores case, so files ending in ".TXT" are listed too.
            If LCase(strEstensione) = ".txt" Then
                ListBoxFile.Items.Add(Path.GetFileNameWithoutExtension(strfile))
            End If
        Next
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "File *.txt presenti in " + CurDir()
        MostraListaDeiFile()
        MostraElencoVoci()
    End Sub

    Private Sub ListBoxFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxFile.SelectedIndexChanged
        LeggiFile(CurDir() + "\" & ListBoxFile.SelectedItem & ".txt")
    End Sub

    Private Sub LeggiFile(ByVal NomeFile As String)
        Dim f As FileStream     'Files
        Dim b() As Byte     'Bytes
        Dim str As System.Text.Encoding     'Encoding
        Dim n As Integer     'Bytes letti
        Dim t As New MemoryStream     'Tutti i bytes del file

        f = File.OpenRead(NomeFile)
        ' ReDim with an upper bound of 200000 gives a 200001-byte buffer; the loop gathers every
        ' chunk into t until Read returns 0.
        ReDim b(200000)
        str = System.Text.Encoding.Default
        n = f.Read(b, 0, b.Length)
        Do While n > 0
            t.Write(b, 0, n)
            n = f.Read(b, 0, b.Length)
        Loop
        ' The bytes are decoded with Encoding.Default.
        TextBox1.Text = str.GetString(t.ToArray)
        f.Close()

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub MostraElencoVoci()
        ' Voice is first created here during Load; the handlers that use it rely on this having
        ' run.
        Voice = New SpVoice
        Dim Voice1 As ISpeechObjectToken

        For Each Voice1 In Voice.GetVoices
            ComboBoxVoci.Items.Add(Voice1.GetDescription)
        Next

        ' Setting the index raises SelectedIndexChanged, which applies the first voice.
        ComboBoxVoci.SelectedIndex = 0

    End Sub

    Private Sub ComboBoxVoci_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxVoci.SelectedIndexChanged
        ' Combo items were added in GetVoices order, so the index maps straight to a token.
        Voice.Voice = Voice.GetVoices.Item(ComboBoxVoci.SelectedIndex)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Passing Nothing with the purge flag drops queued and current speech.
        Voice.Speak(Nothing, SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Voice.Resume()

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Form2.Show()

    End Sub

#End Region

End Class
