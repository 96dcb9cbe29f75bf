<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits JK_Bibliotekax_4.Form_Pusta

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.DGV_Surowce = New System.Windows.Forms.DataGridView()
        Me.DGV_Surowce_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_TWR_USL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_TYP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_Kod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_EAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_Nazwa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_JMsurowca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_Ilosc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Surowce_CenaSurowca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_Wybierz = New System.Windows.Forms.Button()
        Me.Button_Zamknuj = New System.Windows.Forms.Button()
        Me.NumericUpDown_Ilosc = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox_JM = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox_Magazyn = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button_Filtruj = New System.Windows.Forms.Button()
        Me.TextBox_Filtruj = New System.Windows.Forms.TextBox()
        Me.RadioButton_Dostepne = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Wszystkie = New System.Windows.Forms.RadioButton()
        Me.ComboBox_Z_Magazynu = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_Uslugi = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Towary = New System.Windows.Forms.CheckBox()
        CType(Me.DGV_Surowce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Ilosc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        '_Form_Opcje
        '
        Me._Form_Opcje.Location = New System.Drawing.Point(198, 198)
        '
        'DGV_Surowce
        '
        Me.DGV_Surowce.AccessibleName = ""
        Me.DGV_Surowce.AllowUserToAddRows = False
        Me.DGV_Surowce.AllowUserToDeleteRows = False
        Me.DGV_Surowce.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Surowce.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.DGV_Surowce.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_Surowce.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Surowce.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Surowce.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Surowce.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Surowce_id, Me.DGV_Surowce_TWR_USL, Me.DGV_Surowce_TYP, Me.DGV_Surowce_Kod, Me.DGV_Surowce_EAN, Me.DGV_Surowce_Nazwa, Me.DGV_Surowce_JMsurowca, Me.DGV_Surowce_Ilosc, Me.DGV_Surowce_CenaSurowca})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_Surowce.EnableHeadersVisualStyles = False
        Me.DGV_Surowce.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Surowce.Location = New System.Drawing.Point(12, 12)
        Me.DGV_Surowce.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.DGV_Surowce.MultiSelect = False
        Me.DGV_Surowce.Name = "DGV_Surowce"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Surowce.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Surowce.RowHeadersVisible = False
        Me.DGV_Surowce.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Surowce.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV_Surowce.RowTemplate.Height = 18
        Me.DGV_Surowce.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Surowce.Size = New System.Drawing.Size(849, 326)
        Me.DGV_Surowce.TabIndex = 83
        '
        'DGV_Surowce_id
        '
        Me.DGV_Surowce_id.DataPropertyName = "Twr_TwrId"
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
        'DGV_Surowce_TYP
        '
        Me.DGV_Surowce_TYP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Surowce_TYP.DataPropertyName = "Typ"
        Me.DGV_Surowce_TYP.HeaderText = "Typ"
        Me.DGV_Surowce_TYP.Name = "DGV_Surowce_TYP"
        Me.DGV_Surowce_TYP.ReadOnly = True
        Me.DGV_Surowce_TYP.Width = 52
        '
        'DGV_Surowce_Kod
        '
        Me.DGV_Surowce_Kod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Surowce_Kod.DataPropertyName = "twr_kod"
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce_Kod.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_Surowce_Kod.HeaderText = "Kod"
        Me.DGV_Surowce_Kod.Name = "DGV_Surowce_Kod"
        Me.DGV_Surowce_Kod.ReadOnly = True
        Me.DGV_Surowce_Kod.Width = 53
        '
        'DGV_Surowce_EAN
        '
        Me.DGV_Surowce_EAN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Surowce_EAN.DataPropertyName = "Twr_EAN"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce_EAN.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_Surowce_EAN.HeaderText = "EAN"
        Me.DGV_Surowce_EAN.Name = "DGV_Surowce_EAN"
        Me.DGV_Surowce_EAN.ReadOnly = True
        Me.DGV_Surowce_EAN.Width = 56
        '
        'DGV_Surowce_Nazwa
        '
        Me.DGV_Surowce_Nazwa.DataPropertyName = "Twr_Nazwa"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Surowce_Nazwa.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Surowce_Nazwa.HeaderText = "Nazwa"
        Me.DGV_Surowce_Nazwa.Name = "DGV_Surowce_Nazwa"
        Me.DGV_Surowce_Nazwa.ReadOnly = True
        Me.DGV_Surowce_Nazwa.Width = 324
        '
        'DGV_Surowce_JMsurowca
        '
        Me.DGV_Surowce_JMsurowca.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Surowce_JMsurowca.DataPropertyName = "Twr_JM"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce_JMsurowca.DefaultCellStyle = DataGridViewCellStyle12
        Me.DGV_Surowce_JMsurowca.HeaderText = "J.M."
        Me.DGV_Surowce_JMsurowca.Name = "DGV_Surowce_JMsurowca"
        Me.DGV_Surowce_JMsurowca.ReadOnly = True
        Me.DGV_Surowce_JMsurowca.Width = 55
        '
        'DGV_Surowce_Ilosc
        '
        Me.DGV_Surowce_Ilosc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Surowce_Ilosc.DataPropertyName = "Dostepne"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce_Ilosc.DefaultCellStyle = DataGridViewCellStyle7
        Me.DGV_Surowce_Ilosc.HeaderText = "Ilość dostępna"
        Me.DGV_Surowce_Ilosc.Name = "DGV_Surowce_Ilosc"
        Me.DGV_Surowce_Ilosc.ReadOnly = True
        Me.DGV_Surowce_Ilosc.Width = 104
        '
        'DGV_Surowce_CenaSurowca
        '
        Me.DGV_Surowce_CenaSurowca.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Surowce_CenaSurowca.DataPropertyName = "Cena"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "n2"
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Surowce_CenaSurowca.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGV_Surowce_CenaSurowca.HeaderText = "Cena"
        Me.DGV_Surowce_CenaSurowca.Name = "DGV_Surowce_CenaSurowca"
        Me.DGV_Surowce_CenaSurowca.ReadOnly = True
        Me.DGV_Surowce_CenaSurowca.Width = 60
        '
        'Button_Wybierz
        '
        Me.Button_Wybierz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Wybierz.BackgroundImage = CType(resources.GetObject("Button_Wybierz.BackgroundImage"), System.Drawing.Image)
        Me.Button_Wybierz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Wybierz.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button_Wybierz.Enabled = False
        Me.Button_Wybierz.Image = CType(resources.GetObject("Button_Wybierz.Image"), System.Drawing.Image)
        Me.Button_Wybierz.Location = New System.Drawing.Point(876, 344)
        Me.Button_Wybierz.Name = "Button_Wybierz"
        Me.Button_Wybierz.Size = New System.Drawing.Size(109, 61)
        Me.Button_Wybierz.TabIndex = 95
        Me.Button_Wybierz.Text = "Dodaj"
        Me.Button_Wybierz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Wybierz.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Wybierz.UseVisualStyleBackColor = True
        '
        'Button_Zamknuj
        '
        Me.Button_Zamknuj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zamknuj.BackgroundImage = CType(resources.GetObject("Button_Zamknuj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Zamknuj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zamknuj.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Zamknuj.Image = CType(resources.GetObject("Button_Zamknuj.Image"), System.Drawing.Image)
        Me.Button_Zamknuj.Location = New System.Drawing.Point(991, 344)
        Me.Button_Zamknuj.Name = "Button_Zamknuj"
        Me.Button_Zamknuj.Size = New System.Drawing.Size(61, 61)
        Me.Button_Zamknuj.TabIndex = 50
        Me.Button_Zamknuj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Zamknuj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Zamknuj.UseVisualStyleBackColor = True
        '
        'NumericUpDown_Ilosc
        '
        Me.NumericUpDown_Ilosc.DecimalPlaces = 4
        Me.NumericUpDown_Ilosc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NumericUpDown_Ilosc.Location = New System.Drawing.Point(49, 105)
        Me.NumericUpDown_Ilosc.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.NumericUpDown_Ilosc.Minimum = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.NumericUpDown_Ilosc.Name = "NumericUpDown_Ilosc"
        Me.NumericUpDown_Ilosc.Size = New System.Drawing.Size(121, 20)
        Me.NumericUpDown_Ilosc.TabIndex = 97
        Me.NumericUpDown_Ilosc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown_Ilosc.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ComboBox_JM
        '
        Me.ComboBox_JM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_JM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBox_JM.FormattingEnabled = True
        Me.ComboBox_JM.Location = New System.Drawing.Point(49, 55)
        Me.ComboBox_JM.Name = "ComboBox_JM"
        Me.ComboBox_JM.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_JM.TabIndex = 98
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 13)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "Ilość użyta w recepturze:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 13)
        Me.Label3.TabIndex = 100
        Me.Label3.Text = "JM użyta w recepturze:"
        '
        'ComboBox_Magazyn
        '
        Me.ComboBox_Magazyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Magazyn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBox_Magazyn.FormattingEnabled = True
        Me.ComboBox_Magazyn.Location = New System.Drawing.Point(19, 157)
        Me.ComboBox_Magazyn.Name = "ComboBox_Magazyn"
        Me.ComboBox_Magazyn.Size = New System.Drawing.Size(151, 21)
        Me.ComboBox_Magazyn.TabIndex = 101
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 13)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "Magazyn użyty w recepturze:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Magazyn)
        Me.GroupBox1.Controls.Add(Me.ComboBox_JM)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown_Ilosc)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(876, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(176, 326)
        Me.GroupBox1.TabIndex = 103
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dodaj z parametrami:"
        '
        'Button_Filtruj
        '
        Me.Button_Filtruj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj.BackgroundImage = CType(resources.GetObject("Button_Filtruj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj.Image = CType(resources.GetObject("Button_Filtruj.Image"), System.Drawing.Image)
        Me.Button_Filtruj.Location = New System.Drawing.Point(806, 11)
        Me.Button_Filtruj.Name = "Button_Filtruj"
        Me.Button_Filtruj.Size = New System.Drawing.Size(44, 44)
        Me.Button_Filtruj.TabIndex = 104
        Me.Button_Filtruj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj.UseVisualStyleBackColor = True
        '
        'TextBox_Filtruj
        '
        Me.TextBox_Filtruj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Filtruj.Location = New System.Drawing.Point(459, 24)
        Me.TextBox_Filtruj.Name = "TextBox_Filtruj"
        Me.TextBox_Filtruj.Size = New System.Drawing.Size(341, 20)
        Me.TextBox_Filtruj.TabIndex = 105
        '
        'RadioButton_Dostepne
        '
        Me.RadioButton_Dostepne.AutoSize = True
        Me.RadioButton_Dostepne.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton_Dostepne.Checked = True
        Me.RadioButton_Dostepne.Location = New System.Drawing.Point(10, 15)
        Me.RadioButton_Dostepne.Name = "RadioButton_Dostepne"
        Me.RadioButton_Dostepne.Size = New System.Drawing.Size(131, 17)
        Me.RadioButton_Dostepne.TabIndex = 106
        Me.RadioButton_Dostepne.TabStop = True
        Me.RadioButton_Dostepne.Text = "dostępne z magazynu:"
        Me.RadioButton_Dostepne.UseVisualStyleBackColor = False
        '
        'RadioButton_Wszystkie
        '
        Me.RadioButton_Wszystkie.AutoSize = True
        Me.RadioButton_Wszystkie.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton_Wszystkie.Location = New System.Drawing.Point(10, 36)
        Me.RadioButton_Wszystkie.Name = "RadioButton_Wszystkie"
        Me.RadioButton_Wszystkie.Size = New System.Drawing.Size(70, 17)
        Me.RadioButton_Wszystkie.TabIndex = 107
        Me.RadioButton_Wszystkie.Text = "wszystkie"
        Me.RadioButton_Wszystkie.UseVisualStyleBackColor = False
        '
        'ComboBox_Z_Magazynu
        '
        Me.ComboBox_Z_Magazynu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Z_Magazynu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBox_Z_Magazynu.FormattingEnabled = True
        Me.ComboBox_Z_Magazynu.Location = New System.Drawing.Point(147, 14)
        Me.ComboBox_Z_Magazynu.Name = "ComboBox_Z_Magazynu"
        Me.ComboBox_Z_Magazynu.Size = New System.Drawing.Size(151, 21)
        Me.ComboBox_Z_Magazynu.TabIndex = 108
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.CheckBox_Uslugi)
        Me.GroupBox2.Controls.Add(Me.CheckBox_Towary)
        Me.GroupBox2.Controls.Add(Me.Button_Filtruj)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Z_Magazynu)
        Me.GroupBox2.Controls.Add(Me.TextBox_Filtruj)
        Me.GroupBox2.Controls.Add(Me.RadioButton_Wszystkie)
        Me.GroupBox2.Controls.Add(Me.RadioButton_Dostepne)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 344)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(856, 61)
        Me.GroupBox2.TabIndex = 110
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filtruj"
        '
        'CheckBox_Uslugi
        '
        Me.CheckBox_Uslugi.AutoSize = True
        Me.CheckBox_Uslugi.Checked = True
        Me.CheckBox_Uslugi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Uslugi.Location = New System.Drawing.Point(331, 38)
        Me.CheckBox_Uslugi.Name = "CheckBox_Uslugi"
        Me.CheckBox_Uslugi.Size = New System.Drawing.Size(57, 17)
        Me.CheckBox_Uslugi.TabIndex = 110
        Me.CheckBox_Uslugi.Text = "Usługi"
        Me.CheckBox_Uslugi.UseVisualStyleBackColor = True
        '
        'CheckBox_Towary
        '
        Me.CheckBox_Towary.AutoSize = True
        Me.CheckBox_Towary.Checked = True
        Me.CheckBox_Towary.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Towary.Location = New System.Drawing.Point(331, 15)
        Me.CheckBox_Towary.Name = "CheckBox_Towary"
        Me.CheckBox_Towary.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox_Towary.TabIndex = 109
        Me.CheckBox_Towary.Text = "Towary"
        Me.CheckBox_Towary.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1064, 437)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button_Zamknuj)
        Me.Controls.Add(Me.Button_Wybierz)
        Me.Controls.Add(Me.DGV_Surowce)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1072, 336)
        Me.Name = "Form2"
        Me.Text = "Dodaj towar / usługę"
        Me.Controls.SetChildIndex(Me.DGV_Surowce, 0)
        Me.Controls.SetChildIndex(Me.Button_Wybierz, 0)
        Me.Controls.SetChildIndex(Me.Button_Zamknuj, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        CType(Me.DGV_Surowce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Ilosc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents DGV_Surowce As System.Windows.Forms.DataGridView
    Friend WithEvents Button_Wybierz As System.Windows.Forms.Button
    Friend WithEvents Button_Zamknuj As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown_Ilosc As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox_JM As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Magazyn As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Filtruj As System.Windows.Forms.Button
    Friend WithEvents TextBox_Filtruj As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_Dostepne As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Wszystkie As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox_Z_Magazynu As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV_Surowce_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_TWR_USL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_TYP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_Kod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_EAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_Nazwa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_JMsurowca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_Ilosc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Surowce_CenaSurowca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckBox_Uslugi As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Towary As System.Windows.Forms.CheckBox
End Class
