Imports Stimulsoft.Report

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Txt_darss = New Azemoon_drarotor.PersianTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_paye = New Azemoon_drarotor.PersianTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_reshte = New Azemoon_drarotor.PersianTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_time = New System.Windows.Forms.MaskedTextBox()
        Me.Txt_date = New System.Windows.Forms.MaskedTextBox()
        Me.Txt_dabir = New Azemoon_drarotor.PersianTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_modat = New Azemoon_drarotor.PersianTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_madrase = New Azemoon_drarotor.PersianTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_edare = New Azemoon_drarotor.PersianTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label_nomre = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label_tedad = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ID_rows = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MatnDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BaromDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LinecountDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AzmoonBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New Azemoon_drarotor.DataSet1()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Numeric_barom = New System.Windows.Forms.NumericUpDown()
        Me.Numeric_line = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txt_matn = New Azemoon_drarotor.PersianTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.StiReport1 = New Stimulsoft.Report.StiReport()
        Me.StiReportDataSource1 = New Stimulsoft.Report.Design.StiReportDataSource("DataSet1", Me.DataSet1)
        Me.fil_save = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AzmoonBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.Numeric_barom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numeric_line, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Txt_darss)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Txt_paye)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Txt_reshte)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Txt_time)
        Me.GroupBox1.Controls.Add(Me.Txt_date)
        Me.GroupBox1.Controls.Add(Me.Txt_dabir)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Txt_modat)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Txt_madrase)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Txt_edare)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(831, 109)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "مشخصات سربرگ"
        '
        'Txt_darss
        '
        Me.Txt_darss.BackColor = System.Drawing.Color.White
        Me.Txt_darss.DigitGrouping = False
        Me.Txt_darss.FocusColor = System.Drawing.Color.White
        Me.Txt_darss.JustNum = False
        Me.Txt_darss.Location = New System.Drawing.Point(6, 77)
        Me.Txt_darss.Name = "Txt_darss"
        Me.Txt_darss.NormalColor = System.Drawing.Color.White
        Me.Txt_darss.Size = New System.Drawing.Size(179, 22)
        Me.Txt_darss.TabIndex = 8
        Me.Txt_darss.TabKey = True
        Me.Txt_darss.TypeColor = System.Drawing.Color.White
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(187, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 14)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "نام درس:"
        '
        'Txt_paye
        '
        Me.Txt_paye.BackColor = System.Drawing.Color.White
        Me.Txt_paye.DigitGrouping = False
        Me.Txt_paye.FocusColor = System.Drawing.Color.White
        Me.Txt_paye.JustNum = False
        Me.Txt_paye.Location = New System.Drawing.Point(265, 77)
        Me.Txt_paye.Name = "Txt_paye"
        Me.Txt_paye.NormalColor = System.Drawing.Color.White
        Me.Txt_paye.Size = New System.Drawing.Size(123, 22)
        Me.Txt_paye.TabIndex = 5
        Me.Txt_paye.TabKey = True
        Me.Txt_paye.TypeColor = System.Drawing.Color.White
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(390, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(28, 14)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "پایه:"
        '
        'Txt_reshte
        '
        Me.Txt_reshte.BackColor = System.Drawing.Color.White
        Me.Txt_reshte.DigitGrouping = False
        Me.Txt_reshte.FocusColor = System.Drawing.Color.White
        Me.Txt_reshte.JustNum = False
        Me.Txt_reshte.Location = New System.Drawing.Point(470, 77)
        Me.Txt_reshte.Name = "Txt_reshte"
        Me.Txt_reshte.NormalColor = System.Drawing.Color.White
        Me.Txt_reshte.Size = New System.Drawing.Size(207, 22)
        Me.Txt_reshte.TabIndex = 2
        Me.Txt_reshte.TabKey = True
        Me.Txt_reshte.TypeColor = System.Drawing.Color.White
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(679, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 14)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "رشته:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Purple
        Me.Label7.Location = New System.Drawing.Point(34, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 14)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "(دقیقه)"
        '
        'Txt_time
        '
        Me.Txt_time.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.Txt_time.Location = New System.Drawing.Point(265, 49)
        Me.Txt_time.Mask = "00:00"
        Me.Txt_time.Name = "Txt_time"
        Me.Txt_time.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.Txt_time.Size = New System.Drawing.Size(123, 22)
        Me.Txt_time.TabIndex = 4
        Me.Txt_time.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_time.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Txt_date
        '
        Me.Txt_date.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.Txt_date.Location = New System.Drawing.Point(265, 21)
        Me.Txt_date.Mask = "1300/00/00"
        Me.Txt_date.Name = "Txt_date"
        Me.Txt_date.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.Txt_date.Size = New System.Drawing.Size(123, 22)
        Me.Txt_date.TabIndex = 3
        Me.Txt_date.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_date.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Txt_dabir
        '
        Me.Txt_dabir.BackColor = System.Drawing.Color.White
        Me.Txt_dabir.DigitGrouping = False
        Me.Txt_dabir.FocusColor = System.Drawing.Color.White
        Me.Txt_dabir.JustNum = False
        Me.Txt_dabir.Location = New System.Drawing.Point(6, 21)
        Me.Txt_dabir.Name = "Txt_dabir"
        Me.Txt_dabir.NormalColor = System.Drawing.Color.White
        Me.Txt_dabir.Size = New System.Drawing.Size(179, 22)
        Me.Txt_dabir.TabIndex = 6
        Me.Txt_dabir.TabKey = True
        Me.Txt_dabir.TypeColor = System.Drawing.Color.White
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(187, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 14)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "دبیر مربوطه:"
        '
        'Txt_modat
        '
        Me.Txt_modat.BackColor = System.Drawing.Color.White
        Me.Txt_modat.DigitGrouping = False
        Me.Txt_modat.FocusColor = System.Drawing.Color.White
        Me.Txt_modat.JustNum = True
        Me.Txt_modat.Location = New System.Drawing.Point(85, 49)
        Me.Txt_modat.Name = "Txt_modat"
        Me.Txt_modat.NormalColor = System.Drawing.Color.White
        Me.Txt_modat.Size = New System.Drawing.Size(100, 22)
        Me.Txt_modat.TabIndex = 7
        Me.Txt_modat.TabKey = True
        Me.Txt_modat.TypeColor = System.Drawing.Color.White
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(191, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 14)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "مدت:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(394, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 14)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "ساعت:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(394, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "تاریخ امتحان:"
        '
        'Txt_madrase
        '
        Me.Txt_madrase.BackColor = System.Drawing.Color.White
        Me.Txt_madrase.DigitGrouping = False
        Me.Txt_madrase.FocusColor = System.Drawing.Color.White
        Me.Txt_madrase.JustNum = False
        Me.Txt_madrase.Location = New System.Drawing.Point(470, 49)
        Me.Txt_madrase.Name = "Txt_madrase"
        Me.Txt_madrase.NormalColor = System.Drawing.Color.White
        Me.Txt_madrase.Size = New System.Drawing.Size(207, 22)
        Me.Txt_madrase.TabIndex = 1
        Me.Txt_madrase.TabKey = True
        Me.Txt_madrase.TypeColor = System.Drawing.Color.White
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(679, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "نام مدرسه / آموزشگاه:"
        '
        'Txt_edare
        '
        Me.Txt_edare.BackColor = System.Drawing.Color.White
        Me.Txt_edare.DigitGrouping = False
        Me.Txt_edare.FocusColor = System.Drawing.Color.White
        Me.Txt_edare.JustNum = False
        Me.Txt_edare.Location = New System.Drawing.Point(470, 21)
        Me.Txt_edare.Name = "Txt_edare"
        Me.Txt_edare.NormalColor = System.Drawing.Color.White
        Me.Txt_edare.Size = New System.Drawing.Size(207, 22)
        Me.Txt_edare.TabIndex = 0
        Me.Txt_edare.TabKey = True
        Me.Txt_edare.TypeColor = System.Drawing.Color.White
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(679, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "نام آموزش و پرورش منطقه:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Purple
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.DataGridView1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(12, 127)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(830, 441)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label_nomre)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.Label_tedad)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Location = New System.Drawing.Point(3, 404)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(823, 31)
        Me.Panel4.TabIndex = 4
        '
        'Label_nomre
        '
        Me.Label_nomre.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label_nomre.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label_nomre.Location = New System.Drawing.Point(320, 0)
        Me.Label_nomre.Name = "Label_nomre"
        Me.Label_nomre.Size = New System.Drawing.Size(90, 29)
        Me.Label_nomre.TabIndex = 24
        Me.Label_nomre.Text = "0"
        Me.Label_nomre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label17.Location = New System.Drawing.Point(411, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 29)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "جمع بارم:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tedad
        '
        Me.Label_tedad.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label_tedad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label_tedad.Location = New System.Drawing.Point(636, 0)
        Me.Label_tedad.Name = "Label_tedad"
        Me.Label_tedad.Size = New System.Drawing.Size(90, 29)
        Me.Label_tedad.TabIndex = 22
        Me.Label_tedad.Text = "0"
        Me.Label_tedad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.Location = New System.Drawing.Point(727, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 29)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "تعداد سوالات:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_rows, Me.MatnDataGridViewTextBoxColumn, Me.BaromDataGridViewTextBoxColumn, Me.LinecountDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.AzmoonBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(3, 135)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.Size = New System.Drawing.Size(823, 265)
        Me.DataGridView1.TabIndex = 3
        '
        'ID_rows
        '
        Me.ID_rows.DataPropertyName = "ID"
        Me.ID_rows.HeaderText = "ردیف"
        Me.ID_rows.Name = "ID_rows"
        Me.ID_rows.ReadOnly = True
        Me.ID_rows.Width = 50
        '
        'MatnDataGridViewTextBoxColumn
        '
        Me.MatnDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.MatnDataGridViewTextBoxColumn.DataPropertyName = "matn"
        Me.MatnDataGridViewTextBoxColumn.HeaderText = "متن سوال"
        Me.MatnDataGridViewTextBoxColumn.Name = "MatnDataGridViewTextBoxColumn"
        Me.MatnDataGridViewTextBoxColumn.ReadOnly = True
        '
        'BaromDataGridViewTextBoxColumn
        '
        Me.BaromDataGridViewTextBoxColumn.DataPropertyName = "barom"
        Me.BaromDataGridViewTextBoxColumn.HeaderText = "بارم"
        Me.BaromDataGridViewTextBoxColumn.Name = "BaromDataGridViewTextBoxColumn"
        Me.BaromDataGridViewTextBoxColumn.ReadOnly = True
        Me.BaromDataGridViewTextBoxColumn.Width = 50
        '
        'LinecountDataGridViewTextBoxColumn
        '
        Me.LinecountDataGridViewTextBoxColumn.DataPropertyName = "Line_count"
        Me.LinecountDataGridViewTextBoxColumn.HeaderText = "فاصله"
        Me.LinecountDataGridViewTextBoxColumn.Name = "LinecountDataGridViewTextBoxColumn"
        Me.LinecountDataGridViewTextBoxColumn.ReadOnly = True
        Me.LinecountDataGridViewTextBoxColumn.Width = 50
        '
        'AzmoonBindingSource
        '
        Me.AzmoonBindingSource.DataMember = "azmoon"
        Me.AzmoonBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Numeric_barom)
        Me.Panel2.Controls.Add(Me.Numeric_line)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Txt_matn)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(823, 129)
        Me.Panel2.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.ToolStrip1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 92)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(821, 35)
        Me.Panel3.TabIndex = 20
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources._32_hh_Layer_1_over
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton3, Me.ToolStripSeparator3, Me.ToolStripButton2, Me.ToolStripSeparator2, Me.ToolStripButton4, Me.ToolStripSeparator4, Me.ToolStripButton5, Me.ToolStripSeparator5, Me.ToolStripButton6, Me.ToolStripSeparator6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(819, 33)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources._1355133846_plus_16
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(120, 30)
        Me.ToolStripButton1.Text = "افزودن سوال جدید"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources._1355133229_DeleteRed
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(145, 30)
        Me.ToolStripButton3.Text = "حذف ردیف انتخاب شده"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources._1355132904_print_printer
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(49, 30)
        Me.ToolStripButton2.Text = "چاپ"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.ToolStripButton4.Image = My.Resources.Resources._1377953373_gtk_convert
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(88, 30)
        Me.ToolStripButton4.Text = "تبدیل به .."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = My.Resources.Resources._1377945007_pdf
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem2.Text = "PDF"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = My.Resources.Resources._1377953348_page_white_word
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem3.Text = "Word"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = My.Resources.Resources._32_8
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(100, 30)
        Me.ToolStripButton5.Text = "پاک کردن همه"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = My.Resources.Resources._1370977917_info
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(66, 30)
        Me.ToolStripButton6.Text = "درباره..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 33)
        '
        'Numeric_barom
        '
        Me.Numeric_barom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Numeric_barom.DecimalPlaces = 2
        Me.Numeric_barom.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.Numeric_barom.Location = New System.Drawing.Point(423, 64)
        Me.Numeric_barom.Name = "Numeric_barom"
        Me.Numeric_barom.ReadOnly = True
        Me.Numeric_barom.Size = New System.Drawing.Size(90, 22)
        Me.Numeric_barom.TabIndex = 19
        Me.Numeric_barom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Numeric_line
        '
        Me.Numeric_line.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Numeric_line.Location = New System.Drawing.Point(608, 64)
        Me.Numeric_line.Name = "Numeric_line"
        Me.Numeric_line.ReadOnly = True
        Me.Numeric_line.Size = New System.Drawing.Size(76, 22)
        Me.Numeric_line.TabIndex = 18
        Me.Numeric_line.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(519, 68)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 14)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "بارم:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(690, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 14)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "تعداد خط فاصله خالی:"
        '
        'Txt_matn
        '
        Me.Txt_matn.BackColor = System.Drawing.Color.White
        Me.Txt_matn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_matn.DigitGrouping = False
        Me.Txt_matn.FocusColor = System.Drawing.Color.White
        Me.Txt_matn.JustNum = False
        Me.Txt_matn.Location = New System.Drawing.Point(6, 4)
        Me.Txt_matn.Multiline = True
        Me.Txt_matn.Name = "Txt_matn"
        Me.Txt_matn.NormalColor = System.Drawing.Color.White
        Me.Txt_matn.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Txt_matn.Size = New System.Drawing.Size(678, 54)
        Me.Txt_matn.TabIndex = 1
        Me.Txt_matn.TabKey = False
        Me.Txt_matn.TypeColor = System.Drawing.Color.White
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(690, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 14)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "متن سوال:"
        '
        'StiReport1
        '
        Me.StiReport1.EngineVersion = Stimulsoft.Report.Engine.StiEngineVersion.EngineV2
        Me.StiReport1.ReferencedAssemblies = New String() {"System.Dll", "System.Drawing.Dll", "System.Windows.Forms.Dll", "System.Data.Dll", "System.Xml.Dll", "Stimulsoft.Controls.Dll", "Stimulsoft.Base.Dll", "Stimulsoft.Report.Dll"}
        Me.StiReport1.ReportAlias = "Report"
        Me.StiReport1.ReportDataSources.Add(Me.StiReportDataSource1)
        Me.StiReport1.ReportGuid = "9d6c585b218042c09228b46aa8b579fa"
        Me.StiReport1.ReportName = "Report"
        Me.StiReport1.ReportSource = resources.GetString("StiReport1.ReportSource")
        Me.StiReport1.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters
        Me.StiReport1.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp
        Me.StiReport1.UseProgressInThread = False
        '
        'StiReportDataSource1
        '
        Me.StiReportDataSource1.Item = Me.DataSet1
        Me.StiReportDataSource1.Name = "DataSet1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(855, 579)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "طراحی آزمونهای تشریحی شرکت نمونه"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AzmoonBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.Numeric_barom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numeric_line, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txt_time As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Txt_date As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Txt_dabir As Azemoon_drarotor.PersianTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_modat As Azemoon_drarotor.PersianTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_madrase As Azemoon_drarotor.PersianTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_edare As Azemoon_drarotor.PersianTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Numeric_barom As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numeric_line As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_matn As Azemoon_drarotor.PersianTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents AzmoonBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataSet1 As Azemoon_drarotor.DataSet1
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Txt_darss As Azemoon_drarotor.PersianTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Txt_paye As Azemoon_drarotor.PersianTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Txt_reshte As Azemoon_drarotor.PersianTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents StiReport1 As Stimulsoft.Report.StiReport
    Friend WithEvents StiReportDataSource1 As Stimulsoft.Report.Design.StiReportDataSource
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ID_rows As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MatnDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BaromDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinecountDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label_nomre As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label_tedad As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents fil_save As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem

End Class
