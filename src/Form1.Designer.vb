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

    'Note: the following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TrackBar3 = New System.Windows.Forms.TrackBar()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TrackBar6 = New System.Windows.Forms.TrackBar()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.TrackBar7 = New System.Windows.Forms.TrackBar()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TrackBar4 = New System.Windows.Forms.TrackBar()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.TrackBar8 = New System.Windows.Forms.TrackBar()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.TrackBar9 = New System.Windows.Forms.TrackBar()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.TrackBar10 = New System.Windows.Forms.TrackBar()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.TrackBar11 = New System.Windows.Forms.TrackBar()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.TrackBar12 = New System.Windows.Forms.TrackBar()
        Me.CheckBox58 = New System.Windows.Forms.CheckBox()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.GroupBox34 = New System.Windows.Forms.GroupBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.TrackBar13 = New System.Windows.Forms.TrackBar()
        Me.GroupBox49 = New System.Windows.Forms.GroupBox()
        Me.CheckBox51 = New System.Windows.Forms.CheckBox()
        Me.CheckBox53 = New System.Windows.Forms.CheckBox()
        Me.CheckBox55 = New System.Windows.Forms.CheckBox()
        Me.CheckBox57 = New System.Windows.Forms.CheckBox()
        Me.CheckBox56 = New System.Windows.Forms.CheckBox()
        Me.CheckBox54 = New System.Windows.Forms.CheckBox()
        Me.CheckBox52 = New System.Windows.Forms.CheckBox()
        Me.CheckBox50 = New System.Windows.Forms.CheckBox()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.TrackBar14 = New System.Windows.Forms.TrackBar()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox39 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox42 = New System.Windows.Forms.GroupBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DomainUpDown1 = New System.Windows.Forms.DomainUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DomainUpDown2 = New System.Windows.Forms.DomainUpDown()
        Me.GroupBox41 = New System.Windows.Forms.GroupBox()
        Me.TrackBar15 = New System.Windows.Forms.TrackBar()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.GroupBox52 = New System.Windows.Forms.GroupBox()
        Me.CheckBox46 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CheckBox49 = New System.Windows.Forms.CheckBox()
        Me.CheckBox48 = New System.Windows.Forms.CheckBox()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.GroupBox53 = New System.Windows.Forms.GroupBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.GroupBox54 = New System.Windows.Forms.GroupBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.GroupBox55 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.GroupBox54.SuspendLayout()
        Me.GroupBox55.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(1000, 654)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.RadioButton1)
        Me.TabPage1.Controls.Add(Me.RadioButton2)
        Me.TabPage1.Controls.Add(Me.RadioButton3)
        Me.TabPage1.Controls.Add(Me.RadioButton4)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.NumericUpDown1)
        Me.TabPage1.Controls.Add(Me.NumericUpDown2)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.NumericUpDown11)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.NumericUpDown3)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.NumericUpDown4)
        Me.TabPage1.Controls.Add(Me.GroupBox12)
        Me.TabPage1.Controls.Add(Me.GroupBox16)
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.CheckBox5)
        Me.TabPage1.Controls.Add(Me.CheckBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.CheckBox20)
        Me.TabPage1.Controls.Add(Me.CheckBox21)
        Me.TabPage1.Controls.Add(Me.CheckBox22)
        Me.TabPage1.Controls.Add(Me.CheckBox23)
        Me.TabPage1.Controls.Add(Me.CheckBox24)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Controls.Add(Me.GroupBox18)
        Me.TabPage1.Controls.Add(Me.GroupBox19)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox15)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Button9)
        Me.TabPage1.Controls.Add(Me.Button11)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Button29)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(992, 628)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Запуск"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(45, 17)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.Text = "tdm"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Checked = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(54, 3)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(38, 17)
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.Text = "dm"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(98, 3)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(45, 17)
        Me.RadioButton3.TabIndex = 4
        Me.RadioButton3.Text = "cta"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(149, 3)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(38, 17)
        Me.RadioButton4.TabIndex = 5
        Me.RadioButton4.Text = "ah"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Карта"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(68, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox1.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Имя"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(54, 53)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(180, 20)
        Me.TextBox2.TabIndex = 9
        Me.TextBox2.Text = "Belravia+1000000"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Пароль"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(75, 79)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(164, 20)
        Me.TextBox3.TabIndex = 11
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(3, 105)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(52, 17)
        Me.CheckBox1.TabIndex = 12
        Me.CheckBox1.Text = "Звук"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(61, 105)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(80, 17)
        Me.CheckBox2.TabIndex = 13
        Me.CheckBox2.Text = "BattlEye"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(147, 105)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(80, 17)
        Me.CheckBox3.TabIndex = 14
        Me.CheckBox3.Text = "Интернет"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TrackBar1)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 128)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(232, 72)
        Me.GroupBox5.TabIndex = 15
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Количество игроков 18"
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar1.Maximum = 32
        Me.TrackBar1.Minimum = 2
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar1.TabIndex = 16
        Me.TrackBar1.Value = 18
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TrackBar3)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 206)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(232, 72)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Время суток. Изменение*0"
        '
        'TrackBar3
        '
        Me.TrackBar3.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar3.Maximum = 100
        Me.TrackBar3.Minimum = 0
        Me.TrackBar3.Name = "TrackBar3"
        Me.TrackBar3.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar3.TabIndex = 18
        Me.TrackBar3.Value = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 284)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Начало"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(75, 284)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(45, 20)
        Me.NumericUpDown1.TabIndex = 20
        Me.NumericUpDown1.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(126, 284)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(45, 20)
        Me.NumericUpDown2.TabIndex = 21
        Me.NumericUpDown2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 310)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(115, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Разминка, мин"
        '
        'NumericUpDown11
        '
        Me.NumericUpDown11.Location = New System.Drawing.Point(124, 310)
        Me.NumericUpDown11.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown11.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown11.TabIndex = 23
        Me.NumericUpDown11.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 336)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Фраги"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(68, 336)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown3.TabIndex = 25
        Me.NumericUpDown3.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(124, 336)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Время"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(189, 336)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown4.TabIndex = 27
        Me.NumericUpDown4.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.TrackBar6)
        Me.GroupBox12.Location = New System.Drawing.Point(3, 362)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(232, 72)
        Me.GroupBox12.TabIndex = 28
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Не возрождать"
        '
        'TrackBar6
        '
        Me.TrackBar6.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar6.Maximum = 3600
        Me.TrackBar6.Minimum = 0
        Me.TrackBar6.Name = "TrackBar6"
        Me.TrackBar6.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar6.TabIndex = 29
        Me.TrackBar6.Value = 0
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.TrackBar7)
        Me.GroupBox16.Location = New System.Drawing.Point(3, 440)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(232, 72)
        Me.GroupBox16.TabIndex = 30
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Повреждение своих 100%"
        '
        'TrackBar7
        '
        Me.TrackBar7.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar7.Maximum = 20
        Me.TrackBar7.Minimum = 0
        Me.TrackBar7.Name = "TrackBar7"
        Me.TrackBar7.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar7.TabIndex = 31
        Me.TrackBar7.Value = 10
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.NumericUpDown12)
        Me.GroupBox10.Location = New System.Drawing.Point(3, 518)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(232, 47)
        Me.GroupBox10.TabIndex = 32
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Время неуязвимости"
        '
        'NumericUpDown12
        '
        Me.NumericUpDown12.Location = New System.Drawing.Point(6, 19)
        Me.NumericUpDown12.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.NumericUpDown12.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown12.Name = "NumericUpDown12"
        Me.NumericUpDown12.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown12.TabIndex = 33
        Me.NumericUpDown12.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(3, 571)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(178, 17)
        Me.CheckBox4.TabIndex = 34
        Me.CheckBox4.Text = "Индикатор неуязвимости"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(3, 594)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox5.TabIndex = 35
        Me.CheckBox5.Text = "Бонус за рюкзак"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(254, 3)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(80, 17)
        Me.CheckBox6.TabIndex = 36
        Me.CheckBox6.Text = "Аномалии"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TrackBar4)
        Me.GroupBox7.Enabled = False
        Me.GroupBox7.Location = New System.Drawing.Point(254, 26)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(232, 72)
        Me.GroupBox7.TabIndex = 37
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Аномалии постоянные"
        '
        'TrackBar4
        '
        Me.TrackBar4.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar4.Maximum = 180
        Me.TrackBar4.Minimum = 0
        Me.TrackBar4.Name = "TrackBar4"
        Me.TrackBar4.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar4.TabIndex = 38
        Me.TrackBar4.Value = 0
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CheckBox7)
        Me.GroupBox8.Controls.Add(Me.CheckBox8)
        Me.GroupBox8.Controls.Add(Me.CheckBox9)
        Me.GroupBox8.Controls.Add(Me.CheckBox10)
        Me.GroupBox8.Controls.Add(Me.CheckBox11)
        Me.GroupBox8.Location = New System.Drawing.Point(254, 104)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(232, 67)
        Me.GroupBox8.TabIndex = 39
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Наблюдатель"
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox7.TabIndex = 40
        Me.CheckBox7.Text = "1 лицо"
        Me.CheckBox7.UseVisualStyleBackColor = True
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(78, 19)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox8.TabIndex = 41
        Me.CheckBox8.Text = "Полет"
        Me.CheckBox8.UseVisualStyleBackColor = True
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(143, 19)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox9.TabIndex = 42
        Me.CheckBox9.Text = "3 лицо"
        Me.CheckBox9.UseVisualStyleBackColor = True
        Me.CheckBox9.Checked = True
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(80, 17)
        Me.CheckBox10.TabIndex = 43
        Me.CheckBox10.Text = "Привязан"
        Me.CheckBox10.UseVisualStyleBackColor = True
        Me.CheckBox10.Checked = True
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(92, 42)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox11.TabIndex = 44
        Me.CheckBox11.Text = "Команда"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.CheckBox13)
        Me.GroupBox9.Controls.Add(Me.CheckBox14)
        Me.GroupBox9.Controls.Add(Me.CheckBox15)
        Me.GroupBox9.Controls.Add(Me.CheckBox16)
        Me.GroupBox9.Controls.Add(Me.CheckBox17)
        Me.GroupBox9.Controls.Add(Me.CheckBox18)
        Me.GroupBox9.Controls.Add(Me.CheckBox19)
        Me.GroupBox9.Location = New System.Drawing.Point(254, 177)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(232, 90)
        Me.GroupBox9.TabIndex = 45
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Голосование"
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(45, 17)
        Me.CheckBox13.TabIndex = 46
        Me.CheckBox13.Text = "Бан"
        Me.CheckBox13.UseVisualStyleBackColor = True
        Me.CheckBox13.Checked = True
        Me.CheckBox13.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(57, 19)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(45, 17)
        Me.CheckBox14.TabIndex = 47
        Me.CheckBox14.Text = "Кик"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(108, 19)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox15.TabIndex = 48
        Me.CheckBox15.Text = "Рестарт"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox16.TabIndex = 49
        Me.CheckBox16.Text = "Быстрый рестарт"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(141, 42)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox17.TabIndex = 50
        Me.CheckBox17.Text = "Карта"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(6, 65)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(80, 17)
        Me.CheckBox18.TabIndex = 51
        Me.CheckBox18.Text = "Тип игры"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(92, 65)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox19.TabIndex = 52
        Me.CheckBox19.Text = "Погода"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(254, 273)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox20.TabIndex = 53
        Me.CheckBox20.Text = "Автобаланс"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(254, 296)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(108, 17)
        Me.CheckBox21.TabIndex = 54
        Me.CheckBox21.Text = "Смена команд"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(254, 319)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox22.TabIndex = 55
        Me.CheckBox22.Text = "Флажки союзников"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Location = New System.Drawing.Point(254, 342)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(122, 17)
        Me.CheckBox23.TabIndex = 56
        Me.CheckBox23.Text = "Ники союзников"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Enabled = False
        Me.CheckBox24.Location = New System.Drawing.Point(254, 365)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(150, 17)
        Me.CheckBox24.TabIndex = 57
        Me.CheckBox24.Text = "Возврат активацией"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.TrackBar8)
        Me.GroupBox17.Enabled = False
        Me.GroupBox17.Location = New System.Drawing.Point(254, 388)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(232, 72)
        Me.GroupBox17.TabIndex = 58
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Зад. появ. артефакта 0c."
        '
        'TrackBar8
        '
        Me.TrackBar8.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar8.Maximum = 600
        Me.TrackBar8.Minimum = 0
        Me.TrackBar8.Name = "TrackBar8"
        Me.TrackBar8.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar8.TabIndex = 59
        Me.TrackBar8.Value = 0
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.TrackBar9)
        Me.GroupBox18.Enabled = False
        Me.GroupBox18.Location = New System.Drawing.Point(254, 466)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(232, 72)
        Me.GroupBox18.TabIndex = 60
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Количество артеф. 10"
        '
        'TrackBar9
        '
        Me.TrackBar9.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar9.Maximum = 100
        Me.TrackBar9.Minimum = 1
        Me.TrackBar9.Name = "TrackBar9"
        Me.TrackBar9.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar9.TabIndex = 61
        Me.TrackBar9.Value = 10
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.TrackBar10)
        Me.GroupBox19.Enabled = False
        Me.GroupBox19.Location = New System.Drawing.Point(254, 544)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(232, 72)
        Me.GroupBox19.TabIndex = 62
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = ""
        '
        'TrackBar10
        '
        Me.TrackBar10.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar10.Maximum = 300
        Me.TrackBar10.Minimum = 0
        Me.TrackBar10.Name = "TrackBar10"
        Me.TrackBar10.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar10.TabIndex = 63
        Me.TrackBar10.Value = 0
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(492, 3)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(232, 140)
        Me.TextBox1.TabIndex = 64
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Button27)
        Me.GroupBox15.Location = New System.Drawing.Point(492, 149)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(232, 50)
        Me.GroupBox15.TabIndex = 65
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Сеть"
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(6, 19)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(200, 23)
        Me.Button27.TabIndex = 66
        Me.Button27.Text = "Настройки сети"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(492, 205)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 23)
        Me.Button1.TabIndex = 67
        Me.Button1.Text = "Сервер"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(574, 205)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(76, 23)
        Me.Button9.TabIndex = 68
        Me.Button9.Text = "Контроллер"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(656, 205)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(74, 23)
        Me.Button11.TabIndex = 69
        Me.Button11.Text = "Стоп"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(492, 234)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(76, 23)
        Me.Button2.TabIndex = 70
        Me.Button2.Text = "Игра"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(574, 234)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(76, 23)
        Me.Button3.TabIndex = 71
        Me.Button3.Text = "Античит"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(656, 234)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(74, 23)
        Me.Button29.TabIndex = 72
        Me.Button29.Text = "Карты"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox26)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.NumericUpDown5)
        Me.TabPage2.Controls.Add(Me.CheckBox25)
        Me.TabPage2.Controls.Add(Me.CheckBox26)
        Me.TabPage2.Controls.Add(Me.CheckBox27)
        Me.TabPage2.Controls.Add(Me.CheckBox28)
        Me.TabPage2.Controls.Add(Me.CheckBox29)
        Me.TabPage2.Controls.Add(Me.GroupBox30)
        Me.TabPage2.Controls.Add(Me.GroupBox31)
        Me.TabPage2.Controls.Add(Me.CheckBox58)
        Me.TabPage2.Controls.Add(Me.GroupBox28)
        Me.TabPage2.Controls.Add(Me.GroupBox29)
        Me.TabPage2.Controls.Add(Me.GroupBox34)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(992, 628)
        Me.TabPage2.TabIndex = 73
        Me.TabPage2.Text = "Контроллер"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.TextBox11)
        Me.GroupBox26.Controls.Add(Me.Button23)
        Me.GroupBox26.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(232, 136)
        Me.GroupBox26.TabIndex = 74
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Правила сервера: 260 символов осталось"
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.Black
        Me.TextBox11.Location = New System.Drawing.Point(6, 19)
        Me.TextBox11.MaxLength = 260
        Me.TextBox11.Multiline = True
        Me.TextBox11.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(220, 80)
        Me.TextBox11.TabIndex = 75
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(6, 105)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(100, 23)
        Me.Button23.TabIndex = 76
        Me.Button23.Text = "Цвет"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 145)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(66, 13)
        Me.Label27.TabIndex = 77
        Me.Label27.Text = "Деньги"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(75, 145)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDown5.TabIndex = 78
        Me.NumericUpDown5.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Location = New System.Drawing.Point(3, 171)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox25.TabIndex = 79
        Me.CheckBox25.Text = "Заморозить время"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Location = New System.Drawing.Point(3, 194)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(143, 17)
        Me.CheckBox26.TabIndex = 80
        Me.CheckBox26.Text = "Запрет смены ника"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Location = New System.Drawing.Point(3, 217)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(108, 17)
        Me.CheckBox27.TabIndex = 81
        Me.CheckBox27.Text = "Автопроверка"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Location = New System.Drawing.Point(3, 240)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(150, 17)
        Me.CheckBox28.TabIndex = 82
        Me.CheckBox28.Text = "Подсветка клиентов"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Location = New System.Drawing.Point(3, 263)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(164, 17)
        Me.CheckBox29.TabIndex = 83
        Me.CheckBox29.Text = "Обязательный античит"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.TrackBar11)
        Me.GroupBox30.Location = New System.Drawing.Point(3, 286)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(232, 72)
        Me.GroupBox30.TabIndex = 84
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Правила не показывать"
        '
        'TrackBar11
        '
        Me.TrackBar11.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar11.Maximum = 30
        Me.TrackBar11.Minimum = 0
        Me.TrackBar11.Name = "TrackBar11"
        Me.TrackBar11.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar11.TabIndex = 85
        Me.TrackBar11.Value = 0
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.TrackBar12)
        Me.GroupBox31.Location = New System.Drawing.Point(3, 364)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(232, 72)
        Me.GroupBox31.TabIndex = 86
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Синхронизация:  Отключено"
        '
        'TrackBar12
        '
        Me.TrackBar12.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar12.Maximum = 10
        Me.TrackBar12.Minimum = 0
        Me.TrackBar12.Name = "TrackBar12"
        Me.TrackBar12.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar12.TabIndex = 87
        Me.TrackBar12.Value = 0
        '
        'CheckBox58
        '
        Me.CheckBox58.AutoSize = True
        Me.CheckBox58.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.WindowsApplication6.My.MySettings.Default, "MapControlerRefresh", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox58.Location = New System.Drawing.Point(3, 442)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(178, 17)
        Me.CheckBox58.TabIndex = 88
        Me.CheckBox58.Text = "Записывать список карт"
        Me.CheckBox58.UseVisualStyleBackColor = True
        Me.CheckBox58.Checked = Global.WindowsApplication6.My.MySettings.Default.MapControlerRefresh
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.CheckedListBox1)
        Me.GroupBox28.Location = New System.Drawing.Point(241, 3)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(232, 427)
        Me.GroupBox28.TabIndex = 89
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Запрещеные предметы: 30 Осталось"
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72"})
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(6, 19)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(220, 400)
        Me.CheckedListBox1.TabIndex = 90
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.ListBox3)
        Me.GroupBox29.Controls.Add(Me.Button8)
        Me.GroupBox29.Controls.Add(Me.Button30)
        Me.GroupBox29.Controls.Add(Me.Button31)
        Me.GroupBox29.Location = New System.Drawing.Point(479, 3)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(232, 285)
        Me.GroupBox29.TabIndex = 91
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Причины выброса"
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(6, 19)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(220, 200)
        Me.ListBox3.TabIndex = 92
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(6, 225)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(70, 23)
        Me.Button8.TabIndex = 93
        Me.Button8.Text = "Добавить"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Enabled = False
        Me.Button30.Location = New System.Drawing.Point(82, 225)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(70, 23)
        Me.Button30.TabIndex = 94
        Me.Button30.Text = "Изменить"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Enabled = False
        Me.Button31.Location = New System.Drawing.Point(6, 254)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(70, 23)
        Me.Button31.TabIndex = 95
        Me.Button31.Text = "Удалить"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.ComboBox4)
        Me.GroupBox34.Controls.Add(Me.Label15)
        Me.GroupBox34.Controls.Add(Me.NumericUpDown13)
        Me.GroupBox34.Controls.Add(Me.Label16)
        Me.GroupBox34.Controls.Add(Me.NumericUpDown16)
        Me.GroupBox34.Controls.Add(Me.Label17)
        Me.GroupBox34.Controls.Add(Me.NumericUpDown14)
        Me.GroupBox34.Controls.Add(Me.Label19)
        Me.GroupBox34.Controls.Add(Me.NumericUpDown15)
        Me.GroupBox34.Controls.Add(Me.Label18)
        Me.GroupBox34.Controls.Add(Me.NumericUpDown18)
        Me.GroupBox34.Controls.Add(Me.Button32)
        Me.GroupBox34.Controls.Add(Me.Button33)
        Me.GroupBox34.Location = New System.Drawing.Point(479, 294)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(232, 158)
        Me.GroupBox34.TabIndex = 96
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "Время бана"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Location = New System.Drawing.Point(6, 19)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(220, 21)
        Me.ComboBox4.TabIndex = 97
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 13)
        Me.Label15.TabIndex = 98
        Me.Label15.Text = "Лет"
        '
        'NumericUpDown13
        '
        Me.NumericUpDown13.Location = New System.Drawing.Point(57, 46)
        Me.NumericUpDown13.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDown13.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown13.Name = "NumericUpDown13"
        Me.NumericUpDown13.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown13.TabIndex = 99
        Me.NumericUpDown13.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(113, 46)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "Мес"
        '
        'NumericUpDown16
        '
        Me.NumericUpDown16.Location = New System.Drawing.Point(164, 46)
        Me.NumericUpDown16.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDown16.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown16.Name = "NumericUpDown16"
        Me.NumericUpDown16.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown16.TabIndex = 101
        Me.NumericUpDown16.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(38, 13)
        Me.Label17.TabIndex = 102
        Me.Label17.Text = "Дн"
        '
        'NumericUpDown14
        '
        Me.NumericUpDown14.Location = New System.Drawing.Point(50, 72)
        Me.NumericUpDown14.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDown14.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown14.Name = "NumericUpDown14"
        Me.NumericUpDown14.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown14.TabIndex = 103
        Me.NumericUpDown14.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(106, 72)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 13)
        Me.Label19.TabIndex = 104
        Me.Label19.Text = "Час"
        '
        'NumericUpDown15
        '
        Me.NumericUpDown15.Location = New System.Drawing.Point(157, 72)
        Me.NumericUpDown15.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.NumericUpDown15.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown15.Name = "NumericUpDown15"
        Me.NumericUpDown15.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown15.TabIndex = 105
        Me.NumericUpDown15.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 98)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 13)
        Me.Label18.TabIndex = 106
        Me.Label18.Text = "Мин"
        '
        'NumericUpDown18
        '
        Me.NumericUpDown18.Location = New System.Drawing.Point(57, 98)
        Me.NumericUpDown18.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown18.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown18.Name = "NumericUpDown18"
        Me.NumericUpDown18.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown18.TabIndex = 107
        Me.NumericUpDown18.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(113, 98)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(100, 23)
        Me.Button32.TabIndex = 108
        Me.Button32.Text = "Добавить"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(6, 127)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(100, 23)
        Me.Button33.TabIndex = 109
        Me.Button33.Text = "Удалить"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ListBox2)
        Me.TabPage3.Controls.Add(Me.TextBox4)
        Me.TabPage3.Controls.Add(Me.NumericUpDown6)
        Me.TabPage3.Controls.Add(Me.ComboBox2)
        Me.TabPage3.Controls.Add(Me.TextBox14)
        Me.TabPage3.Controls.Add(Me.TextBox15)
        Me.TabPage3.Controls.Add(Me.GroupBox36)
        Me.TabPage3.Controls.Add(Me.GroupBox33)
        Me.TabPage3.Controls.Add(Me.GroupBox35)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(992, 628)
        Me.TabPage3.TabIndex = 110
        Me.TabPage3.Text = "Консоль"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(3, 3)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(300, 560)
        Me.ListBox2.TabIndex = 111
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(309, 3)
        Me.TextBox4.Multiline = True
        Me.TextBox4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(300, 120)
        Me.TextBox4.TabIndex = 112
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Enabled = False
        Me.NumericUpDown6.Location = New System.Drawing.Point(309, 129)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown6.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDown6.TabIndex = 113
        Me.NumericUpDown6.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'ComboBox2
        '
        Me.ComboBox2.Enabled = False
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(405, 129)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox2.TabIndex = 114
        '
        'TextBox14
        '
        Me.TextBox14.Enabled = False
        Me.TextBox14.Location = New System.Drawing.Point(309, 156)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(300, 20)
        Me.TextBox14.TabIndex = 115
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(309, 182)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.Size = New System.Drawing.Size(300, 20)
        Me.TextBox15.TabIndex = 116
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.Button22)
        Me.GroupBox36.Controls.Add(Me.TextBox16)
        Me.GroupBox36.Location = New System.Drawing.Point(309, 208)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(300, 50)
        Me.GroupBox36.TabIndex = 117
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Цвет текста"
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(6, 19)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(80, 23)
        Me.Button22.TabIndex = 118
        Me.Button22.Text = "Цвет"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(92, 19)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(120, 20)
        Me.TextBox16.TabIndex = 119
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.Button12)
        Me.GroupBox33.Controls.Add(Me.Button5)
        Me.GroupBox33.Controls.Add(Me.Button13)
        Me.GroupBox33.Controls.Add(Me.Button14)
        Me.GroupBox33.Controls.Add(Me.Button15)
        Me.GroupBox33.Controls.Add(Me.Button16)
        Me.GroupBox33.Controls.Add(Me.Button17)
        Me.GroupBox33.Location = New System.Drawing.Point(309, 264)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(300, 137)
        Me.GroupBox33.TabIndex = 120
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Команды"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(6, 19)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(140, 23)
        Me.Button12.TabIndex = 121
        Me.Button12.Text = "Скрины всех"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(152, 19)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(140, 23)
        Me.Button5.TabIndex = 122
        Me.Button5.Text = "Дампы всех"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(6, 48)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(140, 23)
        Me.Button13.TabIndex = 123
        Me.Button13.Text = "Стоп голосования"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(152, 48)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(140, 23)
        Me.Button14.TabIndex = 124
        Me.Button14.Text = "Рестарт"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(6, 77)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(140, 23)
        Me.Button15.TabIndex = 125
        Me.Button15.Text = "Быстрый рестарт"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(152, 77)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(140, 23)
        Me.Button16.TabIndex = 126
        Me.Button16.Text = "Игроки"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(6, 106)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(140, 23)
        Me.Button17.TabIndex = 127
        Me.Button17.Text = "Карты"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.Button18)
        Me.GroupBox35.Controls.Add(Me.Button19)
        Me.GroupBox35.Controls.Add(Me.Button20)
        Me.GroupBox35.Location = New System.Drawing.Point(309, 407)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(300, 79)
        Me.GroupBox35.TabIndex = 128
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "Карты и команды"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(6, 19)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(140, 23)
        Me.Button18.TabIndex = 129
        Me.Button18.Text = "Пред. карта"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(152, 19)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(140, 23)
        Me.Button19.TabIndex = 130
        Me.Button19.Text = "След. карта"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(6, 48)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(140, 23)
        Me.Button20.TabIndex = 131
        Me.Button20.Text = "Смена команд"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox13)
        Me.TabPage4.Controls.Add(Me.GroupBox37)
        Me.TabPage4.Controls.Add(Me.GroupBox49)
        Me.TabPage4.Controls.Add(Me.TabControl2)
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.TextBox17)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.TextBox18)
        Me.TabPage4.Controls.Add(Me.GroupBox14)
        Me.TabPage4.Controls.Add(Me.GroupBox52)
        Me.TabPage4.Controls.Add(Me.CheckBox48)
        Me.TabPage4.Controls.Add(Me.Button34)
        Me.TabPage4.Controls.Add(Me.GroupBox53)
        Me.TabPage4.Controls.Add(Me.GroupBox54)
        Me.TabPage4.Controls.Add(Me.GroupBox55)
        Me.TabPage4.Controls.Add(Me.Button35)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(992, 628)
        Me.TabPage4.TabIndex = 132
        Me.TabPage4.Text = "Сервер"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.CheckBox38)
        Me.GroupBox13.Controls.Add(Me.CheckBox39)
        Me.GroupBox13.Controls.Add(Me.CheckBox40)
        Me.GroupBox13.Controls.Add(Me.CheckBox41)
        Me.GroupBox13.Controls.Add(Me.CheckBox42)
        Me.GroupBox13.Controls.Add(Me.CheckBox43)
        Me.GroupBox13.Controls.Add(Me.CheckBox44)
        Me.GroupBox13.Controls.Add(Me.CheckBox45)
        Me.GroupBox13.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(232, 67)
        Me.GroupBox13.TabIndex = 133
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Ядра сервера"
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox38.TabIndex = 134
        Me.CheckBox38.Text = "0"
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'CheckBox39
        '
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.Location = New System.Drawing.Point(43, 19)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox39.TabIndex = 135
        Me.CheckBox39.Text = "1"
        Me.CheckBox39.UseVisualStyleBackColor = True
        '
        'CheckBox40
        '
        Me.CheckBox40.AutoSize = True
        Me.CheckBox40.Location = New System.Drawing.Point(80, 19)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox40.TabIndex = 136
        Me.CheckBox40.Text = "2"
        Me.CheckBox40.UseVisualStyleBackColor = True
        '
        'CheckBox41
        '
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.Location = New System.Drawing.Point(117, 19)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox41.TabIndex = 137
        Me.CheckBox41.Text = "3"
        Me.CheckBox41.UseVisualStyleBackColor = True
        '
        'CheckBox42
        '
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.Location = New System.Drawing.Point(154, 19)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox42.TabIndex = 138
        Me.CheckBox42.Text = "4"
        Me.CheckBox42.UseVisualStyleBackColor = True
        '
        'CheckBox43
        '
        Me.CheckBox43.AutoSize = True
        Me.CheckBox43.Location = New System.Drawing.Point(191, 19)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox43.TabIndex = 139
        Me.CheckBox43.Text = "5"
        Me.CheckBox43.UseVisualStyleBackColor = True
        '
        'CheckBox44
        '
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox44.TabIndex = 140
        Me.CheckBox44.Text = "6"
        Me.CheckBox44.UseVisualStyleBackColor = True
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.Location = New System.Drawing.Point(43, 42)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox45.TabIndex = 141
        Me.CheckBox45.Text = "7"
        Me.CheckBox45.UseVisualStyleBackColor = True
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.TrackBar13)
        Me.GroupBox37.Location = New System.Drawing.Point(3, 76)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(232, 72)
        Me.GroupBox37.TabIndex = 142
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "Приоритет в норме"
        '
        'TrackBar13
        '
        Me.TrackBar13.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.WindowsApplication6.My.MySettings.Default, "Prioritet", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TrackBar13.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar13.Maximum = 4
        Me.TrackBar13.Minimum = 1
        Me.TrackBar13.Name = "TrackBar13"
        Me.TrackBar13.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar13.TabIndex = 143
        Me.TrackBar13.Value = 2
        Me.TrackBar13.Value = Global.WindowsApplication6.My.MySettings.Default.Prioritet
        '
        'GroupBox49
        '
        Me.GroupBox49.Controls.Add(Me.CheckBox51)
        Me.GroupBox49.Controls.Add(Me.CheckBox53)
        Me.GroupBox49.Controls.Add(Me.CheckBox55)
        Me.GroupBox49.Controls.Add(Me.CheckBox57)
        Me.GroupBox49.Controls.Add(Me.CheckBox56)
        Me.GroupBox49.Controls.Add(Me.CheckBox54)
        Me.GroupBox49.Controls.Add(Me.CheckBox52)
        Me.GroupBox49.Controls.Add(Me.CheckBox50)
        Me.GroupBox49.Controls.Add(Me.TrackBar2)
        Me.GroupBox49.Location = New System.Drawing.Point(3, 154)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Size = New System.Drawing.Size(232, 118)
        Me.GroupBox49.TabIndex = 144
        Me.GroupBox49.TabStop = False
        Me.GroupBox49.Text = "Приоритет в норме"
        '
        'CheckBox51
        '
        Me.CheckBox51.AutoSize = True
        Me.CheckBox51.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox51.TabIndex = 145
        Me.CheckBox51.Text = "0"
        Me.CheckBox51.UseVisualStyleBackColor = True
        '
        'CheckBox53
        '
        Me.CheckBox53.AutoSize = True
        Me.CheckBox53.Location = New System.Drawing.Point(43, 19)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox53.TabIndex = 146
        Me.CheckBox53.Text = "1"
        Me.CheckBox53.UseVisualStyleBackColor = True
        '
        'CheckBox55
        '
        Me.CheckBox55.AutoSize = True
        Me.CheckBox55.Location = New System.Drawing.Point(80, 19)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox55.TabIndex = 147
        Me.CheckBox55.Text = "2"
        Me.CheckBox55.UseVisualStyleBackColor = True
        '
        'CheckBox57
        '
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.Location = New System.Drawing.Point(117, 19)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox57.TabIndex = 148
        Me.CheckBox57.Text = "3"
        Me.CheckBox57.UseVisualStyleBackColor = True
        '
        'CheckBox56
        '
        Me.CheckBox56.AutoSize = True
        Me.CheckBox56.Location = New System.Drawing.Point(154, 19)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox56.TabIndex = 149
        Me.CheckBox56.Text = "4"
        Me.CheckBox56.UseVisualStyleBackColor = True
        '
        'CheckBox54
        '
        Me.CheckBox54.AutoSize = True
        Me.CheckBox54.Location = New System.Drawing.Point(191, 19)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox54.TabIndex = 150
        Me.CheckBox54.Text = "5"
        Me.CheckBox54.UseVisualStyleBackColor = True
        '
        'CheckBox52
        '
        Me.CheckBox52.AutoSize = True
        Me.CheckBox52.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox52.TabIndex = 151
        Me.CheckBox52.Text = "6"
        Me.CheckBox52.UseVisualStyleBackColor = True
        '
        'CheckBox50
        '
        Me.CheckBox50.AutoSize = True
        Me.CheckBox50.Location = New System.Drawing.Point(43, 42)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(31, 17)
        Me.CheckBox50.TabIndex = 152
        Me.CheckBox50.Text = "7"
        Me.CheckBox50.UseVisualStyleBackColor = True
        '
        'TrackBar2
        '
        Me.TrackBar2.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.WindowsApplication6.My.MySettings.Default, "PrioritetGame", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TrackBar2.Location = New System.Drawing.Point(6, 65)
        Me.TrackBar2.Maximum = 4
        Me.TrackBar2.Minimum = 1
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar2.TabIndex = 153
        Me.TrackBar2.Value = 2
        Me.TrackBar2.Value = Global.WindowsApplication6.My.MySettings.Default.PrioritetGame
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Location = New System.Drawing.Point(241, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.Size = New System.Drawing.Size(240, 400)
        Me.TabControl2.TabIndex = 154
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox21)
        Me.TabPage6.Controls.Add(Me.GroupBox39)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(992, 628)
        Me.TabPage6.TabIndex = 155
        Me.TabPage6.Text = "Игра"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.CheckBox35)
        Me.GroupBox21.Controls.Add(Me.GroupBox24)
        Me.GroupBox21.Controls.Add(Me.GroupBox38)
        Me.GroupBox21.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(225, 194)
        Me.GroupBox21.TabIndex = 156
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Голосование"
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(164, 17)
        Me.CheckBox35.TabIndex = 157
        Me.CheckBox35.Text = "Учет не голосовавших"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.TrackBar14)
        Me.GroupBox24.Location = New System.Drawing.Point(6, 42)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(210, 72)
        Me.GroupBox24.TabIndex = 158
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Процент голосов 51%"
        '
        'TrackBar14
        '
        Me.TrackBar14.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar14.Maximum = 100
        Me.TrackBar14.Minimum = 0
        Me.TrackBar14.Name = "TrackBar14"
        Me.TrackBar14.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar14.TabIndex = 159
        Me.TrackBar14.Value = 51
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.NumericUpDown7)
        Me.GroupBox38.Controls.Add(Me.Label2)
        Me.GroupBox38.Location = New System.Drawing.Point(6, 120)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(210, 66)
        Me.GroupBox38.TabIndex = 160
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = ""
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.DecimalPlaces = 1
        Me.NumericUpDown7.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown7.Location = New System.Drawing.Point(6, 19)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown7.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown7.TabIndex = 161
        Me.NumericUpDown7.Value = New Decimal(New Integer() {5, 0, 0, 65536})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 13)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "Время голосования"
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.Label3)
        Me.GroupBox39.Controls.Add(Me.NumericUpDown8)
        Me.GroupBox39.Controls.Add(Me.Label4)
        Me.GroupBox39.Controls.Add(Me.NumericUpDown9)
        Me.GroupBox39.Location = New System.Drawing.Point(3, 203)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(225, 73)
        Me.GroupBox39.TabIndex = 163
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Деньги команд"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 164
        Me.Label3.Text = "Свобода"
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.Location = New System.Drawing.Point(85, 19)
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown8.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDown8.TabIndex = 165
        Me.NumericUpDown8.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 166
        Me.Label4.Text = "Наемники"
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.Location = New System.Drawing.Point(92, 45)
        Me.NumericUpDown9.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown9.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDown9.TabIndex = 167
        Me.NumericUpDown9.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox42)
        Me.TabPage7.Controls.Add(Me.GroupBox40)
        Me.TabPage7.Controls.Add(Me.GroupBox41)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(992, 628)
        Me.TabPage7.TabIndex = 168
        Me.TabPage7.Text = "Мир"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.CheckBox36)
        Me.GroupBox42.Controls.Add(Me.Label7)
        Me.GroupBox42.Controls.Add(Me.NumericUpDown10)
        Me.GroupBox42.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(225, 70)
        Me.GroupBox42.TabIndex = 169
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Text = "Убийство союзников"
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox36.TabIndex = 170
        Me.CheckBox36.Text = "Наказывать"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(106, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 171
        Me.Label7.Text = "Лимит"
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.Enabled = False
        Me.NumericUpDown10.Location = New System.Drawing.Point(6, 42)
        Me.NumericUpDown10.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown10.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown10.TabIndex = 172
        Me.NumericUpDown10.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.Label5)
        Me.GroupBox40.Controls.Add(Me.DomainUpDown1)
        Me.GroupBox40.Controls.Add(Me.Label6)
        Me.GroupBox40.Controls.Add(Me.DomainUpDown2)
        Me.GroupBox40.Location = New System.Drawing.Point(3, 79)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(225, 73)
        Me.GroupBox40.TabIndex = 173
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Уборка"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 174
        Me.Label5.Text = "Трупы"
        '
        'DomainUpDown1
        '
        Me.DomainUpDown1.Items.Add("Через время")
        Me.DomainUpDown1.Items.Add("Никогда")
        Me.DomainUpDown1.Items.Add("Сразу")
        Me.DomainUpDown1.Location = New System.Drawing.Point(71, 19)
        Me.DomainUpDown1.Name = "DomainUpDown1"
        Me.DomainUpDown1.ReadOnly = True
        Me.DomainUpDown1.Size = New System.Drawing.Size(120, 20)
        Me.DomainUpDown1.TabIndex = 175
        Me.DomainUpDown1.SelectedIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 176
        Me.Label6.Text = "Оружие"
        '
        'DomainUpDown2
        '
        Me.DomainUpDown2.Items.Add("Через время")
        Me.DomainUpDown2.Items.Add("Никогда")
        Me.DomainUpDown2.Items.Add("Сразу")
        Me.DomainUpDown2.Location = New System.Drawing.Point(78, 45)
        Me.DomainUpDown2.Name = "DomainUpDown2"
        Me.DomainUpDown2.ReadOnly = True
        Me.DomainUpDown2.Size = New System.Drawing.Size(120, 20)
        Me.DomainUpDown2.TabIndex = 177
        Me.DomainUpDown2.SelectedIndex = 0
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.TrackBar15)
        Me.GroupBox41.Location = New System.Drawing.Point(3, 158)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(225, 72)
        Me.GroupBox41.TabIndex = 178
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Время приве-вия 1м"
        '
        'TrackBar15
        '
        Me.TrackBar15.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar15.Maximum = 60
        Me.TrackBar15.Minimum = 0
        Me.TrackBar15.Name = "TrackBar15"
        Me.TrackBar15.Size = New System.Drawing.Size(210, 45)
        Me.TrackBar15.TabIndex = 179
        Me.TrackBar15.Value = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(241, 409)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(59, 13)
        Me.Label28.TabIndex = 180
        Me.Label28.Text = "Логин"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(306, 409)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(160, 20)
        Me.TextBox17.TabIndex = 181
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(241, 435)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(66, 13)
        Me.Label29.TabIndex = 182
        Me.Label29.Text = "Пароль"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(313, 435)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(160, 20)
        Me.TextBox18.TabIndex = 183
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.TextBox20)
        Me.GroupBox14.Controls.Add(Me.ComboBox3)
        Me.GroupBox14.Controls.Add(Me.Button25)
        Me.GroupBox14.Controls.Add(Me.Button26)
        Me.GroupBox14.Controls.Add(Me.Button28)
        Me.GroupBox14.Location = New System.Drawing.Point(241, 461)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(232, 77)
        Me.GroupBox14.TabIndex = 184
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Профили"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(6, 19)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(100, 20)
        Me.TextBox20.TabIndex = 185
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Location = New System.Drawing.Point(112, 19)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(110, 21)
        Me.ComboBox3.TabIndex = 186
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(6, 46)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(68, 23)
        Me.Button25.TabIndex = 187
        Me.Button25.Text = "Сохранить"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(80, 46)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(68, 23)
        Me.Button26.TabIndex = 188
        Me.Button26.Text = "Загрузить"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(154, 46)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(68, 23)
        Me.Button28.TabIndex = 189
        Me.Button28.Text = "Удалить"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.CheckBox46)
        Me.GroupBox52.Controls.Add(Me.NumericUpDown17)
        Me.GroupBox52.Controls.Add(Me.Label20)
        Me.GroupBox52.Controls.Add(Me.CheckBox47)
        Me.GroupBox52.Controls.Add(Me.NumericUpDown19)
        Me.GroupBox52.Controls.Add(Me.Label21)
        Me.GroupBox52.Controls.Add(Me.NumericUpDown20)
        Me.GroupBox52.Controls.Add(Me.Label22)
        Me.GroupBox52.Controls.Add(Me.CheckBox49)
        Me.GroupBox52.Location = New System.Drawing.Point(487, 3)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(232, 122)
        Me.GroupBox52.TabIndex = 190
        Me.GroupBox52.TabStop = False
        Me.GroupBox52.Text = "Автоочистка"
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.WindowsApplication6.My.MySettings.Default, "AutoKillLogs", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox46.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(52, 17)
        Me.CheckBox46.TabIndex = 191
        Me.CheckBox46.Text = "Логи"
        Me.CheckBox46.UseVisualStyleBackColor = True
        Me.CheckBox46.Checked = Global.WindowsApplication6.My.MySettings.Default.AutoKillLogs
        '
        'NumericUpDown17
        '
        Me.NumericUpDown17.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.WindowsApplication6.My.MySettings.Default, "MaxDMP", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDown17.Location = New System.Drawing.Point(64, 19)
        Me.NumericUpDown17.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown17.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown17.Name = "NumericUpDown17"
        Me.NumericUpDown17.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown17.TabIndex = 192
        Me.NumericUpDown17.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown17.Value = Global.WindowsApplication6.My.MySettings.Default.MaxDMP
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(130, 19)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 13)
        Me.Label20.TabIndex = 193
        Me.Label20.Text = "mdmp"
        '
        'CheckBox47
        '
        Me.CheckBox47.AutoSize = True
        Me.CheckBox47.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.WindowsApplication6.My.MySettings.Default, "AutoKillScreens", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox47.Location = New System.Drawing.Point(6, 45)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox47.TabIndex = 194
        Me.CheckBox47.Text = "Скрины"
        Me.CheckBox47.UseVisualStyleBackColor = True
        Me.CheckBox47.Checked = Global.WindowsApplication6.My.MySettings.Default.AutoKillScreens
        '
        'NumericUpDown19
        '
        Me.NumericUpDown19.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.WindowsApplication6.My.MySettings.Default, "MaxLTX", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDown19.Location = New System.Drawing.Point(78, 45)
        Me.NumericUpDown19.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown19.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown19.Name = "NumericUpDown19"
        Me.NumericUpDown19.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown19.TabIndex = 195
        Me.NumericUpDown19.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown19.Value = Global.WindowsApplication6.My.MySettings.Default.MaxLTX
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(144, 45)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 13)
        Me.Label21.TabIndex = 196
        Me.Label21.Text = "ltx"
        '
        'NumericUpDown20
        '
        Me.NumericUpDown20.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.WindowsApplication6.My.MySettings.Default, "MaxJPG", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDown20.Location = New System.Drawing.Point(6, 71)
        Me.NumericUpDown20.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown20.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown20.Name = "NumericUpDown20"
        Me.NumericUpDown20.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown20.TabIndex = 197
        Me.NumericUpDown20.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown20.Value = Global.WindowsApplication6.My.MySettings.Default.MaxJPG
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(72, 71)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 13)
        Me.Label22.TabIndex = 198
        Me.Label22.Text = "jpg"
        '
        'CheckBox49
        '
        Me.CheckBox49.AutoSize = True
        Me.CheckBox49.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.WindowsApplication6.My.MySettings.Default, "SaveScreens", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox49.Location = New System.Drawing.Point(6, 97)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox49.TabIndex = 199
        Me.CheckBox49.Text = "Сохранять скрины"
        Me.CheckBox49.UseVisualStyleBackColor = True
        Me.CheckBox49.Checked = Global.WindowsApplication6.My.MySettings.Default.SaveScreens
        '
        'CheckBox48
        '
        Me.CheckBox48.AutoSize = True
        Me.CheckBox48.Location = New System.Drawing.Point(487, 131)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox48.TabIndex = 200
        Me.CheckBox48.Text = "Статистика"
        Me.CheckBox48.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(587, 131)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(80, 23)
        Me.Button34.TabIndex = 201
        Me.Button34.Text = "Обновить"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'GroupBox53
        '
        Me.GroupBox53.Controls.Add(Me.ListBox4)
        Me.GroupBox53.Location = New System.Drawing.Point(487, 160)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(315, 187)
        Me.GroupBox53.TabIndex = 202
        Me.GroupBox53.TabStop = False
        Me.GroupBox53.Text = "Игроков на сервере 0"
        '
        'ListBox4
        '
        Me.ListBox4.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Location = New System.Drawing.Point(6, 19)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(300, 160)
        Me.ListBox4.TabIndex = 203
        '
        'GroupBox54
        '
        Me.GroupBox54.Controls.Add(Me.ListBox5)
        Me.GroupBox54.Location = New System.Drawing.Point(487, 353)
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.Size = New System.Drawing.Size(315, 187)
        Me.GroupBox54.TabIndex = 204
        Me.GroupBox54.TabStop = False
        Me.GroupBox54.Text = "Игрок"
        '
        'ListBox5
        '
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.Location = New System.Drawing.Point(6, 19)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(300, 160)
        Me.ListBox5.TabIndex = 205
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.Label23)
        Me.GroupBox55.Controls.Add(Me.Label24)
        Me.GroupBox55.Controls.Add(Me.Label25)
        Me.GroupBox55.Controls.Add(Me.TextBox19)
        Me.GroupBox55.Location = New System.Drawing.Point(487, 546)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Size = New System.Drawing.Size(315, 66)
        Me.GroupBox55.TabIndex = 206
        Me.GroupBox55.TabStop = False
        Me.GroupBox55.Text = "Раунд"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 19)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 13)
        Me.Label23.TabIndex = 207
        Me.Label23.Text = "Онлайн"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(78, 19)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 13)
        Me.Label24.TabIndex = 208
        Me.Label24.Text = "Раунд"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(143, 19)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(73, 13)
        Me.Label25.TabIndex = 209
        Me.Label25.Text = "Игроков"
        '
        'TextBox19
        '
        Me.TextBox19.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.TextBox19.Location = New System.Drawing.Point(6, 38)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.Size = New System.Drawing.Size(300, 20)
        Me.TextBox19.TabIndex = 210
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(808, 3)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(120, 23)
        Me.Button35.TabIndex = 211
        Me.Button35.Text = "Логи матчей"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label30)
        Me.TabPage5.Controls.Add(Me.TextBox5)
        Me.TabPage5.Controls.Add(Me.Button4)
        Me.TabPage5.Controls.Add(Me.Label31)
        Me.TabPage5.Controls.Add(Me.TextBox7)
        Me.TabPage5.Controls.Add(Me.Button6)
        Me.TabPage5.Controls.Add(Me.Label32)
        Me.TabPage5.Controls.Add(Me.TextBox8)
        Me.TabPage5.Controls.Add(Me.Button7)
        Me.TabPage5.Controls.Add(Me.Label33)
        Me.TabPage5.Controls.Add(Me.TextBox9)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.TextBox6)
        Me.TabPage5.Controls.Add(Me.Label35)
        Me.TabPage5.Controls.Add(Me.TextBox22)
        Me.TabPage5.Controls.Add(Me.Label36)
        Me.TabPage5.Controls.Add(Me.TextBox10)
        Me.TabPage5.Controls.Add(Me.Label1)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Controls.Add(Me.TextBox21)
        Me.TabPage5.Controls.Add(Me.CheckBox37)
        Me.TabPage5.Controls.Add(Me.Button21)
        Me.TabPage5.Controls.Add(Me.GroupBox32)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(992, 628)
        Me.TabPage5.TabIndex = 212
        Me.TabPage5.Text = "Папки"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(3, 3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(94, 13)
        Me.Label30.TabIndex = 213
        Me.Label30.Text = "Игра (bin)"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(409, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(60, 23)
        Me.Button4.TabIndex = 214
        Me.Button4.Text = "Обзор"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 32)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(94, 13)
        Me.Label31.TabIndex = 215
        Me.Label31.Text = "Контроллер"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(409, 32)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(60, 23)
        Me.Button6.TabIndex = 216
        Me.Button6.Text = "Обзор"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(3, 61)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(73, 13)
        Me.Label32.TabIndex = 217
        Me.Label32.Text = "Античит"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(388, 61)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(60, 23)
        Me.Button7.TabIndex = 218
        Me.Button7.Text = "Обзор"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(3, 90)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(59, 13)
        Me.Label33.TabIndex = 219
        Me.Label33.Text = "Карты"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(3, 116)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(66, 13)
        Me.Label34.TabIndex = 220
        Me.Label34.Text = "Скрины"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(3, 142)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(66, 13)
        Me.Label35.TabIndex = 221
        Me.Label35.Text = "Данные"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(3, 168)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(73, 13)
        Me.Label36.TabIndex = 222
        Me.Label36.Text = "Текущая"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(82, 168)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(300, 20)
        Me.TextBox10.TabIndex = 223
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 194)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 224
        Me.Label1.Text = "Адрес"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(68, 194)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(87, 13)
        Me.Label26.TabIndex = 225
        Me.Label26.Text = "127.0.0.1"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(161, 194)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(120, 20)
        Me.TextBox21.TabIndex = 226
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.Location = New System.Drawing.Point(3, 220)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(115, 17)
        Me.CheckBox37.TabIndex = 227
        Me.CheckBox37.Text = "Через античит"
        Me.CheckBox37.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(124, 220)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(100, 23)
        Me.Button21.TabIndex = 228
        Me.Button21.Text = "Подключиться"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.CheckBox30)
        Me.GroupBox32.Controls.Add(Me.CheckBox31)
        Me.GroupBox32.Controls.Add(Me.CheckBox32)
        Me.GroupBox32.Controls.Add(Me.CheckBox33)
        Me.GroupBox32.Controls.Add(Me.CheckBox34)
        Me.GroupBox32.Controls.Add(Me.ListBox1)
        Me.GroupBox32.Controls.Add(Me.TextBox13)
        Me.GroupBox32.Controls.Add(Me.Button10)
        Me.GroupBox32.Controls.Add(Me.Button24)
        Me.GroupBox32.Location = New System.Drawing.Point(3, 249)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(300, 328)
        Me.GroupBox32.TabIndex = 229
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Скриншоты"
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox30.TabIndex = 230
        Me.CheckBox30.Text = "Поверх"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Location = New System.Drawing.Point(78, 19)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox31.TabIndex = 231
        Me.CheckBox31.Text = "Новые"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.WindowsApplication6.My.MySettings.Default, "ImageName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox32.Location = New System.Drawing.Point(143, 19)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox32.TabIndex = 232
        Me.CheckBox32.Text = "Имя файла"
        Me.CheckBox32.UseVisualStyleBackColor = True
        Me.CheckBox32.Checked = Global.WindowsApplication6.My.MySettings.Default.ImageName
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.WindowsApplication6.My.MySettings.Default, "ImageCheket", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox33.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox33.TabIndex = 233
        Me.CheckBox33.Text = "Масштаб"
        Me.CheckBox33.UseVisualStyleBackColor = True
        Me.CheckBox33.Checked = Global.WindowsApplication6.My.MySettings.Default.ImageCheket
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.Location = New System.Drawing.Point(85, 42)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(80, 17)
        Me.CheckBox34.TabIndex = 234
        Me.CheckBox34.Text = "Слайдшоу"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(6, 65)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(280, 200)
        Me.ListBox1.TabIndex = 235
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(6, 271)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(280, 20)
        Me.TextBox13.TabIndex = 236
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(6, 297)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(100, 23)
        Me.Button10.TabIndex = 237
        Me.Button10.Text = "Очистить"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(112, 297)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(100, 23)
        Me.Button24.TabIndex = 238
        Me.Button24.Text = "Вид"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'TextBox5
        '
        Me.TextBox5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.WindowsApplication6.My.MySettings.Default, "StalkerBin", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox5.Location = New System.Drawing.Point(103, 3)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(300, 20)
        Me.TextBox5.TabIndex = 239
        Me.TextBox5.Text = Global.WindowsApplication6.My.MySettings.Default.StalkerBin
        '
        'TextBox7
        '
        Me.TextBox7.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.WindowsApplication6.My.MySettings.Default, "FileKontroler", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox7.Location = New System.Drawing.Point(103, 32)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(300, 20)
        Me.TextBox7.TabIndex = 240
        Me.TextBox7.Text = Global.WindowsApplication6.My.MySettings.Default.FileKontroler
        '
        'TextBox8
        '
        Me.TextBox8.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.WindowsApplication6.My.MySettings.Default, "FileAntichit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox8.Location = New System.Drawing.Point(82, 61)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(300, 20)
        Me.TextBox8.TabIndex = 241
        Me.TextBox8.Text = Global.WindowsApplication6.My.MySettings.Default.FileAntichit
        '
        'TextBox9
        '
        Me.TextBox9.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.WindowsApplication6.My.MySettings.Default, "DirMaps", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox9.Location = New System.Drawing.Point(68, 90)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(300, 20)
        Me.TextBox9.TabIndex = 242
        Me.TextBox9.Text = Global.WindowsApplication6.My.MySettings.Default.DirMaps
        '
        'TextBox6
        '
        Me.TextBox6.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.WindowsApplication6.My.MySettings.Default, "DirScreen", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox6.Location = New System.Drawing.Point(75, 116)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(300, 20)
        Me.TextBox6.TabIndex = 243
        Me.TextBox6.Text = Global.WindowsApplication6.My.MySettings.Default.DirScreen
        '
        'TextBox22
        '
        Me.TextBox22.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.WindowsApplication6.My.MySettings.Default, "dirGame", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox22.Location = New System.Drawing.Point(75, 142)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(300, 20)
        Me.TextBox22.TabIndex = 244
        Me.TextBox22.Text = Global.WindowsApplication6.My.MySettings.Default.dirGame
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Timer4
        '
        Me.Timer4.Interval = 5000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 654)
        Me.Controls.Add(Me.TabControl1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", Global.WindowsApplication6.My.MySettings.Default, "Polojenie", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Location = Global.WindowsApplication6.My.MySettings.Default.Polojenie
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "STALKER ADMIN v1.25"
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.GroupBox49.ResumeLayout(False)
        Me.GroupBox49.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBox39.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox42.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox52.ResumeLayout(False)
        Me.GroupBox52.PerformLayout()
        Me.GroupBox53.ResumeLayout(False)
        Me.GroupBox53.PerformLayout()
        Me.GroupBox54.ResumeLayout(False)
        Me.GroupBox54.PerformLayout()
        Me.GroupBox55.ResumeLayout(False)
        Me.GroupBox55.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBar4 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents TrackBar8 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar9 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar10 As System.Windows.Forms.TrackBar
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox34 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox39 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox40 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox41 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox42 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox43 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox44 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox45 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox49 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox51 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox53 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox55 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox57 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox56 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox54 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox52 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox50 As System.Windows.Forms.CheckBox
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents CheckBox46 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox47 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
