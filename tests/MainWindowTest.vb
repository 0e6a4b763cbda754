''' <summary>
''' Opens the program's main window, the default instance Form1, on a folder of its own, and
''' closes every window when the test ends.
''' </summary>
Public MustInherit Class MainWindowTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Protected ReadOnly Messages As New List(Of String)
    ' Longer than Form1's read buffer, in the system's code page.
    Protected ReadOnly LongText As String = "1+1=2, perchè " & New String("x"c, 200000) & " fine"

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        File.WriteAllText(Path.Combine(Folder, "uno.txt"), "Buongiorno a tutti" & vbCrLf & "seconda riga")
        File.WriteAllText(Path.Combine(Folder, "quattro.txt"), "")
        File.WriteAllBytes(Path.Combine(Folder, "lungo.txt"), Text.Encoding.Default.GetBytes(LongText))
        File.WriteAllText(Path.Combine(Folder, "DUE.TXT"), "")
        File.WriteAllText(Path.Combine(Folder, "tre.doc"), "")
        Environment.CurrentDirectory = Folder
        Main.Show()
    End Sub

    Protected ReadOnly Property Main As Form1
        Get
            Return Global.SintesiVocale.My.MyProject.Forms.Form1
        End Get
    End Property

    ''' <summary>
    ''' Runs the action, closing each message box that it opens into Messages, and returns
    ''' the lines that the stand-ins wrote meanwhile.
    ''' </summary>
    Protected Function Run(ByVal action As Action) As String()
        Dim output As New StringWriter
        Dim saved As TextWriter = Console.Out
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If box.GetType().Name = "MessageBoxForm" Then
                                            Messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                                            box.Close()
                                        End If
                                    Next
                                End Sub
        Console.SetOut(output)
        closer.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            closer.Dispose()
            Console.SetOut(saved)
        End Try
        Return output.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            window.Close()
        Next
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(Folder, True)
    End Sub

End Class
