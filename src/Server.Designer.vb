<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Server
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Server))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Auswählen = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Ergebnis = New System.Windows.Forms.TabPage()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Result = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Frage = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AntwortFrage = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Abwarten = New System.Windows.Forms.TabPage()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Ergebnis2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Punkte = New System.Windows.Forms.Label()
        Me.Player = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Round = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Punkte2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Auswählen.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ergebnis.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frage.SuspendLayout()
        Me.AntwortFrage.SuspendLayout()
        Me.Abwarten.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.ToolStripLabel2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(555, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(20, 22)
        Me.ToolStripLabel1.Text = "IP:"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripLabel2.Text = "Port:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Auswählen)
        Me.TabControl1.Controls.Add(Me.Ergebnis)
        Me.TabControl1.Controls.Add(Me.Frage)
        Me.TabControl1.Controls.Add(Me.AntwortFrage)
        Me.TabControl1.Controls.Add(Me.Abwarten)
        Me.TabControl1.Location = New System.Drawing.Point(12, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(531, 272)
        Me.TabControl1.TabIndex = 1
        '
        'Auswählen
        '
        Me.Auswählen.Controls.Add(Me.Button1)
        Me.Auswählen.Controls.Add(Me.PictureBox1)
        Me.Auswählen.Controls.Add(Me.RadioButton5)
        Me.Auswählen.Controls.Add(Me.RadioButton3)
        Me.Auswählen.Controls.Add(Me.RadioButton4)
        Me.Auswählen.Controls.Add(Me.RadioButton2)
        Me.Auswählen.Controls.Add(Me.RadioButton1)
        Me.Auswählen.Location = New System.Drawing.Point(4, 22)
        Me.Auswählen.Name = "Auswählen"
        Me.Auswählen.Padding = New System.Windows.Forms.Padding(3)
        Me.Auswählen.Size = New System.Drawing.Size(523, 246)
        Me.Auswählen.TabIndex = 0
        Me.Auswählen.Text = "Auswählen"
        Me.Auswählen.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(169, 212)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(166, 23)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Absenden"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(169, 89)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(166, 117)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioButton5.ImageIndex = 3
        Me.RadioButton5.ImageList = Me.ImageList1
        Me.RadioButton5.Location = New System.Drawing.Point(406, 22)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(64, 50)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Schere.jpg")
        Me.ImageList1.Images.SetKeyName(1, "Echse.jpg")
        Me.ImageList1.Images.SetKeyName(2, "Papier.jpg")
        Me.ImageList1.Images.SetKeyName(3, "Spock.jpg")
        Me.ImageList1.Images.SetKeyName(4, "Stein.jpg")
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioButton3.ImageIndex = 2
        Me.RadioButton3.ImageList = Me.ImageList1
        Me.RadioButton3.Location = New System.Drawing.Point(200, 22)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(64, 50)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioButton4.ImageIndex = 1
        Me.RadioButton4.ImageList = Me.ImageList1
        Me.RadioButton4.Location = New System.Drawing.Point(316, 22)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(64, 50)
        Me.RadioButton4.TabIndex = 2
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioButton2.ImageIndex = 4
        Me.RadioButton2.ImageList = Me.ImageList1
        Me.RadioButton2.Location = New System.Drawing.Point(104, 22)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(64, 50)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioButton1.ImageIndex = 0
        Me.RadioButton1.ImageList = Me.ImageList1
        Me.RadioButton1.Location = New System.Drawing.Point(16, 22)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(64, 50)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Ergebnis
        '
        Me.Ergebnis.Controls.Add(Me.ProgressBar1)
        Me.Ergebnis.Controls.Add(Me.Result)
        Me.Ergebnis.Controls.Add(Me.GroupBox2)
        Me.Ergebnis.Controls.Add(Me.GroupBox1)
        Me.Ergebnis.Location = New System.Drawing.Point(4, 22)
        Me.Ergebnis.Name = "Ergebnis"
        Me.Ergebnis.Padding = New System.Windows.Forms.Padding(3)
        Me.Ergebnis.Size = New System.Drawing.Size(523, 246)
        Me.Ergebnis.TabIndex = 1
        Me.Ergebnis.Text = "Ergebnis"
        Me.Ergebnis.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(208, 140)
        Me.ProgressBar1.Maximum = 3
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 23)
        Me.ProgressBar1.TabIndex = 3
        Me.ProgressBar1.Visible = False
        '
        'Result
        '
        Me.Result.AutoSize = True
        Me.Result.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Result.ForeColor = System.Drawing.Color.Red
        Me.Result.Location = New System.Drawing.Point(204, 114)
        Me.Result.Name = "Result"
        Me.Result.Size = New System.Drawing.Size(79, 23)
        Me.Result.TabIndex = 2
        Me.Result.Text = "Result"
        Me.Result.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBox3)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(267, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(250, 234)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(6, 33)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(238, 195)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Wahl des anderen:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(255, 234)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(9, 33)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(240, 195)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Deine Wahl:"
        '
        'Frage
        '
        Me.Frage.Controls.Add(Me.Label6)
        Me.Frage.Controls.Add(Me.TextBox2)
        Me.Frage.Controls.Add(Me.Button2)
        Me.Frage.Controls.Add(Me.TextBox1)
        Me.Frage.Controls.Add(Me.Label5)
        Me.Frage.Location = New System.Drawing.Point(4, 22)
        Me.Frage.Name = "Frage"
        Me.Frage.Size = New System.Drawing.Size(523, 246)
        Me.Frage.TabIndex = 2
        Me.Frage.Text = "Frage"
        Me.Frage.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Antwort:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(6, 81)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(501, 21)
        Me.TextBox2.TabIndex = 3
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(6, 108)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(107, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Absenden"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(6, 38)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(501, 21)
        Me.TextBox1.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(502, 26)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Stellen Sie ihrem Revalen eine Frage, wenn er sie falsch beantwortet wird ihm 1 Pu" & _
    "nkt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "abgezogen und wenn er sie richtig beantwortet bekommt er 2 P" & _
    "unkte dazu:"
        '
        'AntwortFrage
        '
        Me.AntwortFrage.Controls.Add(Me.Button3)
        Me.AntwortFrage.Controls.Add(Me.TextBox4)
        Me.AntwortFrage.Controls.Add(Me.TextBox3)
        Me.AntwortFrage.Controls.Add(Me.Label9)
        Me.AntwortFrage.Controls.Add(Me.Label8)
        Me.AntwortFrage.Controls.Add(Me.Label7)
        Me.AntwortFrage.Location = New System.Drawing.Point(4, 22)
        Me.AntwortFrage.Name = "AntwortFrage"
        Me.AntwortFrage.Size = New System.Drawing.Size(523, 246)
        Me.AntwortFrage.TabIndex = 3
        Me.AntwortFrage.Text = "AntwortFrage"
        Me.AntwortFrage.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(6, 209)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(102, 23)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Absenden"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(6, 182)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(501, 21)
        Me.TextBox4.TabIndex = 4
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(6, 79)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(501, 75)
        Me.TextBox3.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 166)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Deine Antwort:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Frage des Revalen:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(496, 39)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Gleich wird eine Frage ihres Revalen erscheinen und wenn du sie richtig beantwort" & _
    "est" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bekommst du 2 Punkte aber wenn du sie jedoch falsch beantwortest wir" & _
    "d dir 1 Punkt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "abgezogen:"
        '
        'Abwarten
        '
        Me.Abwarten.Controls.Add(Me.Button4)
        Me.Abwarten.Controls.Add(Me.Ergebnis2)
        Me.Abwarten.Controls.Add(Me.Label11)
        Me.Abwarten.Controls.Add(Me.Label10)
        Me.Abwarten.Location = New System.Drawing.Point(4, 22)
        Me.Abwarten.Name = "Abwarten"
        Me.Abwarten.Size = New System.Drawing.Size(523, 246)
        Me.Abwarten.TabIndex = 4
        Me.Abwarten.Text = "Abwarten"
        Me.Abwarten.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(193, 153)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(85, 25)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Ok"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Ergebnis2
        '
        Me.Ergebnis2.AutoSize = True
        Me.Ergebnis2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ergebnis2.ForeColor = System.Drawing.Color.Red
        Me.Ergebnis2.Location = New System.Drawing.Point(70, 47)
        Me.Ergebnis2.Name = "Ergebnis2"
        Me.Ergebnis2.Size = New System.Drawing.Size(26, 18)
        Me.Ergebnis2.TabIndex = 2
        Me.Ergebnis2.Text = "..."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Ergebnis:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(258, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Warten Sie auf die Antwort ihres Revalen ..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Location = New System.Drawing.Point(435, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Deine Punkte:"
        '
        'Punkte
        '
        Me.Punkte.AutoSize = True
        Me.Punkte.BackColor = System.Drawing.SystemColors.Control
        Me.Punkte.Location = New System.Drawing.Point(529, 0)
        Me.Punkte.Name = "Punkte"
        Me.Punkte.Size = New System.Drawing.Size(14, 13)
        Me.Punkte.TabIndex = 3
        Me.Punkte.Text = "0"
        '
        'Player
        '
        Me.Player.AutoSize = True
        Me.Player.BackColor = System.Drawing.SystemColors.Control
        Me.Player.Location = New System.Drawing.Point(176, 12)
        Me.Player.Name = "Player"
        Me.Player.Size = New System.Drawing.Size(104, 13)
        Me.Player.TabIndex = 4
        Me.Player.Text = "Sie sind: Player1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Location = New System.Drawing.Point(303, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Runde:"
        '
        'Round
        '
        Me.Round.AutoSize = True
        Me.Round.BackColor = System.Drawing.SystemColors.Control
        Me.Round.Location = New System.Drawing.Point(357, 12)
        Me.Round.Name = "Round"
        Me.Round.Size = New System.Drawing.Size(14, 13)
        Me.Round.TabIndex = 6
        Me.Round.Text = "0"
        '
        'Punkte2
        '
        Me.Punkte2.AutoSize = True
        Me.Punkte2.BackColor = System.Drawing.SystemColors.Control
        Me.Punkte2.Location = New System.Drawing.Point(529, 13)
        Me.Punkte2.Name = "Punkte2"
        Me.Punkte2.Size = New System.Drawing.Size(14, 13)
        Me.Punkte2.TabIndex = 8
        Me.Punkte2.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Location = New System.Drawing.Point(398, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(125, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Punkte des Revalen:"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(0, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(555, 26)
        Me.Panel1.TabIndex = 9
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(532, 28)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(23, 284)
        Me.Panel2.TabIndex = 10
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(0, 28)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(23, 284)
        Me.Panel3.TabIndex = 11
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(0, 291)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(555, 21)
        Me.Panel4.TabIndex = 10
        '
        'Server
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(555, 312)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Punkte2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Round)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Player)
        Me.Controls.Add(Me.Punkte)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Server"
        Me.Text = "SSPESQ - Online"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.Auswählen.ResumeLayout(False)
        Me.Auswählen.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ergebnis.ResumeLayout(False)
        Me.Ergebnis.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frage.ResumeLayout(False)
        Me.Frage.PerformLayout()
        Me.AntwortFrage.ResumeLayout(False)
        Me.AntwortFrage.PerformLayout()
        Me.Abwarten.ResumeLayout(False)
        Me.Abwarten.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Auswählen As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Ergebnis As System.Windows.Forms.TabPage
    Friend WithEvents Frage As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Punkte As System.Windows.Forms.Label
    Friend WithEvents AntwortFrage As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Result As System.Windows.Forms.Label
    Friend WithEvents Player As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Round As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Abwarten As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Ergebnis2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Punkte2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
End Class
