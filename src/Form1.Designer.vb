Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.btn_sismaCoord = New System.Windows.Forms.Button()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.lbl_Longitudine = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txt_latitudine = New System.Windows.Forms.TextBox()
        Me.lbl_Latitudine = New System.Windows.Forms.Label()
        Me.txt_longitudine = New System.Windows.Forms.TextBox()
        Me.lbl_p1 = New System.Windows.Forms.Label()
        Me.lbl_p2 = New System.Windows.Forms.Label()
        Me.lbl_p3 = New System.Windows.Forms.Label()
        Me.lbl_p4 = New System.Windows.Forms.Label()
        Me.lbl_d1 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.lbl_d3 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.lbl_d2 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.lbl_d4 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Hedi = New System.Windows.Forms.TextBox()
        Me.lbl_provincia = New System.Windows.Forms.Label()
        Me.txt_comune = New System.Windows.Forms.TextBox()
        Me.chb_InsCoordinate = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.lbl_VN = New System.Windows.Forms.Label()
        Me.lbl_VR = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.lbl_CU = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.lsv_parametriSisma1 = New System.Windows.Forms.ListView()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.lsv_parametriSisma = New System.Windows.Forms.ListView()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.cmb_tipoCostruzione = New System.Windows.Forms.ComboBox()
        Me.txt_q = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.cmb_catTopo = New System.Windows.Forms.ComboBox()
        Me.lbl_descrizioneTipo = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.cmb_suolo = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.cmb_classe = New System.Windows.Forms.ComboBox()
        Me.lbl_descrizioneClasse = New System.Windows.Forms.Label()
        Me.cmb_comune = New System.Windows.Forms.ComboBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.lbl_regione = New System.Windows.Forms.Label()
        Me.txt_coeffDinamico = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.txt_coeffForma = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Txt_esposTop = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.lbl_pressFin = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.lbl_pressCin = New System.Windows.Forms.Label()
        Me.lbl_rugosità = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.lbl_velRif = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rdb_6 = New System.Windows.Forms.RadioButton()
        Me.rdb_5 = New System.Windows.Forms.RadioButton()
        Me.rdb_4 = New System.Windows.Forms.RadioButton()
        Me.rdb_3 = New System.Windows.Forms.RadioButton()
        Me.rdb_2 = New System.Windows.Forms.RadioButton()
        Me.rdb_1 = New System.Windows.Forms.RadioButton()
        Me.Pbx_rugosità = New System.Windows.Forms.PictureBox()
        Me.cmb_classeRugosità = New System.Windows.Forms.ComboBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.lbl_Qneve = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.lbl_mu = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.lbl_qsk = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.txt_angCop = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.lbl_esposizioneNeve = New System.Windows.Forms.Label()
        Me.cmb_EsposNeve = New System.Windows.Forms.ComboBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.txt_altitudine = New System.Windows.Forms.TextBox()
        Me.Chk_altitudine = New System.Windows.Forms.CheckBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.lbl_altitudine = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList4 = New System.Windows.Forms.ImageList(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.iml_comandi = New System.Windows.Forms.ImageList(Me.components)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btn_stampaXLS = New System.Windows.Forms.Button()
        Me.btn_ApriArchivio = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rdb_PR50 = New System.Windows.Forms.RadioButton()
        Me.rdb_PR10 = New System.Windows.Forms.RadioButton()
        Me.RDB_PR5 = New System.Windows.Forms.RadioButton()
        Me.lst_comuni = New System.Windows.Forms.ListBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.valutaH = New System.Windows.Forms.Button()
        Me.lbl_zonaNeve = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_spostamento = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btn_aggiorna = New System.Windows.Forms.Button()
        Me.lbl_aggiorna2 = New System.Windows.Forms.Label()
        Me.AU_test = New wyDay.Controls.AutomaticUpdater()
        Me.Panel1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Pbx_rugosità, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.AU_test, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Lavender
        Me.Label26.Font = New System.Drawing.Font("g_primario", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(665, 220)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(10, 20)
        Me.Label26.TabIndex = 113
        Me.Label26.Text = ","
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Lavender
        Me.Label3.Font = New System.Drawing.Font("g_primario", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(445, 220)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 20)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = ","
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.lbl_p1)
        Me.Panel1.Controls.Add(Me.lbl_p2)
        Me.Panel1.Controls.Add(Me.lbl_p3)
        Me.Panel1.Controls.Add(Me.lbl_p4)
        Me.Panel1.Controls.Add(Me.lbl_d1)
        Me.Panel1.Controls.Add(Me.Label60)
        Me.Panel1.Controls.Add(Me.lbl_d3)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.lbl_d2)
        Me.Panel1.Controls.Add(Me.Label59)
        Me.Panel1.Controls.Add(Me.lbl_d4)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Location = New System.Drawing.Point(682, 75)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(456, 165)
        Me.Panel1.TabIndex = 88
        '
        'Panel8
        '
        Me.Panel8.BackgroundImage = CType(resources.GetObject("Panel8.BackgroundImage"),System.Drawing.Image)
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Controls.Add(Me.btn_sismaCoord)
        Me.Panel8.Controls.Add(Me.Label75)
        Me.Panel8.Controls.Add(Me.lbl_Longitudine)
        Me.Panel8.Controls.Add(Me.Label76)
        Me.Panel8.Controls.Add(Me.txt_latitudine)
        Me.Panel8.Controls.Add(Me.lbl_Latitudine)
        Me.Panel8.Controls.Add(Me.txt_longitudine)
        Me.Panel8.Location = New System.Drawing.Point(140, 17)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(180, 125)
        Me.Panel8.TabIndex = 107
        '
        'btn_sismaCoord
        '
        Me.btn_sismaCoord.BackColor = System.Drawing.Color.DarkGray
        Me.btn_sismaCoord.Enabled = false
        Me.btn_sismaCoord.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_sismaCoord.Location = New System.Drawing.Point(24, 87)
        Me.btn_sismaCoord.Name = "btn_sismaCoord"
        Me.btn_sismaCoord.Size = New System.Drawing.Size(130, 27)
        Me.btn_sismaCoord.TabIndex = 82
        Me.btn_sismaCoord.Text = "Ok: specifica Regione e Comune"
        Me.btn_sismaCoord.UseVisualStyleBackColor = false
        '
        'Label75
        '
        Me.Label75.AutoSize = true
        Me.Label75.Location = New System.Drawing.Point(33, 63)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(30, 13)
        Me.Label75.TabIndex = 12
        Me.Label75.Text = "Lat:"
        '
        'lbl_Longitudine
        '
        Me.lbl_Longitudine.BackColor = System.Drawing.Color.SkyBlue
        Me.lbl_Longitudine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Longitudine.Location = New System.Drawing.Point(73, 29)
        Me.lbl_Longitudine.Name = "lbl_Longitudine"
        Me.lbl_Longitudine.Size = New System.Drawing.Size(65, 20)
        Me.lbl_Longitudine.TabIndex = 78
        '
        'Label76
        '
        Me.Label76.AutoSize = true
        Me.Label76.Location = New System.Drawing.Point(33, 36)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(34, 13)
        Me.Label76.TabIndex = 10
        Me.Label76.Text = "Long:"
        '
        'txt_latitudine
        '
        Me.txt_latitudine.BackColor = System.Drawing.Color.SteelBlue
        Me.txt_latitudine.Location = New System.Drawing.Point(73, 56)
        Me.txt_latitudine.Name = "txt_latitudine"
        Me.txt_latitudine.Size = New System.Drawing.Size(65, 20)
        Me.txt_latitudine.TabIndex = 81
        Me.txt_latitudine.Visible = false
        '
        'lbl_Latitudine
        '
        Me.lbl_Latitudine.BackColor = System.Drawing.Color.SkyBlue
        Me.lbl_Latitudine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Latitudine.Location = New System.Drawing.Point(73, 56)
        Me.lbl_Latitudine.Name = "lbl_Latitudine"
        Me.lbl_Latitudine.Size = New System.Drawing.Size(65, 20)
        Me.lbl_Latitudine.TabIndex = 79
        '
        'txt_longitudine
        '
        Me.txt_longitudine.BackColor = System.Drawing.Color.SteelBlue
        Me.txt_longitudine.Location = New System.Drawing.Point(73, 30)
        Me.txt_longitudine.Name = "txt_longitudine"
        Me.txt_longitudine.Size = New System.Drawing.Size(65, 20)
        Me.txt_longitudine.TabIndex = 80
        Me.txt_longitudine.Visible = false
        '
        'lbl_p1
        '
        Me.lbl_p1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_p1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_p1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_p1.Location = New System.Drawing.Point(9, 17)
        Me.lbl_p1.Name = "lbl_p1"
        Me.lbl_p1.Size = New System.Drawing.Size(125, 15)
        Me.lbl_p1.TabIndex = 16
        '
        'lbl_p2
        '
        Me.lbl_p2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_p2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_p2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lbl_p2.Location = New System.Drawing.Point(326, 17)
        Me.lbl_p2.Name = "lbl_p2"
        Me.lbl_p2.Size = New System.Drawing.Size(119, 15)
        Me.lbl_p2.TabIndex = 17
        '
        'lbl_p3
        '
        Me.lbl_p3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_p3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_p3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbl_p3.Location = New System.Drawing.Point(9, 129)
        Me.lbl_p3.Name = "lbl_p3"
        Me.lbl_p3.Size = New System.Drawing.Size(125, 15)
        Me.lbl_p3.TabIndex = 18
        '
        'lbl_p4
        '
        Me.lbl_p4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_p4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_p4.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbl_p4.Location = New System.Drawing.Point(326, 129)
        Me.lbl_p4.Name = "lbl_p4"
        Me.lbl_p4.Size = New System.Drawing.Size(119, 15)
        Me.lbl_p4.TabIndex = 19
        '
        'lbl_d1
        '
        Me.lbl_d1.BackColor = System.Drawing.Color.SkyBlue
        Me.lbl_d1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_d1.Location = New System.Drawing.Point(47, 46)
        Me.lbl_d1.Name = "lbl_d1"
        Me.lbl_d1.Size = New System.Drawing.Size(47, 20)
        Me.lbl_d1.TabIndex = 23
        '
        'Label60
        '
        Me.Label60.AutoSize = true
        Me.Label60.Location = New System.Drawing.Point(11, 49)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(29, 13)
        Me.Label60.TabIndex = 22
        Me.Label60.Text = "del:"
        '
        'lbl_d3
        '
        Me.lbl_d3.BackColor = System.Drawing.Color.SkyBlue
        Me.lbl_d3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_d3.Location = New System.Drawing.Point(47, 91)
        Me.lbl_d3.Name = "lbl_d3"
        Me.lbl_d3.Size = New System.Drawing.Size(47, 20)
        Me.lbl_d3.TabIndex = 27
        '
        'Label58
        '
        Me.Label58.AutoSize = true
        Me.Label58.Location = New System.Drawing.Point(11, 94)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(29, 13)
        Me.Label58.TabIndex = 26
        Me.Label58.Text = "del:"
        '
        'lbl_d2
        '
        Me.lbl_d2.BackColor = System.Drawing.Color.SkyBlue
        Me.lbl_d2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_d2.Location = New System.Drawing.Point(398, 46)
        Me.lbl_d2.Name = "lbl_d2"
        Me.lbl_d2.Size = New System.Drawing.Size(47, 20)
        Me.lbl_d2.TabIndex = 25
        '
        'Label59
        '
        Me.Label59.AutoSize = true
        Me.Label59.Location = New System.Drawing.Point(362, 49)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(29, 13)
        Me.Label59.TabIndex = 24
        Me.Label59.Text = "del:"
        '
        'lbl_d4
        '
        Me.lbl_d4.BackColor = System.Drawing.Color.SkyBlue
        Me.lbl_d4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_d4.Location = New System.Drawing.Point(398, 91)
        Me.lbl_d4.Name = "lbl_d4"
        Me.lbl_d4.Size = New System.Drawing.Size(47, 20)
        Me.lbl_d4.TabIndex = 29
        '
        'Label57
        '
        Me.Label57.AutoSize = true
        Me.Label57.Location = New System.Drawing.Point(363, 102)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(29, 13)
        Me.Label57.TabIndex = 28
        Me.Label57.Text = "del:"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(10, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 13)
        Me.Label1.TabIndex = 86
        Me.Label1.Text = "Distanza specificata H:"
        '
        'txt_Hedi
        '
        Me.txt_Hedi.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txt_Hedi.Location = New System.Drawing.Point(1057, 377)
        Me.txt_Hedi.Name = "txt_Hedi"
        Me.txt_Hedi.Size = New System.Drawing.Size(54, 20)
        Me.txt_Hedi.TabIndex = 76
        '
        'lbl_provincia
        '
        Me.lbl_provincia.BackColor = System.Drawing.Color.Lavender
        Me.lbl_provincia.Location = New System.Drawing.Point(455, 220)
        Me.lbl_provincia.Name = "lbl_provincia"
        Me.lbl_provincia.Size = New System.Drawing.Size(210, 20)
        Me.lbl_provincia.TabIndex = 27
        Me.lbl_provincia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_comune
        '
        Me.txt_comune.Enabled = false
        Me.txt_comune.Location = New System.Drawing.Point(176, 198)
        Me.txt_comune.Name = "txt_comune"
        Me.txt_comune.Size = New System.Drawing.Size(374, 20)
        Me.txt_comune.TabIndex = 84
        '
        'chb_InsCoordinate
        '
        Me.chb_InsCoordinate.AutoSize = true
        Me.chb_InsCoordinate.Location = New System.Drawing.Point(556, 198)
        Me.chb_InsCoordinate.Name = "chb_InsCoordinate"
        Me.chb_InsCoordinate.Size = New System.Drawing.Size(117, 17)
        Me.chb_InsCoordinate.TabIndex = 75
        Me.chb_InsCoordinate.Text = "Inserisci coordinate"
        Me.chb_InsCoordinate.UseVisualStyleBackColor = true
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.lbl_VN)
        Me.GroupBox10.Controls.Add(Me.lbl_VR)
        Me.GroupBox10.Controls.Add(Me.Label85)
        Me.GroupBox10.Controls.Add(Me.Label62)
        Me.GroupBox10.Controls.Add(Me.Label86)
        Me.GroupBox10.Controls.Add(Me.lbl_CU)
        Me.GroupBox10.Controls.Add(Me.Label87)
        Me.GroupBox10.Controls.Add(Me.Label63)
        Me.GroupBox10.Controls.Add(Me.Label88)
        Me.GroupBox10.Controls.Add(Me.Label74)
        Me.GroupBox10.Controls.Add(Me.lsv_parametriSisma1)
        Me.GroupBox10.Controls.Add(Me.Label84)
        Me.GroupBox10.Controls.Add(Me.lsv_parametriSisma)
        Me.GroupBox10.Controls.Add(Me.Label83)
        Me.GroupBox10.Controls.Add(Me.Label81)
        Me.GroupBox10.Controls.Add(Me.Label82)
        Me.GroupBox10.Location = New System.Drawing.Point(237, 241)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(904, 131)
        Me.GroupBox10.TabIndex = 74
        Me.GroupBox10.TabStop = false
        Me.GroupBox10.Text = "PARAMETRI SISMICI"
        '
        'lbl_VN
        '
        Me.lbl_VN.BackColor = System.Drawing.Color.Lavender
        Me.lbl_VN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_VN.ForeColor = System.Drawing.Color.Black
        Me.lbl_VN.Location = New System.Drawing.Point(409, 21)
        Me.lbl_VN.Name = "lbl_VN"
        Me.lbl_VN.Size = New System.Drawing.Size(37, 23)
        Me.lbl_VN.TabIndex = 14
        '
        'lbl_VR
        '
        Me.lbl_VR.BackColor = System.Drawing.Color.Lavender
        Me.lbl_VR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_VR.ForeColor = System.Drawing.Color.Black
        Me.lbl_VR.Location = New System.Drawing.Point(409, 96)
        Me.lbl_VR.Name = "lbl_VR"
        Me.lbl_VR.Size = New System.Drawing.Size(37, 23)
        Me.lbl_VR.TabIndex = 19
        '
        'Label85
        '
        Me.Label85.AutoSize = true
        Me.Label85.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(455, 82)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(29, 14)
        Me.Label85.TabIndex = 39
        Me.Label85.Text = "[ ]"
        '
        'Label62
        '
        Me.Label62.AutoSize = true
        Me.Label62.Location = New System.Drawing.Point(306, 101)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(85, 13)
        Me.Label62.TabIndex = 18
        Me.Label62.Text = "Periodo ritorno:"
        '
        'Label86
        '
        Me.Label86.AutoSize = true
        Me.Label86.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(455, 67)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(28, 14)
        Me.Label86.TabIndex = 38
        Me.Label86.Text = "[s]"
        '
        'lbl_CU
        '
        Me.lbl_CU.BackColor = System.Drawing.Color.Lavender
        Me.lbl_CU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CU.ForeColor = System.Drawing.Color.Black
        Me.lbl_CU.Location = New System.Drawing.Point(409, 56)
        Me.lbl_CU.Name = "lbl_CU"
        Me.lbl_CU.Size = New System.Drawing.Size(37, 23)
        Me.lbl_CU.TabIndex = 17
        '
        'Label87
        '
        Me.Label87.AutoSize = true
        Me.Label87.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(455, 52)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(28, 14)
        Me.Label87.TabIndex = 37
        Me.Label87.Text = "[m]"
        '
        'Label63
        '
        Me.Label63.AutoSize = true
        Me.Label63.Location = New System.Drawing.Point(305, 62)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(97, 13)
        Me.Label63.TabIndex = 16
        Me.Label63.Text = "Periodo uso [CU]:"
        '
        'Label88
        '
        Me.Label88.AutoSize = true
        Me.Label88.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(455, 37)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(29, 14)
        Me.Label88.TabIndex = 36
        Me.Label88.Text = "[ ]"
        '
        'Label74
        '
        Me.Label74.AutoSize = true
        Me.Label74.Location = New System.Drawing.Point(305, 26)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(98, 13)
        Me.Label74.TabIndex = 13
        Me.Label74.Text = "Classe di Uso [Cu]:"
        '
        'lsv_parametriSisma1
        '
        Me.lsv_parametriSisma1.Location = New System.Drawing.Point(489, 19)
        Me.lsv_parametriSisma1.Name = "lsv_parametriSisma1"
        Me.lsv_parametriSisma1.Size = New System.Drawing.Size(409, 100)
        Me.lsv_parametriSisma1.TabIndex = 31
        Me.lsv_parametriSisma1.UseCompatibleStateImageBehavior = false
        '
        'Label84
        '
        Me.Label84.AutoSize = true
        Me.Label84.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(6, 83)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(29, 14)
        Me.Label84.TabIndex = 35
        Me.Label84.Text = "[ ]"
        '
        'lsv_parametriSisma
        '
        Me.lsv_parametriSisma.Location = New System.Drawing.Point(40, 19)
        Me.lsv_parametriSisma.Name = "lsv_parametriSisma"
        Me.lsv_parametriSisma.Size = New System.Drawing.Size(260, 100)
        Me.lsv_parametriSisma.TabIndex = 21
        Me.lsv_parametriSisma.UseCompatibleStateImageBehavior = false
        '
        'Label83
        '
        Me.Label83.AutoSize = true
        Me.Label83.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(6, 68)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(28, 14)
        Me.Label83.TabIndex = 34
        Me.Label83.Text = "[s]"
        '
        'Label81
        '
        Me.Label81.AutoSize = true
        Me.Label81.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(6, 38)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(29, 14)
        Me.Label81.TabIndex = 32
        Me.Label81.Text = "[ ]"
        '
        'Label82
        '
        Me.Label82.AutoSize = true
        Me.Label82.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(6, 53)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(28, 14)
        Me.Label82.TabIndex = 33
        Me.Label82.Text = "[m]"
        '
        'cmb_tipoCostruzione
        '
        Me.cmb_tipoCostruzione.FormattingEnabled = true
        Me.cmb_tipoCostruzione.Items.AddRange(New Object() {"g_CroceLatina", "g_Greca", "g_CroceGrecoLatina"})
        Me.cmb_tipoCostruzione.Location = New System.Drawing.Point(96, 82)
        Me.cmb_tipoCostruzione.Name = "cmb_tipoCostruzione"
        Me.cmb_tipoCostruzione.Size = New System.Drawing.Size(71, 21)
        Me.cmb_tipoCostruzione.TabIndex = 30
        '
        'txt_q
        '
        Me.txt_q.Enabled = false
        Me.txt_q.Location = New System.Drawing.Point(174, 352)
        Me.txt_q.Name = "txt_q"
        Me.txt_q.Size = New System.Drawing.Size(56, 20)
        Me.txt_q.TabIndex = 22
        '
        'Label67
        '
        Me.Label67.AutoSize = true
        Me.Label67.Location = New System.Drawing.Point(11, 355)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(95, 13)
        Me.Label67.TabIndex = 21
        Me.Label67.Text = "Quota progetto [q]"
        '
        'cmb_catTopo
        '
        Me.cmb_catTopo.Enabled = false
        Me.cmb_catTopo.FormattingEnabled = true
        Me.cmb_catTopo.Items.AddRange(New Object() {"g_T1", "g_T2", "g_T3", "g_T4"})
        Me.cmb_catTopo.Location = New System.Drawing.Point(176, 305)
        Me.cmb_catTopo.Name = "cmb_catTopo"
        Me.cmb_catTopo.Size = New System.Drawing.Size(55, 21)
        Me.cmb_catTopo.TabIndex = 20
        '
        'lbl_descrizioneTipo
        '
        Me.lbl_descrizioneTipo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_descrizioneTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_descrizioneTipo.Font = New System.Drawing.Font("g_primario", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_descrizioneTipo.Location = New System.Drawing.Point(176, 75)
        Me.lbl_descrizioneTipo.Name = "lbl_descrizioneTipo"
        Me.lbl_descrizioneTipo.Size = New System.Drawing.Size(500, 47)
        Me.lbl_descrizioneTipo.TabIndex = 2
        '
        'Label66
        '
        Me.Label66.AutoSize = true
        Me.Label66.Location = New System.Drawing.Point(11, 308)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(82, 13)
        Me.Label66.TabIndex = 19
        Me.Label66.Text = "Categoria topog."
        '
        'cmb_suolo
        '
        Me.cmb_suolo.Enabled = false
        Me.cmb_suolo.FormattingEnabled = true
        Me.cmb_suolo.Items.AddRange(New Object() {"g_A", "g_B", "g_C", "g_D", "g_E"})
        Me.cmb_suolo.Location = New System.Drawing.Point(176, 252)
        Me.cmb_suolo.Name = "cmb_suolo"
        Me.cmb_suolo.Size = New System.Drawing.Size(55, 21)
        Me.cmb_suolo.TabIndex = 18
        '
        'Label65
        '
        Me.Label65.AutoSize = true
        Me.Label65.Location = New System.Drawing.Point(10, 254)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(56, 13)
        Me.Label65.TabIndex = 17
        Me.Label65.Text = "Tipo suolo"
        '
        'Label79
        '
        Me.Label79.AutoSize = true
        Me.Label79.Location = New System.Drawing.Point(7, 85)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(85, 13)
        Me.Label79.TabIndex = 1
        Me.Label79.Text = "Tipo costruzione"
        '
        'Label78
        '
        Me.Label78.AutoSize = true
        Me.Label78.Location = New System.Drawing.Point(7, 127)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(74, 13)
        Me.Label78.TabIndex = 3
        Me.Label78.Text = "Classe costr."
        '
        'cmb_classe
        '
        Me.cmb_classe.Enabled = false
        Me.cmb_classe.FormattingEnabled = true
        Me.cmb_classe.Items.AddRange(New Object() {"g_12", "g_34", "g_5", "g_6"})
        Me.cmb_classe.Location = New System.Drawing.Point(97, 124)
        Me.cmb_classe.Name = "cmb_classe"
        Me.cmb_classe.Size = New System.Drawing.Size(70, 21)
        Me.cmb_classe.TabIndex = 4
        '
        'lbl_descrizioneClasse
        '
        Me.lbl_descrizioneClasse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_descrizioneClasse.Font = New System.Drawing.Font("g_primario", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_descrizioneClasse.Location = New System.Drawing.Point(176, 124)
        Me.lbl_descrizioneClasse.Name = "lbl_descrizioneClasse"
        Me.lbl_descrizioneClasse.Size = New System.Drawing.Size(500, 67)
        Me.lbl_descrizioneClasse.TabIndex = 5
        '
        'cmb_comune
        '
        Me.cmb_comune.Enabled = false
        Me.cmb_comune.FormattingEnabled = true
        Me.cmb_comune.Location = New System.Drawing.Point(14, 220)
        Me.cmb_comune.Name = "cmb_comune"
        Me.cmb_comune.Size = New System.Drawing.Size(42, 21)
        Me.cmb_comune.TabIndex = 1
        Me.cmb_comune.Visible = false
        '
        'Label77
        '
        Me.Label77.AutoSize = true
        Me.Label77.Location = New System.Drawing.Point(10, 201)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(142, 13)
        Me.Label77.TabIndex = 6
        Me.Label77.Text = "Collocazione geografica"
        '
        'lbl_regione
        '
        Me.lbl_regione.BackColor = System.Drawing.Color.Lavender
        Me.lbl_regione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_regione.Location = New System.Drawing.Point(176, 220)
        Me.lbl_regione.Name = "lbl_regione"
        Me.lbl_regione.Size = New System.Drawing.Size(269, 20)
        Me.lbl_regione.TabIndex = 25
        Me.lbl_regione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_coeffDinamico
        '
        Me.txt_coeffDinamico.Location = New System.Drawing.Point(865, 511)
        Me.txt_coeffDinamico.Name = "txt_coeffDinamico"
        Me.txt_coeffDinamico.Size = New System.Drawing.Size(40, 20)
        Me.txt_coeffDinamico.TabIndex = 32
        '
        'Label111
        '
        Me.Label111.AutoSize = true
        Me.Label111.Location = New System.Drawing.Point(911, 516)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(25, 13)
        Me.Label111.TabIndex = 31
        Me.Label111.Text = "[ ]"
        '
        'Label112
        '
        Me.Label112.AutoSize = true
        Me.Label112.Location = New System.Drawing.Point(707, 516)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(80, 13)
        Me.Label112.TabIndex = 30
        Me.Label112.Text = "Coeff dinamico"
        '
        'txt_coeffForma
        '
        Me.txt_coeffForma.Location = New System.Drawing.Point(1060, 488)
        Me.txt_coeffForma.Name = "txt_coeffForma"
        Me.txt_coeffForma.Size = New System.Drawing.Size(51, 20)
        Me.txt_coeffForma.TabIndex = 29
        '
        'Label108
        '
        Me.Label108.AutoSize = true
        Me.Label108.Location = New System.Drawing.Point(1120, 493)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(25, 13)
        Me.Label108.TabIndex = 28
        Me.Label108.Text = "[ ]"
        '
        'Label110
        '
        Me.Label110.AutoSize = true
        Me.Label110.Location = New System.Drawing.Point(979, 494)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(75, 13)
        Me.Label110.TabIndex = 27
        Me.Label110.Text = "Coeff forma Ct"
        '
        'Txt_esposTop
        '
        Me.Txt_esposTop.Location = New System.Drawing.Point(865, 489)
        Me.Txt_esposTop.Name = "Txt_esposTop"
        Me.Txt_esposTop.Size = New System.Drawing.Size(40, 20)
        Me.Txt_esposTop.TabIndex = 26
        '
        'Label107
        '
        Me.Label107.AutoSize = true
        Me.Label107.Location = New System.Drawing.Point(910, 491)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(25, 13)
        Me.Label107.TabIndex = 25
        Me.Label107.Text = "[ ]"
        '
        'Label109
        '
        Me.Label109.AutoSize = true
        Me.Label109.Location = New System.Drawing.Point(707, 492)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(149, 13)
        Me.Label109.TabIndex = 23
        Me.Label109.Text = "Coeff topografico Ce [Tabella4]"
        '
        'Label93
        '
        Me.Label93.AutoSize = true
        Me.Label93.Location = New System.Drawing.Point(1115, 563)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(25, 13)
        Me.Label93.TabIndex = 19
        Me.Label93.Text = "[ ]"
        '
        'Label100
        '
        Me.Label100.AutoSize = true
        Me.Label100.Location = New System.Drawing.Point(1102, 625)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(46, 13)
        Me.Label100.TabIndex = 17
        Me.Label100.Text = "[mBar]"
        '
        'lbl_pressFin
        '
        Me.lbl_pressFin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_pressFin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_pressFin.Location = New System.Drawing.Point(1054, 620)
        Me.lbl_pressFin.Name = "lbl_pressFin"
        Me.lbl_pressFin.Size = New System.Drawing.Size(43, 20)
        Me.lbl_pressFin.TabIndex = 16
        '
        'Label102
        '
        Me.Label102.AutoSize = true
        Me.Label102.Location = New System.Drawing.Point(943, 625)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(81, 13)
        Me.Label102.TabIndex = 15
        Me.Label102.Text = "Pressione finale"
        '
        'Label97
        '
        Me.Label97.AutoSize = true
        Me.Label97.Location = New System.Drawing.Point(1106, 596)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(34, 13)
        Me.Label97.TabIndex = 14
        Me.Label97.Text = "[daN]"
        '
        'lbl_pressCin
        '
        Me.lbl_pressCin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_pressCin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_pressCin.Location = New System.Drawing.Point(1054, 591)
        Me.lbl_pressCin.Name = "lbl_pressCin"
        Me.lbl_pressCin.Size = New System.Drawing.Size(43, 20)
        Me.lbl_pressCin.TabIndex = 13
        '
        'lbl_rugosità
        '
        Me.lbl_rugosità.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_rugosità.Font = New System.Drawing.Font("g_primario", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rugosità.Location = New System.Drawing.Point(863, 431)
        Me.lbl_rugosità.Name = "lbl_rugosità"
        Me.lbl_rugosità.Size = New System.Drawing.Size(281, 52)
        Me.lbl_rugosità.TabIndex = 6
        '
        'Label99
        '
        Me.Label99.AutoSize = true
        Me.Label99.Location = New System.Drawing.Point(945, 596)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(93, 13)
        Me.Label99.TabIndex = 12
        Me.Label99.Text = "Pressione critica"
        '
        'lbl_velRif
        '
        Me.lbl_velRif.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_velRif.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_velRif.Location = New System.Drawing.Point(1054, 560)
        Me.lbl_velRif.Name = "lbl_velRif"
        Me.lbl_velRif.Size = New System.Drawing.Size(43, 20)
        Me.lbl_velRif.TabIndex = 10
        '
        'Label91
        '
        Me.Label91.AutoSize = true
        Me.Label91.Location = New System.Drawing.Point(943, 565)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(107, 13)
        Me.Label91.TabIndex = 9
        Me.Label91.Text = "Velocita vento Ve[cm/s]"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.rdb_6)
        Me.Panel2.Controls.Add(Me.rdb_5)
        Me.Panel2.Controls.Add(Me.rdb_4)
        Me.Panel2.Controls.Add(Me.rdb_3)
        Me.Panel2.Controls.Add(Me.rdb_2)
        Me.Panel2.Controls.Add(Me.rdb_1)
        Me.Panel2.Controls.Add(Me.Pbx_rugosità)
        Me.Panel2.Location = New System.Drawing.Point(706, 535)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(235, 106)
        Me.Panel2.TabIndex = 8
        '
        'rdb_6
        '
        Me.rdb_6.AutoSize = true
        Me.rdb_6.Location = New System.Drawing.Point(203, 87)
        Me.rdb_6.Name = "rdb_6"
        Me.rdb_6.Size = New System.Drawing.Size(14, 13)
        Me.rdb_6.TabIndex = 13
        Me.rdb_6.TabStop = true
        Me.rdb_6.UseVisualStyleBackColor = true
        '
        'rdb_5
        '
        Me.rdb_5.AutoSize = true
        Me.rdb_5.Location = New System.Drawing.Point(167, 88)
        Me.rdb_5.Name = "rdb_5"
        Me.rdb_5.Size = New System.Drawing.Size(14, 13)
        Me.rdb_5.TabIndex = 12
        Me.rdb_5.TabStop = true
        Me.rdb_5.UseVisualStyleBackColor = true
        '
        'rdb_4
        '
        Me.rdb_4.AutoSize = true
        Me.rdb_4.Location = New System.Drawing.Point(131, 88)
        Me.rdb_4.Name = "rdb_4"
        Me.rdb_4.Size = New System.Drawing.Size(14, 13)
        Me.rdb_4.TabIndex = 11
        Me.rdb_4.TabStop = true
        Me.rdb_4.UseVisualStyleBackColor = true
        '
        'rdb_3
        '
        Me.rdb_3.AutoSize = true
        Me.rdb_3.Location = New System.Drawing.Point(95, 88)
        Me.rdb_3.Name = "rdb_3"
        Me.rdb_3.Size = New System.Drawing.Size(14, 13)
        Me.rdb_3.TabIndex = 10
        Me.rdb_3.TabStop = true
        Me.rdb_3.UseVisualStyleBackColor = true
        '
        'rdb_2
        '
        Me.rdb_2.AutoSize = true
        Me.rdb_2.Location = New System.Drawing.Point(59, 88)
        Me.rdb_2.Name = "rdb_2"
        Me.rdb_2.Size = New System.Drawing.Size(14, 13)
        Me.rdb_2.TabIndex = 9
        Me.rdb_2.TabStop = true
        Me.rdb_2.UseVisualStyleBackColor = true
        '
        'rdb_1
        '
        Me.rdb_1.AutoSize = true
        Me.rdb_1.Location = New System.Drawing.Point(23, 88)
        Me.rdb_1.Name = "rdb_1"
        Me.rdb_1.Size = New System.Drawing.Size(14, 13)
        Me.rdb_1.TabIndex = 8
        Me.rdb_1.TabStop = true
        Me.rdb_1.UseVisualStyleBackColor = true
        '
        'Pbx_rugosità
        '
        Me.Pbx_rugosità.Location = New System.Drawing.Point(5, 5)
        Me.Pbx_rugosità.Name = "Pbx_rugosità"
        Me.Pbx_rugosità.Size = New System.Drawing.Size(223, 79)
        Me.Pbx_rugosità.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pbx_rugosità.TabIndex = 7
        Me.Pbx_rugosità.TabStop = false
        '
        'cmb_classeRugosità
        '
        Me.cmb_classeRugosità.BackColor = System.Drawing.Color.Gold
        Me.cmb_classeRugosità.FormattingEnabled = true
        Me.cmb_classeRugosità.Items.AddRange(New Object() {"g_A", "g_B", "g_C", "g_D"})
        Me.cmb_classeRugosità.Location = New System.Drawing.Point(805, 432)
        Me.cmb_classeRugosità.Name = "cmb_classeRugosità"
        Me.cmb_classeRugosità.Size = New System.Drawing.Size(48, 21)
        Me.cmb_classeRugosità.TabIndex = 2
        '
        'Label89
        '
        Me.Label89.AutoSize = true
        Me.Label89.Location = New System.Drawing.Point(707, 436)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(92, 13)
        Me.Label89.TabIndex = 1
        Me.Label89.Text = "Classe rugosità:"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"),System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(475, 402)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(225, 240)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = false
        '
        'lbl_Qneve
        '
        Me.lbl_Qneve.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Qneve.Location = New System.Drawing.Point(364, 619)
        Me.lbl_Qneve.Name = "lbl_Qneve"
        Me.lbl_Qneve.Size = New System.Drawing.Size(49, 19)
        Me.lbl_Qneve.TabIndex = 41
        '
        'Label120
        '
        Me.Label120.AutoSize = true
        Me.Label120.Location = New System.Drawing.Point(419, 623)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(46, 13)
        Me.Label120.TabIndex = 40
        Me.Label120.Text = "[mBar]"
        '
        'Label122
        '
        Me.Label122.AutoSize = true
        Me.Label122.Location = New System.Drawing.Point(234, 618)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(99, 13)
        Me.Label122.TabIndex = 39
        Me.Label122.Text = "Carico neve al suolo"
        '
        'lbl_mu
        '
        Me.lbl_mu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mu.Location = New System.Drawing.Point(364, 595)
        Me.lbl_mu.Name = "lbl_mu"
        Me.lbl_mu.Size = New System.Drawing.Size(49, 19)
        Me.lbl_mu.TabIndex = 38
        '
        'Label121
        '
        Me.Label121.AutoSize = true
        Me.Label121.Location = New System.Drawing.Point(234, 595)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(75, 13)
        Me.Label121.TabIndex = 36
        Me.Label121.Text = "Coeff forma Ct"
        '
        'lbl_qsk
        '
        Me.lbl_qsk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_qsk.Location = New System.Drawing.Point(364, 571)
        Me.lbl_qsk.Name = "lbl_qsk"
        Me.lbl_qsk.Size = New System.Drawing.Size(49, 19)
        Me.lbl_qsk.TabIndex = 35
        '
        'Label117
        '
        Me.Label117.AutoSize = true
        Me.Label117.Location = New System.Drawing.Point(419, 573)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(46, 13)
        Me.Label117.TabIndex = 34
        Me.Label117.Text = "[mBar]"
        '
        'Label118
        '
        Me.Label118.AutoSize = true
        Me.Label118.Location = New System.Drawing.Point(234, 572)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(92, 13)
        Me.Label118.TabIndex = 33
        Me.Label118.Text = "Valore basilare qsk"
        '
        'Label116
        '
        Me.Label116.AutoSize = true
        Me.Label116.Location = New System.Drawing.Point(419, 546)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(11, 13)
        Me.Label116.TabIndex = 32
        Me.Label116.Text = "°"
        '
        'txt_angCop
        '
        Me.txt_angCop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_angCop.Location = New System.Drawing.Point(364, 546)
        Me.txt_angCop.Name = "txt_angCop"
        Me.txt_angCop.Size = New System.Drawing.Size(49, 20)
        Me.txt_angCop.TabIndex = 31
        '
        'Label115
        '
        Me.Label115.AutoSize = true
        Me.Label115.Location = New System.Drawing.Point(231, 549)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(88, 13)
        Me.Label115.TabIndex = 30
        Me.Label115.Text = "Angolo copertura"
        '
        'lbl_esposizioneNeve
        '
        Me.lbl_esposizioneNeve.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_esposizioneNeve.Location = New System.Drawing.Point(232, 484)
        Me.lbl_esposizioneNeve.Name = "lbl_esposizioneNeve"
        Me.lbl_esposizioneNeve.Size = New System.Drawing.Size(232, 53)
        Me.lbl_esposizioneNeve.TabIndex = 29
        '
        'cmb_EsposNeve
        '
        Me.cmb_EsposNeve.BackColor = System.Drawing.Color.Gold
        Me.cmb_EsposNeve.FormattingEnabled = true
        Me.cmb_EsposNeve.Items.AddRange(New Object() {"g_Aperto", "g_Normale", "g_Riparato_Battuto"})
        Me.cmb_EsposNeve.Location = New System.Drawing.Point(371, 458)
        Me.cmb_EsposNeve.Name = "cmb_EsposNeve"
        Me.cmb_EsposNeve.Size = New System.Drawing.Size(92, 21)
        Me.cmb_EsposNeve.TabIndex = 28
        '
        'Label114
        '
        Me.Label114.AutoSize = true
        Me.Label114.Location = New System.Drawing.Point(232, 466)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(104, 13)
        Me.Label114.TabIndex = 27
        Me.Label114.Text = "Esposizione nevosa:"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"),System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(4, 397)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(222, 246)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 18
        Me.PictureBox5.TabStop = false
        '
        'txt_altitudine
        '
        Me.txt_altitudine.Location = New System.Drawing.Point(371, 424)
        Me.txt_altitudine.Name = "txt_altitudine"
        Me.txt_altitudine.Size = New System.Drawing.Size(59, 20)
        Me.txt_altitudine.TabIndex = 34
        Me.txt_altitudine.Visible = false
        '
        'Chk_altitudine
        '
        Me.Chk_altitudine.BackColor = System.Drawing.Color.Khaki
        Me.Chk_altitudine.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_altitudine.Location = New System.Drawing.Point(232, 427)
        Me.Chk_altitudine.Name = "Chk_altitudine"
        Me.Chk_altitudine.Size = New System.Drawing.Size(133, 17)
        Me.Chk_altitudine.TabIndex = 31
        Me.Chk_altitudine.Text = "Altitudine manuale [as]"
        Me.Chk_altitudine.UseVisualStyleBackColor = false
        '
        'Label95
        '
        Me.Label95.AutoSize = true
        Me.Label95.Location = New System.Drawing.Point(436, 428)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(28, 13)
        Me.Label95.TabIndex = 30
        Me.Label95.Text = "[ m ]"
        '
        'lbl_altitudine
        '
        Me.lbl_altitudine.BackColor = System.Drawing.Color.Lavender
        Me.lbl_altitudine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_altitudine.Location = New System.Drawing.Point(371, 423)
        Me.lbl_altitudine.Name = "lbl_altitudine"
        Me.lbl_altitudine.Size = New System.Drawing.Size(59, 22)
        Me.lbl_altitudine.TabIndex = 29
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "pallino_blu.jpg")
        Me.ImageList2.Images.SetKeyName(1, "pallino_giallo.jpg")
        Me.ImageList2.Images.SetKeyName(2, "pallino_nero.jpg")
        Me.ImageList2.Images.SetKeyName(3, "pallino_azzurro.jpg")
        Me.ImageList2.Images.SetKeyName(4, "pallino_viola.jpg")
        Me.ImageList2.Images.SetKeyName(5, "pallino_rosso.jpg")
        Me.ImageList2.Images.SetKeyName(6, "pallino_verde.jpg")
        '
        'ImageList4
        '
        Me.ImageList4.ImageStream = CType(resources.GetObject("ImageList4.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList4.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList4.Images.SetKeyName(0, "pallino_rosso.jpg")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "cmd8_OR.gif")
        Me.ImageList1.Images.SetKeyName(1, "cmd7_OR.gif")
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "Foto1.bmp")
        Me.ImageList3.Images.SetKeyName(1, "Foto2.bmp")
        Me.ImageList3.Images.SetKeyName(2, "Foto3.bmp")
        Me.ImageList3.Images.SetKeyName(3, "Foto4.bmp")
        Me.ImageList3.Images.SetKeyName(4, "Foto5.bmp")
        Me.ImageList3.Images.SetKeyName(5, "Foto6.bmp")
        Me.ImageList3.Images.SetKeyName(6, "Foto7.JPG")
        '
        'Timer1
        '
        '
        'iml_comandi
        '
        Me.iml_comandi.ImageStream = CType(resources.GetObject("iml_comandi.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.iml_comandi.TransparentColor = System.Drawing.Color.Transparent
        Me.iml_comandi.Images.SetKeyName(0, "cmd1_(icona).jpg")
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"),System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(1102, 656)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(50, 38)
        Me.Button4.TabIndex = 75
        Me.Button4.UseVisualStyleBackColor = true
        '
        'btn_stampaXLS
        '
        Me.btn_stampaXLS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_stampaXLS.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_stampaXLS.ImageIndex = 0
        Me.btn_stampaXLS.ImageList = Me.ImageList4
        Me.btn_stampaXLS.Location = New System.Drawing.Point(877, 656)
        Me.btn_stampaXLS.Name = "btn_stampaXLS"
        Me.btn_stampaXLS.Size = New System.Drawing.Size(112, 38)
        Me.btn_stampaXLS.TabIndex = 74
        Me.btn_stampaXLS.Text = "Stampa XLS"
        Me.btn_stampaXLS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_stampaXLS.UseVisualStyleBackColor = true
        '
        'btn_ApriArchivio
        '
        Me.btn_ApriArchivio.BackColor = System.Drawing.SystemColors.Control
        Me.btn_ApriArchivio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ApriArchivio.Image = CType(resources.GetObject("btn_ApriArchivio.Image"),System.Drawing.Image)
        Me.btn_ApriArchivio.Location = New System.Drawing.Point(991, 656)
        Me.btn_ApriArchivio.Name = "btn_ApriArchivio"
        Me.btn_ApriArchivio.Size = New System.Drawing.Size(50, 38)
        Me.btn_ApriArchivio.TabIndex = 71
        Me.btn_ApriArchivio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ApriArchivio.UseVisualStyleBackColor = false
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"),System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(1047, 656)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(50, 38)
        Me.Button5.TabIndex = 70
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.UseVisualStyleBackColor = true
        '
        'Label127
        '
        Me.Label127.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label127.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label127.Location = New System.Drawing.Point(474, 379)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(467, 15)
        Me.Label127.TabIndex = 128
        Me.Label127.Text = "PARAMETRI DA VALUTARE PER CARICO CINEMATICO"
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label101.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label101.Location = New System.Drawing.Point(4, 379)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(459, 15)
        Me.Label101.TabIndex = 127
        Me.Label101.Text = "CARICO DA NEVE"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label4.Location = New System.Drawing.Point(4, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1137, 17)
        Me.Label4.TabIndex = 126
        Me.Label4.Text = "CARICO DA SISMA"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(706, 402)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(158, 13)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "Procedura utilizzata per sisma"
        '
        'rdb_PR50
        '
        Me.rdb_PR50.AutoSize = true
        Me.rdb_PR50.Checked = true
        Me.rdb_PR50.Location = New System.Drawing.Point(881, 402)
        Me.rdb_PR50.Name = "rdb_PR50"
        Me.rdb_PR50.Size = New System.Drawing.Size(60, 17)
        Me.rdb_PR50.TabIndex = 130
        Me.rdb_PR50.TabStop = true
        Me.rdb_PR50.Text = "PR 50mm"
        Me.rdb_PR50.UseVisualStyleBackColor = true
        '
        'rdb_PR10
        '
        Me.rdb_PR10.AutoSize = true
        Me.rdb_PR10.Location = New System.Drawing.Point(952, 402)
        Me.rdb_PR10.Name = "rdb_PR10"
        Me.rdb_PR10.Size = New System.Drawing.Size(60, 17)
        Me.rdb_PR10.TabIndex = 131
        Me.rdb_PR10.TabStop = true
        Me.rdb_PR10.Text = "PR 10mm"
        Me.rdb_PR10.UseVisualStyleBackColor = true
        '
        'RDB_PR5
        '
        Me.RDB_PR5.AutoSize = true
        Me.RDB_PR5.Location = New System.Drawing.Point(1023, 402)
        Me.RDB_PR5.Name = "RDB_PR5"
        Me.RDB_PR5.Size = New System.Drawing.Size(54, 17)
        Me.RDB_PR5.TabIndex = 132
        Me.RDB_PR5.TabStop = true
        Me.RDB_PR5.Text = "No PR"
        Me.RDB_PR5.UseVisualStyleBackColor = true
        '
        'lst_comuni
        '
        Me.lst_comuni.FormattingEnabled = true
        Me.lst_comuni.Location = New System.Drawing.Point(176, 219)
        Me.lst_comuni.Name = "lst_comuni"
        Me.lst_comuni.Size = New System.Drawing.Size(374, 82)
        Me.lst_comuni.TabIndex = 133
        Me.lst_comuni.Visible = false
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.valutaH)
        Me.Panel3.Controls.Add(Me.lst_comuni)
        Me.Panel3.Controls.Add(Me.lbl_zonaNeve)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.txt_spostamento)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.RDB_PR5)
        Me.Panel3.Controls.Add(Me.cmb_suolo)
        Me.Panel3.Controls.Add(Me.rdb_PR10)
        Me.Panel3.Controls.Add(Me.rdb_PR50)
        Me.Panel3.Controls.Add(Me.Label77)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.cmb_comune)
        Me.Panel3.Controls.Add(Me.txt_coeffDinamico)
        Me.Panel3.Controls.Add(Me.lbl_descrizioneClasse)
        Me.Panel3.Controls.Add(Me.lbl_Qneve)
        Me.Panel3.Controls.Add(Me.cmb_classe)
        Me.Panel3.Controls.Add(Me.Label93)
        Me.Panel3.Controls.Add(Me.PictureBox4)
        Me.Panel3.Controls.Add(Me.Label111)
        Me.Panel3.Controls.Add(Me.Label78)
        Me.Panel3.Controls.Add(Me.Label100)
        Me.Panel3.Controls.Add(Me.Label79)
        Me.Panel3.Controls.Add(Me.txt_altitudine)
        Me.Panel3.Controls.Add(Me.Label65)
        Me.Panel3.Controls.Add(Me.lbl_pressFin)
        Me.Panel3.Controls.Add(Me.Label66)
        Me.Panel3.Controls.Add(Me.Label112)
        Me.Panel3.Controls.Add(Me.lbl_descrizioneTipo)
        Me.Panel3.Controls.Add(Me.Label102)
        Me.Panel3.Controls.Add(Me.cmb_catTopo)
        Me.Panel3.Controls.Add(Me.Label120)
        Me.Panel3.Controls.Add(Me.Label67)
        Me.Panel3.Controls.Add(Me.Label97)
        Me.Panel3.Controls.Add(Me.txt_q)
        Me.Panel3.Controls.Add(Me.txt_coeffForma)
        Me.Panel3.Controls.Add(Me.PictureBox5)
        Me.Panel3.Controls.Add(Me.lbl_pressCin)
        Me.Panel3.Controls.Add(Me.cmb_tipoCostruzione)
        Me.Panel3.Controls.Add(Me.Label127)
        Me.Panel3.Controls.Add(Me.GroupBox10)
        Me.Panel3.Controls.Add(Me.Label99)
        Me.Panel3.Controls.Add(Me.chb_InsCoordinate)
        Me.Panel3.Controls.Add(Me.Label108)
        Me.Panel3.Controls.Add(Me.txt_comune)
        Me.Panel3.Controls.Add(Me.lbl_velRif)
        Me.Panel3.Controls.Add(Me.lbl_provincia)
        Me.Panel3.Controls.Add(Me.Label122)
        Me.Panel3.Controls.Add(Me.txt_Hedi)
        Me.Panel3.Controls.Add(Me.Label91)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label110)
        Me.Panel3.Controls.Add(Me.Label114)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.Chk_altitudine)
        Me.Panel3.Controls.Add(Me.cmb_EsposNeve)
        Me.Panel3.Controls.Add(Me.Txt_esposTop)
        Me.Panel3.Controls.Add(Me.Label89)
        Me.Panel3.Controls.Add(Me.lbl_mu)
        Me.Panel3.Controls.Add(Me.lbl_esposizioneNeve)
        Me.Panel3.Controls.Add(Me.Label107)
        Me.Panel3.Controls.Add(Me.cmb_classeRugosità)
        Me.Panel3.Controls.Add(Me.Label95)
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.Label109)
        Me.Panel3.Controls.Add(Me.Label115)
        Me.Panel3.Controls.Add(Me.Label121)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label101)
        Me.Panel3.Controls.Add(Me.txt_angCop)
        Me.Panel3.Controls.Add(Me.lbl_qsk)
        Me.Panel3.Controls.Add(Me.lbl_rugosità)
        Me.Panel3.Controls.Add(Me.lbl_altitudine)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.Label117)
        Me.Panel3.Controls.Add(Me.Label116)
        Me.Panel3.Controls.Add(Me.Label118)
        Me.Panel3.Controls.Add(Me.lbl_regione)
        Me.Panel3.Location = New System.Drawing.Point(3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1149, 647)
        Me.Panel3.TabIndex = 76
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(337, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(243, 13)
        Me.Label2.TabIndex = 142
        Me.Label2.Text = "( Inserimento manuale distanza dal comune > 5 km )"
        '
        'valutaH
        '
        Me.valutaH.Location = New System.Drawing.Point(177, 46)
        Me.valutaH.Name = "valutaH"
        Me.valutaH.Size = New System.Drawing.Size(154, 24)
        Me.valutaH.TabIndex = 141
        Me.valutaH.Text = "Valuta impatto"
        Me.valutaH.UseVisualStyleBackColor = true
        '
        'lbl_zonaNeve
        '
        Me.lbl_zonaNeve.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_zonaNeve.Location = New System.Drawing.Point(232, 396)
        Me.lbl_zonaNeve.Name = "lbl_zonaNeve"
        Me.lbl_zonaNeve.Size = New System.Drawing.Size(196, 19)
        Me.lbl_zonaNeve.TabIndex = 140
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Location = New System.Drawing.Point(240, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 138
        Me.Label9.Text = "H dal "
        '
        'txt_spostamento
        '
        Me.txt_spostamento.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txt_spostamento.Location = New System.Drawing.Point(177, 24)
        Me.txt_spostamento.Name = "txt_spostamento"
        Me.txt_spostamento.Size = New System.Drawing.Size(54, 20)
        Me.txt_spostamento.TabIndex = 137
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(1123, 381)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 136
        Me.Label8.Text = "m"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(950, 381)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 13)
        Me.Label7.TabIndex = 135
        Me.Label7.Text = "Quota da terra:"
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("g_primario", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(274, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(477, 13)
        Me.Label6.TabIndex = 134
        Me.Label6.Text = "all'immobile e base della cappa di neve del comune scelto più vicino (Default)"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Button6)
        Me.Panel4.Controls.Add(Me.Button3)
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Location = New System.Drawing.Point(398, 653)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(467, 42)
        Me.Panel4.TabIndex = 77
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(220, 1)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(96, 39)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "Archivia Terremoto"
        Me.Button6.UseVisualStyleBackColor = true
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(132, 1)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(88, 39)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Archivia Neve"
        Me.Button3.UseVisualStyleBackColor = true
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(316, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(144, 39)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Visualizza impatto altimetrico"
        Me.Button2.UseVisualStyleBackColor = true
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(5, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(127, 39)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Errore. Attendere archiviaz. in corso..."
        Me.Button1.UseVisualStyleBackColor = true
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btn_aggiorna)
        Me.Panel5.Controls.Add(Me.lbl_aggiorna2)
        Me.Panel5.Location = New System.Drawing.Point(3, 653)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(389, 42)
        Me.Panel5.TabIndex = 78
        Me.Panel5.Visible = false
        '
        'btn_aggiorna
        '
        Me.btn_aggiorna.BackColor = System.Drawing.Color.Orange
        Me.btn_aggiorna.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_aggiorna.Font = New System.Drawing.Font("g_primario", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_aggiorna.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn_aggiorna.Location = New System.Drawing.Point(278, 5)
        Me.btn_aggiorna.Name = "btn_aggiorna"
        Me.btn_aggiorna.Size = New System.Drawing.Size(108, 30)
        Me.btn_aggiorna.TabIndex = 43
        Me.btn_aggiorna.Text = "Verifica"
        Me.btn_aggiorna.UseVisualStyleBackColor = false
        Me.btn_aggiorna.Visible = false
        '
        'lbl_aggiorna2
        '
        Me.lbl_aggiorna2.Font = New System.Drawing.Font("g_primario", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_aggiorna2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbl_aggiorna2.Location = New System.Drawing.Point(15, 14)
        Me.lbl_aggiorna2.Name = "lbl_aggiorna2"
        Me.lbl_aggiorna2.Size = New System.Drawing.Size(287, 13)
        Me.lbl_aggiorna2.TabIndex = 42
        Me.lbl_aggiorna2.Text = "Verifica automatica aggiornamenti:"
        Me.lbl_aggiorna2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_aggiorna2.Visible = false
        '
        'AU_test
        '
        Me.AU_test.ContainerForm = Me
        Me.AU_test.GUID = "{3A78A1C7-AABF-49b1-8E63-52ADF62775F7}"
        Me.AU_test.Location = New System.Drawing.Point(21, 711)
        Me.AU_test.Name = "AU_test"
        Me.AU_test.Size = New System.Drawing.Size(16, 16)
        Me.AU_test.TabIndex = 0
        Me.AU_test.UpdateType = wyDay.Controls.UpdateType.DoNothing
        Me.AU_test.wyUpdateCommandline = Nothing
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1154, 697)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btn_stampaXLS)
        Me.Controls.Add(Me.AU_test)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.btn_ApriArchivio)
        Me.Controls.Add(Me.Button4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.Panel8.ResumeLayout(false)
        Me.Panel8.PerformLayout
        Me.GroupBox10.ResumeLayout(false)
        Me.GroupBox10.PerformLayout
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        CType(Me.Pbx_rugosità,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox5,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel3.ResumeLayout(false)
        Me.Panel3.PerformLayout
        Me.Panel4.ResumeLayout(false)
        Me.Panel5.ResumeLayout(false)
        CType(Me.AU_test,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub

End Class
