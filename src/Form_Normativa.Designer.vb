<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Normativa
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.L_Mdl = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TB_Mdl = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TB_Mdb = New System.Windows.Forms.TextBox()
        Me.L_um_hdl = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TB_Hdl = New System.Windows.Forms.TextBox()
        Me.L_um_hdb = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TB_Hdb = New System.Windows.Forms.TextBox()
        Me.L_um_vd = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TB_Vd = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CB_TipoAzioni = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TB_S = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TB_D = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TB_L = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TB_B = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CB_TipoFondazione = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.L_Info = New System.Windows.Forms.Label()
        Me.B_Calcola = New System.Windows.Forms.Button()
        Me.B_Annulla = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TB_DistFondPendio = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TB_InclPendio = New System.Windows.Forms.TextBox()
        Me.CB_CategoriaTerreno = New System.Windows.Forms.ComboBox()
        Me.CB_Metodo = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.tb_eb = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TB_hr = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.tb_plE = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TB_De = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.tb_el = New System.Windows.Forms.TextBox()
        Me.TB_kpkc = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TB_ie = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TB_iDelta = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TB_IBeta = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TB_QNet = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TB_R0 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TB_Rvd = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TB_Verifica = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Check_Falda = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_Nuovi = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_SalvaConNome = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_Salva = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_Apri = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_ApriCartellaPrincipale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.RelazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DormeToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AggiungiStratoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RimuoviLoStratoSelezionatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(12, 391)
        Me.Label30.Name = "Label30"
        Me.Label30.Padding = New System.Windows.Forms.Padding(5)
        Me.Label30.Size = New System.Drawing.Size(673, 23)
        Me.Label30.TabIndex = 42
        Me.Label30.Tag = "143"
        Me.Label30.Text = "Stratigrafia"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(644, 192)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(34, 13)
        Me.Label29.TabIndex = 41
        Me.Label29.Text = "kN•m"
        '
        'L_Mdl
        '
        Me.L_Mdl.AutoSize = True
        Me.L_Mdl.Location = New System.Drawing.Point(505, 192)
        Me.L_Mdl.Name = "L_Mdl"
        Me.L_Mdl.Size = New System.Drawing.Size(27, 13)
        Me.L_Mdl.TabIndex = 40
        Me.L_Mdl.Text = "Mdl"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(352, 192)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(119, 13)
        Me.Label31.TabIndex = 39
        Me.Label31.Tag = "160"
        Me.Label31.Text = "Momento (lunghezza)"
        '
        'TB_Mdl
        '
        Me.TB_Mdl.Location = New System.Drawing.Point(538, 189)
        Me.TB_Mdl.Name = "TB_Mdl"
        Me.TB_Mdl.Size = New System.Drawing.Size(100, 22)
        Me.TB_Mdl.TabIndex = 10
        Me.TB_Mdl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(644, 164)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "kN•m"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(501, 164)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 13)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "Mdb"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(352, 164)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 13)
        Me.Label19.TabIndex = 35
        Me.Label19.Tag = "107"
        Me.Label19.Text = "Momento (base)"
        '
        'TB_Mdb
        '
        Me.TB_Mdb.Location = New System.Drawing.Point(538, 161)
        Me.TB_Mdb.Name = "TB_Mdb"
        Me.TB_Mdb.Size = New System.Drawing.Size(100, 22)
        Me.TB_Mdb.TabIndex = 9
        Me.TB_Mdb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'L_um_hdl
        '
        Me.L_um_hdl.AutoSize = True
        Me.L_um_hdl.Location = New System.Drawing.Point(644, 136)
        Me.L_um_hdl.Name = "L_um_hdl"
        Me.L_um_hdl.Size = New System.Drawing.Size(37, 13)
        Me.L_um_hdl.TabIndex = 33
        Me.L_um_hdl.Text = "kN/ml"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(507, 136)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(25, 13)
        Me.Label21.TabIndex = 32
        Me.Label21.Text = "Hdl"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(352, 136)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(128, 13)
        Me.Label22.TabIndex = 31
        Me.Label22.Tag = "135"
        Me.Label22.Text = "Orizzontale (lunghezza)"
        '
        'TB_Hdl
        '
        Me.TB_Hdl.Location = New System.Drawing.Point(538, 133)
        Me.TB_Hdl.Name = "TB_Hdl"
        Me.TB_Hdl.Size = New System.Drawing.Size(100, 22)
        Me.TB_Hdl.TabIndex = 8
        Me.TB_Hdl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'L_um_hdb
        '
        Me.L_um_hdb.AutoSize = True
        Me.L_um_hdb.Location = New System.Drawing.Point(644, 108)
        Me.L_um_hdb.Name = "L_um_hdb"
        Me.L_um_hdb.Size = New System.Drawing.Size(37, 13)
        Me.L_um_hdb.TabIndex = 29
        Me.L_um_hdb.Text = "kN/ml"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(503, 108)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(29, 13)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "Hdb"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(352, 108)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(99, 13)
        Me.Label25.TabIndex = 27
        Me.Label25.Tag = "134"
        Me.Label25.Text = "Orizzontale (base)"
        '
        'TB_Hdb
        '
        Me.TB_Hdb.Location = New System.Drawing.Point(538, 105)
        Me.TB_Hdb.Name = "TB_Hdb"
        Me.TB_Hdb.Size = New System.Drawing.Size(100, 22)
        Me.TB_Hdb.TabIndex = 7
        Me.TB_Hdb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'L_um_vd
        '
        Me.L_um_vd.AutoSize = True
        Me.L_um_vd.Location = New System.Drawing.Point(644, 80)
        Me.L_um_vd.Name = "L_um_vd"
        Me.L_um_vd.Size = New System.Drawing.Size(37, 13)
        Me.L_um_vd.TabIndex = 25
        Me.L_um_vd.Text = "kN/ml"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(512, 80)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(20, 13)
        Me.Label27.TabIndex = 24
        Me.Label27.Text = "Vd"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(352, 80)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(50, 13)
        Me.Label28.TabIndex = 23
        Me.Label28.Tag = "144"
        Me.Label28.Text = "Verticale"
        '
        'TB_Vd
        '
        Me.TB_Vd.Location = New System.Drawing.Point(538, 77)
        Me.TB_Vd.Name = "TB_Vd"
        Me.TB_Vd.Size = New System.Drawing.Size(100, 22)
        Me.TB_Vd.TabIndex = 6
        Me.TB_Vd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(352, 53)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 13)
        Me.Label16.TabIndex = 21
        Me.Label16.Tag = "105"
        Me.Label16.Text = "Tipo"
        '
        'CB_TipoAzioni
        '
        Me.CB_TipoAzioni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_TipoAzioni.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CB_TipoAzioni.FormattingEnabled = True
        Me.CB_TipoAzioni.Location = New System.Drawing.Point(499, 50)
        Me.CB_TipoAzioni.Name = "CB_TipoAzioni"
        Me.CB_TipoAzioni.Size = New System.Drawing.Size(186, 21)
        Me.CB_TipoAzioni.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(351, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(5)
        Me.Label15.Size = New System.Drawing.Size(334, 23)
        Me.Label15.TabIndex = 19
        Me.Label15.Tag = "141"
        Me.Label15.Text = "Azioni"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(304, 164)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "m"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(179, 164)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 13)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "S"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 164)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 13)
        Me.Label14.TabIndex = 16
        Me.Label14.Tag = "145"
        Me.Label14.Text = "Spessore"
        '
        'TB_S
        '
        Me.TB_S.Location = New System.Drawing.Point(198, 161)
        Me.TB_S.Name = "TB_S"
        Me.TB_S.Size = New System.Drawing.Size(100, 22)
        Me.TB_S.TabIndex = 4
        Me.TB_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(304, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "m"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(179, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "D"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(136, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Tag = "167"
        Me.Label11.Text = "Profondità piano di posa"
        '
        'TB_D
        '
        Me.TB_D.Location = New System.Drawing.Point(198, 133)
        Me.TB_D.Name = "TB_D"
        Me.TB_D.Size = New System.Drawing.Size(100, 22)
        Me.TB_D.TabIndex = 3
        Me.TB_D.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(304, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "m"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(179, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "L"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 108)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Tag = "153"
        Me.Label8.Text = "Lunghezza"
        '
        'TB_L
        '
        Me.TB_L.Location = New System.Drawing.Point(198, 105)
        Me.TB_L.Name = "TB_L"
        Me.TB_L.Size = New System.Drawing.Size(100, 22)
        Me.TB_L.TabIndex = 2
        Me.TB_L.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(304, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "m"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(179, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "B"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Tag = "146"
        Me.Label3.Text = "Base"
        '
        'TB_B
        '
        Me.TB_B.Location = New System.Drawing.Point(198, 77)
        Me.TB_B.Name = "TB_B"
        Me.TB_B.Size = New System.Drawing.Size(100, 22)
        Me.TB_B.TabIndex = 1
        Me.TB_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Tag = "128"
        Me.Label2.Text = "Tipologia"
        '
        'CB_TipoFondazione
        '
        Me.CB_TipoFondazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_TipoFondazione.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CB_TipoFondazione.FormattingEnabled = True
        Me.CB_TipoFondazione.Location = New System.Drawing.Point(165, 50)
        Me.CB_TipoFondazione.Name = "CB_TipoFondazione"
        Me.CB_TipoFondazione.Size = New System.Drawing.Size(180, 21)
        Me.CB_TipoFondazione.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(5)
        Me.Label1.Size = New System.Drawing.Size(333, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "169"
        Me.Label1.Text = "Fondazione"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(12, 215)
        Me.Label32.Name = "Label32"
        Me.Label32.Padding = New System.Windows.Forms.Padding(5)
        Me.Label32.Size = New System.Drawing.Size(334, 23)
        Me.Label32.TabIndex = 43
        Me.Label32.Tag = "115"
        Me.Label32.Text = "Altri valori"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 417)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(673, 169)
        Me.DataGridView1.TabIndex = 16
        '
        'L_Info
        '
        Me.L_Info.Location = New System.Drawing.Point(351, 229)
        Me.L_Info.Name = "L_Info"
        Me.L_Info.Size = New System.Drawing.Size(146, 145)
        Me.L_Info.TabIndex = 52
        Me.L_Info.Tag = "126"
        Me.L_Info.Text = "La convenzione da utilizzare per le azioni è schematizzata nella figura"
        Me.L_Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_Calcola
        '
        Me.B_Calcola.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.B_Calcola.Location = New System.Drawing.Point(819, 591)
        Me.B_Calcola.Name = "B_Calcola"
        Me.B_Calcola.Size = New System.Drawing.Size(100, 23)
        Me.B_Calcola.TabIndex = 30
        Me.B_Calcola.Tag = "113"
        Me.B_Calcola.Text = "Calcola"
        Me.B_Calcola.UseVisualStyleBackColor = True
        '
        'B_Annulla
        '
        Me.B_Annulla.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.B_Annulla.Location = New System.Drawing.Point(925, 591)
        Me.B_Annulla.Name = "B_Annulla"
        Me.B_Annulla.Size = New System.Drawing.Size(100, 23)
        Me.B_Annulla.TabIndex = 31
        Me.B_Annulla.Tag = "137"
        Me.B_Annulla.Text = "Annulla"
        Me.B_Annulla.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(304, 247)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(16, 13)
        Me.Label37.TabIndex = 57
        Me.Label37.Text = "m"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(178, 247)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(14, 13)
        Me.Label38.TabIndex = 56
        Me.Label38.Text = "d"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(12, 241)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(160, 46)
        Me.Label39.TabIndex = 55
        Me.Label39.Tag = "205"
        Me.Label39.Text = "Distanza orizzontale dall'angolo inferiore della fondazione dal pendio"
        '
        'TB_DistFondPendio
        '
        Me.TB_DistFondPendio.Location = New System.Drawing.Point(198, 244)
        Me.TB_DistFondPendio.Name = "TB_DistFondPendio"
        Me.TB_DistFondPendio.Size = New System.Drawing.Size(100, 22)
        Me.TB_DistFondPendio.TabIndex = 11
        Me.TB_DistFondPendio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(304, 291)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(11, 13)
        Me.Label40.TabIndex = 61
        Me.Label40.Text = "°"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(179, 291)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(13, 13)
        Me.Label41.TabIndex = 60
        Me.Label41.Text = "β"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(12, 291)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(109, 13)
        Me.Label42.TabIndex = 59
        Me.Label42.Tag = "111"
        Me.Label42.Text = "Inclinazione pendio"
        '
        'TB_InclPendio
        '
        Me.TB_InclPendio.Location = New System.Drawing.Point(198, 288)
        Me.TB_InclPendio.Name = "TB_InclPendio"
        Me.TB_InclPendio.Size = New System.Drawing.Size(100, 22)
        Me.TB_InclPendio.TabIndex = 12
        Me.TB_InclPendio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_CategoriaTerreno
        '
        Me.CB_CategoriaTerreno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_CategoriaTerreno.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CB_CategoriaTerreno.FormattingEnabled = True
        Me.CB_CategoriaTerreno.Location = New System.Drawing.Point(165, 319)
        Me.CB_CategoriaTerreno.Name = "CB_CategoriaTerreno"
        Me.CB_CategoriaTerreno.Size = New System.Drawing.Size(180, 21)
        Me.CB_CategoriaTerreno.TabIndex = 13
        '
        'CB_Metodo
        '
        Me.CB_Metodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Metodo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CB_Metodo.FormattingEnabled = True
        Me.CB_Metodo.Location = New System.Drawing.Point(165, 346)
        Me.CB_Metodo.Name = "CB_Metodo"
        Me.CB_Metodo.Size = New System.Drawing.Size(180, 21)
        Me.CB_Metodo.TabIndex = 14
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(12, 314)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(98, 31)
        Me.Label43.TabIndex = 64
        Me.Label43.Tag = "112"
        Me.Label43.Text = "Categoria terreno predominante"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(12, 349)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(48, 13)
        Me.Label44.TabIndex = 65
        Me.Label44.Tag = "158"
        Me.Label44.Text = "Metodo"
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = My.Resources.Resources.Azioni
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Location = New System.Drawing.Point(504, 229)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(181, 145)
        Me.Panel3.TabIndex = 66
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(134, 69)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(20, 13)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "Vd"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(134, 3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(31, 13)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "Mdb"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(20, 36)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(29, 13)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Hdb"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(691, 24)
        Me.Label36.Name = "Label36"
        Me.Label36.Padding = New System.Windows.Forms.Padding(5)
        Me.Label36.Size = New System.Drawing.Size(334, 23)
        Me.Label36.TabIndex = 32
        Me.Label36.Tag = "110"
        Me.Label36.Text = "Risultati"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb_eb
        '
        Me.tb_eb.Location = New System.Drawing.Point(881, 50)
        Me.tb_eb.Name = "tb_eb"
        Me.tb_eb.Size = New System.Drawing.Size(48, 22)
        Me.tb_eb.TabIndex = 17
        Me.tb_eb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(695, 53)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 13)
        Me.Label20.TabIndex = 85
        Me.Label20.Tag = "109"
        Me.Label20.Text = "Eccentricità"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(834, 53)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(41, 13)
        Me.Label23.TabIndex = 86
        Me.Label23.Text = "(eb, el)"
        '
        'TB_hr
        '
        Me.TB_hr.Location = New System.Drawing.Point(881, 78)
        Me.TB_hr.Name = "TB_hr"
        Me.TB_hr.Size = New System.Drawing.Size(100, 22)
        Me.TB_hr.TabIndex = 19
        Me.TB_hr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(695, 81)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(94, 13)
        Me.Label45.TabIndex = 89
        Me.Label45.Tag = "206"
        Me.Label45.Text = "Zona d'influenza"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(857, 81)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(18, 13)
        Me.Label46.TabIndex = 90
        Me.Label46.Text = "hr"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(987, 81)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(16, 13)
        Me.Label47.TabIndex = 91
        Me.Label47.Text = "m"
        '
        'tb_plE
        '
        Me.tb_plE.Location = New System.Drawing.Point(881, 109)
        Me.tb_plE.Name = "tb_plE"
        Me.tb_plE.Size = New System.Drawing.Size(100, 22)
        Me.tb_plE.TabIndex = 20
        Me.tb_plE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(695, 105)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(136, 28)
        Me.Label48.TabIndex = 93
        Me.Label48.Tag = "116"
        Me.Label48.Text = "Pressione limite netta equivalente"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(852, 112)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(23, 13)
        Me.Label49.TabIndex = 94
        Me.Label49.Text = "plE"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(987, 112)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(29, 13)
        Me.Label50.TabIndex = 95
        Me.Label50.Text = "MPa"
        '
        'TB_De
        '
        Me.TB_De.Location = New System.Drawing.Point(881, 140)
        Me.TB_De.Name = "TB_De"
        Me.TB_De.Size = New System.Drawing.Size(100, 22)
        Me.TB_De.TabIndex = 21
        Me.TB_De.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(695, 136)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(136, 30)
        Me.Label51.TabIndex = 97
        Me.Label51.Tag = "207"
        Me.Label51.Text = "Profondità d'incastro equivalente"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(854, 143)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(21, 13)
        Me.Label52.TabIndex = 98
        Me.Label52.Text = "De"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(987, 143)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(16, 13)
        Me.Label53.TabIndex = 99
        Me.Label53.Text = "m"
        '
        'tb_el
        '
        Me.tb_el.Location = New System.Drawing.Point(933, 50)
        Me.tb_el.Name = "tb_el"
        Me.tb_el.Size = New System.Drawing.Size(48, 22)
        Me.tb_el.TabIndex = 18
        Me.tb_el.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_kpkc
        '
        Me.TB_kpkc.Location = New System.Drawing.Point(881, 168)
        Me.TB_kpkc.Name = "TB_kpkc"
        Me.TB_kpkc.Size = New System.Drawing.Size(100, 22)
        Me.TB_kpkc.TabIndex = 22
        Me.TB_kpkc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(695, 171)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(106, 13)
        Me.Label26.TabIndex = 102
        Me.Label26.Tag = "165"
        Me.Label26.Text = "Fattore di portanza"
        '
        'TB_ie
        '
        Me.TB_ie.Location = New System.Drawing.Point(881, 204)
        Me.TB_ie.Name = "TB_ie"
        Me.TB_ie.Size = New System.Drawing.Size(100, 22)
        Me.TB_ie.TabIndex = 23
        Me.TB_ie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(695, 192)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(153, 46)
        Me.Label54.TabIndex = 104
        Me.Label54.Tag = "208"
        Me.Label54.Text = "Coefficiente di riduzione della portanza per l'eccentricità del carico"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(859, 207)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(16, 13)
        Me.Label55.TabIndex = 105
        Me.Label55.Text = "iE"
        '
        'TB_iDelta
        '
        Me.TB_iDelta.Location = New System.Drawing.Point(881, 250)
        Me.TB_iDelta.Name = "TB_iDelta"
        Me.TB_iDelta.Size = New System.Drawing.Size(100, 22)
        Me.TB_iDelta.TabIndex = 24
        Me.TB_iDelta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(695, 240)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(153, 47)
        Me.Label56.TabIndex = 107
        Me.Label56.Tag = "209"
        Me.Label56.Text = "Coefficiente di riduzione della portanza per l'inclinazione del carico"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(858, 253)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(17, 13)
        Me.Label57.TabIndex = 108
        Me.Label57.Text = "iδ"
        '
        'TB_IBeta
        '
        Me.TB_IBeta.Location = New System.Drawing.Point(881, 298)
        Me.TB_IBeta.Name = "TB_IBeta"
        Me.TB_IBeta.Size = New System.Drawing.Size(100, 22)
        Me.TB_IBeta.TabIndex = 25
        Me.TB_IBeta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(695, 288)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(153, 47)
        Me.Label58.TabIndex = 110
        Me.Label58.Tag = "132"
        Me.Label58.Text = "Coefficiente di riduzione della portanza per la vicinanza al pendio"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(859, 301)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(16, 13)
        Me.Label59.TabIndex = 111
        Me.Label59.Text = "iβ"
        '
        'TB_QNet
        '
        Me.TB_QNet.Location = New System.Drawing.Point(881, 332)
        Me.TB_QNet.Name = "TB_QNet"
        Me.TB_QNet.Size = New System.Drawing.Size(100, 22)
        Me.TB_QNet.TabIndex = 26
        Me.TB_QNet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(695, 335)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(52, 13)
        Me.Label60.TabIndex = 113
        Me.Label60.Tag = "124"
        Me.Label60.Text = "Portanza"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(843, 335)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(32, 13)
        Me.Label61.TabIndex = 114
        Me.Label61.Text = "qNet"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(987, 335)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(29, 13)
        Me.Label62.TabIndex = 115
        Me.Label62.Text = "MPa"
        '
        'TB_R0
        '
        Me.TB_R0.Location = New System.Drawing.Point(881, 360)
        Me.TB_R0.Name = "TB_R0"
        Me.TB_R0.Size = New System.Drawing.Size(100, 22)
        Me.TB_R0.TabIndex = 27
        Me.TB_R0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(695, 363)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(123, 13)
        Me.Label63.TabIndex = 117
        Me.Label63.Tag = "164"
        Me.Label63.Text = "Risultante carico netto"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(855, 363)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(20, 13)
        Me.Label64.TabIndex = 118
        Me.Label64.Text = "R0"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(987, 363)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(37, 13)
        Me.Label65.TabIndex = 119
        Me.Label65.Text = "kN/ml"
        '
        'TB_Rvd
        '
        Me.TB_Rvd.Location = New System.Drawing.Point(881, 388)
        Me.TB_Rvd.Name = "TB_Rvd"
        Me.TB_Rvd.Size = New System.Drawing.Size(100, 22)
        Me.TB_Rvd.TabIndex = 28
        Me.TB_Rvd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(695, 391)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(137, 13)
        Me.Label66.TabIndex = 121
        Me.Label66.Tag = "155"
        Me.Label66.Text = "Resistenza ultima terreno"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(849, 391)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(26, 13)
        Me.Label67.TabIndex = 122
        Me.Label67.Text = "Rvd"
        '
        'TB_Verifica
        '
        Me.TB_Verifica.Location = New System.Drawing.Point(881, 423)
        Me.TB_Verifica.Name = "TB_Verifica"
        Me.TB_Verifica.Size = New System.Drawing.Size(100, 22)
        Me.TB_Verifica.TabIndex = 29
        Me.TB_Verifica.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(695, 419)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(136, 29)
        Me.Label68.TabIndex = 124
        Me.Label68.Tag = "133"
        Me.Label68.Text = "Verifica della capacità portante"
        '
        'Check_Falda
        '
        Me.Check_Falda.AutoSize = True
        Me.Check_Falda.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Check_Falda.Location = New System.Drawing.Point(15, 370)
        Me.Check_Falda.Name = "Check_Falda"
        Me.Check_Falda.Size = New System.Drawing.Size(71, 18)
        Me.Check_Falda.TabIndex = 15
        Me.Check_Falda.Tag = "127"
        Me.Check_Falda.Text = "In falda"
        Me.Check_Falda.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1037, 24)
        Me.MenuStrip1.TabIndex = 126
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_Nuovi, Me.TSMI_SalvaConNome, Me.TSMI_Salva, Me.TSMI_Apri, Me.TSMI_ApriCartellaPrincipale, Me.ToolStripMenuItem2, Me.RelazioneToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Tag = "168"
        Me.FileToolStripMenuItem.Text = "File"
        '
        'TSMI_Nuovi
        '
        Me.TSMI_Nuovi.Name = "TSMI_Nuovi"
        Me.TSMI_Nuovi.Size = New System.Drawing.Size(192, 22)
        Me.TSMI_Nuovi.Tag = "121"
        Me.TSMI_Nuovi.Text = "Nuovo"
        '
        'TSMI_SalvaConNome
        '
        Me.TSMI_SalvaConNome.Name = "TSMI_SalvaConNome"
        Me.TSMI_SalvaConNome.Size = New System.Drawing.Size(192, 22)
        Me.TSMI_SalvaConNome.Tag = "154"
        Me.TSMI_SalvaConNome.Text = "Salva con nome"
        '
        'TSMI_Salva
        '
        Me.TSMI_Salva.Name = "TSMI_Salva"
        Me.TSMI_Salva.Size = New System.Drawing.Size(192, 22)
        Me.TSMI_Salva.Tag = "163"
        Me.TSMI_Salva.Text = "Salva"
        '
        'TSMI_Apri
        '
        Me.TSMI_Apri.Name = "TSMI_Apri"
        Me.TSMI_Apri.Size = New System.Drawing.Size(192, 22)
        Me.TSMI_Apri.Tag = "150"
        Me.TSMI_Apri.Text = "Apri"
        '
        'TSMI_ApriCartellaPrincipale
        '
        Me.TSMI_ApriCartellaPrincipale.Name = "TSMI_ApriCartellaPrincipale"
        Me.TSMI_ApriCartellaPrincipale.Size = New System.Drawing.Size(192, 22)
        Me.TSMI_ApriCartellaPrincipale.Tag = "148"
        Me.TSMI_ApriCartellaPrincipale.Text = "Apri cartella principale"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(189, 6)
        '
        'RelazioneToolStripMenuItem
        '
        Me.RelazioneToolStripMenuItem.Name = "RelazioneToolStripMenuItem"
        Me.RelazioneToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.RelazioneToolStripMenuItem.Text = "Relazione"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DormeToToolStripMenuItem, Me.HelpToolStripMenuItem, Me.VersToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'DormeToToolStripMenuItem
        '
        Me.DormeToToolStripMenuItem.Name = "DormeToToolStripMenuItem"
        Me.DormeToToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DormeToToolStripMenuItem.Text = "DormeTo"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(987, 53)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(16, 13)
        Me.Label69.TabIndex = 127
        Me.Label69.Text = "m"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(987, 391)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(21, 13)
        Me.Label70.TabIndex = 128
        Me.Label70.Text = "kN"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiungiStratoToolStripMenuItem, Me.RimuoviLoStratoSelezionatoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(214, 48)
        '
        'AggiungiStratoToolStripMenuItem
        '
        Me.AggiungiStratoToolStripMenuItem.Name = "AggiungiStratoToolStripMenuItem"
        Me.AggiungiStratoToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.AggiungiStratoToolStripMenuItem.Tag = "117"
        Me.AggiungiStratoToolStripMenuItem.Text = "Aggiungi strato"
        '
        'RimuoviLoStratoSelezionatoToolStripMenuItem
        '
        Me.RimuoviLoStratoSelezionatoToolStripMenuItem.Name = "RimuoviLoStratoSelezionatoToolStripMenuItem"
        Me.RimuoviLoStratoSelezionatoToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.RimuoviLoStratoSelezionatoToolStripMenuItem.Tag = "149"
        Me.RimuoviLoStratoSelezionatoToolStripMenuItem.Text = "Rimuovi strato selezionato"
        '
        'VersToolStripMenuItem
        '
        Me.VersToolStripMenuItem.Name = "VersToolStripMenuItem"
        Me.VersToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.VersToolStripMenuItem.Text = "Vers"
        '
        'Form_Normativa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1037, 623)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Check_Falda)
        Me.Controls.Add(Me.TB_Verifica)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.TB_Rvd)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.TB_R0)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.TB_QNet)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.TB_IBeta)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.TB_iDelta)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.TB_ie)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.TB_kpkc)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.tb_el)
        Me.Controls.Add(Me.tb_eb)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TB_hr)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.tb_plE)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.TB_De)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.L_Info)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.CB_Metodo)
        Me.Controls.Add(Me.CB_CategoriaTerreno)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.TB_InclPendio)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.TB_DistFondPendio)
        Me.Controls.Add(Me.B_Annulla)
        Me.Controls.Add(Me.B_Calcola)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.L_Mdl)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.TB_Mdl)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.CB_TipoFondazione)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TB_B)
        Me.Controls.Add(Me.TB_Mdb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.L_um_hdl)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TB_L)
        Me.Controls.Add(Me.TB_Hdl)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.L_um_hdb)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.TB_D)
        Me.Controls.Add(Me.TB_Hdb)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.L_um_vd)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TB_S)
        Me.Controls.Add(Me.TB_Vd)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CB_TipoAzioni)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form_Normativa"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form_Normativa"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CB_TipoFondazione As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TB_S As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TB_D As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TB_L As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TB_B As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents L_Mdl As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TB_Mdl As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TB_Mdb As System.Windows.Forms.TextBox
    Friend WithEvents L_um_hdl As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TB_Hdl As System.Windows.Forms.TextBox
    Friend WithEvents L_um_hdb As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TB_Hdb As System.Windows.Forms.TextBox
    Friend WithEvents L_um_vd As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TB_Vd As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CB_TipoAzioni As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents L_Info As System.Windows.Forms.Label
    Friend WithEvents B_Calcola As System.Windows.Forms.Button
    Friend WithEvents B_Annulla As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TB_DistFondPendio As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TB_InclPendio As System.Windows.Forms.TextBox
    Friend WithEvents CB_CategoriaTerreno As System.Windows.Forms.ComboBox
    Friend WithEvents CB_Metodo As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents tb_eb As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TB_hr As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents tb_plE As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TB_De As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents tb_el As System.Windows.Forms.TextBox
    Friend WithEvents TB_kpkc As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TB_ie As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TB_iDelta As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TB_IBeta As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents TB_QNet As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TB_R0 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TB_Rvd As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TB_Verifica As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Check_Falda As System.Windows.Forms.CheckBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Nuovi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_SalvaConNome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Salva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Apri As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_ApriCartellaPrincipale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AggiungiStratoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RimuoviLoStratoSelezionatoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DormeToToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RelazioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
