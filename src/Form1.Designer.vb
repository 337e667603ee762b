<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.btnDisconnect = New System.Windows.Forms.Button()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.lblFan1 = New System.Windows.Forms.Label()
        Me.lblFan2 = New System.Windows.Forms.Label()
        Me.lblfan3 = New System.Windows.Forms.Label()
        Me.lblFan4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxfan4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxfan3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxfan2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxfan1 = New System.Windows.Forms.CheckBox()
        Me.btnHundred = New System.Windows.Forms.Button()
        Me.btnNinety = New System.Windows.Forms.Button()
        Me.btnEighty = New System.Windows.Forms.Button()
        Me.btnSeventy = New System.Windows.Forms.Button()
        Me.btnSixty = New System.Windows.Forms.Button()
        Me.btnFifty = New System.Windows.Forms.Button()
        Me.btnThirty = New System.Windows.Forms.Button()
        Me.btnFourty = New System.Windows.Forms.Button()
        Me.btnTwenty = New System.Windows.Forms.Button()
        Me.btnTen = New System.Windows.Forms.Button()
        Me.btnOff = New System.Windows.Forms.Button()
        Me.cbbCOMPorts = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateCOMPortsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineSupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(110, 31)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Available COM Ports"
        '
        'btnConnect
        '
        Me.btnConnect.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnConnect.AutoSize = True
        Me.btnConnect.Enabled = False
        Me.btnConnect.Location = New System.Drawing.Point(238, 31)
        Me.btnConnect.Margin = New System.Windows.Forms.Padding(2)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(71, 23)
        Me.btnConnect.TabIndex = 1
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'btnDisconnect
        '
        Me.btnDisconnect.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnDisconnect.AutoSize = True
        Me.btnDisconnect.Location = New System.Drawing.Point(238, 58)
        Me.btnDisconnect.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDisconnect.Name = "btnDisconnect"
        Me.btnDisconnect.Size = New System.Drawing.Size(71, 23)
        Me.btnDisconnect.TabIndex = 2
        Me.btnDisconnect.Text = "Disconnect"
        Me.btnDisconnect.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.AutoSize = True
        Me.NumericUpDown1.Enabled = False
        Me.NumericUpDown1.Location = New System.Drawing.Point(43, 54)
        Me.NumericUpDown1.Margin = New System.Windows.Forms.Padding(2)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(45, 20)
        Me.NumericUpDown1.TabIndex = 0
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.AutoSize = True
        Me.NumericUpDown2.Enabled = False
        Me.NumericUpDown2.Location = New System.Drawing.Point(43, 77)
        Me.NumericUpDown2.Margin = New System.Windows.Forms.Padding(2)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(45, 20)
        Me.NumericUpDown2.TabIndex = 1
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.AutoSize = True
        Me.NumericUpDown3.Enabled = False
        Me.NumericUpDown3.Location = New System.Drawing.Point(43, 100)
        Me.NumericUpDown3.Margin = New System.Windows.Forms.Padding(2)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(45, 20)
        Me.NumericUpDown3.TabIndex = 2
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.AutoSize = True
        Me.NumericUpDown4.Enabled = False
        Me.NumericUpDown4.Location = New System.Drawing.Point(43, 123)
        Me.NumericUpDown4.Margin = New System.Windows.Forms.Padding(2)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(45, 20)
        Me.NumericUpDown4.TabIndex = 3
        '
        'lblFan1
        '
        Me.lblFan1.AutoSize = True
        Me.lblFan1.Location = New System.Drawing.Point(5, 56)
        Me.lblFan1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFan1.Name = "lblFan1"
        Me.lblFan1.Size = New System.Drawing.Size(34, 13)
        Me.lblFan1.TabIndex = 4
        Me.lblFan1.Text = "Fan 1"
        '
        'lblFan2
        '
        Me.lblFan2.AutoSize = True
        Me.lblFan2.Location = New System.Drawing.Point(5, 79)
        Me.lblFan2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFan2.Name = "lblFan2"
        Me.lblFan2.Size = New System.Drawing.Size(34, 13)
        Me.lblFan2.TabIndex = 5
        Me.lblFan2.Text = "Fan 2"
        '
        'lblfan3
        '
        Me.lblfan3.AutoSize = True
        Me.lblfan3.Location = New System.Drawing.Point(5, 102)
        Me.lblfan3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblfan3.Name = "lblfan3"
        Me.lblfan3.Size = New System.Drawing.Size(34, 13)
        Me.lblfan3.TabIndex = 6
        Me.lblfan3.Text = "Fan 3"
        '
        'lblFan4
        '
        Me.lblFan4.AutoSize = True
        Me.lblFan4.Location = New System.Drawing.Point(5, 124)
        Me.lblFan4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFan4.Name = "lblFan4"
        Me.lblFan4.Size = New System.Drawing.Size(34, 13)
        Me.lblFan4.TabIndex = 7
        Me.lblFan4.Text = "Fan 4"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(86, 56)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "%"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(86, 79)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "%"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(86, 102)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "%"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(86, 124)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "%"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 88)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(298, 47)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.lblFan1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.lblFan2)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox2.Controls.Add(Me.lblFan4)
        Me.GroupBox2.Controls.Add(Me.lblfan3)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 140)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(106, 177)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Single Control"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CheckBoxfan4)
        Me.GroupBox1.Controls.Add(Me.CheckBoxfan3)
        Me.GroupBox1.Controls.Add(Me.CheckBoxfan2)
        Me.GroupBox1.Controls.Add(Me.CheckBoxfan1)
        Me.GroupBox1.Controls.Add(Me.btnHundred)
        Me.GroupBox1.Controls.Add(Me.btnNinety)
        Me.GroupBox1.Controls.Add(Me.btnEighty)
        Me.GroupBox1.Controls.Add(Me.btnSeventy)
        Me.GroupBox1.Controls.Add(Me.btnSixty)
        Me.GroupBox1.Controls.Add(Me.btnFifty)
        Me.GroupBox1.Controls.Add(Me.btnThirty)
        Me.GroupBox1.Controls.Add(Me.btnFourty)
        Me.GroupBox1.Controls.Add(Me.btnTwenty)
        Me.GroupBox1.Controls.Add(Me.btnTen)
        Me.GroupBox1.Controls.Add(Me.btnOff)
        Me.GroupBox1.Location = New System.Drawing.Point(121, 140)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(193, 177)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Group Presets"
        '
        'CheckBoxfan4
        '
        Me.CheckBoxfan4.AutoSize = True
        Me.CheckBoxfan4.Checked = True
        Me.CheckBoxfan4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxfan4.Enabled = False
        Me.CheckBoxfan4.Location = New System.Drawing.Point(14, 123)
        Me.CheckBoxfan4.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBoxfan4.Name = "CheckBoxfan4"
        Me.CheckBoxfan4.Size = New System.Drawing.Size(53, 17)
        Me.CheckBoxfan4.TabIndex = 3
        Me.CheckBoxfan4.Text = "Fan 4"
        Me.CheckBoxfan4.UseVisualStyleBackColor = True
        '
        'CheckBoxfan3
        '
        Me.CheckBoxfan3.AutoSize = True
        Me.CheckBoxfan3.Checked = True
        Me.CheckBoxfan3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxfan3.Enabled = False
        Me.CheckBoxfan3.Location = New System.Drawing.Point(14, 102)
        Me.CheckBoxfan3.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBoxfan3.Name = "CheckBoxfan3"
        Me.CheckBoxfan3.Size = New System.Drawing.Size(53, 17)
        Me.CheckBoxfan3.TabIndex = 2
        Me.CheckBoxfan3.Text = "Fan 3"
        Me.CheckBoxfan3.UseVisualStyleBackColor = True
        '
        'CheckBoxfan2
        '
        Me.CheckBoxfan2.AutoSize = True
        Me.CheckBoxfan2.Checked = True
        Me.CheckBoxfan2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxfan2.Enabled = False
        Me.CheckBoxfan2.Location = New System.Drawing.Point(14, 77)
        Me.CheckBoxfan2.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBoxfan2.Name = "CheckBoxfan2"
        Me.CheckBoxfan2.Size = New System.Drawing.Size(53, 17)
        Me.CheckBoxfan2.TabIndex = 1
        Me.CheckBoxfan2.Text = "Fan 2"
        Me.CheckBoxfan2.UseVisualStyleBackColor = True
        '
        'CheckBoxfan1
        '
        Me.CheckBoxfan1.AutoSize = True
        Me.CheckBoxfan1.Checked = True
        Me.CheckBoxfan1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxfan1.Enabled = False
        Me.CheckBoxfan1.Location = New System.Drawing.Point(14, 55)
        Me.CheckBoxfan1.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBoxfan1.Name = "CheckBoxfan1"
        Me.CheckBoxfan1.Size = New System.Drawing.Size(53, 17)
        Me.CheckBoxfan1.TabIndex = 0
        Me.CheckBoxfan1.Text = "Fan 1"
        Me.CheckBoxfan1.UseVisualStyleBackColor = True
        '
        'btnHundred
        '
        Me.btnHundred.AutoSize = True
        Me.btnHundred.Enabled = False
        Me.btnHundred.Location = New System.Drawing.Point(124, 144)
        Me.btnHundred.Margin = New System.Windows.Forms.Padding(2)
        Me.btnHundred.Name = "btnHundred"
        Me.btnHundred.Size = New System.Drawing.Size(46, 23)
        Me.btnHundred.TabIndex = 14
        Me.btnHundred.Text = "100 %"
        Me.btnHundred.UseVisualStyleBackColor = True
        '
        'btnNinety
        '
        Me.btnNinety.AutoSize = True
        Me.btnNinety.Enabled = False
        Me.btnNinety.Location = New System.Drawing.Point(124, 117)
        Me.btnNinety.Margin = New System.Windows.Forms.Padding(2)
        Me.btnNinety.Name = "btnNinety"
        Me.btnNinety.Size = New System.Drawing.Size(45, 23)
        Me.btnNinety.TabIndex = 13
        Me.btnNinety.Text = "90 %"
        Me.btnNinety.UseVisualStyleBackColor = True
        '
        'btnEighty
        '
        Me.btnEighty.AutoSize = True
        Me.btnEighty.Enabled = False
        Me.btnEighty.Location = New System.Drawing.Point(124, 90)
        Me.btnEighty.Margin = New System.Windows.Forms.Padding(2)
        Me.btnEighty.Name = "btnEighty"
        Me.btnEighty.Size = New System.Drawing.Size(45, 23)
        Me.btnEighty.TabIndex = 12
        Me.btnEighty.Text = "80 %"
        Me.btnEighty.UseVisualStyleBackColor = True
        '
        'btnSeventy
        '
        Me.btnSeventy.AutoSize = True
        Me.btnSeventy.Enabled = False
        Me.btnSeventy.Location = New System.Drawing.Point(124, 63)
        Me.btnSeventy.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSeventy.Name = "btnSeventy"
        Me.btnSeventy.Size = New System.Drawing.Size(45, 23)
        Me.btnSeventy.TabIndex = 11
        Me.btnSeventy.Text = "70 %"
        Me.btnSeventy.UseVisualStyleBackColor = True
        '
        'btnSixty
        '
        Me.btnSixty.AutoSize = True
        Me.btnSixty.Enabled = False
        Me.btnSixty.Location = New System.Drawing.Point(124, 37)
        Me.btnSixty.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSixty.Name = "btnSixty"
        Me.btnSixty.Size = New System.Drawing.Size(45, 23)
        Me.btnSixty.TabIndex = 10
        Me.btnSixty.Text = "60 %"
        Me.btnSixty.UseVisualStyleBackColor = True
        '
        'btnFifty
        '
        Me.btnFifty.AutoSize = True
        Me.btnFifty.Enabled = False
        Me.btnFifty.Location = New System.Drawing.Point(74, 144)
        Me.btnFifty.Margin = New System.Windows.Forms.Padding(2)
        Me.btnFifty.Name = "btnFifty"
        Me.btnFifty.Size = New System.Drawing.Size(45, 23)
        Me.btnFifty.TabIndex = 9
        Me.btnFifty.Text = "50 %"
        Me.btnFifty.UseVisualStyleBackColor = True
        '
        'btnThirty
        '
        Me.btnThirty.AutoSize = True
        Me.btnThirty.Enabled = False
        Me.btnThirty.Location = New System.Drawing.Point(74, 90)
        Me.btnThirty.Margin = New System.Windows.Forms.Padding(2)
        Me.btnThirty.Name = "btnThirty"
        Me.btnThirty.Size = New System.Drawing.Size(45, 23)
        Me.btnThirty.TabIndex = 7
        Me.btnThirty.Text = "30 %"
        Me.btnThirty.UseVisualStyleBackColor = True
        '
        'btnFourty
        '
        Me.btnFourty.AutoSize = True
        Me.btnFourty.Enabled = False
        Me.btnFourty.Location = New System.Drawing.Point(74, 117)
        Me.btnFourty.Margin = New System.Windows.Forms.Padding(2)
        Me.btnFourty.Name = "btnFourty"
        Me.btnFourty.Size = New System.Drawing.Size(45, 23)
        Me.btnFourty.TabIndex = 8
        Me.btnFourty.Text = "40 %"
        Me.btnFourty.UseVisualStyleBackColor = True
        '
        'btnTwenty
        '
        Me.btnTwenty.AutoSize = True
        Me.btnTwenty.Enabled = False
        Me.btnTwenty.Location = New System.Drawing.Point(74, 63)
        Me.btnTwenty.Margin = New System.Windows.Forms.Padding(2)
        Me.btnTwenty.Name = "btnTwenty"
        Me.btnTwenty.Size = New System.Drawing.Size(45, 23)
        Me.btnTwenty.TabIndex = 6
        Me.btnTwenty.Text = "20 %"
        Me.btnTwenty.UseVisualStyleBackColor = True
        '
        'btnTen
        '
        Me.btnTen.AutoSize = True
        Me.btnTen.Enabled = False
        Me.btnTen.Location = New System.Drawing.Point(74, 37)
        Me.btnTen.Margin = New System.Windows.Forms.Padding(2)
        Me.btnTen.Name = "btnTen"
        Me.btnTen.Size = New System.Drawing.Size(45, 23)
        Me.btnTen.TabIndex = 5
        Me.btnTen.Text = "10 %"
        Me.btnTen.UseVisualStyleBackColor = True
        '
        'btnOff
        '
        Me.btnOff.AutoSize = True
        Me.btnOff.Enabled = False
        Me.btnOff.Location = New System.Drawing.Point(99, 10)
        Me.btnOff.Margin = New System.Windows.Forms.Padding(2)
        Me.btnOff.Name = "btnOff"
        Me.btnOff.Size = New System.Drawing.Size(45, 23)
        Me.btnOff.TabIndex = 4
        Me.btnOff.Text = "Off"
        Me.btnOff.UseVisualStyleBackColor = True
        '
        'cbbCOMPorts
        '
        Me.cbbCOMPorts.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cbbCOMPorts.FormattingEnabled = True
        Me.cbbCOMPorts.Location = New System.Drawing.Point(109, 58)
        Me.cbbCOMPorts.Margin = New System.Windows.Forms.Padding(2)
        Me.cbbCOMPorts.MaxDropDownItems = 16
        Me.cbbCOMPorts.Name = "cbbCOMPorts"
        Me.cbbCOMPorts.Size = New System.Drawing.Size(105, 21)
        Me.cbbCOMPorts.Sorted = True
        Me.cbbCOMPorts.TabIndex = 0
        Me.cbbCOMPorts.Text = "Please Select"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 24)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(74, 54)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(322, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateCOMPortsMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'UpdateCOMPortsMenuItem
        '
        Me.UpdateCOMPortsMenuItem.Name = "UpdateCOMPortsMenuItem"
        Me.UpdateCOMPortsMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.UpdateCOMPortsMenuItem.Text = "Update COM Ports"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(171, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlineSupportToolStripMenuItem, Me.ProductManualToolStripMenuItem, Me.ToolStripSeparator2, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'OnlineSupportToolStripMenuItem
        '
        Me.OnlineSupportToolStripMenuItem.Name = "OnlineSupportToolStripMenuItem"
        Me.OnlineSupportToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.OnlineSupportToolStripMenuItem.Text = "Online Support"
        '
        'ProductManualToolStripMenuItem
        '
        Me.ProductManualToolStripMenuItem.Name = "ProductManualToolStripMenuItem"
        Me.ProductManualToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ProductManualToolStripMenuItem.Text = "Product Manual"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblMessage})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 329)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 10, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(322, 22)
        Me.StatusStrip1.TabIndex = 17
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblMessage
        '
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(180, 17)
        Me.lblMessage.Text = "Choose COM Port and Click Connect"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(156, 6)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(322, 351)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.cbbCOMPorts)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnDisconnect)
        Me.Controls.Add(Me.btnConnect)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MinimumSize = New System.Drawing.Size(330, 378)
        Me.Name = "Form1"
        Me.Text = "CONTOSO® WT-2000 PC Interface"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents btnDisconnect As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFan1 As System.Windows.Forms.Label
    Friend WithEvents lblFan2 As System.Windows.Forms.Label
    Friend WithEvents lblfan3 As System.Windows.Forms.Label
    Friend WithEvents lblFan4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbbCOMPorts As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxfan4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxfan3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxfan2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxfan1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnHundred As System.Windows.Forms.Button
    Friend WithEvents btnNinety As System.Windows.Forms.Button
    Friend WithEvents btnEighty As System.Windows.Forms.Button
    Friend WithEvents btnSeventy As System.Windows.Forms.Button
    Friend WithEvents btnSixty As System.Windows.Forms.Button
    Friend WithEvents btnFifty As System.Windows.Forms.Button
    Friend WithEvents btnThirty As System.Windows.Forms.Button
    Friend WithEvents btnFourty As System.Windows.Forms.Button
    Friend WithEvents btnTwenty As System.Windows.Forms.Button
    Friend WithEvents btnTen As System.Windows.Forms.Button
    Friend WithEvents btnOff As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineSupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ProductManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents UpdateCOMPortsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
