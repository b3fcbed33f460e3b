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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Sister1 = New System.Windows.Forms.ComboBox()
        Me.Brother1 = New System.Windows.Forms.ComboBox()
        Me.workplace = New System.Windows.Forms.TextBox()
        Me.email = New System.Windows.Forms.TextBox()
        Me.PhoneN = New System.Windows.Forms.TextBox()
        Me.Addres = New System.Windows.Forms.TextBox()
        Me.dateYear = New System.Windows.Forms.ComboBox()
        Me.dateMonth = New System.Windows.Forms.ComboBox()
        Me.dateDay = New System.Windows.Forms.ComboBox()
        Me.SexWomen = New System.Windows.Forms.RadioButton()
        Me.SexMan = New System.Windows.Forms.RadioButton()
        Me.Name3 = New System.Windows.Forms.TextBox()
        Me.Name2 = New System.Windows.Forms.TextBox()
        Me.Name1 = New System.Windows.Forms.TextBox()
        Me.btnEraseData = New System.Windows.Forms.Button()
        Me.btnSaveData = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.FindData = New System.Windows.Forms.Button()
        Me.ListRes = New System.Windows.Forms.ListBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PicSet = New System.Windows.Forms.TextBox()
        Me.AddPic = New System.Windows.Forms.Button()
        Me.RemovePic = New System.Windows.Forms.Button()
        Me.WaterMark = New System.Windows.Forms.Button()
        Me.txtDataSet = New System.Windows.Forms.TextBox()
        Me.txtOpenFile = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListFiles = New System.Windows.Forms.ListBox()
        Me.ListPic = New System.Windows.Forms.ListBox()
        Me.ListFind = New System.Windows.Forms.ListBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.SaveStatus = New System.Windows.Forms.RadioButton()
        Me.SearchStatus = New System.Windows.Forms.RadioButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WorkStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAndActualizedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewAndSearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovePicsInToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutProfilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Sister1)
        Me.GroupBox1.Controls.Add(Me.Brother1)
        Me.GroupBox1.Controls.Add(Me.workplace)
        Me.GroupBox1.Controls.Add(Me.email)
        Me.GroupBox1.Controls.Add(Me.PhoneN)
        Me.GroupBox1.Controls.Add(Me.Addres)
        Me.GroupBox1.Controls.Add(Me.dateYear)
        Me.GroupBox1.Controls.Add(Me.dateMonth)
        Me.GroupBox1.Controls.Add(Me.dateDay)
        Me.GroupBox1.Controls.Add(Me.SexWomen)
        Me.GroupBox1.Controls.Add(Me.SexMan)
        Me.GroupBox1.Controls.Add(Me.Name3)
        Me.GroupBox1.Controls.Add(Me.Name2)
        Me.GroupBox1.Controls.Add(Me.Name1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(326, 294)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Данни :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(200, 270)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 13)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Сестра :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(82, 270)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Брат :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 244)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Работи / учи в :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 218)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "E-mail / чат :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 192)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Телефон :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 148)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Адрес :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Дата на раждане :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Пол :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Фамилия :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Презиме :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Име :"
        '
        'Sister1
        '
        Me.Sister1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Sister1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Sister1.FormattingEnabled = True
        Me.Sister1.Location = New System.Drawing.Point(255, 267)
        Me.Sister1.Name = "Sister1"
        Me.Sister1.Size = New System.Drawing.Size(60, 21)
        Me.Sister1.TabIndex = 15
        '
        'Brother1
        '
        Me.Brother1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Brother1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Brother1.FormattingEnabled = True
        Me.Brother1.Location = New System.Drawing.Point(125, 267)
        Me.Brother1.Name = "Brother1"
        Me.Brother1.Size = New System.Drawing.Size(60, 21)
        Me.Brother1.TabIndex = 14
        '
        'workplace
        '
        Me.workplace.Location = New System.Drawing.Point(125, 241)
        Me.workplace.MaxLength = 100
        Me.workplace.Name = "workplace"
        Me.workplace.Size = New System.Drawing.Size(190, 20)
        Me.workplace.TabIndex = 13
        '
        'email
        '
        Me.email.Location = New System.Drawing.Point(125, 215)
        Me.email.MaxLength = 500
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(190, 20)
        Me.email.TabIndex = 12
        '
        'PhoneN
        '
        Me.PhoneN.Location = New System.Drawing.Point(125, 189)
        Me.PhoneN.MaxLength = 50
        Me.PhoneN.Name = "PhoneN"
        Me.PhoneN.Size = New System.Drawing.Size(190, 20)
        Me.PhoneN.TabIndex = 11
        '
        'Addres
        '
        Me.Addres.Location = New System.Drawing.Point(125, 148)
        Me.Addres.MaxLength = 550
        Me.Addres.Name = "Addres"
        Me.Addres.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.Addres.Size = New System.Drawing.Size(190, 20)
        Me.Addres.TabIndex = 10
        '
        'dateYear
        '
        Me.dateYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dateYear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.dateYear.FormattingEnabled = True
        Me.dateYear.Location = New System.Drawing.Point(255, 118)
        Me.dateYear.Name = "dateYear"
        Me.dateYear.Size = New System.Drawing.Size(60, 21)
        Me.dateYear.TabIndex = 9
        '
        'dateMonth
        '
        Me.dateMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dateMonth.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.dateMonth.FormattingEnabled = True
        Me.dateMonth.Location = New System.Drawing.Point(189, 118)
        Me.dateMonth.Name = "dateMonth"
        Me.dateMonth.Size = New System.Drawing.Size(60, 21)
        Me.dateMonth.TabIndex = 8
        '
        'dateDay
        '
        Me.dateDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dateDay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.dateDay.FormattingEnabled = True
        Me.dateDay.Location = New System.Drawing.Point(125, 118)
        Me.dateDay.Name = "dateDay"
        Me.dateDay.Size = New System.Drawing.Size(60, 21)
        Me.dateDay.TabIndex = 7
        '
        'SexWomen
        '
        Me.SexWomen.AutoSize = True
        Me.SexWomen.Location = New System.Drawing.Point(192, 95)
        Me.SexWomen.Name = "SexWomen"
        Me.SexWomen.Size = New System.Drawing.Size(66, 17)
        Me.SexWomen.TabIndex = 6
        Me.SexWomen.TabStop = True
        Me.SexWomen.Text = "Женски"
        Me.SexWomen.UseVisualStyleBackColor = True
        '
        'SexMan
        '
        Me.SexMan.AutoSize = True
        Me.SexMan.Location = New System.Drawing.Point(125, 95)
        Me.SexMan.Name = "SexMan"
        Me.SexMan.Size = New System.Drawing.Size(61, 17)
        Me.SexMan.TabIndex = 5
        Me.SexMan.TabStop = True
        Me.SexMan.Text = "Мъжки"
        Me.SexMan.UseVisualStyleBackColor = True
        '
        'Name3
        '
        Me.Name3.Location = New System.Drawing.Point(125, 69)
        Me.Name3.MaxLength = 20
        Me.Name3.Name = "Name3"
        Me.Name3.Size = New System.Drawing.Size(190, 20)
        Me.Name3.TabIndex = 4
        '
        'Name2
        '
        Me.Name2.Location = New System.Drawing.Point(125, 45)
        Me.Name2.MaxLength = 20
        Me.Name2.Name = "Name2"
        Me.Name2.Size = New System.Drawing.Size(190, 20)
        Me.Name2.TabIndex = 3
        '
        'Name1
        '
        Me.Name1.Location = New System.Drawing.Point(125, 19)
        Me.Name1.MaxLength = 20
        Me.Name1.Name = "Name1"
        Me.Name1.Size = New System.Drawing.Size(190, 20)
        Me.Name1.TabIndex = 2
        '
        'btnEraseData
        '
        Me.btnEraseData.Location = New System.Drawing.Point(242, 166)
        Me.btnEraseData.Name = "btnEraseData"
        Me.btnEraseData.Size = New System.Drawing.Size(75, 23)
        Me.btnEraseData.TabIndex = 21
        Me.btnEraseData.Text = "Изтрий !"
        Me.btnEraseData.UseVisualStyleBackColor = True
        '
        'btnSaveData
        '
        Me.btnSaveData.BackColor = System.Drawing.Color.LightBlue
        Me.btnSaveData.Location = New System.Drawing.Point(503, 463)
        Me.btnSaveData.Name = "btnSaveData"
        Me.btnSaveData.Size = New System.Drawing.Size(100, 70)
        Me.btnSaveData.TabIndex = 26
        Me.btnSaveData.Text = "Запиши !"
        Me.btnSaveData.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.btnShowAll)
        Me.GroupBox2.Controls.Add(Me.btnOpen)
        Me.GroupBox2.Controls.Add(Me.FindData)
        Me.GroupBox2.Controls.Add(Me.ListRes)
        Me.GroupBox2.Controls.Add(Me.txtSearch)
        Me.GroupBox2.Controls.Add(Me.btnEraseData)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 350)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(326, 202)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Преглед / Търсене"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 43)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(242, 15)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Отваряне на запис (с двоен клик) :"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(242, 97)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 20
        Me.btnShowAll.Text = "Опресни"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(242, 68)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(75, 23)
        Me.btnOpen.TabIndex = 19
        Me.btnOpen.Text = "Отвори"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'FindData
        '
        Me.FindData.Location = New System.Drawing.Point(242, 17)
        Me.FindData.Name = "FindData"
        Me.FindData.Size = New System.Drawing.Size(75, 23)
        Me.FindData.TabIndex = 17
        Me.FindData.Text = "Търси"
        Me.FindData.UseVisualStyleBackColor = True
        '
        'ListRes
        '
        Me.ListRes.FormattingEnabled = True
        Me.ListRes.Location = New System.Drawing.Point(6, 68)
        Me.ListRes.Name = "ListRes"
        Me.ListRes.Size = New System.Drawing.Size(230, 121)
        Me.ListRes.TabIndex = 18
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(6, 19)
        Me.txtSearch.MaxLength = 20
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(230, 20)
        Me.txtSearch.TabIndex = 16
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(344, 78)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(259, 230)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'PicSet
        '
        Me.PicSet.Location = New System.Drawing.Point(448, 314)
        Me.PicSet.Name = "PicSet"
        Me.PicSet.ReadOnly = True
        Me.PicSet.Size = New System.Drawing.Size(155, 20)
        Me.PicSet.TabIndex = 22
        '
        'AddPic
        '
        Me.AddPic.Location = New System.Drawing.Point(344, 340)
        Me.AddPic.Name = "AddPic"
        Me.AddPic.Size = New System.Drawing.Size(140, 23)
        Me.AddPic.TabIndex = 23
        Me.AddPic.Text = "Избери снимка ..."
        Me.AddPic.UseVisualStyleBackColor = True
        '
        'RemovePic
        '
        Me.RemovePic.Location = New System.Drawing.Point(498, 340)
        Me.RemovePic.Name = "RemovePic"
        Me.RemovePic.Size = New System.Drawing.Size(105, 23)
        Me.RemovePic.TabIndex = 25
        Me.RemovePic.Text = "Премахни"
        Me.RemovePic.UseVisualStyleBackColor = True
        '
        'WaterMark
        '
        Me.WaterMark.Location = New System.Drawing.Point(344, 369)
        Me.WaterMark.Name = "WaterMark"
        Me.WaterMark.Size = New System.Drawing.Size(140, 23)
        Me.WaterMark.TabIndex = 24
        Me.WaterMark.Text = "Воден знак ..."
        Me.WaterMark.UseVisualStyleBackColor = True
        '
        'txtDataSet
        '
        Me.txtDataSet.Location = New System.Drawing.Point(344, 478)
        Me.txtDataSet.Multiline = True
        Me.txtDataSet.Name = "txtDataSet"
        Me.txtDataSet.Size = New System.Drawing.Size(50, 34)
        Me.txtDataSet.TabIndex = 24
        Me.txtDataSet.Visible = False
        '
        'txtOpenFile
        '
        Me.txtOpenFile.Location = New System.Drawing.Point(344, 518)
        Me.txtOpenFile.Multiline = True
        Me.txtOpenFile.Name = "txtOpenFile"
        Me.txtOpenFile.Size = New System.Drawing.Size(50, 28)
        Me.txtOpenFile.TabIndex = 25
        Me.txtOpenFile.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(344, 434)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(50, 30)
        Me.ListBox1.TabIndex = 26
        Me.ListBox1.Visible = False
        '
        'ListFiles
        '
        Me.ListFiles.FormattingEnabled = True
        Me.ListFiles.Location = New System.Drawing.Point(400, 434)
        Me.ListFiles.Name = "ListFiles"
        Me.ListFiles.Size = New System.Drawing.Size(51, 30)
        Me.ListFiles.TabIndex = 27
        Me.ListFiles.Visible = False
        '
        'ListPic
        '
        Me.ListPic.FormattingEnabled = True
        Me.ListPic.Location = New System.Drawing.Point(400, 509)
        Me.ListPic.Name = "ListPic"
        Me.ListPic.Size = New System.Drawing.Size(47, 30)
        Me.ListPic.TabIndex = 28
        Me.ListPic.Visible = False
        '
        'ListFind
        '
        Me.ListFind.FormattingEnabled = True
        Me.ListFind.Location = New System.Drawing.Point(400, 470)
        Me.ListFind.Name = "ListFind"
        Me.ListFind.Size = New System.Drawing.Size(51, 30)
        Me.ListFind.TabIndex = 29
        Me.ListFind.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 565)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(615, 22)
        Me.StatusStrip1.TabIndex = 30
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel3.Text = "|"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.Green
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(57, 17)
        Me.ToolStripStatusLabel4.Text = "Добавен:"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.ForeColor = System.Drawing.Color.Green
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(12, 17)
        Me.ToolStripStatusLabel5.Text = "-"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.ForeColor = System.Drawing.Color.Blue
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(87, 17)
        Me.ToolStripStatusLabel6.Text = "Актуализиран:"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.ForeColor = System.Drawing.Color.Blue
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(12, 17)
        Me.ToolStripStatusLabel7.Text = "-"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(360, 166)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 16)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Not set image"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(360, 182)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 16)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "No File"
        '
        'SaveStatus
        '
        Me.SaveStatus.AutoSize = True
        Me.SaveStatus.BackColor = System.Drawing.Color.White
        Me.SaveStatus.ForeColor = System.Drawing.Color.Red
        Me.SaveStatus.Location = New System.Drawing.Point(135, 29)
        Me.SaveStatus.Name = "SaveStatus"
        Me.SaveStatus.Size = New System.Drawing.Size(158, 17)
        Me.SaveStatus.TabIndex = 0
        Me.SaveStatus.TabStop = True
        Me.SaveStatus.Text = "Добавяне / Актуализация"
        Me.SaveStatus.UseVisualStyleBackColor = False
        '
        'SearchStatus
        '
        Me.SearchStatus.AutoSize = True
        Me.SearchStatus.BackColor = System.Drawing.Color.White
        Me.SearchStatus.ForeColor = System.Drawing.Color.Green
        Me.SearchStatus.Location = New System.Drawing.Point(299, 29)
        Me.SearchStatus.Name = "SearchStatus"
        Me.SearchStatus.Size = New System.Drawing.Size(123, 17)
        Me.SearchStatus.TabIndex = 1
        Me.SearchStatus.TabStop = True
        Me.SearchStatus.Text = "Преглед / Търсене"
        Me.SearchStatus.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(615, 24)
        Me.MenuStrip1.TabIndex = 35
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WorkStatusToolStripMenuItem, Me.NewRecordToolStripMenuItem, Me.MovePicsInToolStripMenuItem, Me.ToolStripSeparator1, Me.AboutProfilesToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.FileToolStripMenuItem.Text = "Меню"
        '
        'WorkStatusToolStripMenuItem
        '
        Me.WorkStatusToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveAndActualizedToolStripMenuItem, Me.ViewAndSearchToolStripMenuItem})
        Me.WorkStatusToolStripMenuItem.Name = "WorkStatusToolStripMenuItem"
        Me.WorkStatusToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.WorkStatusToolStripMenuItem.Text = "Работен режим ->"
        '
        'SaveAndActualizedToolStripMenuItem
        '
        Me.SaveAndActualizedToolStripMenuItem.Name = "SaveAndActualizedToolStripMenuItem"
        Me.SaveAndActualizedToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.SaveAndActualizedToolStripMenuItem.Text = "Добавяне / Актуализация"
        '
        'ViewAndSearchToolStripMenuItem
        '
        Me.ViewAndSearchToolStripMenuItem.Name = "ViewAndSearchToolStripMenuItem"
        Me.ViewAndSearchToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ViewAndSearchToolStripMenuItem.Text = "Преглед / Търсене"
        '
        'NewRecordToolStripMenuItem
        '
        Me.NewRecordToolStripMenuItem.Name = "NewRecordToolStripMenuItem"
        Me.NewRecordToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.NewRecordToolStripMenuItem.Text = "Нов"
        '
        'MovePicsInToolStripMenuItem
        '
        Me.MovePicsInToolStripMenuItem.Name = "MovePicsInToolStripMenuItem"
        Me.MovePicsInToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.MovePicsInToolStripMenuItem.Text = "Премести асоциираните снимки в C:\profiles"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(319, 6)
        '
        'AboutProfilesToolStripMenuItem
        '
        Me.AboutProfilesToolStripMenuItem.Name = "AboutProfilesToolStripMenuItem"
        Me.AboutProfilesToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.AboutProfilesToolStripMenuItem.Text = "За програмата"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.CloseToolStripMenuItem.Text = "Затвори"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(344, 317)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 13)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Файл за снимка :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 15)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Работен режим :"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(344, 61)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(244, 13)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "Снимка (отваряне на съд. папка с двоен клик)"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(503, 539)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 23)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "За автора"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 587)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.SearchStatus)
        Me.Controls.Add(Me.SaveStatus)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnSaveData)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ListFind)
        Me.Controls.Add(Me.ListPic)
        Me.Controls.Add(Me.ListFiles)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.txtOpenFile)
        Me.Controls.Add(Me.txtDataSet)
        Me.Controls.Add(Me.WaterMark)
        Me.Controls.Add(Me.RemovePic)
        Me.Controls.Add(Me.AddPic)
        Me.Controls.Add(Me.PicSet)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ProFiles"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dateYear As System.Windows.Forms.ComboBox
    Friend WithEvents dateMonth As System.Windows.Forms.ComboBox
    Friend WithEvents dateDay As System.Windows.Forms.ComboBox
    Friend WithEvents SexWomen As System.Windows.Forms.RadioButton
    Friend WithEvents SexMan As System.Windows.Forms.RadioButton
    Friend WithEvents Name3 As System.Windows.Forms.TextBox
    Friend WithEvents Name2 As System.Windows.Forms.TextBox
    Friend WithEvents Name1 As System.Windows.Forms.TextBox
    Friend WithEvents workplace As System.Windows.Forms.TextBox
    Friend WithEvents email As System.Windows.Forms.TextBox
    Friend WithEvents PhoneN As System.Windows.Forms.TextBox
    Friend WithEvents Addres As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveData As System.Windows.Forms.Button
    Friend WithEvents btnEraseData As System.Windows.Forms.Button
    Friend WithEvents Sister1 As System.Windows.Forms.ComboBox
    Friend WithEvents Brother1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents FindData As System.Windows.Forms.Button
    Friend WithEvents ListRes As System.Windows.Forms.ListBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSet As System.Windows.Forms.TextBox
    Friend WithEvents AddPic As System.Windows.Forms.Button
    Friend WithEvents RemovePic As System.Windows.Forms.Button
    Friend WithEvents WaterMark As System.Windows.Forms.Button
    Friend WithEvents txtDataSet As System.Windows.Forms.TextBox
    Friend WithEvents txtOpenFile As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListFiles As System.Windows.Forms.ListBox
    Friend WithEvents ListPic As System.Windows.Forms.ListBox
    Friend WithEvents ListFind As System.Windows.Forms.ListBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents SaveStatus As System.Windows.Forms.RadioButton
    Friend WithEvents SearchStatus As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NewRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovePicsInToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutProfilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents WorkStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewAndSearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAndActualizedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
