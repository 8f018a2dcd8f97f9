Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Codi generat pel Disseny de Windows Forms "

#End Region

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Button5 = New System.Windows.Forms.Button
        Me.BDesfer = New System.Windows.Forms.Button
        Me.BAfegirSinonim = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.ListBoxDE = New System.Windows.Forms.ListBox
        Me.BBorrar = New System.Windows.Forms.Button
        Me.ListBoxCA = New System.Windows.Forms.ListBox
        Me.ListBoxCategoria = New System.Windows.Forms.ListBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.BAfegir = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.BGuardar = New System.Windows.Forms.Button
        Me.TextBoxLlistat = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.BExplorar = New System.Windows.Forms.Button
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBoxConfig0 = New System.Windows.Forms.TextBox
        Me.TextBoxConfig1 = New System.Windows.Forms.TextBox
        Me.TextBoxConfig3 = New System.Windows.Forms.TextBox
        Me.TextBoxConfig4 = New System.Windows.Forms.TextBox
        Me.TextBoxConfig2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.LData5 = New System.Windows.Forms.Label
        Me.LData4 = New System.Windows.Forms.Label
        Me.LData3 = New System.Windows.Forms.Label
        Me.LData2 = New System.Windows.Forms.Label
        Me.LData1 = New System.Windows.Forms.Label
        Me.BNivell1 = New System.Windows.Forms.Button
        Me.BNivell4 = New System.Windows.Forms.Button
        Me.BNivell3 = New System.Windows.Forms.Button
        Me.BNivell2 = New System.Windows.Forms.Button
        Me.BNivell5 = New System.Windows.Forms.Button
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.BNo = New System.Windows.Forms.Button
        Me.BSi = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LCom2 = New System.Windows.Forms.Label
        Me.LMot2 = New System.Windows.Forms.Label
        Me.BSeguent = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LData = New System.Windows.Forms.Label
        Me.LNivell = New System.Windows.Forms.Label
        Me.LCom1 = New System.Windows.Forms.Label
        Me.LMot1 = New System.Windows.Forms.Label
        Me.LEstat = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.CFlexibleCaracters = New System.Windows.Forms.CheckBox
        Me.CFlexibleCerca = New System.Windows.Forms.CheckBox
        Me.RCa = New System.Windows.Forms.RadioButton
        Me.RDe = New System.Windows.Forms.RadioButton
        Me.RTot = New System.Windows.Forms.RadioButton
        Me.TResultats = New System.Windows.Forms.TextBox
        Me.BCerca = New System.Windows.Forms.Button
        Me.TCerca = New System.Windows.Forms.TextBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(9, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(408, 320)
        Me.TabControl1.TabIndex = 15
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button5)
        Me.TabPage1.Controls.Add(Me.BDesfer)
        Me.TabPage1.Controls.Add(Me.BAfegirSinonim)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.ListBoxDE)
        Me.TabPage1.Controls.Add(Me.BBorrar)
        Me.TabPage1.Controls.Add(Me.ListBoxCA)
        Me.TabPage1.Controls.Add(Me.ListBoxCategoria)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.BAfegir)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(400, 294)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Afegir"
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button5.Location = New System.Drawing.Point(144, 264)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 24)
        Me.Button5.TabIndex = 13
        Me.Button5.Text = "Cercar"
        '
        'BDesfer
        '
        Me.BDesfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BDesfer.Location = New System.Drawing.Point(264, 264)
        Me.BDesfer.Name = "BDesfer"
        Me.BDesfer.Size = New System.Drawing.Size(120, 24)
        Me.BDesfer.TabIndex = 10
        Me.BDesfer.Text = "Desfer últim guardat"
        '
        'BAfegirSinonim
        '
        Me.BAfegirSinonim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BAfegirSinonim.Location = New System.Drawing.Point(264, 232)
        Me.BAfegirSinonim.Name = "BAfegirSinonim"
        Me.BAfegirSinonim.Size = New System.Drawing.Size(120, 24)
        Me.BAfegirSinonim.TabIndex = 9
        Me.BAfegirSinonim.Text = "Afegir Sinònim"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button3.Location = New System.Drawing.Point(16, 264)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(112, 24)
        Me.Button3.TabIndex = 11
        Me.Button3.Text = "Iniciar Test"
        '
        'ListBoxDE
        '
        Me.ListBoxDE.Items.AddRange(New Object() {"der", "die", "das", "pl."})
        Me.ListBoxDE.Location = New System.Drawing.Point(16, 120)
        Me.ListBoxDE.Name = "ListBoxDE"
        Me.ListBoxDE.Size = New System.Drawing.Size(24, 56)
        Me.ListBoxDE.TabIndex = 4
        '
        'BBorrar
        '
        Me.BBorrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BBorrar.Location = New System.Drawing.Point(328, 200)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.Size = New System.Drawing.Size(56, 24)
        Me.BBorrar.TabIndex = 8
        Me.BBorrar.Text = "Borrar"
        '
        'ListBoxCA
        '
        Me.ListBoxCA.Items.AddRange(New Object() {"el", "la", "els", "les"})
        Me.ListBoxCA.Location = New System.Drawing.Point(16, 32)
        Me.ListBoxCA.Name = "ListBoxCA"
        Me.ListBoxCA.Size = New System.Drawing.Size(24, 56)
        Me.ListBoxCA.TabIndex = 1
        '
        'ListBoxCategoria
        '
        Me.ListBoxCategoria.Items.AddRange(New Object() {"Nom", "Verb", "Adj", "Det", "Pron", "Adv", "Prep", "Conj", "Interj", "Frase"})
        Me.ListBoxCategoria.Location = New System.Drawing.Point(352, 32)
        Me.ListBoxCategoria.Name = "ListBoxCategoria"
        Me.ListBoxCategoria.Size = New System.Drawing.Size(32, 134)
        Me.ListBoxCategoria.TabIndex = 6
        '
        'TextBox4
        '
        Me.TextBox4.AcceptsReturn = True
        Me.TextBox4.Location = New System.Drawing.Point(48, 56)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(280, 48)
        Me.TextBox4.TabIndex = 2
        Me.TextBox4.Text = ""
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(48, 120)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(152, 20)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = ""
        '
        'BAfegir
        '
        Me.BAfegir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BAfegir.Location = New System.Drawing.Point(264, 200)
        Me.BAfegir.Name = "BAfegir"
        Me.BAfegir.Size = New System.Drawing.Size(64, 24)
        Me.BAfegir.TabIndex = 7
        Me.BAfegir.Text = "Afegir"
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = True
        Me.TextBox2.Location = New System.Drawing.Point(48, 144)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(280, 48)
        Me.TextBox2.TabIndex = 5
        Me.TextBox2.Text = ""
        '
        'TextBox3
        '
        Me.TextBox3.AcceptsReturn = True
        Me.TextBox3.Location = New System.Drawing.Point(48, 32)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(152, 20)
        Me.TextBox3.TabIndex = 0
        Me.TextBox3.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 216)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Intro.."
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.BGuardar)
        Me.TabPage2.Controls.Add(Me.TextBoxLlistat)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(400, 294)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Llistat"
        Me.TabPage2.Visible = False
        '
        'BGuardar
        '
        Me.BGuardar.Location = New System.Drawing.Point(232, 264)
        Me.BGuardar.Name = "BGuardar"
        Me.BGuardar.Size = New System.Drawing.Size(80, 24)
        Me.BGuardar.TabIndex = 0
        Me.BGuardar.Text = "Guardar"
        '
        'TextBoxLlistat
        '
        Me.TextBoxLlistat.AcceptsReturn = True
        Me.TextBoxLlistat.AcceptsTab = True
        Me.TextBoxLlistat.Location = New System.Drawing.Point(0, 8)
        Me.TextBoxLlistat.Multiline = True
        Me.TextBoxLlistat.Name = "TextBoxLlistat"
        Me.TextBoxLlistat.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxLlistat.Size = New System.Drawing.Size(400, 248)
        Me.TextBoxLlistat.TabIndex = 1
        Me.TextBoxLlistat.Text = ""
        Me.TextBoxLlistat.WordWrap = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(88, 264)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 24)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Carregar"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.BExplorar)
        Me.TabPage3.Controls.Add(Me.CheckBox4)
        Me.TabPage3.Controls.Add(Me.CheckBox1)
        Me.TabPage3.Controls.Add(Me.CheckBox2)
        Me.TabPage3.Controls.Add(Me.CheckBox3)
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.TextBoxConfig0)
        Me.TabPage3.Controls.Add(Me.TextBoxConfig1)
        Me.TabPage3.Controls.Add(Me.TextBoxConfig3)
        Me.TabPage3.Controls.Add(Me.TextBoxConfig4)
        Me.TabPage3.Controls.Add(Me.TextBoxConfig2)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(400, 294)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Config"
        Me.TabPage3.Visible = False
        '
        'BExplorar
        '
        Me.BExplorar.Location = New System.Drawing.Point(264, 32)
        Me.BExplorar.Name = "BExplorar"
        Me.BExplorar.Size = New System.Drawing.Size(20, 20)
        Me.BExplorar.TabIndex = 0
        Me.BExplorar.Text = "..."
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(192, 232)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox4.TabIndex = 1
        Me.CheckBox4.Text = "Mostrar 1r DE"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(192, 208)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(128, 16)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Auto-mostrar DE"
        '
        'CheckBox2
        '
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(80, 208)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox2.TabIndex = 3
        Me.CheckBox2.Text = "Auto-mostar CA"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(80, 232)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox3.TabIndex = 4
        Me.CheckBox3.Text = "Afegir DE -> CA"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(288, 256)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 24)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Guardar Config"
        '
        'TextBoxConfig0
        '
        Me.TextBoxConfig0.Location = New System.Drawing.Point(160, 32)
        Me.TextBoxConfig0.Name = "TextBoxConfig0"
        Me.TextBoxConfig0.Size = New System.Drawing.Size(112, 20)
        Me.TextBoxConfig0.TabIndex = 6
        Me.TextBoxConfig0.Text = "c:\paraules.txt"
        '
        'TextBoxConfig1
        '
        Me.TextBoxConfig1.Location = New System.Drawing.Point(160, 64)
        Me.TextBoxConfig1.Name = "TextBoxConfig1"
        Me.TextBoxConfig1.Size = New System.Drawing.Size(128, 20)
        Me.TextBoxConfig1.TabIndex = 7
        Me.TextBoxConfig1.Text = "1"
        '
        'TextBoxConfig3
        '
        Me.TextBoxConfig3.Location = New System.Drawing.Point(160, 128)
        Me.TextBoxConfig3.Name = "TextBoxConfig3"
        Me.TextBoxConfig3.Size = New System.Drawing.Size(128, 20)
        Me.TextBoxConfig3.TabIndex = 8
        Me.TextBoxConfig3.Text = "nomusuari"
        '
        'TextBoxConfig4
        '
        Me.TextBoxConfig4.Location = New System.Drawing.Point(160, 160)
        Me.TextBoxConfig4.Name = "TextBoxConfig4"
        Me.TextBoxConfig4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxConfig4.Size = New System.Drawing.Size(128, 20)
        Me.TextBoxConfig4.TabIndex = 9
        Me.TextBoxConfig4.Text = ""
        '
        'TextBoxConfig2
        '
        Me.TextBoxConfig2.Location = New System.Drawing.Point(160, 96)
        Me.TextBoxConfig2.Name = "TextBoxConfig2"
        Me.TextBoxConfig2.Size = New System.Drawing.Size(128, 20)
        Me.TextBoxConfig2.TabIndex = 10
        Me.TextBoxConfig2.Text = "5"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(80, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Base Dades:"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(80, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Contrasenya:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(80, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Nom Usuari:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(80, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Retrocedir:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(80, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Avançar:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.LData5)
        Me.TabPage4.Controls.Add(Me.LData4)
        Me.TabPage4.Controls.Add(Me.LData3)
        Me.TabPage4.Controls.Add(Me.LData2)
        Me.TabPage4.Controls.Add(Me.LData1)
        Me.TabPage4.Controls.Add(Me.BNivell1)
        Me.TabPage4.Controls.Add(Me.BNivell4)
        Me.TabPage4.Controls.Add(Me.BNivell3)
        Me.TabPage4.Controls.Add(Me.BNivell2)
        Me.TabPage4.Controls.Add(Me.BNivell5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(400, 294)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Estat"
        Me.TabPage4.Visible = False
        '
        'LData5
        '
        Me.LData5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.LData5.Location = New System.Drawing.Point(115, 59)
        Me.LData5.Name = "LData5"
        Me.LData5.Size = New System.Drawing.Size(168, 16)
        Me.LData5.TabIndex = 0
        Me.LData5.Text = "Data"
        Me.LData5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LData4
        '
        Me.LData4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.LData4.Location = New System.Drawing.Point(115, 107)
        Me.LData4.Name = "LData4"
        Me.LData4.Size = New System.Drawing.Size(168, 16)
        Me.LData4.TabIndex = 1
        Me.LData4.Text = "Data"
        Me.LData4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LData3
        '
        Me.LData3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.LData3.Location = New System.Drawing.Point(115, 155)
        Me.LData3.Name = "LData3"
        Me.LData3.Size = New System.Drawing.Size(168, 16)
        Me.LData3.TabIndex = 2
        Me.LData3.Text = "Data"
        Me.LData3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LData2
        '
        Me.LData2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.LData2.Location = New System.Drawing.Point(115, 203)
        Me.LData2.Name = "LData2"
        Me.LData2.Size = New System.Drawing.Size(168, 16)
        Me.LData2.TabIndex = 3
        Me.LData2.Text = "Data"
        Me.LData2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LData1
        '
        Me.LData1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.LData1.Location = New System.Drawing.Point(115, 251)
        Me.LData1.Name = "LData1"
        Me.LData1.Size = New System.Drawing.Size(168, 16)
        Me.LData1.TabIndex = 4
        Me.LData1.Text = "Data"
        Me.LData1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BNivell1
        '
        Me.BNivell1.Location = New System.Drawing.Point(112, 219)
        Me.BNivell1.Name = "BNivell1"
        Me.BNivell1.Size = New System.Drawing.Size(176, 32)
        Me.BNivell1.TabIndex = 5
        Me.BNivell1.Text = "BNivell1"
        '
        'BNivell4
        '
        Me.BNivell4.Location = New System.Drawing.Point(112, 75)
        Me.BNivell4.Name = "BNivell4"
        Me.BNivell4.Size = New System.Drawing.Size(176, 32)
        Me.BNivell4.TabIndex = 6
        Me.BNivell4.Text = "BNivell4"
        '
        'BNivell3
        '
        Me.BNivell3.Location = New System.Drawing.Point(112, 123)
        Me.BNivell3.Name = "BNivell3"
        Me.BNivell3.Size = New System.Drawing.Size(176, 32)
        Me.BNivell3.TabIndex = 7
        Me.BNivell3.Text = "BNivell3"
        '
        'BNivell2
        '
        Me.BNivell2.Location = New System.Drawing.Point(112, 171)
        Me.BNivell2.Name = "BNivell2"
        Me.BNivell2.Size = New System.Drawing.Size(176, 32)
        Me.BNivell2.TabIndex = 8
        Me.BNivell2.Text = "BNivell2"
        '
        'BNivell5
        '
        Me.BNivell5.Location = New System.Drawing.Point(112, 27)
        Me.BNivell5.Name = "BNivell5"
        Me.BNivell5.Size = New System.Drawing.Size(176, 32)
        Me.BNivell5.TabIndex = 9
        Me.BNivell5.Text = "BNivell5"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.BNo)
        Me.TabPage5.Controls.Add(Me.BSi)
        Me.TabPage5.Controls.Add(Me.Button4)
        Me.TabPage5.Controls.Add(Me.Panel4)
        Me.TabPage5.Controls.Add(Me.Panel3)
        Me.TabPage5.Controls.Add(Me.Panel2)
        Me.TabPage5.Controls.Add(Me.BSeguent)
        Me.TabPage5.Controls.Add(Me.Panel1)
        Me.TabPage5.Controls.Add(Me.LEstat)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(400, 294)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Memoritzar"
        Me.TabPage5.Visible = False
        '
        'BNo
        '
        Me.BNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.BNo.Location = New System.Drawing.Point(16, 232)
        Me.BNo.Name = "BNo"
        Me.BNo.Size = New System.Drawing.Size(80, 40)
        Me.BNo.TabIndex = 0
        Me.BNo.Text = "No"
        '
        'BSi
        '
        Me.BSi.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.BSi.Location = New System.Drawing.Point(304, 232)
        Me.BSi.Name = "BSi"
        Me.BSi.Size = New System.Drawing.Size(80, 40)
        Me.BSi.TabIndex = 1
        Me.BSi.Text = "Sí"
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Button4.Location = New System.Drawing.Point(144, 240)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 32)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "<-"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Location = New System.Drawing.Point(16, 32)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(368, 80)
        Me.Panel4.TabIndex = 3
        Me.Panel4.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!)
        Me.Label8.Location = New System.Drawing.Point(82, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(204, 48)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "?"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Location = New System.Drawing.Point(16, 122)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(368, 80)
        Me.Panel3.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!)
        Me.Label2.Location = New System.Drawing.Point(82, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(204, 48)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "?"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel2.Controls.Add(Me.LCom2)
        Me.Panel2.Controls.Add(Me.LMot2)
        Me.Panel2.Location = New System.Drawing.Point(16, 122)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(368, 80)
        Me.Panel2.TabIndex = 5
        '
        'LCom2
        '
        Me.LCom2.Location = New System.Drawing.Point(-1, 48)
        Me.LCom2.Name = "LCom2"
        Me.LCom2.Size = New System.Drawing.Size(370, 32)
        Me.LCom2.TabIndex = 0
        Me.LCom2.Text = "Label4"
        Me.LCom2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LMot2
        '
        Me.LMot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LMot2.Location = New System.Drawing.Point(-1, 24)
        Me.LMot2.Name = "LMot2"
        Me.LMot2.Size = New System.Drawing.Size(370, 40)
        Me.LMot2.TabIndex = 1
        Me.LMot2.Text = "Label1"
        Me.LMot2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BSeguent
        '
        Me.BSeguent.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold)
        Me.BSeguent.Location = New System.Drawing.Point(200, 240)
        Me.BSeguent.Name = "BSeguent"
        Me.BSeguent.Size = New System.Drawing.Size(56, 32)
        Me.BSeguent.TabIndex = 6
        Me.BSeguent.Text = "->"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LData)
        Me.Panel1.Controls.Add(Me.LNivell)
        Me.Panel1.Controls.Add(Me.LCom1)
        Me.Panel1.Controls.Add(Me.LMot1)
        Me.Panel1.Location = New System.Drawing.Point(16, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(368, 80)
        Me.Panel1.TabIndex = 7
        '
        'LData
        '
        Me.LData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LData.Location = New System.Drawing.Point(184, 0)
        Me.LData.Name = "LData"
        Me.LData.Size = New System.Drawing.Size(184, 16)
        Me.LData.TabIndex = 0
        Me.LData.Text = "Label4"
        Me.LData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LNivell
        '
        Me.LNivell.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LNivell.Location = New System.Drawing.Point(0, 0)
        Me.LNivell.Name = "LNivell"
        Me.LNivell.Size = New System.Drawing.Size(112, 16)
        Me.LNivell.TabIndex = 1
        Me.LNivell.Text = "Label3"
        '
        'LCom1
        '
        Me.LCom1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCom1.Location = New System.Drawing.Point(-1, 48)
        Me.LCom1.Name = "LCom1"
        Me.LCom1.Size = New System.Drawing.Size(370, 32)
        Me.LCom1.TabIndex = 2
        Me.LCom1.Text = "Label4"
        Me.LCom1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LMot1
        '
        Me.LMot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LMot1.Location = New System.Drawing.Point(-1, 24)
        Me.LMot1.Name = "LMot1"
        Me.LMot1.Size = New System.Drawing.Size(370, 40)
        Me.LMot1.TabIndex = 3
        Me.LMot1.Text = "Label1"
        Me.LMot1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LEstat
        '
        Me.LEstat.Location = New System.Drawing.Point(27, 211)
        Me.LEstat.Name = "LEstat"
        Me.LEstat.Size = New System.Drawing.Size(346, 16)
        Me.LEstat.TabIndex = 8
        Me.LEstat.Text = "Label3"
        Me.LEstat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.CFlexibleCaracters)
        Me.TabPage6.Controls.Add(Me.CFlexibleCerca)
        Me.TabPage6.Controls.Add(Me.RCa)
        Me.TabPage6.Controls.Add(Me.RDe)
        Me.TabPage6.Controls.Add(Me.RTot)
        Me.TabPage6.Controls.Add(Me.TResultats)
        Me.TabPage6.Controls.Add(Me.BCerca)
        Me.TabPage6.Controls.Add(Me.TCerca)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(400, 294)
        Me.TabPage6.TabIndex = 6
        Me.TabPage6.Text = "Cerca"
        '
        'CFlexibleCaracters
        '
        Me.CFlexibleCaracters.Checked = True
        Me.CFlexibleCaracters.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CFlexibleCaracters.Location = New System.Drawing.Point(188, 71)
        Me.CFlexibleCaracters.Name = "CFlexibleCaracters"
        Me.CFlexibleCaracters.Size = New System.Drawing.Size(128, 16)
        Me.CFlexibleCaracters.TabIndex = 8
        Me.CFlexibleCaracters.Text = "Flexible en Caràcters"
        '
        'CFlexibleCerca
        '
        Me.CFlexibleCerca.Checked = True
        Me.CFlexibleCerca.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CFlexibleCerca.Location = New System.Drawing.Point(188, 55)
        Me.CFlexibleCerca.Name = "CFlexibleCerca"
        Me.CFlexibleCerca.Size = New System.Drawing.Size(96, 16)
        Me.CFlexibleCerca.TabIndex = 9
        Me.CFlexibleCerca.Text = "Flexible Cerca"
        '
        'RCa
        '
        Me.RCa.Location = New System.Drawing.Point(124, 71)
        Me.RCa.Name = "RCa"
        Me.RCa.Size = New System.Drawing.Size(56, 16)
        Me.RCa.TabIndex = 10
        Me.RCa.Text = "CA"
        '
        'RDe
        '
        Me.RDe.Location = New System.Drawing.Point(124, 55)
        Me.RDe.Name = "RDe"
        Me.RDe.Size = New System.Drawing.Size(56, 16)
        Me.RDe.TabIndex = 11
        Me.RDe.Text = "DE"
        '
        'RTot
        '
        Me.RTot.Checked = True
        Me.RTot.Location = New System.Drawing.Point(84, 63)
        Me.RTot.Name = "RTot"
        Me.RTot.Size = New System.Drawing.Size(56, 16)
        Me.RTot.TabIndex = 12
        Me.RTot.TabStop = True
        Me.RTot.Text = "Tot"
        '
        'TResultats
        '
        Me.TResultats.AcceptsReturn = True
        Me.TResultats.AcceptsTab = True
        Me.TResultats.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TResultats.Location = New System.Drawing.Point(0, 95)
        Me.TResultats.Multiline = True
        Me.TResultats.Name = "TResultats"
        Me.TResultats.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TResultats.Size = New System.Drawing.Size(400, 201)
        Me.TResultats.TabIndex = 13
        Me.TResultats.Text = ""
        Me.TResultats.WordWrap = False
        '
        'BCerca
        '
        Me.BCerca.Location = New System.Drawing.Point(282, 31)
        Me.BCerca.Name = "BCerca"
        Me.BCerca.Size = New System.Drawing.Size(48, 20)
        Me.BCerca.TabIndex = 14
        Me.BCerca.Text = "Cercar"
        '
        'TCerca
        '
        Me.TCerca.Location = New System.Drawing.Point(70, 31)
        Me.TCerca.Name = "TCerca"
        Me.TCerca.Size = New System.Drawing.Size(208, 20)
        Me.TCerca.TabIndex = 15
        Me.TCerca.Text = ""
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label13)
        Me.TabPage7.Controls.Add(Me.Label12)
        Me.TabPage7.Controls.Add(Me.Label11)
        Me.TabPage7.Controls.Add(Me.Label10)
        Me.TabPage7.Controls.Add(Me.Label9)
        Me.TabPage7.Controls.Add(Me.LinkLabel1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(400, 294)
        Me.TabPage7.TabIndex = 5
        Me.TabPage7.Text = "En quant a.."
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(16, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(368, 48)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Aquest programa és totalment gratuït, només us demanem que siusplau envieu les vo" & _
        "stres Bases de Dades que creeu a contacte@paraulari.example per poder ampliar el dic" & _
        "cionari online lliure GPL"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(4, 144)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(392, 48)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Aquest programa ha estat desenvolupat per facilitar l'aprenentatge i memorització" & _
        " de paraules així com facilitar la introducció de les mateixes al diccionari lli" & _
        "ure GPL www.paraulari.example "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(376, 40)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Tant el programa Targetes per PC com el que és per PocketPC/PDA han estat desenvo" & _
        "lupades per Pere Exemple. Tots els drets Reservats"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 256)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(384, 24)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "© 2005 - 2006 pels padrins. Llicència GNU Public License."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(0, 232)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(400, 16)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Diccionari Alemany Català GPL / GPL Deutsches Katalanisches Wörterbuch"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(104, 208)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(168, 16)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Anar a la Web de paraulari.example"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem5, Me.MenuItem6, Me.MenuItem7})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem3, Me.MenuItem2})
        Me.MenuItem1.Text = "Fitxer"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "En quant a TargetesPC"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "Sortir"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "Afegir Paraula"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "Iniciar Test"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 3
        Me.MenuItem7.Text = "Cercar"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(426, 339)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "Targetes PC 1.04"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
