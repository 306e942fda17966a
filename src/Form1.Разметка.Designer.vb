Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Кнопка_стоянка = New System.Windows.Forms.Button()
        Me.Label_PLN = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox_Reserve4_lbs = New System.Windows.Forms.TextBox()
        Me.TextBox_Main3_lbs = New System.Windows.Forms.TextBox()
        Me.TextBox_Reserve4_percent = New System.Windows.Forms.TextBox()
        Me.TextBox_Reserve1_lbs = New System.Windows.Forms.TextBox()
        Me.TextBox_Main3_percent = New System.Windows.Forms.TextBox()
        Me.TextBox_Main4_lbs = New System.Windows.Forms.TextBox()
        Me.TextBox_Reserve1_percent = New System.Windows.Forms.TextBox()
        Me.TextBox_Center_lbs = New System.Windows.Forms.TextBox()
        Me.TextBox_Main4_percent = New System.Windows.Forms.TextBox()
        Me.TextBox_Center_percent = New System.Windows.Forms.TextBox()
        Me.TextBox_Main2_lbs = New System.Windows.Forms.TextBox()
        Me.Button_расчитать_скорости = New System.Windows.Forms.Button()
        Me.TextBox_Main2_percent = New System.Windows.Forms.TextBox()
        Me.TextBox_Main1_lbs = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox_Main1_percent = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox_топливо_израсходовать = New System.Windows.Forms.PictureBox()
        Me.PictureBox_топливо = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Total_Load = New System.Windows.Forms.PictureBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_Estimated_landing_Weight = New System.Windows.Forms.TextBox()
        Me.TextBox_взлетный_вес = New System.Windows.Forms.TextBox()
        Me.TextBox_Total_load = New System.Windows.Forms.TextBox()
        Me.TextBox_топливо = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.WebBrowser4 = New System.Windows.Forms.WebBrowser()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_VC137 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_E3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_B707_300C = New System.Windows.Forms.RadioButton()
        Me.RadioButton_B707_300 = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Кнопка_Сброс_настроек = New System.Windows.Forms.Button()
        Me.Button_Сохранить = New System.Windows.Forms.Button()
        Me.Кнопка_Изменить_Путь_к_планам = New System.Windows.Forms.Button()
        Me.Кнопка_изменить_путь_к_симу = New System.Windows.Forms.Button()
        Me.Кнопка_Изменить_NAVDATA = New System.Windows.Forms.Button()
        Me.Кнопка_Изменить_LoadManager = New System.Windows.Forms.Button()
        Me.TextBox_путь_к_планам = New System.Windows.Forms.TextBox()
        Me.TextBox_Simroot = New System.Windows.Forms.TextBox()
        Me.TextBox_NAV_DATA = New System.Windows.Forms.TextBox()
        Me.TextBox_LM = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.WebBrowser3 = New System.Windows.Forms.WebBrowser()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox_топливо_израсходовать, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_топливо, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Total_Load, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(36, 38)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(575, 638)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.Кнопка_стоянка)
        Me.TabPage2.Controls.Add(Me.Label_PLN)
        Me.TabPage2.Controls.Add(Me.WebBrowser1)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage2.Size = New System.Drawing.Size(567, 612)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Navigation"
        '
        'Кнопка_стоянка
        '
        Me.Кнопка_стоянка.Enabled = False
        Me.Кнопка_стоянка.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.Кнопка_стоянка.Location = New System.Drawing.Point(140, 37)
        Me.Кнопка_стоянка.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Кнопка_стоянка.Name = "Кнопка_стоянка"
        Me.Кнопка_стоянка.Size = New System.Drawing.Size(74, 20)
        Me.Кнопка_стоянка.TabIndex = 7
        Me.Кнопка_стоянка.Text = "GATE"
        Me.Кнопка_стоянка.UseVisualStyleBackColor = True
        '
        'Label_PLN
        '
        Me.Label_PLN.AutoSize = True
        Me.Label_PLN.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.Label_PLN.Location = New System.Drawing.Point(137, 19)
        Me.Label_PLN.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_PLN.Name = "Label_PLN"
        Me.Label_PLN.Size = New System.Drawing.Size(116, 16)
        Me.Label_PLN.TabIndex = 5
        Me.Label_PLN.Text = "Select flight plan"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(13, 76)
        Me.WebBrowser1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(550, 525)
        Me.WebBrowser1.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(449, 17)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(91, 40)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Backward"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(29, 17)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(91, 40)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Flight Plan:"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.LinkLabel2)
        Me.TabPage1.Controls.Add(Me.LinkLabel1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TextBox_Reserve4_lbs)
        Me.TabPage1.Controls.Add(Me.TextBox_Main3_lbs)
        Me.TabPage1.Controls.Add(Me.TextBox_Reserve4_percent)
        Me.TabPage1.Controls.Add(Me.TextBox_Reserve1_lbs)
        Me.TabPage1.Controls.Add(Me.TextBox_Main3_percent)
        Me.TabPage1.Controls.Add(Me.TextBox_Main4_lbs)
        Me.TabPage1.Controls.Add(Me.TextBox_Reserve1_percent)
        Me.TabPage1.Controls.Add(Me.TextBox_Center_lbs)
        Me.TabPage1.Controls.Add(Me.TextBox_Main4_percent)
        Me.TabPage1.Controls.Add(Me.TextBox_Center_percent)
        Me.TabPage1.Controls.Add(Me.TextBox_Main2_lbs)
        Me.TabPage1.Controls.Add(Me.Button_расчитать_скорости)
        Me.TabPage1.Controls.Add(Me.TextBox_Main2_percent)
        Me.TabPage1.Controls.Add(Me.TextBox_Main1_lbs)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.TextBox_Main1_percent)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.PictureBox_топливо_израсходовать)
        Me.TabPage1.Controls.Add(Me.PictureBox_топливо)
        Me.TabPage1.Controls.Add(Me.PictureBox_Total_Load)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TextBox_Estimated_landing_Weight)
        Me.TabPage1.Controls.Add(Me.TextBox_взлетный_вес)
        Me.TabPage1.Controls.Add(Me.TextBox_Total_load)
        Me.TabPage1.Controls.Add(Me.TextBox_топливо)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage1.Size = New System.Drawing.Size(567, 612)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Loading"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(222, 249)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(53, 13)
        Me.LinkLabel2.TabIndex = 13
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "ACEB707"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(210, 273)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(85, 13)
        Me.LinkLabel1.TabIndex = 12
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Fuelplanner.com"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(262, 543)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 39)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "lbs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lbs"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(384, 338)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 169)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "lbs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lbs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lbs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lbs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lbs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lbs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lbs"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(161, 338)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 169)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Main1 tank" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Main2 tank" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Center tank" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) &
    Global.Microsoft.VisualBasic.ChrW(10) & "Main3 tank" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Main4 tank" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Reserve1 tank" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Reserve4 tank"
        '
        'TextBox_Reserve4_lbs
        '
        Me.TextBox_Reserve4_lbs.Enabled = False
        Me.TextBox_Reserve4_lbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Reserve4_lbs.Location = New System.Drawing.Point(309, 491)
        Me.TextBox_Reserve4_lbs.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Reserve4_lbs.Name = "TextBox_Reserve4_lbs"
        Me.TextBox_Reserve4_lbs.Size = New System.Drawing.Size(74, 20)
        Me.TextBox_Reserve4_lbs.TabIndex = 0
        Me.TextBox_Reserve4_lbs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Main3_lbs
        '
        Me.TextBox_Main3_lbs.Enabled = False
        Me.TextBox_Main3_lbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Main3_lbs.Location = New System.Drawing.Point(309, 413)
        Me.TextBox_Main3_lbs.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Main3_lbs.Name = "TextBox_Main3_lbs"
        Me.TextBox_Main3_lbs.Size = New System.Drawing.Size(74, 20)
        Me.TextBox_Main3_lbs.TabIndex = 0
        Me.TextBox_Main3_lbs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Reserve4_percent
        '
        Me.TextBox_Reserve4_percent.Enabled = False
        Me.TextBox_Reserve4_percent.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Reserve4_percent.Location = New System.Drawing.Point(247, 491)
        Me.TextBox_Reserve4_percent.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Reserve4_percent.Name = "TextBox_Reserve4_percent"
        Me.TextBox_Reserve4_percent.Size = New System.Drawing.Size(54, 20)
        Me.TextBox_Reserve4_percent.TabIndex = 0
        Me.TextBox_Reserve4_percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Reserve1_lbs
        '
        Me.TextBox_Reserve1_lbs.Enabled = False
        Me.TextBox_Reserve1_lbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Reserve1_lbs.Location = New System.Drawing.Point(309, 465)
        Me.TextBox_Reserve1_lbs.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Reserve1_lbs.Name = "TextBox_Reserve1_lbs"
        Me.TextBox_Reserve1_lbs.Size = New System.Drawing.Size(74, 20)
        Me.TextBox_Reserve1_lbs.TabIndex = 0
        Me.TextBox_Reserve1_lbs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Main3_percent
        '
        Me.TextBox_Main3_percent.Enabled = False
        Me.TextBox_Main3_percent.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Main3_percent.Location = New System.Drawing.Point(247, 413)
        Me.TextBox_Main3_percent.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Main3_percent.Name = "TextBox_Main3_percent"
        Me.TextBox_Main3_percent.Size = New System.Drawing.Size(54, 20)
        Me.TextBox_Main3_percent.TabIndex = 0
        Me.TextBox_Main3_percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Main4_lbs
        '
        Me.TextBox_Main4_lbs.Enabled = False
        Me.TextBox_Main4_lbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Main4_lbs.Location = New System.Drawing.Point(309, 439)
        Me.TextBox_Main4_lbs.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Main4_lbs.Name = "TextBox_Main4_lbs"
        Me.TextBox_Main4_lbs.Size = New System.Drawing.Size(74, 20)
        Me.TextBox_Main4_lbs.TabIndex = 0
        Me.TextBox_Main4_lbs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Reserve1_percent
        '
        Me.TextBox_Reserve1_percent.Enabled = False
        Me.TextBox_Reserve1_percent.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Reserve1_percent.Location = New System.Drawing.Point(247, 465)
        Me.TextBox_Reserve1_percent.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Reserve1_percent.Name = "TextBox_Reserve1_percent"
        Me.TextBox_Reserve1_percent.Size = New System.Drawing.Size(54, 20)
        Me.TextBox_Reserve1_percent.TabIndex = 0
        Me.TextBox_Reserve1_percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Center_lbs
        '
        Me.TextBox_Center_lbs.Enabled = False
        Me.TextBox_Center_lbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Center_lbs.Location = New System.Drawing.Point(309, 387)
        Me.TextBox_Center_lbs.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Center_lbs.Name = "TextBox_Center_lbs"
        Me.TextBox_Center_lbs.Size = New System.Drawing.Size(74, 20)
        Me.TextBox_Center_lbs.TabIndex = 0
        Me.TextBox_Center_lbs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Main4_percent
        '
        Me.TextBox_Main4_percent.Enabled = False
        Me.TextBox_Main4_percent.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Main4_percent.Location = New System.Drawing.Point(247, 439)
        Me.TextBox_Main4_percent.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Main4_percent.Name = "TextBox_Main4_percent"
        Me.TextBox_Main4_percent.Size = New System.Drawing.Size(54, 20)
        Me.TextBox_Main4_percent.TabIndex = 0
        Me.TextBox_Main4_percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Center_percent
        '
        Me.TextBox_Center_percent.Enabled = False
        Me.TextBox_Center_percent.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Center_percent.Location = New System.Drawing.Point(247, 387)
        Me.TextBox_Center_percent.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Center_percent.Name = "TextBox_Center_percent"
        Me.TextBox_Center_percent.Size = New System.Drawing.Size(54, 20)
        Me.TextBox_Center_percent.TabIndex = 0
        Me.TextBox_Center_percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Main2_lbs
        '
        Me.TextBox_Main2_lbs.Enabled = False
        Me.TextBox_Main2_lbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Main2_lbs.Location = New System.Drawing.Point(309, 361)
        Me.TextBox_Main2_lbs.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Main2_lbs.Name = "TextBox_Main2_lbs"
        Me.TextBox_Main2_lbs.Size = New System.Drawing.Size(74, 20)
        Me.TextBox_Main2_lbs.TabIndex = 0
        Me.TextBox_Main2_lbs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button_расчитать_скорости
        '
        Me.Button_расчитать_скорости.Location = New System.Drawing.Point(314, 542)
        Me.Button_расчитать_скорости.Name = "Button_расчитать_скорости"
        Me.Button_расчитать_скорости.Size = New System.Drawing.Size(211, 43)
        Me.Button_расчитать_скорости.TabIndex = 10
        Me.Button_расчитать_скорости.Text = "Calculate speeds V1, Vr, V2, Vref"
        Me.Button_расчитать_скорости.UseVisualStyleBackColor = True
        '
        'TextBox_Main2_percent
        '
        Me.TextBox_Main2_percent.Enabled = False
        Me.TextBox_Main2_percent.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Main2_percent.Location = New System.Drawing.Point(247, 361)
        Me.TextBox_Main2_percent.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Main2_percent.Name = "TextBox_Main2_percent"
        Me.TextBox_Main2_percent.Size = New System.Drawing.Size(54, 20)
        Me.TextBox_Main2_percent.TabIndex = 0
        Me.TextBox_Main2_percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Main1_lbs
        '
        Me.TextBox_Main1_lbs.Enabled = False
        Me.TextBox_Main1_lbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Main1_lbs.Location = New System.Drawing.Point(309, 335)
        Me.TextBox_Main1_lbs.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Main1_lbs.Name = "TextBox_Main1_lbs"
        Me.TextBox_Main1_lbs.Size = New System.Drawing.Size(74, 20)
        Me.TextBox_Main1_lbs.TabIndex = 0
        Me.TextBox_Main1_lbs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(54, 542)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(131, 39)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "              TO Gross Weight" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "E" & _
    "stimated Landing Weight"
        '
        'TextBox_Main1_percent
        '
        Me.TextBox_Main1_percent.Enabled = False
        Me.TextBox_Main1_percent.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Main1_percent.Location = New System.Drawing.Point(247, 335)
        Me.TextBox_Main1_percent.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Main1_percent.Name = "TextBox_Main1_percent"
        Me.TextBox_Main1_percent.Size = New System.Drawing.Size(54, 20)
        Me.TextBox_Main1_percent.TabIndex = 0
        Me.TextBox_Main1_percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(306, 201)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 13)
        Me.Label7.TabIndex = 8
        '
        'PictureBox_топливо_израсходовать
        '
        Me.PictureBox_топливо_израсходовать.Location = New System.Drawing.Point(392, 112)
        Me.PictureBox_топливо_израсходовать.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PictureBox_топливо_израсходовать.Name = "PictureBox_топливо_израсходовать"
        Me.PictureBox_топливо_израсходовать.Size = New System.Drawing.Size(0, 35)
        Me.PictureBox_топливо_израсходовать.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_топливо_израсходовать.TabIndex = 7
        Me.PictureBox_топливо_израсходовать.TabStop = False
        '
        'PictureBox_топливо
        '
        Me.PictureBox_топливо.Image = My.Resources.Resources.Топливо
        Me.PictureBox_топливо.Location = New System.Drawing.Point(278, 112)
        Me.PictureBox_топливо.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PictureBox_топливо.Name = "PictureBox_топливо"
        Me.PictureBox_топливо.Size = New System.Drawing.Size(30, 35)
        Me.PictureBox_топливо.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_топливо.TabIndex = 7
        Me.PictureBox_топливо.TabStop = False
        '
        'PictureBox_Total_Load
        '
        Me.PictureBox_Total_Load.Image = My.Resources.Resources.Пассажиры
        Me.PictureBox_Total_Load.Location = New System.Drawing.Point(237, 112)
        Me.PictureBox_Total_Load.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PictureBox_Total_Load.Name = "PictureBox_Total_Load"
        Me.PictureBox_Total_Load.Size = New System.Drawing.Size(41, 35)
        Me.PictureBox_Total_Load.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_Total_Load.TabIndex = 7
        Me.PictureBox_Total_Load.TabStop = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.Button2.Image = My.Resources.Resources.ACE707
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(60, 26)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(108, 58)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "                 ACE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                 B707"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(194, 299)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 15)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "FUEL DISTRIBUTION"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(50, 247)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(382, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Total load weight, lbs (get from                   )................................................ "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(52, 271)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(373, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Fuel on Board, lbs  (get from                             i. e.) ................................."
        '
        'TextBox_Estimated_landing_Weight
        '
        Me.TextBox_Estimated_landing_Weight.Enabled = False
        Me.TextBox_Estimated_landing_Weight.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Estimated_landing_Weight.Location = New System.Drawing.Point(187, 565)
        Me.TextBox_Estimated_landing_Weight.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Estimated_landing_Weight.Name = "TextBox_Estimated_landing_Weight"
        Me.TextBox_Estimated_landing_Weight.Size = New System.Drawing.Size(75, 20)
        Me.TextBox_Estimated_landing_Weight.TabIndex = 1
        Me.TextBox_Estimated_landing_Weight.Text = "0"
        Me.TextBox_Estimated_landing_Weight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_взлетный_вес
        '
        Me.TextBox_взлетный_вес.Enabled = False
        Me.TextBox_взлетный_вес.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_взлетный_вес.Location = New System.Drawing.Point(187, 539)
        Me.TextBox_взлетный_вес.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_взлетный_вес.Name = "TextBox_взлетный_вес"
        Me.TextBox_взлетный_вес.Size = New System.Drawing.Size(75, 20)
        Me.TextBox_взлетный_вес.TabIndex = 1
        Me.TextBox_взлетный_вес.Text = "0"
        Me.TextBox_взлетный_вес.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Total_load
        '
        Me.TextBox_Total_load.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_Total_load.Location = New System.Drawing.Point(441, 242)
        Me.TextBox_Total_load.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Total_load.Name = "TextBox_Total_load"
        Me.TextBox_Total_load.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_Total_load.TabIndex = 1
        Me.TextBox_Total_load.Text = "0"
        Me.TextBox_Total_load.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_топливо
        '
        Me.TextBox_топливо.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.TextBox_топливо.Location = New System.Drawing.Point(440, 270)
        Me.TextBox_топливо.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_топливо.Name = "TextBox_топливо"
        Me.TextBox_топливо.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_топливо.TabIndex = 1
        Me.TextBox_топливо.Text = "0"
        Me.TextBox_топливо.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(560, 235)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.WebBrowser4)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(567, 612)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Tables from FCOM"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'WebBrowser4
        '
        Me.WebBrowser4.Location = New System.Drawing.Point(13, 6)
        Me.WebBrowser4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser4.Name = "WebBrowser4"
        Me.WebBrowser4.Size = New System.Drawing.Size(550, 603)
        Me.WebBrowser4.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Кнопка_Сброс_настроек)
        Me.TabPage3.Controls.Add(Me.Button_Сохранить)
        Me.TabPage3.Controls.Add(Me.Кнопка_Изменить_Путь_к_планам)
        Me.TabPage3.Controls.Add(Me.Кнопка_изменить_путь_к_симу)
        Me.TabPage3.Controls.Add(Me.Кнопка_Изменить_NAVDATA)
        Me.TabPage3.Controls.Add(Me.Кнопка_Изменить_LoadManager)
        Me.TabPage3.Controls.Add(Me.TextBox_путь_к_планам)
        Me.TabPage3.Controls.Add(Me.TextBox_Simroot)
        Me.TabPage3.Controls.Add(Me.TextBox_NAV_DATA)
        Me.TabPage3.Controls.Add(Me.TextBox_LM)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(567, 612)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Settings"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton_VC137)
        Me.GroupBox1.Controls.Add(Me.RadioButton_E3)
        Me.GroupBox1.Controls.Add(Me.RadioButton_B707_300C)
        Me.GroupBox1.Controls.Add(Me.RadioButton_B707_300)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 132)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(519, 55)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Aircraft"
        '
        'RadioButton_VC137
        '
        Me.RadioButton_VC137.AutoSize = True
        Me.RadioButton_VC137.Location = New System.Drawing.Point(373, 24)
        Me.RadioButton_VC137.Name = "RadioButton_VC137"
        Me.RadioButton_VC137.Size = New System.Drawing.Size(57, 17)
        Me.RadioButton_VC137.TabIndex = 0
        Me.RadioButton_VC137.Text = "VC137"
        Me.RadioButton_VC137.UseVisualStyleBackColor = True
        '
        'RadioButton_E3
        '
        Me.RadioButton_E3.AutoSize = True
        Me.RadioButton_E3.Location = New System.Drawing.Point(291, 24)
        Me.RadioButton_E3.Name = "RadioButton_E3"
        Me.RadioButton_E3.Size = New System.Drawing.Size(38, 17)
        Me.RadioButton_E3.TabIndex = 0
        Me.RadioButton_E3.Text = "E3"
        Me.RadioButton_E3.UseVisualStyleBackColor = True
        '
        'RadioButton_B707_300C
        '
        Me.RadioButton_B707_300C.AutoSize = True
        Me.RadioButton_B707_300C.Location = New System.Drawing.Point(169, 24)
        Me.RadioButton_B707_300C.Name = "RadioButton_B707_300C"
        Me.RadioButton_B707_300C.Size = New System.Drawing.Size(78, 17)
        Me.RadioButton_B707_300C.TabIndex = 0
        Me.RadioButton_B707_300C.Text = "B707-300C"
        Me.RadioButton_B707_300C.UseVisualStyleBackColor = True
        '
        'RadioButton_B707_300
        '
        Me.RadioButton_B707_300.AutoSize = True
        Me.RadioButton_B707_300.Checked = True
        Me.RadioButton_B707_300.Location = New System.Drawing.Point(54, 24)
        Me.RadioButton_B707_300.Name = "RadioButton_B707_300"
        Me.RadioButton_B707_300.Size = New System.Drawing.Size(71, 17)
        Me.RadioButton_B707_300.TabIndex = 0
        Me.RadioButton_B707_300.TabStop = True
        Me.RadioButton_B707_300.Text = "B707-300"
        Me.RadioButton_B707_300.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(34, 258)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Path to Flight Plans"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(35, 205)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Path to Navigation Base"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(36, 25)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Path to Flight Simulator"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(35, 77)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(159, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Path to LoadManager ACEB707"
        '
        'Кнопка_Сброс_настроек
        '
        Me.Кнопка_Сброс_настроек.Location = New System.Drawing.Point(283, 327)
        Me.Кнопка_Сброс_настроек.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Кнопка_Сброс_настроек.Name = "Кнопка_Сброс_настроек"
        Me.Кнопка_Сброс_настроек.Size = New System.Drawing.Size(140, 39)
        Me.Кнопка_Сброс_настроек.TabIndex = 1
        Me.Кнопка_Сброс_настроек.Text = "Reset to Default"
        Me.Кнопка_Сброс_настроек.UseVisualStyleBackColor = True
        '
        'Button_Сохранить
        '
        Me.Button_Сохранить.Enabled = False
        Me.Button_Сохранить.Location = New System.Drawing.Point(132, 327)
        Me.Button_Сохранить.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button_Сохранить.Name = "Button_Сохранить"
        Me.Button_Сохранить.Size = New System.Drawing.Size(140, 39)
        Me.Button_Сохранить.TabIndex = 1
        Me.Button_Сохранить.Text = "Save"
        Me.Button_Сохранить.UseVisualStyleBackColor = True
        '
        'Кнопка_Изменить_Путь_к_планам
        '
        Me.Кнопка_Изменить_Путь_к_планам.Location = New System.Drawing.Point(471, 275)
        Me.Кнопка_Изменить_Путь_к_планам.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Кнопка_Изменить_Путь_к_планам.Name = "Кнопка_Изменить_Путь_к_планам"
        Me.Кнопка_Изменить_Путь_к_планам.Size = New System.Drawing.Size(74, 23)
        Me.Кнопка_Изменить_Путь_к_планам.TabIndex = 1
        Me.Кнопка_Изменить_Путь_к_планам.Text = "Edit"
        Me.Кнопка_Изменить_Путь_к_планам.UseVisualStyleBackColor = True
        '
        'Кнопка_изменить_путь_к_симу
        '
        Me.Кнопка_изменить_путь_к_симу.Location = New System.Drawing.Point(473, 40)
        Me.Кнопка_изменить_путь_к_симу.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Кнопка_изменить_путь_к_симу.Name = "Кнопка_изменить_путь_к_симу"
        Me.Кнопка_изменить_путь_к_симу.Size = New System.Drawing.Size(74, 23)
        Me.Кнопка_изменить_путь_к_симу.TabIndex = 1
        Me.Кнопка_изменить_путь_к_симу.Text = "Edit"
        Me.Кнопка_изменить_путь_к_симу.UseVisualStyleBackColor = True
        '
        'Кнопка_Изменить_NAVDATA
        '
        Me.Кнопка_Изменить_NAVDATA.Location = New System.Drawing.Point(472, 224)
        Me.Кнопка_Изменить_NAVDATA.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Кнопка_Изменить_NAVDATA.Name = "Кнопка_Изменить_NAVDATA"
        Me.Кнопка_Изменить_NAVDATA.Size = New System.Drawing.Size(74, 23)
        Me.Кнопка_Изменить_NAVDATA.TabIndex = 1
        Me.Кнопка_Изменить_NAVDATA.Text = "Edit"
        Me.Кнопка_Изменить_NAVDATA.UseVisualStyleBackColor = True
        '
        'Кнопка_Изменить_LoadManager
        '
        Me.Кнопка_Изменить_LoadManager.Location = New System.Drawing.Point(472, 92)
        Me.Кнопка_Изменить_LoadManager.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Кнопка_Изменить_LoadManager.Name = "Кнопка_Изменить_LoadManager"
        Me.Кнопка_Изменить_LoadManager.Size = New System.Drawing.Size(74, 23)
        Me.Кнопка_Изменить_LoadManager.TabIndex = 1
        Me.Кнопка_Изменить_LoadManager.Text = "Edit"
        Me.Кнопка_Изменить_LoadManager.UseVisualStyleBackColor = True
        '
        'TextBox_путь_к_планам
        '
        Me.TextBox_путь_к_планам.Location = New System.Drawing.Point(24, 277)
        Me.TextBox_путь_к_планам.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_путь_к_планам.Name = "TextBox_путь_к_планам"
        Me.TextBox_путь_к_планам.Size = New System.Drawing.Size(432, 20)
        Me.TextBox_путь_к_планам.TabIndex = 0
        '
        'TextBox_Simroot
        '
        Me.TextBox_Simroot.Location = New System.Drawing.Point(26, 43)
        Me.TextBox_Simroot.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_Simroot.Name = "TextBox_Simroot"
        Me.TextBox_Simroot.Size = New System.Drawing.Size(432, 20)
        Me.TextBox_Simroot.TabIndex = 0
        '
        'TextBox_NAV_DATA
        '
        Me.TextBox_NAV_DATA.Location = New System.Drawing.Point(25, 226)
        Me.TextBox_NAV_DATA.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_NAV_DATA.Name = "TextBox_NAV_DATA"
        Me.TextBox_NAV_DATA.Size = New System.Drawing.Size(432, 20)
        Me.TextBox_NAV_DATA.TabIndex = 0
        '
        'TextBox_LM
        '
        Me.TextBox_LM.Location = New System.Drawing.Point(25, 95)
        Me.TextBox_LM.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox_LM.Name = "TextBox_LM"
        Me.TextBox_LM.Size = New System.Drawing.Size(432, 20)
        Me.TextBox_LM.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.Controls.Add(Me.WebBrowser3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(567, 612)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Help"
        '
        'WebBrowser3
        '
        Me.WebBrowser3.Location = New System.Drawing.Point(2, 19)
        Me.WebBrowser3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.WebBrowser3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser3.Name = "WebBrowser3"
        Me.WebBrowser3.Size = New System.Drawing.Size(564, 578)
        Me.WebBrowser3.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.FileName = "OpenFileDialog3"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.BG
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(642, 731)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "B707 Flight Tablet v1.0"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox_топливо_израсходовать, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_топливо, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Total_Load, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
 
End Class
