<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeueVorsortierungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorsortierungLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorsortierungSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TranponderlisteLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KanallisteDruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransponderlisteUpdatenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeueTransponderlistenDownloadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StandardTransponderlisteHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SenderInVorsortierungMitTransponderlisteAufAktualisierungenPrüfenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LückenInVorsortierungAutomatischSchließenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErweiterteOptionenAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlgemeinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KanalBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MakierteEinträgeAufGleichenProvidernamenSetzenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader53 = New System.Windows.Forms.ColumnHeader()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader54 = New System.Windows.Forms.ColumnHeader()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ListView3 = New ffListView()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ToolTipBox = New System.Windows.Forms.CheckBox()
        Me.ListView4 = New System.Windows.Forms.ListView()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar2 = New System.Windows.Forms.ToolStripProgressBar()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeueVorsortierungToolStripMenuItem, Me.VorsortierungLadenToolStripMenuItem, Me.VorsortierungSpeichernToolStripMenuItem, Me.TranponderlisteLadenToolStripMenuItem, Me.KanallisteDruckenToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.DateiToolStripMenuItem.Text = "&Datei"
        '
        'NeueVorsortierungToolStripMenuItem
        '
        Me.NeueVorsortierungToolStripMenuItem.Name = "NeueVorsortierungToolStripMenuItem"
        Me.NeueVorsortierungToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.NeueVorsortierungToolStripMenuItem.Text = "Neue Vorsortierung"
        '
        'VorsortierungLadenToolStripMenuItem
        '
        Me.VorsortierungLadenToolStripMenuItem.Name = "VorsortierungLadenToolStripMenuItem"
        Me.VorsortierungLadenToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.VorsortierungLadenToolStripMenuItem.Text = "Vorsortierung laden..."
        '
        'VorsortierungSpeichernToolStripMenuItem
        '
        Me.VorsortierungSpeichernToolStripMenuItem.Name = "VorsortierungSpeichernToolStripMenuItem"
        Me.VorsortierungSpeichernToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.VorsortierungSpeichernToolStripMenuItem.Text = "Vorsortierung speichern..."
        '
        'TranponderlisteLadenToolStripMenuItem
        '
        Me.TranponderlisteLadenToolStripMenuItem.Name = "TranponderlisteLadenToolStripMenuItem"
        Me.TranponderlisteLadenToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.TranponderlisteLadenToolStripMenuItem.Text = "Transponderliste laden..."
        '
        'KanallisteDruckenToolStripMenuItem
        '
        Me.KanallisteDruckenToolStripMenuItem.Name = "KanallisteDruckenToolStripMenuItem"
        Me.KanallisteDruckenToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.KanallisteDruckenToolStripMenuItem.Text = "Kanalliste drucken..."
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'ExtrasToolStripMenuItem
        '
        Me.ExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TransponderlisteUpdatenToolStripMenuItem, Me.NeueTransponderlistenDownloadenToolStripMenuItem, Me.StandardTransponderlisteHinzufügenToolStripMenuItem, Me.SenderInVorsortierungMitTransponderlisteAufAktualisierungenPrüfenToolStripMenuItem, Me.EinstellungenToolStripMenuItem})
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.ExtrasToolStripMenuItem.Text = "&Extras"
        '
        'TransponderlisteUpdatenToolStripMenuItem
        '
        Me.TransponderlisteUpdatenToolStripMenuItem.Name = "TransponderlisteUpdatenToolStripMenuItem"
        Me.TransponderlisteUpdatenToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.TransponderlisteUpdatenToolStripMenuItem.Text = "Transponderliste updaten..."
        '
        'NeueTransponderlistenDownloadenToolStripMenuItem
        '
        Me.NeueTransponderlistenDownloadenToolStripMenuItem.Name = "NeueTransponderlistenDownloadenToolStripMenuItem"
        Me.NeueTransponderlistenDownloadenToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.NeueTransponderlistenDownloadenToolStripMenuItem.Text = "Neue Transponderlisten downloaden"
        '
        'StandardTransponderlisteHinzufügenToolStripMenuItem
        '
        Me.StandardTransponderlisteHinzufügenToolStripMenuItem.Name = "StandardTransponderlisteHinzufügenToolStripMenuItem"
        Me.StandardTransponderlisteHinzufügenToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.StandardTransponderlisteHinzufügenToolStripMenuItem.Text = "Standard Transponderliste hinzufügen..."
        '
        'SenderInVorsortierungMitTransponderlisteAufAktualisierungenPrüfenToolStripMenuItem
        '
        Me.SenderInVorsortierungMitTransponderlisteAufAktualisierungenPrüfenToolStripMenuItem.Name = "SenderInVorsortierungMitTransponderlisteAufAktualisierungenPrüfenToolStripMenuItem"
        Me.SenderInVorsortierungMitTransponderlisteAufAktualisierungenPrüfenToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.SenderInVorsortierungMitTransponderlisteAufAktualisierungenPrüfenToolStripMenuItem.Text = "Sender in Vorsortierung mit Transponderliste auf Aktualisierungen prüfen..."
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.EinstellungenToolStripMenuItem.Text = "Einstellungen..."
        '
        'OptionenToolStripMenuItem
        '
        Me.OptionenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem, Me.LückenInVorsortierungAutomatischSchließenToolStripMenuItem, Me.VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem, Me.ErweiterteOptionenAnzeigenToolStripMenuItem})
        Me.OptionenToolStripMenuItem.Name = "OptionenToolStripMenuItem"
        Me.OptionenToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.OptionenToolStripMenuItem.Text = "&Optionen"
        '
        'BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem
        '
        Me.BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem.CheckOnClick = True
        Me.BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem.Name = "BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem"
        Me.BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem.Text = "Beim Start prüfen, ob neue Transponderlisten zur Verfügung stehen"
        '
        'LückenInVorsortierungAutomatischSchließenToolStripMenuItem
        '
        Me.LückenInVorsortierungAutomatischSchließenToolStripMenuItem.CheckOnClick = True
        Me.LückenInVorsortierungAutomatischSchließenToolStripMenuItem.Name = "LückenInVorsortierungAutomatischSchließenToolStripMenuItem"
        Me.LückenInVorsortierungAutomatischSchließenToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.LückenInVorsortierungAutomatischSchließenToolStripMenuItem.Text = "Lücken in Vorsortierung automatisch schließen"
        '
        'VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem
        '
        Me.VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem.CheckOnClick = True
        Me.VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem.Name = "VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem"
        Me.VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem.Text = "Verschlüsselte Kanäle als unverschlüsselte im WMC anzeigen"
        '
        'ErweiterteOptionenAnzeigenToolStripMenuItem
        '
        Me.ErweiterteOptionenAnzeigenToolStripMenuItem.CheckOnClick = True
        Me.ErweiterteOptionenAnzeigenToolStripMenuItem.Name = "ErweiterteOptionenAnzeigenToolStripMenuItem"
        Me.ErweiterteOptionenAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.ErweiterteOptionenAnzeigenToolStripMenuItem.Text = "Erweiterte Optionen anzeigen"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlgemeinToolStripMenuItem, Me.ChangeLogToolStripMenuItem, Me.AboutToolStripMenuItem1})
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.HilfeToolStripMenuItem.Text = "&Hilfe"
        '
        'AlgemeinToolStripMenuItem
        '
        Me.AlgemeinToolStripMenuItem.Name = "AlgemeinToolStripMenuItem"
        Me.AlgemeinToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.AlgemeinToolStripMenuItem.Text = "Allgemein..."
        '
        'ChangeLogToolStripMenuItem
        '
        Me.ChangeLogToolStripMenuItem.Name = "ChangeLogToolStripMenuItem"
        Me.ChangeLogToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.ChangeLogToolStripMenuItem.Text = "ChangeLog..."
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(420, 22)
        Me.AboutToolStripMenuItem1.Text = "Über..."
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.ExtrasToolStripMenuItem, Me.OptionenToolStripMenuItem, Me.HilfeToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KanalBearbeitenToolStripMenuItem, Me.MakierteEinträgeAufGleichenProvidernamenSetzenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(360, 48)
        '
        'KanalBearbeitenToolStripMenuItem
        '
        Me.KanalBearbeitenToolStripMenuItem.Name = "KanalBearbeitenToolStripMenuItem"
        Me.KanalBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.KanalBearbeitenToolStripMenuItem.Text = "Kanal bearbeiten..."
        '
        'MakierteEinträgeAufGleichenProvidernamenSetzenToolStripMenuItem
        '
        Me.MakierteEinträgeAufGleichenProvidernamenSetzenToolStripMenuItem.Name = "MakierteEinträgeAufGleichenProvidernamenSetzenToolStripMenuItem"
        Me.MakierteEinträgeAufGleichenProvidernamenSetzenToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.MakierteEinträgeAufGleichenProvidernamenSetzenToolStripMenuItem.Text = "Markierte Einträge auf gleichen Providernamen setzen..."
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(8, 28)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(240, 21)
        Me.ComboBox1.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(256, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Anbieter:"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"<<< Kein Programmanbieter Filter >>>"})
        Me.ComboBox3.Location = New System.Drawing.Point(312, 28)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(184, 21)
        Me.ComboBox3.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(512, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Vorsortierung wird geprüft..."
        Me.Label17.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(680, 28)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(320, 21)
        Me.ProgressBar1.TabIndex = 5
        Me.ProgressBar1.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(8, 56)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "Nur TV Sender"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(104, 56)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.TabIndex = 7
        Me.CheckBox3.Text = "Nur Radio Sender"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(218, 56)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 8
        Me.CheckBox2.Text = "Nur Free To Air"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(326, 56)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.TabIndex = 9
        Me.CheckBox5.Text = "Nur verschlüsselte Sender"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Sendername"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Radio"
        Me.ColumnHeader2.Width = 60
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Frequenz"
        Me.ColumnHeader3.Width = 105
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "ONID"
        Me.ColumnHeader16.Width = 45
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "TSID"
        Me.ColumnHeader17.Width = 45
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "SID"
        Me.ColumnHeader18.Width = 45
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Verschlüsselt"
        Me.ColumnHeader23.Width = 75
        '
        'ColumnHeader53
        '
        Me.ColumnHeader53.Text = "Anbieter"
        Me.ColumnHeader53.Width = 100
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader23, Me.ColumnHeader53})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(8, 80)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(488, 200)
        Me.ListView1.TabIndex = 10
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(112, 150)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(280, 50)
        Me.Panel1.TabIndex = 11
        Me.Panel1.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(40, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Transponderliste wird geladen..."
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.ListView2)
        Me.Panel3.Location = New System.Drawing.Point(512, 54)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(488, 226)
        Me.Panel3.TabIndex = 13
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(380, 20)
        Me.TextBox1.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(388, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Suche löschen"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Sendername"
        Me.ColumnHeader4.Width = 150
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Radio"
        Me.ColumnHeader5.Width = 60
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Frequenz"
        Me.ColumnHeader6.Width = 105
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "ONID"
        Me.ColumnHeader19.Width = 45
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "TSID"
        Me.ColumnHeader20.Width = 45
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "SID"
        Me.ColumnHeader21.Width = 45
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Verschlüsselt"
        Me.ColumnHeader24.Width = 75
        '
        'ColumnHeader54
        '
        Me.ColumnHeader54.Text = "Anbieter"
        Me.ColumnHeader54.Width = 100
        '
        'ListView2
        '
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader24, Me.ColumnHeader54})
        Me.ListView2.FullRowSelect = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(0, 26)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(488, 200)
        Me.ListView2.TabIndex = 16
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        Me.ListView2.Visible = False
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(8, 286)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(180, 26)
        Me.Button8.TabIndex = 17
        Me.Button8.Text = "Sender hinzufügen"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(194, 286)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(156, 26)
        Me.Button14.TabIndex = 18
        Me.Button14.Text = "Alle Sender hinzufügen"
        Me.Button14.UseVisualStyleBackColor = True
        Me.Button14.Visible = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(360, 291)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.TabIndex = 19
        Me.CheckBox4.Text = "Farbig darstellen"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(512, 286)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(180, 26)
        Me.Button9.TabIndex = 20
        Me.Button9.Text = "Treffer hinzufügen"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(760, 289)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(240, 20)
        Me.TextBox4.TabIndex = 21
        Me.TextBox4.Visible = False
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Nr."
        Me.ColumnHeader7.Width = 35
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Sendername"
        Me.ColumnHeader8.Width = 150
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Umbenennung"
        Me.ColumnHeader9.Width = 150
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Radio"
        Me.ColumnHeader10.Width = 60
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Frequenz"
        Me.ColumnHeader11.Width = 45
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "ONID"
        Me.ColumnHeader12.Width = 45
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "TSID"
        Me.ColumnHeader13.Width = 45
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "SID"
        Me.ColumnHeader14.Width = 45
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "EPG"
        Me.ColumnHeader15.Width = 60
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Anbieter"
        Me.ColumnHeader22.Width = 160
        '
        'ListView3
        '
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader22})
        Me.ListView3.FullRowSelect = True
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(8, 318)
        Me.ListView3.MultiSelect = True
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(695, 366)
        Me.ListView3.TabIndex = 22
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(712, 318)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 25)
        Me.Button2.TabIndex = 23
        Me.Button2.Text = "Nach oben"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(806, 318)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 25)
        Me.Button3.TabIndex = 24
        Me.Button3.Text = "Nach unten"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(900, 318)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 25)
        Me.Button5.TabIndex = 25
        Me.Button5.Text = "Entfernen"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(712, 347)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(140, 25)
        Me.Button1.TabIndex = 26
        Me.Button1.Text = "Neu nummerieren"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(856, 347)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(144, 25)
        Me.Button12.TabIndex = 27
        Me.Button12.Text = "Lücken schließen"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(712, 378)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabIndex = 28
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Am Ende der Liste anhängen"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(712, 396)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabIndex = 29
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Mit letztem Sender zusammenfügen"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(712, 414)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.TabIndex = 30
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Nächsten freien Kanalplatz verwenden"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Location = New System.Drawing.Point(712, 436)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 104)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Kanal bearbeiten"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Kanalnummer:"
        Me.Label1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(90, 19)
        Me.TextBox2.MaxLength = 4
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(50, 20)
        Me.TextBox2.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(146, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "(nur Ziffern)"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Neuer Name:"
        Me.Label3.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(90, 45)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(190, 20)
        Me.TextBox3.TabIndex = 36
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Name leer = Sendername"
        Me.Label4.Visible = False
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(140, 72)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(68, 25)
        Me.Button4.TabIndex = 38
        Me.Button4.Text = "Speichern"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Enabled = False
        Me.Button6.Location = New System.Drawing.Point(212, 72)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(68, 25)
        Me.Button6.TabIndex = 39
        Me.Button6.Text = "Abbrechen"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(712, 546)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(150, 25)
        Me.Button7.TabIndex = 40
        Me.Button7.Text = "Vorsortierung speichern"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(868, 550)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.TabIndex = 41
        Me.CheckBox6.Text = "Ins Config Tool laden"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(712, 578)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "Presetlisten generieren:"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(712, 594)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(90, 25)
        Me.Button10.TabIndex = 43
        Me.Button10.Text = "DVB-S"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(806, 594)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(90, 25)
        Me.Button11.TabIndex = 44
        Me.Button11.Text = "DVB-C"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(900, 594)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(100, 25)
        Me.Button13.TabIndex = 45
        Me.Button13.Text = "Andere Liste"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(712, 626)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 56)
        Me.PictureBox1.TabIndex = 46
        Me.PictureBox1.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(840, 630)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabIndex = 47
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Homepage"
        '
        'ToolTipBox
        '
        Me.ToolTipBox.AutoSize = True
        Me.ToolTipBox.Location = New System.Drawing.Point(840, 654)
        Me.ToolTipBox.Name = "ToolTipBox"
        Me.ToolTipBox.TabIndex = 48
        Me.ToolTipBox.Text = "Hilfe-Tooltips anzeigen"
        Me.ToolTipBox.UseVisualStyleBackColor = True
        '
        'ListView4
        '
        Me.ListView4.Location = New System.Drawing.Point(8, 700)
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(40, 20)
        Me.ListView4.TabIndex = 49
        Me.ListView4.UseCompatibleStateImageBehavior = False
        Me.ListView4.View = System.Windows.Forms.View.Details
        Me.ListView4.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(56, 700)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(40, 17)
        Me.ListBox1.TabIndex = 50
        Me.ListBox1.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(104, 700)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(40, 17)
        Me.ListBox2.TabIndex = 51
        Me.ListBox2.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(152, 700)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 52
        Me.Label15.Text = "False"
        Me.Label15.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(200, 700)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 53
        Me.Label10.Text = "Bitte wählen Sie eine Transponderliste aus"
        Me.Label10.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel3, Me.ToolStripProgressBar2})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 689)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1008, 40)
        Me.StatusStrip1.TabIndex = 54
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(150, 17)
        Me.ToolStripStatusLabel1.Text = "Sender in Transponderliste: 0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(150, 17)
        Me.ToolStripStatusLabel2.Text = "Sender in Vorsortierung: 0"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(150, 17)
        Me.ToolStripStatusLabel4.Text = "     Free to Air: 0"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(150, 17)
        Me.ToolStripStatusLabel5.Text = "     Radio: 0"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(150, 17)
        Me.ToolStripStatusLabel6.Text = "     Verschlüsselt : 0"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(150, 17)
        Me.ToolStripStatusLabel3.Text = "     Version:"
        '
        'ToolStripProgressBar2
        '
        Me.ToolStripProgressBar2.Name = "ToolStripProgressBar2"
        Me.ToolStripProgressBar2.Size = New System.Drawing.Size(998, 16)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = ""
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = ""
        '
        'SaveFileDialog1
        '
        '
        'FolderBrowserDialog1
        '
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.ToolTipBox)
        Me.Controls.Add(Me.ListView4)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label10)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kanalsortierer"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeueVorsortierungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VorsortierungLadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VorsortierungSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TranponderlisteLadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KanallisteDruckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransponderlisteUpdatenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeueTransponderlistenDownloadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StandardTransponderlisteHinzufügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SenderInVorsortierungMitTransponderlisteAufAktualisierungenPrüfenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlgemeinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents KanalBearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MakierteEinträgeAufGleichenProvidernamenSetzenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader53 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader54 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
End Class
