Partial Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadioButton_UZ_BrakProduktuNaDzien = New System.Windows.Forms.RadioButton()
        Me.RadioButton_UZ_BrakSurowca = New System.Windows.Forms.RadioButton()
        Me.RadioButton_UZ_ALL = New System.Windows.Forms.RadioButton()
        Me.DTP_StanNa = New System.Windows.Forms.DateTimePicker()
        Me.Button_Generuj = New System.Windows.Forms.Button()
        Me.Button_Filtruj_UZ = New System.Windows.Forms.Button()
        Me.TextBox_UZ_Filtruj = New System.Windows.Forms.TextBox()
        Me.Button_Odswiez = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.DGV_UZ = New System.Windows.Forms.DataGridView()
        Me.DGV_UZ_Nazwa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_CenaWazona = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CenaCennik = New System.Windows.Forms.RadioButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Wielokrotnosc = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGV_Surowce = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button_Usun_Surowiec = New System.Windows.Forms.Button()
        Me.Button_Dodaj_Surowiec = New System.Windows.Forms.Button()
        Me.Button_Filtruj_Surowce = New System.Windows.Forms.Button()
        Me.TextBox_Surowce_Filtruj = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DGV_Wyroby = New System.Windows.Forms.DataGridView()
        Me.DGV_Wyroby_ROWid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_TWR_USL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_Receptura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_Kod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_JM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_Ilosc0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_Ilosc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_IloscZreki = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_Cena = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_CenaWyrobu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_CenaZreki = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_Wartosc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_Nazwa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wyroby_Magazyn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Button_Usun_Wyrob = New System.Windows.Forms.Button()
        Me.Button_Dodaj_Wyrob = New System.Windows.Forms.Button()
        Me.Button_Filtruj_Wyroby = New System.Windows.Forms.Button()
        Me.TextBox_Wyroby_Filtruj = New System.Windows.Forms.TextBox()
        Me.Panel_ALL = New System.Windows.Forms.Panel()
        Me.DGV_Surowce_ROWid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_TWR_USL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_Receptura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_Kod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_JMsurowca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_Ilosc0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_Ilosc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_IloscZreki = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_Cena = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_CenaZreki = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_Wartosc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_Nazwa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_Magazyn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DGV_UZ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.NumericUpDown_Wielokrotnosc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_Surowce, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.DGV_Wyroby, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel_ALL.SuspendLayout()
        Me.SuspendLayout()
        '
        '_Form_Opcje
        '
        Me._Form_Opcje.Location = New System.Drawing.Point(22, 22)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(3, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 13)
        Me.Label2.TabIndex = 84
        Me.Label2.Text = "Usługi złożone z recepturami"
        '
        'RadioButton_UZ_BrakProduktuNaDzien
        '
        Me.RadioButton_UZ_BrakProduktuNaDzien.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton_UZ_BrakProduktuNaDzien.AutoSize = True
        Me.RadioButton_UZ_BrakProduktuNaDzien.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton_UZ_BrakProduktuNaDzien.Location = New System.Drawing.Point(11, 617)
        Me.RadioButton_UZ_BrakProduktuNaDzien.Name = "RadioButton_UZ_BrakProduktuNaDzien"
        Me.RadioButton_UZ_BrakProduktuNaDzien.Size = New System.Drawing.Size(176, 17)
        Me.RadioButton_UZ_BrakProduktuNaDzien.TabIndex = 90
        Me.RadioButton_UZ_BrakProduktuNaDzien.Text = "UZ z brakiem produktu na dzień"
        Me.RadioButton_UZ_BrakProduktuNaDzien.UseVisualStyleBackColor = False
        Me.RadioButton_UZ_BrakProduktuNaDzien.Visible = False
        '
        'RadioButton_UZ_BrakSurowca
        '
        Me.RadioButton_UZ_BrakSurowca.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton_UZ_BrakSurowca.AutoSize = True
        Me.RadioButton_UZ_BrakSurowca.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton_UZ_BrakSurowca.Location = New System.Drawing.Point(11, 594)
        Me.RadioButton_UZ_BrakSurowca.Name = "RadioButton_UZ_BrakSurowca"
        Me.RadioButton_UZ_BrakSurowca.Size = New System.Drawing.Size(131, 17)
        Me.RadioButton_UZ_BrakSurowca.TabIndex = 92
        Me.RadioButton_UZ_BrakSurowca.Text = "UZ z brakiem surowca"
        Me.RadioButton_UZ_BrakSurowca.UseVisualStyleBackColor = False
        Me.RadioButton_UZ_BrakSurowca.Visible = False
        '
        'RadioButton_UZ_ALL
        '
        Me.RadioButton_UZ_ALL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton_UZ_ALL.AutoSize = True
        Me.RadioButton_UZ_ALL.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton_UZ_ALL.Checked = True
        Me.RadioButton_UZ_ALL.Location = New System.Drawing.Point(11, 571)
        Me.RadioButton_UZ_ALL.Name = "RadioButton_UZ_ALL"
        Me.RadioButton_UZ_ALL.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton_UZ_ALL.TabIndex = 91
        Me.RadioButton_UZ_ALL.TabStop = True
        Me.RadioButton_UZ_ALL.Text = "Wszystkie UZ"
        Me.RadioButton_UZ_ALL.UseVisualStyleBackColor = False
        Me.RadioButton_UZ_ALL.Visible = False
        '
        'DTP_StanNa
        '
        Me.DTP_StanNa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DTP_StanNa.Checked = False
        Me.DTP_StanNa.CustomFormat = "yyyy-MM-dd"
        Me.DTP_StanNa.Enabled = False
        Me.DTP_StanNa.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_StanNa.Location = New System.Drawing.Point(190, 617)
        Me.DTP_StanNa.Name = "DTP_StanNa"
        Me.DTP_StanNa.Size = New System.Drawing.Size(89, 20)
        Me.DTP_StanNa.TabIndex = 86
        Me.DTP_StanNa.Visible = False
        '
        'Button_Generuj
        '
        Me.Button_Generuj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Generuj.BackgroundImage = CType(resources.GetObject("Button_Generuj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Generuj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Generuj.Image = CType(resources.GetObject("Button_Generuj.Image"), System.Drawing.Image)
        Me.Button_Generuj.Location = New System.Drawing.Point(968, 584)
        Me.Button_Generuj.Name = "Button_Generuj"
        Me.Button_Generuj.Size = New System.Drawing.Size(176, 50)
        Me.Button_Generuj.TabIndex = 94
        Me.Button_Generuj.Text = "Generuj RW / PW"
        Me.Button_Generuj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Generuj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Generuj.UseVisualStyleBackColor = True
        '
        'Button_Filtruj_UZ
        '
        Me.Button_Filtruj_UZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_UZ.BackgroundImage = CType(resources.GetObject("Button_Filtruj_UZ.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_UZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_UZ.Image = CType(resources.GetObject("Button_Filtruj_UZ.Image"), System.Drawing.Image)
        Me.Button_Filtruj_UZ.Location = New System.Drawing.Point(285, 11)
        Me.Button_Filtruj_UZ.Name = "Button_Filtruj_UZ"
        Me.Button_Filtruj_UZ.Size = New System.Drawing.Size(33, 26)
        Me.Button_Filtruj_UZ.TabIndex = 95
        Me.Button_Filtruj_UZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj_UZ.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_UZ.UseVisualStyleBackColor = True
        '
        'TextBox_UZ_Filtruj
        '
        Me.TextBox_UZ_Filtruj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_UZ_Filtruj.Location = New System.Drawing.Point(53, 15)
        Me.TextBox_UZ_Filtruj.Name = "TextBox_UZ_Filtruj"
        Me.TextBox_UZ_Filtruj.Size = New System.Drawing.Size(226, 20)
        Me.TextBox_UZ_Filtruj.TabIndex = 97
        '
        'Button_Odswiez
        '
        Me.Button_Odswiez.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Odswiez.BackgroundImage = CType(resources.GetObject("Button_Odswiez.BackgroundImage"), System.Drawing.Image)
        Me.Button_Odswiez.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Odswiez.Image = CType(resources.GetObject("Button_Odswiez.Image"), System.Drawing.Image)
        Me.Button_Odswiez.Location = New System.Drawing.Point(3, 11)
        Me.Button_Odswiez.Name = "Button_Odswiez"
        Me.Button_Odswiez.Size = New System.Drawing.Size(33, 26)
        Me.Button_Odswiez.TabIndex = 98
        Me.Button_Odswiez.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Odswiez.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Odswiez.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(321, 553)
        Me.TableLayoutPanel1.TabIndex = 102
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button_Odswiez)
        Me.Panel3.Controls.Add(Me.Button_Filtruj_UZ)
        Me.Panel3.Controls.Add(Me.TextBox_UZ_Filtruj)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 513)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(321, 40)
        Me.Panel3.TabIndex = 104
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV_UZ)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(321, 513)
        Me.Panel4.TabIndex = 105
        '
        'DGV_UZ
        '
        Me.DGV_UZ.AccessibleName = ""
        Me.DGV_UZ.AllowUserToAddRows = False
        Me.DGV_UZ.AllowUserToDeleteRows = False
        Me.DGV_UZ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_UZ.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGV_UZ.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV_UZ.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.DGV_UZ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_UZ.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_UZ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGV_UZ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_UZ.ColumnHeadersVisible = False
        Me.DGV_UZ.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_UZ_Nazwa})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_UZ.DefaultCellStyle = DataGridViewCellStyle16
        Me.DGV_UZ.EnableHeadersVisualStyles = False
        Me.DGV_UZ.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_UZ.Location = New System.Drawing.Point(3, 28)
        Me.DGV_UZ.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.DGV_UZ.MultiSelect = False
        Me.DGV_UZ.Name = "DGV_UZ"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_UZ.RowHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.DGV_UZ.RowHeadersVisible = False
        Me.DGV_UZ.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_UZ.RowsDefaultCellStyle = DataGridViewCellStyle36
        Me.DGV_UZ.RowTemplate.Height = 18
        Me.DGV_UZ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_UZ.Size = New System.Drawing.Size(315, 482)
        Me.DGV_UZ.TabIndex = 85
        '
        'DGV_UZ_Nazwa
        '
        Me.DGV_UZ_Nazwa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_UZ_Nazwa.DataPropertyName = "Nazwa"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_UZ_Nazwa.DefaultCellStyle = DataGridViewCellStyle32
        Me.DGV_UZ_Nazwa.HeaderText = "Nazwa"
        Me.DGV_UZ_Nazwa.Name = "DGV_UZ_Nazwa"
        Me.DGV_UZ_Nazwa.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.RadioButton_CenaWazona)
        Me.GroupBox1.Controls.Add(Me.RadioButton_CenaCennik)
        Me.GroupBox1.Location = New System.Drawing.Point(303, 571)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(236, 66)
        Me.GroupBox1.TabIndex = 103
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ustal ceny produktów na podstawie:"
        Me.GroupBox1.Visible = False
        '
        'RadioButton_CenaWazona
        '
        Me.RadioButton_CenaWazona.AutoSize = True
        Me.RadioButton_CenaWazona.Location = New System.Drawing.Point(23, 42)
        Me.RadioButton_CenaWazona.Name = "RadioButton_CenaWazona"
        Me.RadioButton_CenaWazona.Size = New System.Drawing.Size(195, 17)
        Me.RadioButton_CenaWazona.TabIndex = 1
        Me.RadioButton_CenaWazona.Text = "średniej ważonej udziału w surowcu"
        Me.RadioButton_CenaWazona.UseVisualStyleBackColor = True
        '
        'RadioButton_CenaCennik
        '
        Me.RadioButton_CenaCennik.AutoSize = True
        Me.RadioButton_CenaCennik.Checked = True
        Me.RadioButton_CenaCennik.Location = New System.Drawing.Point(23, 19)
        Me.RadioButton_CenaCennik.Name = "RadioButton_CenaCennik"
        Me.RadioButton_CenaCennik.Size = New System.Drawing.Size(97, 17)
        Me.RadioButton_CenaCennik.TabIndex = 0
        Me.RadioButton_CenaCennik.TabStop = True
        Me.RadioButton_CenaCennik.Text = "ceny z cennika"
        Me.RadioButton_CenaCennik.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(8, 8)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1136, 557)
        Me.SplitContainer1.SplitterDistance = 325
        Me.SplitContainer1.TabIndex = 104
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.TableLayoutPanel2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.TableLayoutPanel3)
        Me.SplitContainer2.Size = New System.Drawing.Size(807, 557)
        Me.SplitContainer2.SplitterDistance = 278
        Me.SplitContainer2.TabIndex = 105
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(803, 274)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.NumericUpDown_Wielokrotnosc)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.DGV_Surowce)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(803, 234)
        Me.Panel1.TabIndex = 105
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(219, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 13)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "wielokrotność receptury:"
        '
        'NumericUpDown_Wielokrotnosc
        '
        Me.NumericUpDown_Wielokrotnosc.Location = New System.Drawing.Point(371, 3)
        Me.NumericUpDown_Wielokrotnosc.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.NumericUpDown_Wielokrotnosc.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_Wielokrotnosc.Name = "NumericUpDown_Wielokrotnosc"
        Me.NumericUpDown_Wielokrotnosc.Size = New System.Drawing.Size(76, 20)
        Me.NumericUpDown_Wielokrotnosc.TabIndex = 84
        Me.NumericUpDown_Wielokrotnosc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown_Wielokrotnosc.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 13)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Składniki receptury (surowce)"
        '
        'DGV_Surowce
        '
        Me.DGV_Surowce.AccessibleName = ""
        Me.DGV_Surowce.AllowUserToAddRows = False
        Me.DGV_Surowce.AllowUserToDeleteRows = False
        Me.DGV_Surowce.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Surowce.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGV_Surowce.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV_Surowce.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.DGV_Surowce.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_Surowce.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Surowce.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.DGV_Surowce.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Surowce.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Surowce_ROWid, Me.DGV_Surowce_id, Me.DGV_Surowce_TWR_USL, Me.DGV_Surowce_Receptura, Me.DGV_Surowce_Kod, Me.DGV_Surowce_JMsurowca, Me.DGV_Surowce_Ilosc0, Me.DGV_Surowce_Ilosc, Me.DGV_Surowce_IloscZreki, Me.DGV_Surowce_Cena, Me.DGV_Surowce_CenaZreki, Me.DGV_Surowce_Wartosc, Me.DGV_Surowce_Nazwa, Me.DGV_Surowce_Magazyn})
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce.DefaultCellStyle = DataGridViewCellStyle30
        Me.DGV_Surowce.EnableHeadersVisualStyles = False
        Me.DGV_Surowce.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Surowce.Location = New System.Drawing.Point(3, 28)
        Me.DGV_Surowce.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.DGV_Surowce.MultiSelect = False
        Me.DGV_Surowce.Name = "DGV_Surowce"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Surowce.RowHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.DGV_Surowce.RowHeadersVisible = False
        Me.DGV_Surowce.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Surowce.RowsDefaultCellStyle = DataGridViewCellStyle33
        Me.DGV_Surowce.RowTemplate.Height = 18
        Me.DGV_Surowce.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Surowce.Size = New System.Drawing.Size(797, 203)
        Me.DGV_Surowce.TabIndex = 82
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button_Usun_Surowiec)
        Me.Panel2.Controls.Add(Me.Button_Dodaj_Surowiec)
        Me.Panel2.Controls.Add(Me.Button_Filtruj_Surowce)
        Me.Panel2.Controls.Add(Me.TextBox_Surowce_Filtruj)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 234)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(803, 40)
        Me.Panel2.TabIndex = 104
        '
        'Button_Usun_Surowiec
        '
        Me.Button_Usun_Surowiec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Usun_Surowiec.BackgroundImage = CType(resources.GetObject("Button_Usun_Surowiec.BackgroundImage"), System.Drawing.Image)
        Me.Button_Usun_Surowiec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Usun_Surowiec.Enabled = False
        Me.Button_Usun_Surowiec.Image = CType(resources.GetObject("Button_Usun_Surowiec.Image"), System.Drawing.Image)
        Me.Button_Usun_Surowiec.Location = New System.Drawing.Point(42, 11)
        Me.Button_Usun_Surowiec.Name = "Button_Usun_Surowiec"
        Me.Button_Usun_Surowiec.Size = New System.Drawing.Size(33, 26)
        Me.Button_Usun_Surowiec.TabIndex = 102
        Me.Button_Usun_Surowiec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Usun_Surowiec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Usun_Surowiec.UseVisualStyleBackColor = True
        '
        'Button_Dodaj_Surowiec
        '
        Me.Button_Dodaj_Surowiec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Dodaj_Surowiec.BackgroundImage = CType(resources.GetObject("Button_Dodaj_Surowiec.BackgroundImage"), System.Drawing.Image)
        Me.Button_Dodaj_Surowiec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Dodaj_Surowiec.Image = CType(resources.GetObject("Button_Dodaj_Surowiec.Image"), System.Drawing.Image)
        Me.Button_Dodaj_Surowiec.Location = New System.Drawing.Point(3, 11)
        Me.Button_Dodaj_Surowiec.Name = "Button_Dodaj_Surowiec"
        Me.Button_Dodaj_Surowiec.Size = New System.Drawing.Size(33, 26)
        Me.Button_Dodaj_Surowiec.TabIndex = 101
        Me.Button_Dodaj_Surowiec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Dodaj_Surowiec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Dodaj_Surowiec.UseVisualStyleBackColor = True
        '
        'Button_Filtruj_Surowce
        '
        Me.Button_Filtruj_Surowce.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_Surowce.BackgroundImage = CType(resources.GetObject("Button_Filtruj_Surowce.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_Surowce.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_Surowce.Image = CType(resources.GetObject("Button_Filtruj_Surowce.Image"), System.Drawing.Image)
        Me.Button_Filtruj_Surowce.Location = New System.Drawing.Point(767, 11)
        Me.Button_Filtruj_Surowce.Name = "Button_Filtruj_Surowce"
        Me.Button_Filtruj_Surowce.Size = New System.Drawing.Size(33, 26)
        Me.Button_Filtruj_Surowce.TabIndex = 96
        Me.Button_Filtruj_Surowce.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj_Surowce.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_Surowce.UseVisualStyleBackColor = True
        '
        'TextBox_Surowce_Filtruj
        '
        Me.TextBox_Surowce_Filtruj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Surowce_Filtruj.Location = New System.Drawing.Point(94, 15)
        Me.TextBox_Surowce_Filtruj.Name = "TextBox_Surowce_Filtruj"
        Me.TextBox_Surowce_Filtruj.Size = New System.Drawing.Size(667, 20)
        Me.TextBox_Surowce_Filtruj.TabIndex = 100
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel5, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel6, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(803, 271)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.DGV_Wyroby)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(803, 231)
        Me.Panel5.TabIndex = 105
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(141, 13)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Składniki receptury (wyroby)"
        '
        'DGV_Wyroby
        '
        Me.DGV_Wyroby.AccessibleName = ""
        Me.DGV_Wyroby.AllowUserToAddRows = False
        Me.DGV_Wyroby.AllowUserToDeleteRows = False
        Me.DGV_Wyroby.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Wyroby.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGV_Wyroby.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV_Wyroby.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.DGV_Wyroby.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_Wyroby.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Wyroby.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.DGV_Wyroby.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Wyroby.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Wyroby_ROWid, Me.DGV_Wyroby_id, Me.DGV_Wyroby_TWR_USL, Me.DGV_Wyroby_Receptura, Me.DGV_Wyroby_Kod, Me.DGV_Wyroby_JM, Me.DGV_Wyroby_Ilosc0, Me.DGV_Wyroby_Ilosc, Me.DGV_Wyroby_IloscZreki, Me.DGV_Wyroby_Cena, Me.DGV_Wyroby_CenaWyrobu, Me.DGV_Wyroby_CenaZreki, Me.DGV_Wyroby_Wartosc, Me.DGV_Wyroby_Nazwa, Me.DGV_Wyroby_Magazyn})
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Wyroby.DefaultCellStyle = DataGridViewCellStyle46
        Me.DGV_Wyroby.EnableHeadersVisualStyles = False
        Me.DGV_Wyroby.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Wyroby.Location = New System.Drawing.Point(3, 16)
        Me.DGV_Wyroby.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.DGV_Wyroby.MultiSelect = False
        Me.DGV_Wyroby.Name = "DGV_Wyroby"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Wyroby.RowHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.DGV_Wyroby.RowHeadersVisible = False
        Me.DGV_Wyroby.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Wyroby.RowsDefaultCellStyle = DataGridViewCellStyle34
        Me.DGV_Wyroby.RowTemplate.Height = 18
        Me.DGV_Wyroby.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Wyroby.Size = New System.Drawing.Size(797, 212)
        Me.DGV_Wyroby.TabIndex = 82
        '
        'DGV_Wyroby_ROWid
        '
        Me.DGV_Wyroby_ROWid.DataPropertyName = "_ROW_ID_"
        Me.DGV_Wyroby_ROWid.HeaderText = "DGV_Wyroby_ROWid"
        Me.DGV_Wyroby_ROWid.Name = "DGV_Wyroby_ROWid"
        Me.DGV_Wyroby_ROWid.Visible = False
        Me.DGV_Wyroby_ROWid.Width = 134
        '
        'DGV_Wyroby_id
        '
        Me.DGV_Wyroby_id.DataPropertyName = "PdS_TwrId"
        Me.DGV_Wyroby_id.HeaderText = "ID"
        Me.DGV_Wyroby_id.Name = "DGV_Wyroby_id"
        Me.DGV_Wyroby_id.ReadOnly = True
        Me.DGV_Wyroby_id.Visible = False
        Me.DGV_Wyroby_id.Width = 25
        '
        'DGV_Wyroby_TWR_USL
        '
        Me.DGV_Wyroby_TWR_USL.DataPropertyName = "Twr_Typ"
        Me.DGV_Wyroby_TWR_USL.HeaderText = "TWR_USŁ"
        Me.DGV_Wyroby_TWR_USL.Name = "DGV_Wyroby_TWR_USL"
        Me.DGV_Wyroby_TWR_USL.Visible = False
        Me.DGV_Wyroby_TWR_USL.Width = 73
        '
        'DGV_Wyroby_Receptura
        '
        Me.DGV_Wyroby_Receptura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DGV_Wyroby_Receptura.DataPropertyName = "Receptura"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Wyroby_Receptura.DefaultCellStyle = DataGridViewCellStyle44
        Me.DGV_Wyroby_Receptura.HeaderText = "Receptura"
        Me.DGV_Wyroby_Receptura.Name = "DGV_Wyroby_Receptura"
        Me.DGV_Wyroby_Receptura.ReadOnly = True
        Me.DGV_Wyroby_Receptura.Visible = False
        '
        'DGV_Wyroby_Kod
        '
        Me.DGV_Wyroby_Kod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Wyroby_Kod.DataPropertyName = "twr_kod"
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Wyroby_Kod.DefaultCellStyle = DataGridViewCellStyle37
        Me.DGV_Wyroby_Kod.HeaderText = "Kod"
        Me.DGV_Wyroby_Kod.Name = "DGV_Wyroby_Kod"
        Me.DGV_Wyroby_Kod.ReadOnly = True
        Me.DGV_Wyroby_Kod.Width = 53
        '
        'DGV_Wyroby_JM
        '
        Me.DGV_Wyroby_JM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Wyroby_JM.DataPropertyName = "PdS_Jm"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.NullValue = Nothing
        Me.DGV_Wyroby_JM.DefaultCellStyle = DataGridViewCellStyle12
        Me.DGV_Wyroby_JM.HeaderText = "J.M."
        Me.DGV_Wyroby_JM.Name = "DGV_Wyroby_JM"
        Me.DGV_Wyroby_JM.ReadOnly = True
        Me.DGV_Wyroby_JM.Width = 55
        '
        'DGV_Wyroby_Ilosc0
        '
        Me.DGV_Wyroby_Ilosc0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Wyroby_Ilosc0.DataPropertyName = "PDS_IloscJM0"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N4"
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Wyroby_Ilosc0.DefaultCellStyle = DataGridViewCellStyle13
        Me.DGV_Wyroby_Ilosc0.HeaderText = "Ilość (rec)"
        Me.DGV_Wyroby_Ilosc0.Name = "DGV_Wyroby_Ilosc0"
        Me.DGV_Wyroby_Ilosc0.ReadOnly = True
        Me.DGV_Wyroby_Ilosc0.Width = 88
        '
        'DGV_Wyroby_Ilosc
        '
        Me.DGV_Wyroby_Ilosc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Wyroby_Ilosc.DataPropertyName = "PDS_IloscJM"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N4"
        DataGridViewCellStyle14.NullValue = Nothing
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Wyroby_Ilosc.DefaultCellStyle = DataGridViewCellStyle14
        Me.DGV_Wyroby_Ilosc.HeaderText = "Ilość (prod)"
        Me.DGV_Wyroby_Ilosc.Name = "DGV_Wyroby_Ilosc"
        Me.DGV_Wyroby_Ilosc.ReadOnly = True
        Me.DGV_Wyroby_Ilosc.Width = 95
        '
        'DGV_Wyroby_IloscZreki
        '
        Me.DGV_Wyroby_IloscZreki.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Wyroby_IloscZreki.DataPropertyName = "IloscZreki"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle38.Format = "N4"
        DataGridViewCellStyle38.NullValue = "0,0000"
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Wyroby_IloscZreki.DefaultCellStyle = DataGridViewCellStyle38
        Me.DGV_Wyroby_IloscZreki.HeaderText = "Ilość z ręki"
        Me.DGV_Wyroby_IloscZreki.Name = "DGV_Wyroby_IloscZreki"
        Me.DGV_Wyroby_IloscZreki.Width = 93
        '
        'DGV_Wyroby_Cena
        '
        Me.DGV_Wyroby_Cena.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Wyroby_Cena.DataPropertyName = "cena"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.Format = "n2"
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Wyroby_Cena.DefaultCellStyle = DataGridViewCellStyle39
        Me.DGV_Wyroby_Cena.HeaderText = "Cena"
        Me.DGV_Wyroby_Cena.Name = "DGV_Wyroby_Cena"
        Me.DGV_Wyroby_Cena.ReadOnly = True
        Me.DGV_Wyroby_Cena.Width = 60
        '
        'DGV_Wyroby_CenaWyrobu
        '
        Me.DGV_Wyroby_CenaWyrobu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Wyroby_CenaWyrobu.DataPropertyName = "TwC_Wartosc"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle40.Format = "N2"
        DataGridViewCellStyle40.NullValue = Nothing
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Wyroby_CenaWyrobu.DefaultCellStyle = DataGridViewCellStyle40
        Me.DGV_Wyroby_CenaWyrobu.HeaderText = "Cena wyrobu"
        Me.DGV_Wyroby_CenaWyrobu.Name = "DGV_Wyroby_CenaWyrobu"
        Me.DGV_Wyroby_CenaWyrobu.ReadOnly = True
        Me.DGV_Wyroby_CenaWyrobu.Visible = False
        '
        'DGV_Wyroby_CenaZreki
        '
        Me.DGV_Wyroby_CenaZreki.DataPropertyName = "CenaZreki"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle41.Format = "n2"
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Wyroby_CenaZreki.DefaultCellStyle = DataGridViewCellStyle41
        Me.DGV_Wyroby_CenaZreki.HeaderText = "Cena z ręki"
        Me.DGV_Wyroby_CenaZreki.Name = "DGV_Wyroby_CenaZreki"
        Me.DGV_Wyroby_CenaZreki.Width = 95
        '
        'DGV_Wyroby_Wartosc
        '
        Me.DGV_Wyroby_Wartosc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Wyroby_Wartosc.DataPropertyName = "Wartosc"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.Format = "n2"
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Wyroby_Wartosc.DefaultCellStyle = DataGridViewCellStyle42
        Me.DGV_Wyroby_Wartosc.HeaderText = "Wartość"
        Me.DGV_Wyroby_Wartosc.Name = "DGV_Wyroby_Wartosc"
        Me.DGV_Wyroby_Wartosc.ReadOnly = True
        Me.DGV_Wyroby_Wartosc.Width = 78
        '
        'DGV_Wyroby_Nazwa
        '
        Me.DGV_Wyroby_Nazwa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Wyroby_Nazwa.DataPropertyName = "Twr_Nazwa"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Wyroby_Nazwa.DefaultCellStyle = DataGridViewCellStyle43
        Me.DGV_Wyroby_Nazwa.HeaderText = "Nazwa"
        Me.DGV_Wyroby_Nazwa.Name = "DGV_Wyroby_Nazwa"
        Me.DGV_Wyroby_Nazwa.ReadOnly = True
        Me.DGV_Wyroby_Nazwa.Width = 69
        '
        'DGV_Wyroby_Magazyn
        '
        Me.DGV_Wyroby_Magazyn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Wyroby_Magazyn.DataPropertyName = "Mag_Symbol"
        Me.DGV_Wyroby_Magazyn.HeaderText = "Magazyn"
        Me.DGV_Wyroby_Magazyn.Name = "DGV_Wyroby_Magazyn"
        Me.DGV_Wyroby_Magazyn.ReadOnly = True
        Me.DGV_Wyroby_Magazyn.Width = 81
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Button_Usun_Wyrob)
        Me.Panel6.Controls.Add(Me.Button_Dodaj_Wyrob)
        Me.Panel6.Controls.Add(Me.Button_Filtruj_Wyroby)
        Me.Panel6.Controls.Add(Me.TextBox_Wyroby_Filtruj)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 231)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(803, 40)
        Me.Panel6.TabIndex = 104
        '
        'Button_Usun_Wyrob
        '
        Me.Button_Usun_Wyrob.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Usun_Wyrob.BackgroundImage = CType(resources.GetObject("Button_Usun_Wyrob.BackgroundImage"), System.Drawing.Image)
        Me.Button_Usun_Wyrob.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Usun_Wyrob.Enabled = False
        Me.Button_Usun_Wyrob.Image = CType(resources.GetObject("Button_Usun_Wyrob.Image"), System.Drawing.Image)
        Me.Button_Usun_Wyrob.Location = New System.Drawing.Point(42, 11)
        Me.Button_Usun_Wyrob.Name = "Button_Usun_Wyrob"
        Me.Button_Usun_Wyrob.Size = New System.Drawing.Size(33, 26)
        Me.Button_Usun_Wyrob.TabIndex = 104
        Me.Button_Usun_Wyrob.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Usun_Wyrob.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Usun_Wyrob.UseVisualStyleBackColor = True
        '
        'Button_Dodaj_Wyrob
        '
        Me.Button_Dodaj_Wyrob.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Dodaj_Wyrob.BackgroundImage = CType(resources.GetObject("Button_Dodaj_Wyrob.BackgroundImage"), System.Drawing.Image)
        Me.Button_Dodaj_Wyrob.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Dodaj_Wyrob.Image = CType(resources.GetObject("Button_Dodaj_Wyrob.Image"), System.Drawing.Image)
        Me.Button_Dodaj_Wyrob.Location = New System.Drawing.Point(3, 11)
        Me.Button_Dodaj_Wyrob.Name = "Button_Dodaj_Wyrob"
        Me.Button_Dodaj_Wyrob.Size = New System.Drawing.Size(33, 26)
        Me.Button_Dodaj_Wyrob.TabIndex = 103
        Me.Button_Dodaj_Wyrob.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Dodaj_Wyrob.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Dodaj_Wyrob.UseVisualStyleBackColor = True
        '
        'Button_Filtruj_Wyroby
        '
        Me.Button_Filtruj_Wyroby.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_Wyroby.BackgroundImage = CType(resources.GetObject("Button_Filtruj_Wyroby.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_Wyroby.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_Wyroby.Image = CType(resources.GetObject("Button_Filtruj_Wyroby.Image"), System.Drawing.Image)
        Me.Button_Filtruj_Wyroby.Location = New System.Drawing.Point(767, 11)
        Me.Button_Filtruj_Wyroby.Name = "Button_Filtruj_Wyroby"
        Me.Button_Filtruj_Wyroby.Size = New System.Drawing.Size(33, 26)
        Me.Button_Filtruj_Wyroby.TabIndex = 96
        Me.Button_Filtruj_Wyroby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj_Wyroby.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_Wyroby.UseVisualStyleBackColor = True
        '
        'TextBox_Wyroby_Filtruj
        '
        Me.TextBox_Wyroby_Filtruj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Wyroby_Filtruj.Location = New System.Drawing.Point(94, 15)
        Me.TextBox_Wyroby_Filtruj.Name = "TextBox_Wyroby_Filtruj"
        Me.TextBox_Wyroby_Filtruj.Size = New System.Drawing.Size(667, 20)
        Me.TextBox_Wyroby_Filtruj.TabIndex = 100
        '
        'Panel_ALL
        '
        Me.Panel_ALL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_ALL.BackColor = System.Drawing.Color.Transparent
        Me.Panel_ALL.Controls.Add(Me.SplitContainer1)
        Me.Panel_ALL.Controls.Add(Me.GroupBox1)
        Me.Panel_ALL.Controls.Add(Me.Button_Generuj)
        Me.Panel_ALL.Controls.Add(Me.RadioButton_UZ_BrakProduktuNaDzien)
        Me.Panel_ALL.Controls.Add(Me.RadioButton_UZ_BrakSurowca)
        Me.Panel_ALL.Controls.Add(Me.RadioButton_UZ_ALL)
        Me.Panel_ALL.Controls.Add(Me.DTP_StanNa)
        Me.Panel_ALL.Location = New System.Drawing.Point(4, 4)
        Me.Panel_ALL.Name = "Panel_ALL"
        Me.Panel_ALL.Size = New System.Drawing.Size(1155, 640)
        Me.Panel_ALL.TabIndex = 105
        '
        'DGV_Surowce_ROWid
        '
        Me.DGV_Surowce_ROWid.DataPropertyName = "_ROW_ID_"
        Me.DGV_Surowce_ROWid.HeaderText = "DGV_Surowce_ROWid"
        Me.DGV_Surowce_ROWid.Name = "DGV_Surowce_ROWid"
        Me.DGV_Surowce_ROWid.Visible = False
        Me.DGV_Surowce_ROWid.Width = 141
        '
        'DGV_Surowce_id
        '
        Me.DGV_Surowce_id.DataPropertyName = "PdS_TwrId"
        Me.DGV_Surowce_id.HeaderText = "ID"
        Me.DGV_Surowce_id.Name = "DGV_Surowce_id"
        Me.DGV_Surowce_id.ReadOnly = True
        Me.DGV_Surowce_id.Visible = False
        Me.DGV_Surowce_id.Width = 25
        '
        'DGV_Surowce_TWR_USL
        '
        Me.DGV_Surowce_TWR_USL.DataPropertyName = "Twr_Typ"
        Me.DGV_Surowce_TWR_USL.HeaderText = "TWR_USŁ"
        Me.DGV_Surowce_TWR_USL.Name = "DGV_Surowce_TWR_USL"
        Me.DGV_Surowce_TWR_USL.Visible = False
        Me.DGV_Surowce_TWR_USL.Width = 73
        '
        'DGV_Surowce_Receptura
        '
        Me.DGV_Surowce_Receptura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DGV_Surowce_Receptura.DataPropertyName = "Receptura"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Surowce_Receptura.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Surowce_Receptura.HeaderText = "Receptura"
        Me.DGV_Surowce_Receptura.Name = "DGV_Surowce_Receptura"
        Me.DGV_Surowce_Receptura.ReadOnly = True
        Me.DGV_Surowce_Receptura.Visible = False
        '
        'DGV_Surowce_Kod
        '
        Me.DGV_Surowce_Kod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Surowce_Kod.DataPropertyName = "twr_kod"
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce_Kod.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Surowce_Kod.HeaderText = "Kod"
        Me.DGV_Surowce_Kod.Name = "DGV_Surowce_Kod"
        Me.DGV_Surowce_Kod.ReadOnly = True
        Me.DGV_Surowce_Kod.Width = 53
        '
        'DGV_Surowce_JMsurowca
        '
        Me.DGV_Surowce_JMsurowca.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Surowce_JMsurowca.DataPropertyName = "PdS_Jm"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce_JMsurowca.DefaultCellStyle = DataGridViewCellStyle7
        Me.DGV_Surowce_JMsurowca.HeaderText = "J.M."
        Me.DGV_Surowce_JMsurowca.Name = "DGV_Surowce_JMsurowca"
        Me.DGV_Surowce_JMsurowca.ReadOnly = True
        Me.DGV_Surowce_JMsurowca.Width = 55
        '
        'DGV_Surowce_Ilosc0
        '
        Me.DGV_Surowce_Ilosc0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Surowce_Ilosc0.DataPropertyName = "PDS_IloscJM0"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N4"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce_Ilosc0.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Surowce_Ilosc0.HeaderText = "Ilość (rec)"
        Me.DGV_Surowce_Ilosc0.Name = "DGV_Surowce_Ilosc0"
        Me.DGV_Surowce_Ilosc0.ReadOnly = True
        Me.DGV_Surowce_Ilosc0.Width = 88
        '
        'DGV_Surowce_Ilosc
        '
        Me.DGV_Surowce_Ilosc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Surowce_Ilosc.DataPropertyName = "PDS_IloscJM"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N4"
        DataGridViewCellStyle4.NullValue = Nothing
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce_Ilosc.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_Surowce_Ilosc.HeaderText = "Ilość (prod)"
        Me.DGV_Surowce_Ilosc.Name = "DGV_Surowce_Ilosc"
        Me.DGV_Surowce_Ilosc.ReadOnly = True
        Me.DGV_Surowce_Ilosc.Width = 95
        '
        'DGV_Surowce_IloscZreki
        '
        Me.DGV_Surowce_IloscZreki.DataPropertyName = "IloscZreki"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Format = "n4"
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce_IloscZreki.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_Surowce_IloscZreki.HeaderText = "Ilość z ręki"
        Me.DGV_Surowce_IloscZreki.Name = "DGV_Surowce_IloscZreki"
        Me.DGV_Surowce_IloscZreki.Width = 93
        '
        'DGV_Surowce_Cena
        '
        Me.DGV_Surowce_Cena.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Surowce_Cena.DataPropertyName = "cena"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "n2"
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce_Cena.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_Surowce_Cena.HeaderText = "Cena"
        Me.DGV_Surowce_Cena.Name = "DGV_Surowce_Cena"
        Me.DGV_Surowce_Cena.ReadOnly = True
        Me.DGV_Surowce_Cena.Width = 60
        '
        'DGV_Surowce_CenaZreki
        '
        Me.DGV_Surowce_CenaZreki.DataPropertyName = "CenaZreki"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Format = "n2"
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce_CenaZreki.DefaultCellStyle = DataGridViewCellStyle9
        Me.DGV_Surowce_CenaZreki.HeaderText = "Cena z ręki"
        Me.DGV_Surowce_CenaZreki.Name = "DGV_Surowce_CenaZreki"
        Me.DGV_Surowce_CenaZreki.Width = 95
        '
        'DGV_Surowce_Wartosc
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce_Wartosc.DefaultCellStyle = DataGridViewCellStyle10
        Me.DGV_Surowce_Wartosc.HeaderText = "Wartość"
        Me.DGV_Surowce_Wartosc.Name = "DGV_Surowce_Wartosc"
        Me.DGV_Surowce_Wartosc.Width = 78
        '
        'DGV_Surowce_Nazwa
        '
        Me.DGV_Surowce_Nazwa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Surowce_Nazwa.DataPropertyName = "Twr_Nazwa"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Surowce_Nazwa.DefaultCellStyle = DataGridViewCellStyle11
        Me.DGV_Surowce_Nazwa.HeaderText = "Nazwa"
        Me.DGV_Surowce_Nazwa.Name = "DGV_Surowce_Nazwa"
        Me.DGV_Surowce_Nazwa.ReadOnly = True
        Me.DGV_Surowce_Nazwa.Width = 69
        '
        'DGV_Surowce_Magazyn
        '
        Me.DGV_Surowce_Magazyn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Surowce_Magazyn.DataPropertyName = "Mag_Symbol"
        Me.DGV_Surowce_Magazyn.HeaderText = "Magazyn"
        Me.DGV_Surowce_Magazyn.Name = "DGV_Surowce_Magazyn"
        Me.DGV_Surowce_Magazyn.ReadOnly = True
        Me.DGV_Surowce_Magazyn.Width = 81
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1160, 673)
        Me.Controls.Add(Me.Panel_ALL)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(989, 489)
        Me.Name = "Form1"
        Me.Text = "JK_OPT_Produkcja"
        Me.Controls.SetChildIndex(Me.Panel_ALL, 0)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.DGV_UZ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.NumericUpDown_Wielokrotnosc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_Surowce, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.DGV_Wyroby, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel_ALL.ResumeLayout(False)
        Me.Panel_ALL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
