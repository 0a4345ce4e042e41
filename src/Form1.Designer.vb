Partial Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta

    'UWAGA: następująca procedura jest wymagana przez Projektanta formularzy systemu Windows
    'Możesz to modyfikować, używając Projektanta formularzy systemu Windows. 
    'Nie należy modyfikować za pomocą edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PrintDocument3 = New System.Drawing.Printing.PrintDocument()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_ArchivAWynik = New System.Windows.Forms.Button()
        Me.Button_Odswiez = New System.Windows.Forms.Button()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_ArchivB = New System.Windows.Forms.Button()
        Me.Button_WczytajB = New System.Windows.Forms.Button()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_ArchivN = New System.Windows.Forms.Button()
        Me.Button_WczytajN = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button_FiltrujKasuj_N = New System.Windows.Forms.Button()
        Me.Button_Filtruj_N = New System.Windows.Forms.Button()
        Me.TextBox_Filtruj_N = New System.Windows.Forms.TextBox()
        Me.DGV_Normy = New System.Windows.Forms.DataGridView()
        Me.DGV_Normy_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Normy_Plik = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Normy_Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Normy_Check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button_FiltrujKasuj_B = New System.Windows.Forms.Button()
        Me.Button_Filtruj_B = New System.Windows.Forms.Button()
        Me.TextBox_Filtruj_B = New System.Windows.Forms.TextBox()
        Me.DGV_Badania = New System.Windows.Forms.DataGridView()
        Me.DGV_Badania_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Badania_Plik = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Badania_Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Badania_Check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button_FiltrujKasuj_W = New System.Windows.Forms.Button()
        Me.Button_Filtruj_W = New System.Windows.Forms.Button()
        Me.DGV_AWyniki = New System.Windows.Forms.DataGridView()
        Me.DGV_AWyniki_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_AWyniki_PlikZrod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_AWyniki_Plik = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_AWyniki_Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_AWyniki_Check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TextBox_Filtruj_W = New System.Windows.Forms.TextBox()
        Me.Timer_Drukowanie = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_progres = New System.Windows.Forms.Timer(Me.components)
        Me.DGV_Wynik = New System.Windows.Forms.DataGridView()
        Me.DGV_Wynik_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_Typ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_Suma = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_Zn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_Pb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_Sn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_P = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_Mn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_Fe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_Ni = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_Si = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_Mg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_Al = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_Sb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Wynik_Cu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox_Wynik = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_Zapisz_W = New System.Windows.Forms.Button()
        Me.Button_Odswiez2 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGV_Normy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.DGV_Badania, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.DGV_AWyniki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_Wynik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Wynik.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        '_Form_Opcje
        '
        Me._Form_Opcje.Location = New System.Drawing.Point(22, 22)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(920, 313)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pliki:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel6, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel5, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 261)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(908, 46)
        Me.TableLayoutPanel1.TabIndex = 87
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.Controls.Add(Me.Button_ArchivAWynik, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Button_Odswiez, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(604, 0)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(304, 46)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'Button_ArchivAWynik
        '
        Me.Button_ArchivAWynik.BackgroundImage = CType(resources.GetObject("Button_ArchivAWynik.BackgroundImage"), System.Drawing.Image)
        Me.Button_ArchivAWynik.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_ArchivAWynik.Enabled = False
        Me.Button_ArchivAWynik.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_ArchivAWynik.Image = CType(resources.GetObject("Button_ArchivAWynik.Image"), System.Drawing.Image)
        Me.Button_ArchivAWynik.Location = New System.Drawing.Point(261, 3)
        Me.Button_ArchivAWynik.Name = "Button_ArchivAWynik"
        Me.Button_ArchivAWynik.Size = New System.Drawing.Size(40, 40)
        Me.Button_ArchivAWynik.TabIndex = 87
        Me.Button_ArchivAWynik.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_ArchivAWynik.UseVisualStyleBackColor = True
        '
        'Button_Odswiez
        '
        Me.Button_Odswiez.BackgroundImage = CType(resources.GetObject("Button_Odswiez.BackgroundImage"), System.Drawing.Image)
        Me.Button_Odswiez.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Odswiez.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Odswiez.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Odswiez.Image = CType(resources.GetObject("Button_Odswiez.Image"), System.Drawing.Image)
        Me.Button_Odswiez.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Odswiez.Location = New System.Drawing.Point(3, 3)
        Me.Button_Odswiez.Name = "Button_Odswiez"
        Me.Button_Odswiez.Size = New System.Drawing.Size(252, 40)
        Me.Button_Odswiez.TabIndex = 84
        Me.Button_Odswiez.Text = "Odśwież"
        Me.Button_Odswiez.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Odswiez.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.Controls.Add(Me.Button_ArchivB, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Button_WczytajB, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(302, 0)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(302, 46)
        Me.TableLayoutPanel5.TabIndex = 90
        '
        'Button_ArchivB
        '
        Me.Button_ArchivB.BackgroundImage = CType(resources.GetObject("Button_ArchivB.BackgroundImage"), System.Drawing.Image)
        Me.Button_ArchivB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_ArchivB.Enabled = False
        Me.Button_ArchivB.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_ArchivB.Image = CType(resources.GetObject("Button_ArchivB.Image"), System.Drawing.Image)
        Me.Button_ArchivB.Location = New System.Drawing.Point(259, 3)
        Me.Button_ArchivB.Name = "Button_ArchivB"
        Me.Button_ArchivB.Size = New System.Drawing.Size(40, 40)
        Me.Button_ArchivB.TabIndex = 86
        Me.Button_ArchivB.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_ArchivB.UseVisualStyleBackColor = True
        '
        'Button_WczytajB
        '
        Me.Button_WczytajB.BackgroundImage = CType(resources.GetObject("Button_WczytajB.BackgroundImage"), System.Drawing.Image)
        Me.Button_WczytajB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_WczytajB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_WczytajB.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_WczytajB.Image = CType(resources.GetObject("Button_WczytajB.Image"), System.Drawing.Image)
        Me.Button_WczytajB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_WczytajB.Location = New System.Drawing.Point(3, 3)
        Me.Button_WczytajB.Name = "Button_WczytajB"
        Me.Button_WczytajB.Size = New System.Drawing.Size(250, 40)
        Me.Button_WczytajB.TabIndex = 86
        Me.Button_WczytajB.Text = "Importuj plik badania"
        Me.Button_WczytajB.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_WczytajB.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.Controls.Add(Me.Button_ArchivN, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Button_WczytajN, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(302, 46)
        Me.TableLayoutPanel4.TabIndex = 89
        '
        'Button_ArchivN
        '
        Me.Button_ArchivN.BackgroundImage = CType(resources.GetObject("Button_ArchivN.BackgroundImage"), System.Drawing.Image)
        Me.Button_ArchivN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_ArchivN.Enabled = False
        Me.Button_ArchivN.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_ArchivN.Image = CType(resources.GetObject("Button_ArchivN.Image"), System.Drawing.Image)
        Me.Button_ArchivN.Location = New System.Drawing.Point(259, 3)
        Me.Button_ArchivN.Name = "Button_ArchivN"
        Me.Button_ArchivN.Size = New System.Drawing.Size(40, 40)
        Me.Button_ArchivN.TabIndex = 86
        Me.Button_ArchivN.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_ArchivN.UseVisualStyleBackColor = True
        '
        'Button_WczytajN
        '
        Me.Button_WczytajN.BackgroundImage = CType(resources.GetObject("Button_WczytajN.BackgroundImage"), System.Drawing.Image)
        Me.Button_WczytajN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_WczytajN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_WczytajN.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_WczytajN.Image = CType(resources.GetObject("Button_WczytajN.Image"), System.Drawing.Image)
        Me.Button_WczytajN.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_WczytajN.Location = New System.Drawing.Point(3, 3)
        Me.Button_WczytajN.Name = "Button_WczytajN"
        Me.Button_WczytajN.Size = New System.Drawing.Size(250, 40)
        Me.Button_WczytajN.TabIndex = 85
        Me.Button_WczytajN.Text = "Importuj plik normy"
        Me.Button_WczytajN.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_WczytajN.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(6, 19)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(908, 236)
        Me.TableLayoutPanel2.TabIndex = 33
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button_FiltrujKasuj_N)
        Me.Panel1.Controls.Add(Me.Button_Filtruj_N)
        Me.Panel1.Controls.Add(Me.TextBox_Filtruj_N)
        Me.Panel1.Controls.Add(Me.DGV_Normy)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(296, 230)
        Me.Panel1.TabIndex = 88
        '
        'Button_FiltrujKasuj_N
        '
        Me.Button_FiltrujKasuj_N.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_FiltrujKasuj_N.BackgroundImage = CType(resources.GetObject("Button_FiltrujKasuj_N.BackgroundImage"), System.Drawing.Image)
        Me.Button_FiltrujKasuj_N.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_FiltrujKasuj_N.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_FiltrujKasuj_N.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FiltrujKasuj_N.Image = CType(resources.GetObject("Button_FiltrujKasuj_N.Image"), System.Drawing.Image)
        Me.Button_FiltrujKasuj_N.Location = New System.Drawing.Point(274, 206)
        Me.Button_FiltrujKasuj_N.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Button_FiltrujKasuj_N.Name = "Button_FiltrujKasuj_N"
        Me.Button_FiltrujKasuj_N.Size = New System.Drawing.Size(22, 22)
        Me.Button_FiltrujKasuj_N.TabIndex = 103
        Me.Button_FiltrujKasuj_N.UseVisualStyleBackColor = True
        '
        'Button_Filtruj_N
        '
        Me.Button_Filtruj_N.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_N.BackgroundImage = CType(resources.GetObject("Button_Filtruj_N.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_N.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_N.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Filtruj_N.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Filtruj_N.Image = CType(resources.GetObject("Button_Filtruj_N.Image"), System.Drawing.Image)
        Me.Button_Filtruj_N.Location = New System.Drawing.Point(249, 206)
        Me.Button_Filtruj_N.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Button_Filtruj_N.Name = "Button_Filtruj_N"
        Me.Button_Filtruj_N.Size = New System.Drawing.Size(22, 22)
        Me.Button_Filtruj_N.TabIndex = 102
        Me.Button_Filtruj_N.UseVisualStyleBackColor = True
        '
        'TextBox_Filtruj_N
        '
        Me.TextBox_Filtruj_N.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Filtruj_N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Filtruj_N.Location = New System.Drawing.Point(0, 208)
        Me.TextBox_Filtruj_N.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.TextBox_Filtruj_N.Name = "TextBox_Filtruj_N"
        Me.TextBox_Filtruj_N.Size = New System.Drawing.Size(246, 20)
        Me.TextBox_Filtruj_N.TabIndex = 101
        '
        'DGV_Normy
        '
        Me.DGV_Normy.AllowUserToAddRows = False
        Me.DGV_Normy.AllowUserToDeleteRows = False
        Me.DGV_Normy.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Normy.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV_Normy.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Normy.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Normy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Normy.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Normy_id, Me.DGV_Normy_Plik, Me.DGV_Normy_Data, Me.DGV_Normy_Check})
        Me.DGV_Normy.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Normy.Location = New System.Drawing.Point(0, 0)
        Me.DGV_Normy.MultiSelect = False
        Me.DGV_Normy.Name = "DGV_Normy"
        Me.DGV_Normy.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Normy.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Normy.RowHeadersVisible = False
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Normy.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Normy.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Normy.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Normy.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Normy.Size = New System.Drawing.Size(296, 199)
        Me.DGV_Normy.TabIndex = 2
        '
        'DGV_Normy_id
        '
        Me.DGV_Normy_id.DataPropertyName = "JK_Normy_ID"
        Me.DGV_Normy_id.HeaderText = "DGV_Normy_ID"
        Me.DGV_Normy_id.Name = "DGV_Normy_id"
        Me.DGV_Normy_id.ReadOnly = True
        Me.DGV_Normy_id.Visible = False
        '
        'DGV_Normy_Plik
        '
        Me.DGV_Normy_Plik.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Normy_Plik.DataPropertyName = "JK_Normy_NazwaPliku"
        Me.DGV_Normy_Plik.HeaderText = "Normy"
        Me.DGV_Normy_Plik.Name = "DGV_Normy_Plik"
        Me.DGV_Normy_Plik.ReadOnly = True
        '
        'DGV_Normy_Data
        '
        Me.DGV_Normy_Data.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Normy_Data.DataPropertyName = "JK_Normy_Data"
        Me.DGV_Normy_Data.HeaderText = "Data wczytania"
        Me.DGV_Normy_Data.Name = "DGV_Normy_Data"
        Me.DGV_Normy_Data.ReadOnly = True
        Me.DGV_Normy_Data.Width = 96
        '
        'DGV_Normy_Check
        '
        Me.DGV_Normy_Check.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Normy_Check.HeaderText = ""
        Me.DGV_Normy_Check.Name = "DGV_Normy_Check"
        Me.DGV_Normy_Check.ReadOnly = True
        Me.DGV_Normy_Check.Width = 5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button_FiltrujKasuj_B)
        Me.Panel2.Controls.Add(Me.Button_Filtruj_B)
        Me.Panel2.Controls.Add(Me.TextBox_Filtruj_B)
        Me.Panel2.Controls.Add(Me.DGV_Badania)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(305, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(296, 230)
        Me.Panel2.TabIndex = 89
        '
        'Button_FiltrujKasuj_B
        '
        Me.Button_FiltrujKasuj_B.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_FiltrujKasuj_B.BackgroundImage = CType(resources.GetObject("Button_FiltrujKasuj_B.BackgroundImage"), System.Drawing.Image)
        Me.Button_FiltrujKasuj_B.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_FiltrujKasuj_B.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_FiltrujKasuj_B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FiltrujKasuj_B.Image = CType(resources.GetObject("Button_FiltrujKasuj_B.Image"), System.Drawing.Image)
        Me.Button_FiltrujKasuj_B.Location = New System.Drawing.Point(274, 205)
        Me.Button_FiltrujKasuj_B.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Button_FiltrujKasuj_B.Name = "Button_FiltrujKasuj_B"
        Me.Button_FiltrujKasuj_B.Size = New System.Drawing.Size(22, 22)
        Me.Button_FiltrujKasuj_B.TabIndex = 106
        Me.Button_FiltrujKasuj_B.UseVisualStyleBackColor = True
        '
        'Button_Filtruj_B
        '
        Me.Button_Filtruj_B.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_B.BackgroundImage = CType(resources.GetObject("Button_Filtruj_B.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_B.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_B.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Filtruj_B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Filtruj_B.Image = CType(resources.GetObject("Button_Filtruj_B.Image"), System.Drawing.Image)
        Me.Button_Filtruj_B.Location = New System.Drawing.Point(249, 205)
        Me.Button_Filtruj_B.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Button_Filtruj_B.Name = "Button_Filtruj_B"
        Me.Button_Filtruj_B.Size = New System.Drawing.Size(22, 22)
        Me.Button_Filtruj_B.TabIndex = 105
        Me.Button_Filtruj_B.UseVisualStyleBackColor = True
        '
        'TextBox_Filtruj_B
        '
        Me.TextBox_Filtruj_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Filtruj_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Filtruj_B.Location = New System.Drawing.Point(0, 208)
        Me.TextBox_Filtruj_B.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.TextBox_Filtruj_B.Name = "TextBox_Filtruj_B"
        Me.TextBox_Filtruj_B.Size = New System.Drawing.Size(246, 20)
        Me.TextBox_Filtruj_B.TabIndex = 104
        '
        'DGV_Badania
        '
        Me.DGV_Badania.AllowUserToAddRows = False
        Me.DGV_Badania.AllowUserToDeleteRows = False
        Me.DGV_Badania.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Badania.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV_Badania.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Badania.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_Badania.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Badania.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Badania_ID, Me.DGV_Badania_Plik, Me.DGV_Badania_Data, Me.DGV_Badania_Check})
        Me.DGV_Badania.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Badania.Location = New System.Drawing.Point(0, 0)
        Me.DGV_Badania.MultiSelect = False
        Me.DGV_Badania.Name = "DGV_Badania"
        Me.DGV_Badania.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Badania.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_Badania.RowHeadersVisible = False
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Badania.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_Badania.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Badania.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Badania.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Badania.Size = New System.Drawing.Size(296, 199)
        Me.DGV_Badania.TabIndex = 3
        '
        'DGV_Badania_ID
        '
        Me.DGV_Badania_ID.DataPropertyName = "JK_Normy_ID"
        Me.DGV_Badania_ID.HeaderText = "DGV_Badania_ID"
        Me.DGV_Badania_ID.Name = "DGV_Badania_ID"
        Me.DGV_Badania_ID.ReadOnly = True
        Me.DGV_Badania_ID.Visible = False
        '
        'DGV_Badania_Plik
        '
        Me.DGV_Badania_Plik.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Badania_Plik.DataPropertyName = "JK_Normy_NazwaPliku"
        Me.DGV_Badania_Plik.HeaderText = "Badania"
        Me.DGV_Badania_Plik.Name = "DGV_Badania_Plik"
        Me.DGV_Badania_Plik.ReadOnly = True
        '
        'DGV_Badania_Data
        '
        Me.DGV_Badania_Data.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Badania_Data.DataPropertyName = "JK_Normy_Data"
        Me.DGV_Badania_Data.HeaderText = "Data wczytania"
        Me.DGV_Badania_Data.Name = "DGV_Badania_Data"
        Me.DGV_Badania_Data.ReadOnly = True
        Me.DGV_Badania_Data.Width = 96
        '
        'DGV_Badania_Check
        '
        Me.DGV_Badania_Check.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Badania_Check.HeaderText = ""
        Me.DGV_Badania_Check.Name = "DGV_Badania_Check"
        Me.DGV_Badania_Check.ReadOnly = True
        Me.DGV_Badania_Check.Width = 5
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button_FiltrujKasuj_W)
        Me.Panel3.Controls.Add(Me.Button_Filtruj_W)
        Me.Panel3.Controls.Add(Me.DGV_AWyniki)
        Me.Panel3.Controls.Add(Me.TextBox_Filtruj_W)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(607, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(298, 230)
        Me.Panel3.TabIndex = 90
        '
        'Button_FiltrujKasuj_W
        '
        Me.Button_FiltrujKasuj_W.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_FiltrujKasuj_W.BackgroundImage = CType(resources.GetObject("Button_FiltrujKasuj_W.BackgroundImage"), System.Drawing.Image)
        Me.Button_FiltrujKasuj_W.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_FiltrujKasuj_W.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_FiltrujKasuj_W.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FiltrujKasuj_W.Image = CType(resources.GetObject("Button_FiltrujKasuj_W.Image"), System.Drawing.Image)
        Me.Button_FiltrujKasuj_W.Location = New System.Drawing.Point(276, 205)
        Me.Button_FiltrujKasuj_W.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Button_FiltrujKasuj_W.Name = "Button_FiltrujKasuj_W"
        Me.Button_FiltrujKasuj_W.Size = New System.Drawing.Size(22, 22)
        Me.Button_FiltrujKasuj_W.TabIndex = 109
        Me.Button_FiltrujKasuj_W.UseVisualStyleBackColor = True
        '
        'Button_Filtruj_W
        '
        Me.Button_Filtruj_W.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_W.BackgroundImage = CType(resources.GetObject("Button_Filtruj_W.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_W.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_W.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Filtruj_W.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Filtruj_W.Image = CType(resources.GetObject("Button_Filtruj_W.Image"), System.Drawing.Image)
        Me.Button_Filtruj_W.Location = New System.Drawing.Point(251, 205)
        Me.Button_Filtruj_W.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Button_Filtruj_W.Name = "Button_Filtruj_W"
        Me.Button_Filtruj_W.Size = New System.Drawing.Size(22, 22)
        Me.Button_Filtruj_W.TabIndex = 108
        Me.Button_Filtruj_W.UseVisualStyleBackColor = True
        '
        'DGV_AWyniki
        '
        Me.DGV_AWyniki.AllowUserToAddRows = False
        Me.DGV_AWyniki.AllowUserToDeleteRows = False
        Me.DGV_AWyniki.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_AWyniki.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV_AWyniki.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_AWyniki.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV_AWyniki.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_AWyniki.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_AWyniki_ID, Me.DGV_AWyniki_PlikZrod, Me.DGV_AWyniki_Plik, Me.DGV_AWyniki_Data, Me.DGV_AWyniki_Check})
        Me.DGV_AWyniki.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_AWyniki.Location = New System.Drawing.Point(0, 0)
        Me.DGV_AWyniki.MultiSelect = False
        Me.DGV_AWyniki.Name = "DGV_AWyniki"
        Me.DGV_AWyniki.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_AWyniki.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGV_AWyniki.RowHeadersVisible = False
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_AWyniki.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV_AWyniki.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_AWyniki.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_AWyniki.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_AWyniki.Size = New System.Drawing.Size(298, 199)
        Me.DGV_AWyniki.TabIndex = 4
        '
        'DGV_AWyniki_ID
        '
        Me.DGV_AWyniki_ID.DataPropertyName = "JK_Normy_ID"
        Me.DGV_AWyniki_ID.HeaderText = "DGV_Badania_ID"
        Me.DGV_AWyniki_ID.Name = "DGV_AWyniki_ID"
        Me.DGV_AWyniki_ID.ReadOnly = True
        Me.DGV_AWyniki_ID.Visible = False
        '
        'DGV_AWyniki_PlikZrod
        '
        Me.DGV_AWyniki_PlikZrod.DataPropertyName = "JK_Normy_NazwaPlikuZrod"
        Me.DGV_AWyniki_PlikZrod.HeaderText = "DGV_AWyniki_PlikZrod"
        Me.DGV_AWyniki_PlikZrod.Name = "DGV_AWyniki_PlikZrod"
        Me.DGV_AWyniki_PlikZrod.ReadOnly = True
        Me.DGV_AWyniki_PlikZrod.Visible = False
        '
        'DGV_AWyniki_Plik
        '
        Me.DGV_AWyniki_Plik.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_AWyniki_Plik.DataPropertyName = "JK_Normy_NazwaPliku"
        Me.DGV_AWyniki_Plik.HeaderText = "Zapisany plik badania"
        Me.DGV_AWyniki_Plik.Name = "DGV_AWyniki_Plik"
        Me.DGV_AWyniki_Plik.ReadOnly = True
        '
        'DGV_AWyniki_Data
        '
        Me.DGV_AWyniki_Data.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_AWyniki_Data.DataPropertyName = "JK_Normy_Data"
        Me.DGV_AWyniki_Data.HeaderText = "Data zapisania pliku"
        Me.DGV_AWyniki_Data.Name = "DGV_AWyniki_Data"
        Me.DGV_AWyniki_Data.ReadOnly = True
        Me.DGV_AWyniki_Data.Width = 116
        '
        'DGV_AWyniki_Check
        '
        Me.DGV_AWyniki_Check.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_AWyniki_Check.HeaderText = ""
        Me.DGV_AWyniki_Check.Name = "DGV_AWyniki_Check"
        Me.DGV_AWyniki_Check.ReadOnly = True
        Me.DGV_AWyniki_Check.Width = 5
        '
        'TextBox_Filtruj_W
        '
        Me.TextBox_Filtruj_W.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Filtruj_W.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Filtruj_W.Location = New System.Drawing.Point(0, 208)
        Me.TextBox_Filtruj_W.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.TextBox_Filtruj_W.Name = "TextBox_Filtruj_W"
        Me.TextBox_Filtruj_W.Size = New System.Drawing.Size(248, 20)
        Me.TextBox_Filtruj_W.TabIndex = 107
        '
        'Timer_Drukowanie
        '
        Me.Timer_Drukowanie.Interval = 10000
        '
        'Timer_progres
        '
        Me.Timer_progres.Interval = 1000
        '
        'DGV_Wynik
        '
        Me.DGV_Wynik.AllowUserToAddRows = False
        Me.DGV_Wynik.AllowUserToDeleteRows = False
        Me.DGV_Wynik.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Wynik.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV_Wynik.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Wynik.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGV_Wynik.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Wynik.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Wynik_ID, Me.DGV_Wynik_Typ, Me.DGV_Wynik_Suma, Me.DGV_Wynik_Zn, Me.DGV_Wynik_Pb, Me.DGV_Wynik_Sn, Me.DGV_Wynik_P, Me.DGV_Wynik_Mn, Me.DGV_Wynik_Fe, Me.DGV_Wynik_Ni, Me.DGV_Wynik_Si, Me.DGV_Wynik_Mg, Me.DGV_Wynik_Al, Me.DGV_Wynik_S, Me.DGV_Wynik_Sb, Me.DGV_Wynik_Cu})
        Me.DGV_Wynik.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Wynik.Location = New System.Drawing.Point(6, 19)
        Me.DGV_Wynik.MultiSelect = False
        Me.DGV_Wynik.Name = "DGV_Wynik"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Wynik.RowHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.DGV_Wynik.RowHeadersVisible = False
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Wynik.RowsDefaultCellStyle = DataGridViewCellStyle26
        Me.DGV_Wynik.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Wynik.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Wynik.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV_Wynik.Size = New System.Drawing.Size(908, 113)
        Me.DGV_Wynik.TabIndex = 85
        '
        'DGV_Wynik_ID
        '
        Me.DGV_Wynik_ID.DataPropertyName = "JK_Normy_ID"
        Me.DGV_Wynik_ID.HeaderText = "DGV_Wynik_id"
        Me.DGV_Wynik_ID.Name = "DGV_Wynik_ID"
        Me.DGV_Wynik_ID.ReadOnly = True
        Me.DGV_Wynik_ID.Visible = False
        '
        'DGV_Wynik_Typ
        '
        Me.DGV_Wynik_Typ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Wynik_Typ.DataPropertyName = "JK_Normy_Typ"
        Me.DGV_Wynik_Typ.HeaderText = "Typ"
        Me.DGV_Wynik_Typ.Name = "DGV_Wynik_Typ"
        Me.DGV_Wynik_Typ.ReadOnly = True
        Me.DGV_Wynik_Typ.Width = 60
        '
        'DGV_Wynik_Suma
        '
        Me.DGV_Wynik_Suma.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Wynik_Suma.DataPropertyName = "JK_Normy_Suma"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGV_Wynik_Suma.DefaultCellStyle = DataGridViewCellStyle11
        Me.DGV_Wynik_Suma.HeaderText = "suma [%]"
        Me.DGV_Wynik_Suma.Name = "DGV_Wynik_Suma"
        Me.DGV_Wynik_Suma.Width = 97
        '
        'DGV_Wynik_Zn
        '
        Me.DGV_Wynik_Zn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Wynik_Zn.DataPropertyName = "JK_Normy_Zn"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N4"
        DataGridViewCellStyle12.NullValue = "0"
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Wynik_Zn.DefaultCellStyle = DataGridViewCellStyle12
        Me.DGV_Wynik_Zn.HeaderText = "Zn"
        Me.DGV_Wynik_Zn.Name = "DGV_Wynik_Zn"
        '
        'DGV_Wynik_Pb
        '
        Me.DGV_Wynik_Pb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Wynik_Pb.DataPropertyName = "JK_Normy_Pb"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N4"
        DataGridViewCellStyle13.NullValue = "0"
        Me.DGV_Wynik_Pb.DefaultCellStyle = DataGridViewCellStyle13
        Me.DGV_Wynik_Pb.HeaderText = "Pb"
        Me.DGV_Wynik_Pb.Name = "DGV_Wynik_Pb"
        '
        'DGV_Wynik_Sn
        '
        Me.DGV_Wynik_Sn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Wynik_Sn.DataPropertyName = "JK_Normy_Sn"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N4"
        DataGridViewCellStyle14.NullValue = "0"
        Me.DGV_Wynik_Sn.DefaultCellStyle = DataGridViewCellStyle14
        Me.DGV_Wynik_Sn.HeaderText = "Sn"
        Me.DGV_Wynik_Sn.Name = "DGV_Wynik_Sn"
        '
        'DGV_Wynik_P
        '
        Me.DGV_Wynik_P.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Wynik_P.DataPropertyName = "JK_Normy_P"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N4"
        DataGridViewCellStyle15.NullValue = "0"
        Me.DGV_Wynik_P.DefaultCellStyle = DataGridViewCellStyle15
        Me.DGV_Wynik_P.HeaderText = "P"
        Me.DGV_Wynik_P.Name = "DGV_Wynik_P"
        '
        'DGV_Wynik_Mn
        '
        Me.DGV_Wynik_Mn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Wynik_Mn.DataPropertyName = "JK_Normy_Mn"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N4"
        DataGridViewCellStyle16.NullValue = "0"
        Me.DGV_Wynik_Mn.DefaultCellStyle = DataGridViewCellStyle16
        Me.DGV_Wynik_Mn.HeaderText = "Mn"
        Me.DGV_Wynik_Mn.Name = "DGV_Wynik_Mn"
        '
        'DGV_Wynik_Fe
        '
        Me.DGV_Wynik_Fe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Wynik_Fe.DataPropertyName = "JK_Normy_Fe"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N4"
        DataGridViewCellStyle17.NullValue = "0"
        Me.DGV_Wynik_Fe.DefaultCellStyle = DataGridViewCellStyle17
        Me.DGV_Wynik_Fe.HeaderText = "Fe"
        Me.DGV_Wynik_Fe.Name = "DGV_Wynik_Fe"
        '
        'DGV_Wynik_Ni
        '
        Me.DGV_Wynik_Ni.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Wynik_Ni.DataPropertyName = "JK_Normy_Ni"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N4"
        DataGridViewCellStyle18.NullValue = "0"
        Me.DGV_Wynik_Ni.DefaultCellStyle = DataGridViewCellStyle18
        Me.DGV_Wynik_Ni.HeaderText = "Ni"
        Me.DGV_Wynik_Ni.Name = "DGV_Wynik_Ni"
        '
        'DGV_Wynik_Si
        '
        Me.DGV_Wynik_Si.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Wynik_Si.DataPropertyName = "JK_Normy_Si"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N4"
        DataGridViewCellStyle19.NullValue = "0"
        Me.DGV_Wynik_Si.DefaultCellStyle = DataGridViewCellStyle19
        Me.DGV_Wynik_Si.HeaderText = "Si"
        Me.DGV_Wynik_Si.Name = "DGV_Wynik_Si"
        '
        'DGV_Wynik_Mg
        '
        Me.DGV_Wynik_Mg.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Wynik_Mg.DataPropertyName = "JK_Normy_Mg"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N4"
        DataGridViewCellStyle20.NullValue = "0"
        Me.DGV_Wynik_Mg.DefaultCellStyle = DataGridViewCellStyle20
        Me.DGV_Wynik_Mg.HeaderText = "Mg"
        Me.DGV_Wynik_Mg.Name = "DGV_Wynik_Mg"
        '
        'DGV_Wynik_Al
        '
        Me.DGV_Wynik_Al.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Wynik_Al.DataPropertyName = "JK_Normy_Al"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N4"
        DataGridViewCellStyle21.NullValue = "0"
        Me.DGV_Wynik_Al.DefaultCellStyle = DataGridViewCellStyle21
        Me.DGV_Wynik_Al.HeaderText = "Al"
        Me.DGV_Wynik_Al.Name = "DGV_Wynik_Al"
        '
        'DGV_Wynik_S
        '
        Me.DGV_Wynik_S.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Wynik_S.DataPropertyName = "JK_Normy_S"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N4"
        DataGridViewCellStyle22.NullValue = "0"
        Me.DGV_Wynik_S.DefaultCellStyle = DataGridViewCellStyle22
        Me.DGV_Wynik_S.HeaderText = "S"
        Me.DGV_Wynik_S.Name = "DGV_Wynik_S"
        '
        'DGV_Wynik_Sb
        '
        Me.DGV_Wynik_Sb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Wynik_Sb.DataPropertyName = "JK_Normy_Sb"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N4"
        DataGridViewCellStyle23.NullValue = "0"
        Me.DGV_Wynik_Sb.DefaultCellStyle = DataGridViewCellStyle23
        Me.DGV_Wynik_Sb.HeaderText = "Sb"
        Me.DGV_Wynik_Sb.Name = "DGV_Wynik_Sb"
        '
        'DGV_Wynik_Cu
        '
        Me.DGV_Wynik_Cu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Wynik_Cu.DataPropertyName = "JK_Normy_Cu"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N4"
        DataGridViewCellStyle24.NullValue = "0"
        Me.DGV_Wynik_Cu.DefaultCellStyle = DataGridViewCellStyle24
        Me.DGV_Wynik_Cu.HeaderText = "Cu"
        Me.DGV_Wynik_Cu.Name = "DGV_Wynik_Cu"
        '
        'GroupBox_Wynik
        '
        Me.GroupBox_Wynik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_Wynik.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox_Wynik.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox_Wynik.Controls.Add(Me.DGV_Wynik)
        Me.GroupBox_Wynik.Location = New System.Drawing.Point(12, 355)
        Me.GroupBox_Wynik.Name = "GroupBox_Wynik"
        Me.GroupBox_Wynik.Size = New System.Drawing.Size(920, 204)
        Me.GroupBox_Wynik.TabIndex = 87
        Me.GroupBox_Wynik.TabStop = False
        Me.GroupBox_Wynik.Text = "Porównanie normy z badaniem"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Button_Zapisz_W, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Button_Odswiez2, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(6, 138)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(908, 60)
        Me.TableLayoutPanel3.TabIndex = 88
        '
        'Button_Zapisz_W
        '
        Me.Button_Zapisz_W.BackgroundImage = CType(resources.GetObject("Button_Zapisz_W.BackgroundImage"), System.Drawing.Image)
        Me.Button_Zapisz_W.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zapisz_W.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Zapisz_W.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Zapisz_W.Image = CType(resources.GetObject("Button_Zapisz_W.Image"), System.Drawing.Image)
        Me.Button_Zapisz_W.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Zapisz_W.Location = New System.Drawing.Point(457, 3)
        Me.Button_Zapisz_W.Name = "Button_Zapisz_W"
        Me.Button_Zapisz_W.Size = New System.Drawing.Size(448, 54)
        Me.Button_Zapisz_W.TabIndex = 86
        Me.Button_Zapisz_W.Text = "Zapisz nowy wynik"
        Me.Button_Zapisz_W.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Zapisz_W.UseVisualStyleBackColor = True
        '
        'Button_Odswiez2
        '
        Me.Button_Odswiez2.BackgroundImage = CType(resources.GetObject("Button_Odswiez2.BackgroundImage"), System.Drawing.Image)
        Me.Button_Odswiez2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Odswiez2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Odswiez2.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Odswiez2.Image = CType(resources.GetObject("Button_Odswiez2.Image"), System.Drawing.Image)
        Me.Button_Odswiez2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Odswiez2.Location = New System.Drawing.Point(3, 3)
        Me.Button_Odswiez2.Name = "Button_Odswiez2"
        Me.Button_Odswiez2.Size = New System.Drawing.Size(448, 54)
        Me.Button_Odswiez2.TabIndex = 84
        Me.Button_Odswiez2.Text = "Odśwież"
        Me.Button_Odswiez2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Odswiez2.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 597)
        Me.Controls.Add(Me.GroupBox_Wynik)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox_Wynik, 0)
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGV_Normy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DGV_Badania, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.DGV_AWyniki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_Wynik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Wynik.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
