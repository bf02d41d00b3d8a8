Partial Class Main_Form
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_Form))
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
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.New_Button = New System.Windows.Forms.Button()
        Me.Open_Button = New System.Windows.Forms.Button()
        Me.Save_Button = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Prid = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Prdesc = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Methods = New System.Windows.Forms.ComboBox()
        Me.Method_1 = New System.Windows.Forms.GroupBox()
        Me.Hlp = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Calculate_Button_1 = New System.Windows.Forms.Button()
        Me.GBInput = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NLines = New System.Windows.Forms.ComboBox()
        Me.RgT = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.optionL = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Calculate_Button_2 = New System.Windows.Forms.Button()
        Me.Delete_Button = New System.Windows.Forms.Button()
        Me.Help_Button = New System.Windows.Forms.Button()
        Me.Print_Button_1 = New System.Windows.Forms.Button()
        Me.Print_Button_2 = New System.Windows.Forms.Button()
        Me.Method_2 = New System.Windows.Forms.GroupBox()
        Me.Hlp1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LDGV2 = New System.Windows.Forms.DataGridView()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LDGV1 = New System.Windows.Forms.DataGridView()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FY = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.SR = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GCTBC = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GB6 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GB5 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GB3 = New System.Windows.Forms.GroupBox()
        Me.GB4 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GB2 = New System.Windows.Forms.GroupBox()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.Check_Errors_Button = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GCR = New System.Windows.Forms.Label()
        Me.GCI = New System.Windows.Forms.Label()
        Me.GCM = New System.Windows.Forms.Label()
        Me.GCPA = New System.Windows.Forms.Label()
        Me.RS3 = New System.Windows.Forms.Label()
        Me.RS2 = New System.Windows.Forms.Label()
        Me.RS1 = New System.Windows.Forms.Label()
        Me.LRS3 = New System.Windows.Forms.Label()
        Me.LRS2 = New System.Windows.Forms.Label()
        Me.LRS1 = New System.Windows.Forms.Label()
        Me.Show_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DL = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Grid_Current_DataDataSet = New WindowsApplication1.Grid_Current_DataDataSet()
        Me.IGDATATableAdapter = New WindowsApplication1.Grid_Current_DataDataSetTableAdapters.IGDATATableAdapter()
        Me.BindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.IGDATA_MainTableAdapter = New WindowsApplication1.Grid_Current_DataDataSetTableAdapters.IGDATA_MainTableAdapter()
        Me.Method_1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBInput.SuspendLayout()
        Me.Method_2.SuspendLayout()
        CType(Me.LDGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LDGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GCTBC.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GB6.SuspendLayout()
        Me.GB5.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.GB4.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Show_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_Current_DataDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'New_Button
        '
        Me.New_Button.BackgroundImage = CType(resources.GetObject("New_Button.BackgroundImage"), System.Drawing.Image)
        Me.New_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.New_Button.Location = New System.Drawing.Point(598, 616)
        Me.New_Button.Name = "New_Button"
        Me.New_Button.Size = New System.Drawing.Size(45, 45)
        Me.New_Button.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.New_Button, "New")
        Me.New_Button.UseVisualStyleBackColor = True
        '
        'Open_Button
        '
        Me.Open_Button.BackgroundImage = My.Resources.Resources.Open
        Me.Open_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Open_Button.Location = New System.Drawing.Point(676, 616)
        Me.Open_Button.Name = "Open_Button"
        Me.Open_Button.Size = New System.Drawing.Size(45, 45)
        Me.Open_Button.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.Open_Button, "Open")
        Me.Open_Button.UseVisualStyleBackColor = True
        '
        'Save_Button
        '
        Me.Save_Button.BackgroundImage = My.Resources.Resources.Save
        Me.Save_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Save_Button.Location = New System.Drawing.Point(333, 616)
        Me.Save_Button.Name = "Save_Button"
        Me.Save_Button.Size = New System.Drawing.Size(45, 45)
        Me.Save_Button.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.Save_Button, "Save")
        Me.Save_Button.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(15, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "PJOECT ID"
        '
        'Prid
        '
        Me.Prid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prid.FormattingEnabled = True
        Me.Prid.Location = New System.Drawing.Point(95, 33)
        Me.Prid.Name = "Prid"
        Me.Prid.Size = New System.Drawing.Size(171, 21)
        Me.Prid.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(15, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(153, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "PROJECT DESCRIPTION"
        '
        'Prdesc
        '
        Me.Prdesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Prdesc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prdesc.Location = New System.Drawing.Point(15, 43)
        Me.Prdesc.Multiline = True
        Me.Prdesc.Name = "Prdesc"
        Me.Prdesc.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Prdesc.Size = New System.Drawing.Size(343, 100)
        Me.Prdesc.TabIndex = 21
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(15, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "OPTION TO BE USED"
        '
        'Methods
        '
        Me.Methods.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Methods.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Methods.FormattingEnabled = True
        Me.Methods.Items.AddRange(New Object() {"Earth wire impedances specified", "Earth wire impedances NOT specified"})
        Me.Methods.Location = New System.Drawing.Point(158, 31)
        Me.Methods.Name = "Methods"
        Me.Methods.Size = New System.Drawing.Size(270, 21)
        Me.Methods.TabIndex = 23
        '
        'Method_1
        '
        Me.Method_1.BackColor = System.Drawing.Color.Transparent
        Me.Method_1.Controls.Add(Me.Hlp)
        Me.Method_1.Controls.Add(Me.DGV)
        Me.Method_1.Controls.Add(Me.Calculate_Button_1)
        Me.Method_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Method_1.ForeColor = System.Drawing.Color.Navy
        Me.Method_1.Location = New System.Drawing.Point(20, 106)
        Me.Method_1.Name = "Method_1"
        Me.Method_1.Size = New System.Drawing.Size(884, 397)
        Me.Method_1.TabIndex = 24
        Me.Method_1.TabStop = False
        Me.Method_1.Text = "STEP 6:"
        '
        'Hlp
        '
        Me.Hlp.AutoSize = True
        Me.Hlp.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hlp.ForeColor = System.Drawing.Color.Maroon
        Me.Hlp.Location = New System.Drawing.Point(778, 19)
        Me.Hlp.Name = "Hlp"
        Me.Hlp.Size = New System.Drawing.Size(91, 16)
        Me.Hlp.TabIndex = 23
        Me.Hlp.Text = "NOTATIONS"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeColumns = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10})
        Me.DGV.Location = New System.Drawing.Point(20, 43)
        Me.DGV.Name = "DGV"
        Me.DGV.RowHeadersVisible = False
        Me.DGV.Size = New System.Drawing.Size(845, 290)
        Me.DGV.TabIndex = 22
        '
        'Column1
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column1.Frozen = True
        Me.Column1.HeaderText = "Line No."
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 40
        '
        'Column2
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column2.Frozen = True
        Me.Column2.HeaderText = "Line Identification"
        Me.Column2.Name = "Column2"
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 200
        '
        'Column3
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column3.HeaderText = "  (Ze)      Real Part"
        Me.Column3.Name = "Column3"
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column4
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column4.HeaderText = "(Ze) Imaginary Part"
        Me.Column4.Name = "Column4"
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column5
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column5.HeaderText = "  (Zm)     Real Part"
        Me.Column5.Name = "Column5"
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column6
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column6.HeaderText = "(Zm) Imaginary Part"
        Me.Column6.Name = "Column6"
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column7
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column7.HeaderText = "   (Ir)       Real Part"
        Me.Column7.Name = "Column7"
        Me.Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column8
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column8.HeaderText = "(Ir) Imaginary Part"
        Me.Column8.Name = "Column8"
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column9
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column9.HeaderText = "     (Ie)        Real Part"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column10
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column10.HeaderText = "  (Ie)  Imaginary Part"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Calculate_Button_1
        '
        Me.Calculate_Button_1.BackgroundImage = CType(resources.GetObject("Calculate_Button_1.BackgroundImage"), System.Drawing.Image)
        Me.Calculate_Button_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Calculate_Button_1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calculate_Button_1.ForeColor = System.Drawing.Color.Maroon
        Me.Calculate_Button_1.Location = New System.Drawing.Point(832, 345)
        Me.Calculate_Button_1.Margin = New System.Windows.Forms.Padding(4)
        Me.Calculate_Button_1.Name = "Calculate_Button_1"
        Me.Calculate_Button_1.Size = New System.Drawing.Size(45, 45)
        Me.Calculate_Button_1.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.Calculate_Button_1, "Calculate")
        Me.Calculate_Button_1.UseVisualStyleBackColor = True
        '
        'GBInput
        '
        Me.GBInput.BackgroundImage = My.Resources.Resources.Background_Tab
        Me.GBInput.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GBInput.Controls.Add(Me.Label9)
        Me.GBInput.Controls.Add(Me.NLines)
        Me.GBInput.ForeColor = System.Drawing.Color.Navy
        Me.GBInput.Location = New System.Drawing.Point(20, 39)
        Me.GBInput.Name = "GBInput"
        Me.GBInput.Size = New System.Drawing.Size(416, 53)
        Me.GBInput.TabIndex = 36
        Me.GBInput.TabStop = False
        Me.GBInput.Text = "STEP"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(20, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(285, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "No. OF TRANSMISSION LINES AND FEEDERS"
        '
        'NLines
        '
        Me.NLines.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NLines.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NLines.FormattingEnabled = True
        Me.NLines.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50"})
        Me.NLines.Location = New System.Drawing.Point(318, 21)
        Me.NLines.Name = "NLines"
        Me.NLines.Size = New System.Drawing.Size(75, 21)
        Me.NLines.TabIndex = 21
        '
        'RgT
        '
        Me.RgT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RgT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RgT.Location = New System.Drawing.Point(290, 31)
        Me.RgT.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RgT.Name = "RgT"
        Me.RgT.Size = New System.Drawing.Size(75, 21)
        Me.RgT.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(15, 35)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(269, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "EARTH RESISTANCE OF THE SUBSTATION"
        '
        'optionL
        '
        Me.optionL.AutoSize = True
        Me.optionL.BackColor = System.Drawing.Color.Transparent
        Me.optionL.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optionL.ForeColor = System.Drawing.Color.Black
        Me.optionL.Location = New System.Drawing.Point(265, 10)
        Me.optionL.Name = "optionL"
        Me.optionL.Size = New System.Drawing.Size(406, 16)
        Me.optionL.TabIndex = 26
        Me.optionL.Text = "Grid Current Calculations using Earth Wire Impedances"
        '
        'Calculate_Button_2
        '
        Me.Calculate_Button_2.BackgroundImage = CType(resources.GetObject("Calculate_Button_2.BackgroundImage"), System.Drawing.Image)
        Me.Calculate_Button_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Calculate_Button_2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calculate_Button_2.ForeColor = System.Drawing.Color.Maroon
        Me.Calculate_Button_2.Location = New System.Drawing.Point(821, 340)
        Me.Calculate_Button_2.Margin = New System.Windows.Forms.Padding(4)
        Me.Calculate_Button_2.Name = "Calculate_Button_2"
        Me.Calculate_Button_2.Size = New System.Drawing.Size(45, 45)
        Me.Calculate_Button_2.TabIndex = 69
        Me.ToolTip1.SetToolTip(Me.Calculate_Button_2, "Calculate")
        Me.Calculate_Button_2.UseVisualStyleBackColor = True
        '
        'Delete_Button
        '
        Me.Delete_Button.BackgroundImage = My.Resources.Resources.Delete
        Me.Delete_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Delete_Button.Location = New System.Drawing.Point(757, 616)
        Me.Delete_Button.Name = "Delete_Button"
        Me.Delete_Button.Size = New System.Drawing.Size(45, 45)
        Me.Delete_Button.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.Delete_Button, "Delete")
        Me.Delete_Button.UseVisualStyleBackColor = True
        '
        'Help_Button
        '
        Me.Help_Button.BackgroundImage = My.Resources.Resources.Help
        Me.Help_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help_Button.Location = New System.Drawing.Point(20, 616)
        Me.Help_Button.Name = "Help_Button"
        Me.Help_Button.Size = New System.Drawing.Size(45, 45)
        Me.Help_Button.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.Help_Button, "Help/User Guide")
        Me.Help_Button.UseVisualStyleBackColor = True
        '
        'Print_Button_1
        '
        Me.Print_Button_1.BackgroundImage = My.Resources.Resources.Print
        Me.Print_Button_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Print_Button_1.Location = New System.Drawing.Point(840, 616)
        Me.Print_Button_1.Name = "Print_Button_1"
        Me.Print_Button_1.Size = New System.Drawing.Size(45, 45)
        Me.Print_Button_1.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.Print_Button_1, "Print Summary Report")
        Me.Print_Button_1.UseVisualStyleBackColor = True
        '
        'Print_Button_2
        '
        Me.Print_Button_2.BackgroundImage = My.Resources.Resources.Print_2
        Me.Print_Button_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Print_Button_2.Location = New System.Drawing.Point(921, 616)
        Me.Print_Button_2.Name = "Print_Button_2"
        Me.Print_Button_2.Size = New System.Drawing.Size(45, 45)
        Me.Print_Button_2.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.Print_Button_2, "Print Detailed Report")
        Me.Print_Button_2.UseVisualStyleBackColor = True
        '
        'Method_2
        '
        Me.Method_2.BackColor = System.Drawing.Color.Transparent
        Me.Method_2.Controls.Add(Me.Hlp1)
        Me.Method_2.Controls.Add(Me.Label1)
        Me.Method_2.Controls.Add(Me.Label19)
        Me.Method_2.Controls.Add(Me.LDGV2)
        Me.Method_2.Controls.Add(Me.Calculate_Button_2)
        Me.Method_2.Controls.Add(Me.LDGV1)
        Me.Method_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Method_2.ForeColor = System.Drawing.Color.Navy
        Me.Method_2.Location = New System.Drawing.Point(20, 106)
        Me.Method_2.Name = "Method_2"
        Me.Method_2.Size = New System.Drawing.Size(884, 397)
        Me.Method_2.TabIndex = 27
        Me.Method_2.TabStop = False
        Me.Method_2.Text = "Method 2"
        '
        'Hlp1
        '
        Me.Hlp1.AutoSize = True
        Me.Hlp1.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hlp1.ForeColor = System.Drawing.Color.Maroon
        Me.Hlp1.Location = New System.Drawing.Point(776, 17)
        Me.Hlp1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Hlp1.Name = "Hlp1"
        Me.Hlp1.Size = New System.Drawing.Size(91, 16)
        Me.Hlp1.TabIndex = 74
        Me.Hlp1.Text = "NOTATIONS"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(20, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(353, 13)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "STEP 8(b):  PHASE CONDUCTOR/EARTH WIRE DETAILS"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(20, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(168, 13)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "STEP 8(a): LINE DETAILS"
        '
        'LDGV2
        '
        Me.LDGV2.AllowUserToAddRows = False
        Me.LDGV2.AllowUserToDeleteRows = False
        Me.LDGV2.AllowUserToResizeColumns = False
        Me.LDGV2.AllowUserToResizeRows = False
        Me.LDGV2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.LDGV2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LDGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.LDGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LDGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column12, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11})
        Me.LDGV2.Location = New System.Drawing.Point(20, 245)
        Me.LDGV2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LDGV2.Name = "LDGV2"
        Me.LDGV2.RowHeadersVisible = False
        Me.LDGV2.Size = New System.Drawing.Size(625, 140)
        Me.LDGV2.TabIndex = 68
        '
        'Column12
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column12.Frozen = True
        Me.Column12.HeaderText = "Line No."
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn9.Frozen = True
        Me.DataGridViewTextBoxColumn9.HeaderText = "Phase Conductor/Earth Wire"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 200
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn10.Frozen = True
        Me.DataGridViewTextBoxColumn10.HeaderText = "X Co-ordinate"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 150
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn11.HeaderText = "Z Co-ordinate"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Width = 150
        '
        'LDGV1
        '
        Me.LDGV1.AllowUserToAddRows = False
        Me.LDGV1.AllowUserToDeleteRows = False
        Me.LDGV1.AllowUserToResizeColumns = False
        Me.LDGV1.AllowUserToResizeRows = False
        Me.LDGV1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.LDGV1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LDGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.LDGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LDGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column11, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.Column16, Me.Column17, Me.Column14, Me.Column15, Me.Column13, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column27, Me.Column28, Me.Column29, Me.Column30, Me.Column31})
        Me.LDGV1.Location = New System.Drawing.Point(20, 43)
        Me.LDGV1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LDGV1.Name = "LDGV1"
        Me.LDGV1.RowHeadersVisible = False
        Me.LDGV1.Size = New System.Drawing.Size(845, 170)
        Me.LDGV1.TabIndex = 67
        '
        'Column11
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle18
        Me.Column11.Frozen = True
        Me.Column11.HeaderText = "SNo."
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 40
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "Line Identification"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn3.HeaderText = "No. of Phase Conductors"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn4.HeaderText = "No. of Earth wires"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn5.HeaderText = "Rc (Ohm/km)"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn6.HeaderText = "GMR (m)"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn7.HeaderText = "Ls (m)"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn8.HeaderText = "Rt (Ohm)"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column16
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column16.DefaultCellStyle = DataGridViewCellStyle26
        Me.Column16.HeaderText = "       Ir                 Real Part"
        Me.Column16.Name = "Column16"
        Me.Column16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column17
        '
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column17.DefaultCellStyle = DataGridViewCellStyle27
        Me.Column17.HeaderText = "Ir    Imaginary Part"
        Me.Column17.Name = "Column17"
        Me.Column17.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column14
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle28
        Me.Column14.HeaderText = "Rc-eq (Ohm/km)"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column15
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column15.DefaultCellStyle = DataGridViewCellStyle29
        Me.Column15.HeaderText = "GMR-eq (m)"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column13
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle30
        Me.Column13.HeaderText = "GMD-sep (m)"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column18
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column18.DefaultCellStyle = DataGridViewCellStyle31
        Me.Column18.HeaderText = "         (Zg)             Real Part"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        Me.Column18.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column19
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column19.DefaultCellStyle = DataGridViewCellStyle32
        Me.Column19.HeaderText = "(Zg)     Imaginary Part"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column20
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column20.DefaultCellStyle = DataGridViewCellStyle33
        Me.Column20.HeaderText = "     (Zs)        Real Part"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        Me.Column20.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column21
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column21.DefaultCellStyle = DataGridViewCellStyle34
        Me.Column21.HeaderText = "(Zs)   Imaginary Part"
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        Me.Column21.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column22
        '
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column22.DefaultCellStyle = DataGridViewCellStyle35
        Me.Column22.HeaderText = "     (Ze)       Real Part"
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        Me.Column22.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column23
        '
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column23.DefaultCellStyle = DataGridViewCellStyle36
        Me.Column23.HeaderText = "(Ze)    Imaginary Part"
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        Me.Column23.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column24
        '
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column24.DefaultCellStyle = DataGridViewCellStyle37
        Me.Column24.HeaderText = "     (Zgm)        Real Part"
        Me.Column24.Name = "Column24"
        Me.Column24.ReadOnly = True
        Me.Column24.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column25
        '
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column25.DefaultCellStyle = DataGridViewCellStyle38
        Me.Column25.HeaderText = "(Zgm)  Imaginary Part"
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        Me.Column25.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column26
        '
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column26.DefaultCellStyle = DataGridViewCellStyle39
        Me.Column26.HeaderText = "      (Zm)     Real Part"
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        Me.Column26.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column27
        '
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column27.DefaultCellStyle = DataGridViewCellStyle40
        Me.Column27.HeaderText = "(Zm)   Imaginary Part"
        Me.Column27.Name = "Column27"
        Me.Column27.ReadOnly = True
        Me.Column27.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column28
        '
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column28.DefaultCellStyle = DataGridViewCellStyle41
        Me.Column28.HeaderText = "      (Ir)        Real Part"
        Me.Column28.Name = "Column28"
        Me.Column28.ReadOnly = True
        Me.Column28.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column29
        '
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column29.DefaultCellStyle = DataGridViewCellStyle42
        Me.Column29.HeaderText = "(Ir)   Imaginary Part"
        Me.Column29.Name = "Column29"
        Me.Column29.ReadOnly = True
        Me.Column29.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column30
        '
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column30.DefaultCellStyle = DataGridViewCellStyle43
        Me.Column30.HeaderText = "      (Ie)       Real Part"
        Me.Column30.Name = "Column30"
        Me.Column30.ReadOnly = True
        Me.Column30.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column30.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column31
        '
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column31.DefaultCellStyle = DataGridViewCellStyle44
        Me.Column31.HeaderText = "(Ie)  Imaginary Part"
        Me.Column31.Name = "Column31"
        Me.Column31.ReadOnly = True
        Me.Column31.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FY
        '
        Me.FY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FY.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FY.Location = New System.Drawing.Point(105, 32)
        Me.FY.Name = "FY"
        Me.FY.Size = New System.Drawing.Size(75, 21)
        Me.FY.TabIndex = 61
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(15, 35)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 13)
        Me.Label13.TabIndex = 65
        Me.Label13.Text = "FREQUENCY"
        '
        'SR
        '
        Me.SR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SR.Location = New System.Drawing.Point(143, 30)
        Me.SR.Name = "SR"
        Me.SR.Size = New System.Drawing.Size(75, 21)
        Me.SR.TabIndex = 60
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(15, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(123, 13)
        Me.Label14.TabIndex = 64
        Me.Label14.Text = "SOIL RESISTIVITY"
        '
        'GCTBC
        '
        Me.GCTBC.Controls.Add(Me.TabPage1)
        Me.GCTBC.Controls.Add(Me.TabPage2)
        Me.GCTBC.Controls.Add(Me.TabPage4)
        Me.GCTBC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GCTBC.Location = New System.Drawing.Point(16, 46)
        Me.GCTBC.Name = "GCTBC"
        Me.GCTBC.SelectedIndex = 0
        Me.GCTBC.Size = New System.Drawing.Size(953, 550)
        Me.GCTBC.TabIndex = 30
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Honeydew
        Me.TabPage1.BackgroundImage = My.Resources.Resources.Background_Tab
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.GB6)
        Me.TabPage1.Controls.Add(Me.GB5)
        Me.TabPage1.Controls.Add(Me.GB3)
        Me.TabPage1.Controls.Add(Me.GB4)
        Me.TabPage1.Controls.Add(Me.GB2)
        Me.TabPage1.Controls.Add(Me.GB1)
        Me.TabPage1.Controls.Add(Me.Check_Errors_Button)
        Me.TabPage1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(945, 524)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "GENERAL DETAILS"
        '
        'GB6
        '
        Me.GB6.BackgroundImage = My.Resources.Resources.Background_Tab
        Me.GB6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GB6.Controls.Add(Me.Label14)
        Me.GB6.Controls.Add(Me.SR)
        Me.GB6.Controls.Add(Me.Label15)
        Me.GB6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GB6.ForeColor = System.Drawing.Color.Navy
        Me.GB6.Location = New System.Drawing.Point(462, 229)
        Me.GB6.Name = "GB6"
        Me.GB6.Size = New System.Drawing.Size(400, 71)
        Me.GB6.TabIndex = 75
        Me.GB6.TabStop = False
        Me.GB6.Text = "STEP 6:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(223, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 13)
        Me.Label15.TabIndex = 68
        Me.Label15.Text = "Ω -m"
        '
        'GB5
        '
        Me.GB5.BackgroundImage = My.Resources.Resources.Background_Tab
        Me.GB5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GB5.Controls.Add(Me.Label13)
        Me.GB5.Controls.Add(Me.FY)
        Me.GB5.Controls.Add(Me.Label5)
        Me.GB5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GB5.ForeColor = System.Drawing.Color.Navy
        Me.GB5.Location = New System.Drawing.Point(462, 118)
        Me.GB5.Name = "GB5"
        Me.GB5.Size = New System.Drawing.Size(400, 71)
        Me.GB5.TabIndex = 74
        Me.GB5.TabStop = False
        Me.GB5.Text = "STEP 5:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(184, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 13)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "Hz"
        '
        'GB3
        '
        Me.GB3.BackgroundImage = My.Resources.Resources.Background_Tab
        Me.GB3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GB3.Controls.Add(Me.Label8)
        Me.GB3.Controls.Add(Me.Methods)
        Me.GB3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GB3.ForeColor = System.Drawing.Color.Navy
        Me.GB3.Location = New System.Drawing.Point(25, 309)
        Me.GB3.Name = "GB3"
        Me.GB3.Size = New System.Drawing.Size(434, 71)
        Me.GB3.TabIndex = 73
        Me.GB3.TabStop = False
        Me.GB3.Text = "STEP 3:"
        '
        'GB4
        '
        Me.GB4.BackgroundImage = My.Resources.Resources.Background_Tab
        Me.GB4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GB4.Controls.Add(Me.Label10)
        Me.GB4.Controls.Add(Me.RgT)
        Me.GB4.Controls.Add(Me.Label4)
        Me.GB4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GB4.ForeColor = System.Drawing.Color.Navy
        Me.GB4.Location = New System.Drawing.Point(462, 16)
        Me.GB4.Name = "GB4"
        Me.GB4.Size = New System.Drawing.Size(400, 71)
        Me.GB4.TabIndex = 72
        Me.GB4.TabStop = False
        Me.GB4.Text = "STEP 4:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(369, 36)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "Ω"
        '
        'GB2
        '
        Me.GB2.BackgroundImage = My.Resources.Resources.Background_Tab
        Me.GB2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GB2.Controls.Add(Me.Label7)
        Me.GB2.Controls.Add(Me.Prdesc)
        Me.GB2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GB2.ForeColor = System.Drawing.Color.Navy
        Me.GB2.Location = New System.Drawing.Point(25, 122)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(375, 155)
        Me.GB2.TabIndex = 71
        Me.GB2.TabStop = False
        Me.GB2.Text = "STEP 2:"
        '
        'GB1
        '
        Me.GB1.BackgroundImage = My.Resources.Resources.Background_Tab
        Me.GB1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GB1.Controls.Add(Me.Label6)
        Me.GB1.Controls.Add(Me.Prid)
        Me.GB1.ForeColor = System.Drawing.Color.Navy
        Me.GB1.Location = New System.Drawing.Point(25, 16)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(375, 73)
        Me.GB1.TabIndex = 70
        Me.GB1.TabStop = False
        Me.GB1.Text = "STEP 1:"
        '
        'Check_Errors_Button
        '
        Me.Check_Errors_Button.Location = New System.Drawing.Point(787, 470)
        Me.Check_Errors_Button.Name = "Check_Errors_Button"
        Me.Check_Errors_Button.Size = New System.Drawing.Size(137, 31)
        Me.Check_Errors_Button.TabIndex = 69
        Me.Check_Errors_Button.Text = "Check Errors"
        Me.Check_Errors_Button.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage2.BackgroundImage = My.Resources.Resources.Background_Tab
        Me.TabPage2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage2.Controls.Add(Me.GBInput)
        Me.TabPage2.Controls.Add(Me.optionL)
        Me.TabPage2.Controls.Add(Me.Method_2)
        Me.TabPage2.Controls.Add(Me.Method_1)
        Me.TabPage2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(945, 524)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "INPUT"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage4.BackgroundImage = My.Resources.Resources.Background_Tab
        Me.TabPage4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage4.Controls.Add(Me.RS3)
        Me.TabPage4.Controls.Add(Me.RS2)
        Me.TabPage4.Controls.Add(Me.RS1)
        Me.TabPage4.Controls.Add(Me.LRS3)
        Me.TabPage4.Controls.Add(Me.LRS2)
        Me.TabPage4.Controls.Add(Me.LRS1)
        Me.TabPage4.Controls.Add(Me.Show_DGV)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(945, 524)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "RESULTS"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GCR, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GCI, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GCM, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GCPA, 4, 1)
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.Black
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(148, 301)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(594, 61)
        Me.TableLayoutPanel1.TabIndex = 18
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(106, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Real Component"
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(243, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 26)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Imaginary Component"
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(367, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(74, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Magnitude"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(498, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 13)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Phase Angle"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 40)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 13)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Grid Current"
        '
        'GCR
        '
        Me.GCR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GCR.AutoSize = True
        Me.GCR.Location = New System.Drawing.Point(108, 40)
        Me.GCR.Name = "GCR"
        Me.GCR.Size = New System.Drawing.Size(107, 13)
        Me.GCR.TabIndex = 5
        Me.GCR.Text = "12345678.9999"
        '
        'GCI
        '
        Me.GCI.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GCI.AutoSize = True
        Me.GCI.Location = New System.Drawing.Point(229, 40)
        Me.GCI.Name = "GCI"
        Me.GCI.Size = New System.Drawing.Size(107, 13)
        Me.GCI.TabIndex = 6
        Me.GCI.Text = "12345678.0000"
        '
        'GCM
        '
        Me.GCM.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GCM.AutoSize = True
        Me.GCM.Location = New System.Drawing.Point(350, 40)
        Me.GCM.Name = "GCM"
        Me.GCM.Size = New System.Drawing.Size(107, 13)
        Me.GCM.TabIndex = 7
        Me.GCM.Text = "12345678.0000"
        '
        'GCPA
        '
        Me.GCPA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GCPA.AutoSize = True
        Me.GCPA.Location = New System.Drawing.Point(488, 40)
        Me.GCPA.Name = "GCPA"
        Me.GCPA.Size = New System.Drawing.Size(107, 13)
        Me.GCPA.TabIndex = 8
        Me.GCPA.Text = "12345678.0000"
        '
        'RS3
        '
        Me.RS3.AutoSize = True
        Me.RS3.BackColor = System.Drawing.Color.Transparent
        Me.RS3.ForeColor = System.Drawing.Color.Maroon
        Me.RS3.Location = New System.Drawing.Point(574, 435)
        Me.RS3.Name = "RS3"
        Me.RS3.Size = New System.Drawing.Size(50, 13)
        Me.RS3.TabIndex = 17
        Me.RS3.Text = "Label4"
        '
        'RS2
        '
        Me.RS2.AutoSize = True
        Me.RS2.BackColor = System.Drawing.Color.Transparent
        Me.RS2.ForeColor = System.Drawing.Color.Maroon
        Me.RS2.Location = New System.Drawing.Point(253, 409)
        Me.RS2.Name = "RS2"
        Me.RS2.Size = New System.Drawing.Size(50, 13)
        Me.RS2.TabIndex = 16
        Me.RS2.Text = "Label3"
        '
        'RS1
        '
        Me.RS1.AutoSize = True
        Me.RS1.BackColor = System.Drawing.Color.Transparent
        Me.RS1.ForeColor = System.Drawing.Color.Maroon
        Me.RS1.Location = New System.Drawing.Point(759, 383)
        Me.RS1.Name = "RS1"
        Me.RS1.Size = New System.Drawing.Size(85, 13)
        Me.RS1.TabIndex = 15
        Me.RS1.Text = "12345.00 %"
        '
        'LRS3
        '
        Me.LRS3.AutoSize = True
        Me.LRS3.BackColor = System.Drawing.Color.Transparent
        Me.LRS3.ForeColor = System.Drawing.Color.Maroon
        Me.LRS3.Location = New System.Drawing.Point(152, 435)
        Me.LRS3.Name = "LRS3"
        Me.LRS3.Size = New System.Drawing.Size(419, 13)
        Me.LRS3.TabIndex = 14
        Me.LRS3.Text = "Grid Current as % of total 3Io supplied by the remote sources :"
        '
        'LRS2
        '
        Me.LRS2.AutoSize = True
        Me.LRS2.BackColor = System.Drawing.Color.Transparent
        Me.LRS2.ForeColor = System.Drawing.Color.Maroon
        Me.LRS2.Location = New System.Drawing.Point(152, 409)
        Me.LRS2.Name = "LRS2"
        Me.LRS2.Size = New System.Drawing.Size(95, 13)
        Me.LRS2.TabIndex = 13
        Me.LRS2.Text = "Grid Current :"
        '
        'LRS1
        '
        Me.LRS1.AutoSize = True
        Me.LRS1.BackColor = System.Drawing.Color.Transparent
        Me.LRS1.ForeColor = System.Drawing.Color.Maroon
        Me.LRS1.Location = New System.Drawing.Point(152, 383)
        Me.LRS1.Name = "LRS1"
        Me.LRS1.Size = New System.Drawing.Size(607, 13)
        Me.LRS1.TabIndex = 12
        Me.LRS1.Text = "Total Current diverted by the earth wires as % of total 3Io supplied by the remote" & _
            " sources :"
        '
        'Show_DGV
        '
        Me.Show_DGV.AllowUserToAddRows = False
        Me.Show_DGV.AllowUserToDeleteRows = False
        Me.Show_DGV.AllowUserToOrderColumns = True
        Me.Show_DGV.AllowUserToResizeColumns = False
        Me.Show_DGV.AllowUserToResizeRows = False
        Me.Show_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Show_DGV.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Show_DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Show_DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.Show_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Show_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22})
        Me.Show_DGV.Location = New System.Drawing.Point(101, 53)
        Me.Show_DGV.Name = "Show_DGV"
        Me.Show_DGV.RowHeadersVisible = False
        Me.Show_DGV.Size = New System.Drawing.Size(687, 224)
        Me.Show_DGV.TabIndex = 7
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle46
        Me.DataGridViewTextBoxColumn19.HeaderText = "SL. No."
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn19.Width = 80
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle47
        Me.DataGridViewTextBoxColumn20.HeaderText = "Line Description"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn20.Width = 300
        '
        'DataGridViewTextBoxColumn21
        '
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle48.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle48
        Me.DataGridViewTextBoxColumn21.HeaderText = "3Io contributed by the line  (A)"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn21.Width = 150
        '
        'DataGridViewTextBoxColumn22
        '
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle49.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewTextBoxColumn22.HeaderText = "Current diverted by Earth wire/s (A)"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn22.Width = 150
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(237, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(424, 13)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "COMPUTED VALUES OF CURRENT DIVERSIONS AND GRID CURRENT"
        '
        'DL
        '
        Me.DL.AutoSize = True
        Me.DL.BackColor = System.Drawing.Color.Transparent
        Me.DL.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DL.Location = New System.Drawing.Point(765, 9)
        Me.DL.Name = "DL"
        Me.DL.Size = New System.Drawing.Size(149, 13)
        Me.DL.TabIndex = 32
        Me.DL.Text = "today's date and time"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(348, 13)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(250, 25)
        Me.PictureBox2.TabIndex = 36
        Me.PictureBox2.TabStop = False
        '
        'BindingSource1
        '
        Me.BindingSource1.DataMember = "IGDATA"
        Me.BindingSource1.DataSource = Me.Grid_Current_DataDataSet
        '
        'Grid_Current_DataDataSet
        '
        Me.Grid_Current_DataDataSet.DataSetName = "Grid_Current_DataDataSet"
        Me.Grid_Current_DataDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'IGDATATableAdapter
        '
        Me.IGDATATableAdapter.ClearBeforeFill = True
        '
        'BindingSource2
        '
        Me.BindingSource2.DataMember = "IGDATA_Main"
        Me.BindingSource2.DataSource = Me.Grid_Current_DataDataSet
        '
        'IGDATA_MainTableAdapter
        '
        Me.IGDATA_MainTableAdapter.ClearBeforeFill = True
        '
        'Main_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MintCream
        Me.BackgroundImage = My.Resources.Resources.Background
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(984, 682)
        Me.Controls.Add(Me.Print_Button_2)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Print_Button_1)
        Me.Controls.Add(Me.Help_Button)
        Me.Controls.Add(Me.DL)
        Me.Controls.Add(Me.GCTBC)
        Me.Controls.Add(Me.Delete_Button)
        Me.Controls.Add(Me.Save_Button)
        Me.Controls.Add(Me.Open_Button)
        Me.Controls.Add(Me.New_Button)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main_Form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grid Current Calculator"
        Me.Method_1.ResumeLayout(False)
        Me.Method_1.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBInput.ResumeLayout(False)
        Me.GBInput.PerformLayout()
        Me.Method_2.ResumeLayout(False)
        Me.Method_2.PerformLayout()
        CType(Me.LDGV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LDGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GCTBC.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GB6.ResumeLayout(False)
        Me.GB6.PerformLayout()
        Me.GB5.ResumeLayout(False)
        Me.GB5.PerformLayout()
        Me.GB3.ResumeLayout(False)
        Me.GB3.PerformLayout()
        Me.GB4.ResumeLayout(False)
        Me.GB4.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.Show_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_Current_DataDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
