Imports SHDocVw
Imports System.Runtime.InteropServices

Partial Public Class Form2
    Dim Glo_Lingua As String

    Public Sub GoogleInWord()
        'TRADURRE UN TESTO CON GOOGLETRANSLATOR, 10 Lug 2007
        Dim strTesto As String
        Dim strLingua As String
        Dim stslen As String
        Dim strTestoSel As String
        Dim strTestoselLen As String

        strTesto = Form1.TextBox1.Text
        strLingua = Glo_Lingua
        stslen = Len(strTesto)

        ' stslen holds the length as text, and Visual Basic converts it back to a number for this
        ' comparison.
        If stslen > 1400 Then
            stslen = 1400
            ' Keeps the first 1400 characters, so a 2000-character text is sent as characters 1 to
            ' 1400.
            strTesto = Mid$(strTesto, 1, stslen)
        End If

        'se esiste del testo selezionato (strTestoSel), si traduce solo esso
        'e non tutto il testo
        strTestoSel = Form1.TextBox1.SelectedText
        ' The selection is capped on its own, because it is sent instead of the whole text.
        strTestoselLen = Len(strTestoSel)
        If strTestoselLen > 1400 Then
            strTestoselLen = 1400
            strTestoSel = Mid$(strTestoSel, 1, strTestoselLen)
        End If

        ' The selection is checked before the whole text, so any selected text replaces the full
        ' text. The capped length is never above 1400, so a selection of exactly 1400 characters
        ' also shows the warning.
        If Form1.TextBox1.SelectedText <> "" And strTestoselLen >= 1400 Then
            MsgBox("La traduzione è limitata ai  " & strTestoselLen & " " & _
                   "primi  caratteri" & Chr(10) & _
                   "Puoi comunque incollare tutta la selezione (già memorizzata in" & _
                   " Appunti di Windows)" & Chr(10) & _
                   "direttamente in Google per chiederne poi la traduzione", _
                   MsgBoxStyle.OkOnly, "Sintesi Vocale by Luca Verdi")
            strTesto = openGoogle(strTestoSel, strLingua)
        ElseIf Form1.TextBox1.SelectedText <> "" And strTestoselLen < 1400 Then
            strTesto = openGoogle(strTestoSel, strLingua)
        ElseIf strTesto <> "" And Form1.TextBox1.SelectedText = "" Then
            ' Here stslen is the length of the whole text, at most 1400; as for the selection, the
            ' warning is shown only when the text reaches 1400 characters.
            If stslen >= 1400 Then
                MsgBox("La traduzione è limitata ai  " & stslen & " " & _
                       "primi  caratteri" & Chr(10) & _
                       "Puoi comunque incollare tutta la selezione (già memorizzata in" & _
                       " Appunti di Windows)" & Chr(10) & _
                       "direttamente in Google per chiederne poi la traduzione", _
                       MsgBoxStyle.OkOnly, "Sintesi Vocale by Luca Verdi")
            End If

            strTesto = openGoogle(strTesto, strLingua)
        Else
            ' This is reached only when both the text and the selection are empty.
            MsgBox("Nessun testo selezionato per la traduzione", MsgBoxStyle.OkOnly, "Sintesi Vocale by Luca Verdi")
        End If

    End Sub

    ''' <summary>
    ''' Glo_Lingua starts empty so that a click with no list item chosen is caught before anything
    ''' is sent.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Glo_Lingua = ""
        ListBox1.Items.Add("Inglese         -> Tedesco")
        ListBox1.Items.Add("Inglese         -> Spagnolo")
        ListBox1.Items.Add("Inglese         -> Francese")
        ListBox1.Items.Add("Inglese         -> Italiano")
        ListBox1.Items.Add("Inglese         -> Portoghese")
        ListBox1.Items.Add("Tedesco      -> Inglese")
        ListBox1.Items.Add("Tedesco      -> Francese")
        ListBox1.Items.Add("Spagnolo     -> Inglese")
        ListBox1.Items.Add("Francese     -> Inglese")
        ListBox1.Items.Add("Francese     -> Tedesco")
        ListBox1.Items.Add("Italiano          -> Inglese")
        ListBox1.Items.Add("Portoghese -> Inglese")
    End Sub

    ''' <summary>
    ''' Throws for an index outside 0 to Count-1.
    ''' </summary>
    Private Function GetItemText(ByVal i As Integer) As String
        Return ListBox1.Items(i)
    End Function

    ''' <summary>
    ''' Each index must match the item's position as added in Form2_Load; the first selected index
    ''' in this chain decides the source|target code pair.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'queste qui sotto sono le GL_ che poi vengono passate a Google per la traduzione
        'ATTENZIONE: le strONE sono dei valori letterali per GOOGLE
        'in it|en si traduce l'italiano in inglese PER GOOGLE

        If ListBox1.GetSelected(0) Then
            Glo_Lingua = "en|de" 'Inglese -> Tedesco
        ElseIf ListBox1.GetSelected(1) Then
            Glo_Lingua = "en|es" 'Inglese -> Spagnolo
        ElseIf ListBox1.GetSelected(2) Then
            Glo_Lingua = "en|fr" 'Inglese -> Francese
        ElseIf ListBox1.GetSelected(3) Then
            Glo_Lingua = "en|it" 'Inglese -> Italiano
        ElseIf ListBox1.GetSelected(4) Then
            Glo_Lingua = "en|pt" 'Inglese -> Portoghese
        ElseIf ListBox1.GetSelected(5) Then
            Glo_Lingua = "de|en" 'Tedesco -> Inglese
        ElseIf ListBox1.GetSelected(6) Then
            Glo_Lingua = "de|fr" 'Tedesco -> Francese
        ElseIf ListBox1.GetSelected(7) Then
            Glo_Lingua = "es|en" 'Spagnolo -> Inglese
        ElseIf ListBox1.GetSelected(8) Then
            Glo_Lingua = "fr|en" 'Francese  -> Inglese
        ElseIf ListBox1.GetSelected(9) Then
            Glo_Lingua = "fr|de" 'Francese -> Tedesco
        ElseIf ListBox1.GetSelected(10) Then
            Glo_Lingua = "it|en" 'Italiano  -> Inglese
        ElseIf ListBox1.GetSelected(11) Then
            Glo_Lingua = "pt|en" 'Portoghese  -> Inglese
        End If

        'verifica che sia stata già selezionata, in questo programma, una lingua
        Label1.Text = "La lingua vale '" & Glo_Lingua & "'"
        If Glo_Lingua = "" Then
            MsgBox("Devi prima selezionare le lingue per la traduzione", _
                    MsgBoxStyle.Critical, "Sintesi Vocale by Luca Verdi")
            Exit Sub
        End If

        ' GoogleInWord reads Glo_Lingua, so the pair must be set before this call.
        GoogleInWord()
        Me.Close()
    End Sub

    'in Form2 = apre Google con il testo ripulito e la coppia di lingue, e ne rende l'indirizzo
    Public Function openGoogle(ByVal strTesto As String, ByVal strLingua As String) As String
        Dim IE As New InternetExplorer
        Dim strURL As String
        strURL = "http://translate.google.com/translate_t?langpair=" & strLingua & _
                 "&text=" & Uri.EscapeDataString(RemoveCR(CleanString(strTesto)))
        IE.Visible = True
        IE.Navigate(strURL)
        openGoogle = strURL
    End Function

    'in Form2
    Public Function CleanString(ByVal strDirty As String) As String
        'clean : processo diagnostico di ricerca caratteri strani
        'dovuti a programmi di scrittura come word
        Dim strClean As String
        Dim i As Integer
        strClean = strDirty
        ' Control codes become spaces, but tab (9), LF (10) and CR (13) are kept.
        For i = 1 To 8
            strClean = Replace(strClean, Chr(i), " ")
        Next i
        For i = 11 To 12
            strClean = Replace(strClean, Chr(i), " ")
        Next i
        For i = 14 To 31
            strClean = Replace(strClean, Chr(i), " ")
        Next i
        ' Chr maps codes 128 to 255 through the current ANSI code page.
        strClean = Replace(strClean, Chr(130), ",")      ' Monocode comma.
        strClean = Replace(strClean, Chr(133), "...")    ' A bit wider then 3 dots.
        strClean = Replace(strClean, Chr(145), "'")      ' Monocode left single quote.
        strClean = Replace(strClean, Chr(146), "'")      ' Monocode right single quote.
        strClean = Replace(strClean, Chr(147), """")     ' Monocode left double quote.
        strClean = Replace(strClean, Chr(148), """")     ' Monocode right double quote.
        strClean = Replace(strClean, Chr(149), "-")      ' Monocode dash.
        strClean = Replace(strClean, Chr(153), "TM")     ' Trademark.
        strClean = Replace(strClean, Chr(176), " ")      ' MS degree.
        strClean = Replace(strClean, "&", "E")           ' Ampersand.
        ' Replace compares case-sensitively by default, so each case needs its own line; for
        ' example "perche'" becomes "perchè".
        strClean = Replace(strClean, "a'", "à")
        strClean = Replace(strClean, "e'", "è")
        strClean = Replace(strClean, "i'", "ì")
        strClean = Replace(strClean, "o'", "ò")
        strClean = Replace(strClean, "u'", "ù")
        strClean = Replace(strClean, "A'", "À")
        strClean = Replace(strClean, "E'", "È")
        strClean = Replace(strClean, "I'", "Ì")
        strClean = Replace(strClean, "O'", "Ò")
        strClean = Replace(strClean, "U'", "Ù")
        CleanString = strClean
    End Function

    'in Form2 = elimina i CR/LF in un testo
    Function RemoveCR(ByVal strText As String) As String
        Dim SkipNextSpace As Boolean
        Dim i As Long
        Dim strLetter As String
        Dim strResult As String
        strResult = ""
        ' Each run of CR and LF becomes a single space, so "a" CR LF CR LF "b" gives "a b".
        ' Leading line breaks leave a leading space, and empty input gives "".
        For i = 1 To Len(strText)
            strLetter = Mid$(strText, i, 1)
            If strLetter <> Chr(13) And strLetter <> Chr(10) Then
                strResult = strResult + strLetter
                SkipNextSpace = False
            Else
                If SkipNextSpace = False Then
                    strResult = strResult + Chr(32)
                End If
                SkipNextSpace = True
            End If
        Next
        RemoveCR = strResult
    End Function

End Class
