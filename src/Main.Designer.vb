<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Bar_Files = New System.Windows.Forms.ListBox
        Me.Bar_Preview = New System.Windows.Forms.PictureBox
        Me.Graphic_Files = New System.Windows.Forms.ListBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Graphic_Preview = New System.Windows.Forms.PictureBox
        Me.Bar_Resolution = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Bar_MIME = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Bar_Files_Path = New System.Windows.Forms.ListBox
        Me.Graphic_Files_Path = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Graphic_Resolution = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Graphic_MIME = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Bar_Function = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Change_Image = New System.Windows.Forms.Button
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BarDateiÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BarDateiSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkierteGrafikenSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.OrdnerÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AuflösungImDateinamenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FunktionImDateinamenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Picture_Starts = New System.Windows.Forms.ListBox
        Me.Picture_Changed = New System.Windows.Forms.ListBox
        CType(Me.Bar_Preview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Graphic_Preview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Bar_Files
        '
        Me.Bar_Files.FormattingEnabled = True
        Me.Bar_Files.HorizontalScrollbar = True
        Me.Bar_Files.Location = New System.Drawing.Point(6, 19)
        Me.Bar_Files.Name = "Bar_Files"
        Me.Bar_Files.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.Bar_Files.Size = New System.Drawing.Size(171, 277)
        Me.Bar_Files.TabIndex = 3
        '
        'Bar_Preview
        '
        Me.Bar_Preview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bar_Preview.Location = New System.Drawing.Point(183, 19)
        Me.Bar_Preview.Name = "Bar_Preview"
        Me.Bar_Preview.Size = New System.Drawing.Size(151, 151)
        Me.Bar_Preview.TabIndex = 1
        Me.Bar_Preview.TabStop = False
        '
        'Graphic_Files
        '
        Me.Graphic_Files.FormattingEnabled = True
        Me.Graphic_Files.HorizontalScrollbar = True
        Me.Graphic_Files.Location = New System.Drawing.Point(163, 19)
        Me.Graphic_Files.Name = "Graphic_Files"
        Me.Graphic_Files.Size = New System.Drawing.Size(171, 277)
        Me.Graphic_Files.TabIndex = 4
        '
        'Graphic_Preview
        '
        Me.Graphic_Preview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Graphic_Preview.Location = New System.Drawing.Point(6, 19)
        Me.Graphic_Preview.Name = "Graphic_Preview"
        Me.Graphic_Preview.Size = New System.Drawing.Size(151, 151)
        Me.Graphic_Preview.TabIndex = 2
        Me.Graphic_Preview.TabStop = False
        '
        'Bar_Resolution
        '
        Me.Bar_Resolution.Location = New System.Drawing.Point(183, 228)
        Me.Bar_Resolution.Name = "Bar_Resolution"
        Me.Bar_Resolution.ReadOnly = True
        Me.Bar_Resolution.Size = New System.Drawing.Size(151, 20)
        Me.Bar_Resolution.TabIndex = 9
        Me.Bar_Resolution.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(180, 212)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Auflösung:"
        '
        'Bar_MIME
        '
        Me.Bar_MIME.Location = New System.Drawing.Point(183, 189)
        Me.Bar_MIME.Name = "Bar_MIME"
        Me.Bar_MIME.ReadOnly = True
        Me.Bar_MIME.Size = New System.Drawing.Size(151, 20)
        Me.Bar_MIME.TabIndex = 7
        Me.Bar_MIME.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(180, 173)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "MIME Typ:"
        '
        'Bar_Files_Path
        '
        Me.Bar_Files_Path.FormattingEnabled = True
        Me.Bar_Files_Path.HorizontalScrollbar = True
        Me.Bar_Files_Path.Location = New System.Drawing.Point(18, 393)
        Me.Bar_Files_Path.Name = "Bar_Files_Path"
        Me.Bar_Files_Path.Size = New System.Drawing.Size(171, 160)
        Me.Bar_Files_Path.TabIndex = 14
        '
        'Graphic_Files_Path
        '
        Me.Graphic_Files_Path.FormattingEnabled = True
        Me.Graphic_Files_Path.HorizontalScrollbar = True
        Me.Graphic_Files_Path.Location = New System.Drawing.Point(476, 393)
        Me.Graphic_Files_Path.Name = "Graphic_Files_Path"
        Me.Graphic_Files_Path.Size = New System.Drawing.Size(171, 160)
        Me.Graphic_Files_Path.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 212)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Auflösung:"
        '
        'Graphic_Resolution
        '
        Me.Graphic_Resolution.AccessibleDescription = ""
        Me.Graphic_Resolution.Location = New System.Drawing.Point(6, 228)
        Me.Graphic_Resolution.Name = "Graphic_Resolution"
        Me.Graphic_Resolution.ReadOnly = True
        Me.Graphic_Resolution.Size = New System.Drawing.Size(151, 20)
        Me.Graphic_Resolution.TabIndex = 10
        Me.Graphic_Resolution.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Title = "Bar Datei öffnen"
        '
        'Graphic_MIME
        '
        Me.Graphic_MIME.Location = New System.Drawing.Point(6, 189)
        Me.Graphic_MIME.Name = "Graphic_MIME"
        Me.Graphic_MIME.ReadOnly = True
        Me.Graphic_MIME.Size = New System.Drawing.Size(151, 20)
        Me.Graphic_MIME.TabIndex = 8
        Me.Graphic_MIME.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 173)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "MIME Typ:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Bar_Function)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Bar_Resolution)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Bar_MIME)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Bar_Files)
        Me.GroupBox1.Controls.Add(Me.Bar_Preview)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(342, 302)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bar Datei:"
        '
        'Bar_Function
        '
        Me.Bar_Function.Location = New System.Drawing.Point(183, 267)
        Me.Bar_Function.Name = "Bar_Function"
        Me.Bar_Function.ReadOnly = True
        Me.Bar_Function.Size = New System.Drawing.Size(151, 20)
        Me.Bar_Function.TabIndex = 11
        Me.Bar_Function.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(180, 251)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Funktion:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Change_Image)
        Me.GroupBox2.Controls.Add(Me.Graphic_Resolution)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Graphic_MIME)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Graphic_Files)
        Me.GroupBox2.Controls.Add(Me.Graphic_Preview)
        Me.GroupBox2.Location = New System.Drawing.Point(360, 27)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(342, 302)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Grafiken:"
        '
        'Change_Image
        '
        Me.Change_Image.Location = New System.Drawing.Point(6, 267)
        Me.Change_Image.Name = "Change_Image"
        Me.Change_Image.Size = New System.Drawing.Size(151, 20)
        Me.Change_Image.TabIndex = 11
        Me.Change_Image.Text = "<----"
        Me.Change_Image.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.OptionenToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(713, 24)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BarDateiÖffnenToolStripMenuItem, Me.BarDateiSpeichernToolStripMenuItem, Me.MarkierteGrafikenSpeichernToolStripMenuItem, Me.ToolStripSeparator1, Me.OrdnerÖffnenToolStripMenuItem, Me.ToolStripSeparator2, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.DateiToolStripMenuItem.Text = "&Datei"
        '
        'BarDateiÖffnenToolStripMenuItem
        '
        Me.BarDateiÖffnenToolStripMenuItem.Image = CType(resources.GetObject("BarDateiÖffnenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BarDateiÖffnenToolStripMenuItem.Name = "BarDateiÖffnenToolStripMenuItem"
        Me.BarDateiÖffnenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.BarDateiÖffnenToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.BarDateiÖffnenToolStripMenuItem.Text = "Bar Datei &öffnen"
        '
        'BarDateiSpeichernToolStripMenuItem
        '
        Me.BarDateiSpeichernToolStripMenuItem.Image = CType(resources.GetObject("BarDateiSpeichernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BarDateiSpeichernToolStripMenuItem.Name = "BarDateiSpeichernToolStripMenuItem"
        Me.BarDateiSpeichernToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.BarDateiSpeichernToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.BarDateiSpeichernToolStripMenuItem.Text = "Bar Datei &speichern"
        '
        'MarkierteGrafikenSpeichernToolStripMenuItem
        '
        Me.MarkierteGrafikenSpeichernToolStripMenuItem.Image = CType(resources.GetObject("MarkierteGrafikenSpeichernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MarkierteGrafikenSpeichernToolStripMenuItem.Name = "MarkierteGrafikenSpeichernToolStripMenuItem"
        Me.MarkierteGrafikenSpeichernToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.MarkierteGrafikenSpeichernToolStripMenuItem.Text = "Markierte &Grafiken speichern"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(218, 6)
        '
        'OrdnerÖffnenToolStripMenuItem
        '
        Me.OrdnerÖffnenToolStripMenuItem.Image = CType(resources.GetObject("OrdnerÖffnenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OrdnerÖffnenToolStripMenuItem.Name = "OrdnerÖffnenToolStripMenuItem"
        Me.OrdnerÖffnenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OrdnerÖffnenToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.OrdnerÖffnenToolStripMenuItem.Text = "&Ordner öffnen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(218, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Image = CType(resources.GetObject("BeendenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.BeendenToolStripMenuItem.Text = "&Beenden"
        '
        'OptionenToolStripMenuItem
        '
        Me.OptionenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AuflösungImDateinamenToolStripMenuItem, Me.FunktionImDateinamenToolStripMenuItem})
        Me.OptionenToolStripMenuItem.Name = "OptionenToolStripMenuItem"
        Me.OptionenToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.OptionenToolStripMenuItem.Text = "&Optionen"
        '
        'AuflösungImDateinamenToolStripMenuItem
        '
        Me.AuflösungImDateinamenToolStripMenuItem.Checked = True
        Me.AuflösungImDateinamenToolStripMenuItem.CheckOnClick = True
        Me.AuflösungImDateinamenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AuflösungImDateinamenToolStripMenuItem.Name = "AuflösungImDateinamenToolStripMenuItem"
        Me.AuflösungImDateinamenToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.AuflösungImDateinamenToolStripMenuItem.Text = "&Auflösung im Dateinamen"
        '
        'FunktionImDateinamenToolStripMenuItem
        '
        Me.FunktionImDateinamenToolStripMenuItem.Checked = True
        Me.FunktionImDateinamenToolStripMenuItem.CheckOnClick = True
        Me.FunktionImDateinamenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FunktionImDateinamenToolStripMenuItem.Name = "FunktionImDateinamenToolStripMenuItem"
        Me.FunktionImDateinamenToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.FunktionImDateinamenToolStripMenuItem.Text = "&Funktion im Dateinamen"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(25, 20)
        Me.ToolStripMenuItem1.Text = "&?"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Image = CType(resources.GetObject("HilfeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.HilfeToolStripMenuItem.Text = "&Hilfe"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AboutToolStripMenuItem.Text = "&Über"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(302, -110)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(120, 95)
        Me.ListBox1.TabIndex = 19
        '
        'Picture_Starts
        '
        Me.Picture_Starts.FormattingEnabled = True
        Me.Picture_Starts.Location = New System.Drawing.Point(195, 393)
        Me.Picture_Starts.Name = "Picture_Starts"
        Me.Picture_Starts.Size = New System.Drawing.Size(135, 160)
        Me.Picture_Starts.TabIndex = 20
        '
        'Picture_Changed
        '
        Me.Picture_Changed.FormattingEnabled = True
        Me.Picture_Changed.Location = New System.Drawing.Point(336, 393)
        Me.Picture_Changed.Name = "Picture_Changed"
        Me.Picture_Changed.Size = New System.Drawing.Size(134, 160)
        Me.Picture_Changed.TabIndex = 21
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(713, 336)
        Me.Controls.Add(Me.Picture_Changed)
        Me.Controls.Add(Me.Picture_Starts)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Bar_Files_Path)
        Me.Controls.Add(Me.Graphic_Files_Path)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BREW Graphicpatch Creator"
        CType(Me.Bar_Preview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Graphic_Preview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Bar_Files As System.Windows.Forms.ListBox
    Friend WithEvents Bar_Preview As System.Windows.Forms.PictureBox
    Friend WithEvents Graphic_Files As System.Windows.Forms.ListBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Graphic_Preview As System.Windows.Forms.PictureBox
    Friend WithEvents Bar_Resolution As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Bar_MIME As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Bar_Files_Path As System.Windows.Forms.ListBox
    Friend WithEvents Graphic_Files_Path As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Graphic_Resolution As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Graphic_MIME As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarDateiÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarDateiSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkierteGrafikenSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OrdnerÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bar_Function As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents OptionenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Change_Image As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Picture_Starts As System.Windows.Forms.ListBox
    Friend WithEvents AuflösungImDateinamenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FunktionImDateinamenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Picture_Changed As System.Windows.Forms.ListBox

End Class
