Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ListBoxFile = New System.Windows.Forms.ListBox
        Me.ComboBoxVoci = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip4 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(336, 280)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 24)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Leggi"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(336, 48)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(438, 199)
        Me.TextBox1.TabIndex = 1
        Me.ToolTip2.SetToolTip(Me.TextBox1, "Il testo viene copiato dal file .txt selezionato nel Listbox." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "E' possibile incollare il testo di un file anche di word." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "E' possibile anche selezionare solo una parte del testo da far leggere")
        '
        'ListBoxFile
        '
        Me.ListBoxFile.Location = New System.Drawing.Point(32, 48)
        Me.ListBoxFile.Name = "ListBoxFile"
        Me.ListBoxFile.Size = New System.Drawing.Size(226, 199)
        Me.ListBoxFile.TabIndex = 2
        Me.ToolTip3.SetToolTip(Me.ListBoxFile, resources.GetString("ListBoxFile.ToolTip"))
        '
        'ComboBoxVoci
        '
        Me.ComboBoxVoci.Location = New System.Drawing.Point(32, 283)
        Me.ComboBoxVoci.Name = "ComboBoxVoci"
        Me.ComboBoxVoci.Size = New System.Drawing.Size(226, 21)
        Me.ComboBoxVoci.TabIndex = 3
        Me.ComboBoxVoci.Text = "ComboBoxVoci"
        Me.ToolTip1.SetToolTip(Me.ComboBoxVoci, "Le voci selezionabili sono quelle di Sam installata con Windows XP e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "quella di Silvia che viene i" & _
                "nstallata nel sistema con il programma " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """RSSolo4ItalianSi" & _
                "lvia.exe""")
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(573, 280)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 24)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Pausa"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(459, 280)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 24)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Stop"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(710, 280)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(64, 24)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "Riprendi"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 15)
        Me.Label1.TabIndex = 7
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(514, 347)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(71, 33)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "Traduci"
        Me.ToolTip4.SetToolTip(Me.Button5, "Apre la form del traduttore del testo presente nel Text Box " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "o di una sua selezione")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Selezionare una ""voce"" presente in Sintesi vocale di sistema"
        '
        'ToolTip2
        '
        Me.ToolTip2.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip2.ToolTipTitle = "TEXT BOX"
        '
        'ToolTip3
        '
        Me.ToolTip3.ToolTipTitle = "List Box"
        '
        'ToolTip4
        '
        Me.ToolTip4.ToolTipTitle = "Traduci con Google"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(788, 439)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ComboBoxVoci)
        Me.Controls.Add(Me.ListBoxFile)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Sintesi Vocale by GT - VB 2005"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ListBoxFile As System.Windows.Forms.ListBox
    Friend WithEvents ComboBoxVoci As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip3 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip4 As System.Windows.Forms.ToolTip
    Friend WithEvents Button4 As System.Windows.Forms.Button

End Class
