<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Tab = New System.Windows.Forms.TabControl
        Me.tabPozvanky = New System.Windows.Forms.TabPage
        Me.TABSMS = New System.Windows.Forms.TabControl
        Me.TabPozvanka = New System.Windows.Forms.TabPage
        Me.gpEmail = New System.Windows.Forms.GroupBox
        Me.txtemailadresa = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtEmailPozvanka = New System.Windows.Forms.TextBox
        Me.gpSMS = New System.Windows.Forms.GroupBox
        Me.txtTC = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSMSPozvanka = New System.Windows.Forms.TextBox
        Me.cbDorucenie = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.DTPCas = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.DTPDatum = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.cbTypPozvankyID2 = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.TabZoznamPozvanok = New System.Windows.Forms.TabPage
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.grdview = New DeleteKeyDataGridView
        Me.pkid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.phone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OK = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.dorucene = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.msg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtTC2 = New System.Windows.Forms.TextBox
        Me.chckTC = New System.Windows.Forms.CheckBox
        Me.chckEmail = New System.Windows.Forms.CheckBox
        Me.chckSms = New System.Windows.Forms.CheckBox
        Me.DTPDo = New System.Windows.Forms.DateTimePicker
        Me.chckDo = New System.Windows.Forms.CheckBox
        Me.DTPOd = New System.Windows.Forms.DateTimePicker
        Me.chckOd = New System.Windows.Forms.CheckBox
        Me.chckUnsent = New System.Windows.Forms.CheckBox
        Me.chckSent = New System.Windows.Forms.CheckBox
        Me.tabTypyPozvanok = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.cbHodina = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtDni = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.txtSMS = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbTypPozvankyID = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tabCredit = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblprice = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.grpKredit = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblCredit = New System.Windows.Forms.Label
        Me.gpActivation = New System.Windows.Forms.GroupBox
        Me.lblCodeDes = New System.Windows.Forms.Label
        Me.lblCode = New System.Windows.Forms.Label
        Me.btnActivate = New System.Windows.Forms.Button
        Me.lblInfo = New System.Windows.Forms.Label
        Me.TabPodmienky = New System.Windows.Forms.TabPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnNesuhlasim = New System.Windows.Forms.Button
        Me.BtnAkceptujem = New System.Windows.Forms.Button
        Me.txtPodmienky = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Tab.SuspendLayout()
        Me.tabPozvanky.SuspendLayout()
        Me.TABSMS.SuspendLayout()
        Me.TabPozvanka.SuspendLayout()
        Me.gpEmail.SuspendLayout()
        Me.gpSMS.SuspendLayout()
        Me.TabZoznamPozvanok.SuspendLayout()
        CType(Me.grdview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.tabTypyPozvanok.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tabCredit.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpKredit.SuspendLayout()
        Me.gpActivation.SuspendLayout()
        Me.TabPodmienky.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tab
        '
        Me.Tab.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab.Controls.Add(Me.tabPozvanky)
        Me.Tab.Controls.Add(Me.tabTypyPozvanok)
        Me.Tab.Controls.Add(Me.tabCredit)
        Me.Tab.Controls.Add(Me.TabPodmienky)
        Me.Tab.Location = New System.Drawing.Point(2, 63)
        Me.Tab.Multiline = True
        Me.Tab.Name = "Tab"
        Me.Tab.SelectedIndex = 0
        Me.Tab.Size = New System.Drawing.Size(553, 580)
        Me.Tab.TabIndex = 1
        '
        'tabPozvanky
        '
        Me.tabPozvanky.Controls.Add(Me.TABSMS)
        Me.tabPozvanky.Location = New System.Drawing.Point(23, 4)
        Me.tabPozvanky.Name = "tabPozvanky"
        Me.tabPozvanky.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPozvanky.Size = New System.Drawing.Size(526, 572)
        Me.tabPozvanky.TabIndex = 0
        Me.tabPozvanky.Text = "Pozvánky"
        Me.tabPozvanky.UseVisualStyleBackColor = True
        '
        'TABSMS
        '
        Me.TABSMS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TABSMS.Controls.Add(Me.TabPozvanka)
        Me.TABSMS.Controls.Add(Me.TabZoznamPozvanok)
        Me.TABSMS.Location = New System.Drawing.Point(6, 6)
        Me.TABSMS.Name = "TABSMS"
        Me.TABSMS.SelectedIndex = 0
        Me.TABSMS.Size = New System.Drawing.Size(517, 560)
        Me.TABSMS.TabIndex = 8
        '
        'TabPozvanka
        '
        Me.TabPozvanka.Controls.Add(Me.gpEmail)
        Me.TabPozvanka.Controls.Add(Me.gpSMS)
        Me.TabPozvanka.Controls.Add(Me.cbDorucenie)
        Me.TabPozvanka.Controls.Add(Me.Label17)
        Me.TabPozvanka.Controls.Add(Me.DTPCas)
        Me.TabPozvanka.Controls.Add(Me.Label16)
        Me.TabPozvanka.Controls.Add(Me.DTPDatum)
        Me.TabPozvanka.Controls.Add(Me.Label15)
        Me.TabPozvanka.Controls.Add(Me.cbTypPozvankyID2)
        Me.TabPozvanka.Controls.Add(Me.Label13)
        Me.TabPozvanka.Controls.Add(Me.lblStatus)
        Me.TabPozvanka.Controls.Add(Me.btnSave)
        Me.TabPozvanka.Location = New System.Drawing.Point(4, 22)
        Me.TabPozvanka.Name = "TabPozvanka"
        Me.TabPozvanka.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPozvanka.Size = New System.Drawing.Size(509, 534)
        Me.TabPozvanka.TabIndex = 0
        Me.TabPozvanka.Text = "Nová pozvánka"
        Me.TabPozvanka.UseVisualStyleBackColor = True
        '
        'gpEmail
        '
        Me.gpEmail.Controls.Add(Me.txtemailadresa)
        Me.gpEmail.Controls.Add(Me.Label18)
        Me.gpEmail.Controls.Add(Me.Label19)
        Me.gpEmail.Controls.Add(Me.txtEmailPozvanka)
        Me.gpEmail.Location = New System.Drawing.Point(9, 308)
        Me.gpEmail.Name = "gpEmail"
        Me.gpEmail.Size = New System.Drawing.Size(496, 194)
        Me.gpEmail.TabIndex = 29
        Me.gpEmail.TabStop = False
        Me.gpEmail.Text = "E-mail pozvánka"
        '
        'txtemailadresa
        '
        Me.txtemailadresa.Location = New System.Drawing.Point(10, 42)
        Me.txtemailadresa.Name = "txtemailadresa"
        Me.txtemailadresa.Size = New System.Drawing.Size(216, 20)
        Me.txtemailadresa.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 13)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Emailová správa:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(219, 13)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "E-mailová adresa: (napr. info@bulkmsg.example)"
        '
        'txtEmailPozvanka
        '
        Me.txtEmailPozvanka.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmailPozvanka.Location = New System.Drawing.Point(6, 94)
        Me.txtEmailPozvanka.MaxLength = 4000
        Me.txtEmailPozvanka.Multiline = True
        Me.txtEmailPozvanka.Name = "txtEmailPozvanka"
        Me.txtEmailPozvanka.Size = New System.Drawing.Size(484, 94)
        Me.txtEmailPozvanka.TabIndex = 7
        '
        'gpSMS
        '
        Me.gpSMS.Controls.Add(Me.txtTC)
        Me.gpSMS.Controls.Add(Me.Label2)
        Me.gpSMS.Controls.Add(Me.Label1)
        Me.gpSMS.Controls.Add(Me.txtSMSPozvanka)
        Me.gpSMS.Location = New System.Drawing.Point(12, 158)
        Me.gpSMS.Name = "gpSMS"
        Me.gpSMS.Size = New System.Drawing.Size(490, 144)
        Me.gpSMS.TabIndex = 28
        Me.gpSMS.TabStop = False
        Me.gpSMS.Text = "SMS pozvánka"
        '
        'txtTC
        '
        Me.txtTC.Location = New System.Drawing.Point(10, 42)
        Me.txtTC.Name = "txtTC"
        Me.txtTC.Size = New System.Drawing.Size(186, 20)
        Me.txtTC.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "SMS správa(max 160 znakov):"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Telefónne číslo: (napr. 421900000000)"
        '
        'txtSMSPozvanka
        '
        Me.txtSMSPozvanka.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMSPozvanka.Location = New System.Drawing.Point(6, 89)
        Me.txtSMSPozvanka.MaxLength = 160
        Me.txtSMSPozvanka.Multiline = True
        Me.txtSMSPozvanka.Name = "txtSMSPozvanka"
        Me.txtSMSPozvanka.Size = New System.Drawing.Size(478, 50)
        Me.txtSMSPozvanka.TabIndex = 5
        '
        'cbDorucenie
        '
        Me.cbDorucenie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDorucenie.FormattingEnabled = True
        Me.cbDorucenie.Items.AddRange(New Object() {"SMS", "e-mailu", "SMS a e-mailu"})
        Me.cbDorucenie.Location = New System.Drawing.Point(9, 73)
        Me.cbDorucenie.Name = "cbDorucenie"
        Me.cbDorucenie.Size = New System.Drawing.Size(227, 21)
        Me.cbDorucenie.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 58)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(177, 13)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "Pozvánka bude doručená pomocou"
        '
        'DTPCas
        '
        Me.DTPCas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DTPCas.FormattingEnabled = True
        Me.DTPCas.Location = New System.Drawing.Point(189, 122)
        Me.DTPCas.Name = "DTPCas"
        Me.DTPCas.Size = New System.Drawing.Size(100, 21)
        Me.DTPCas.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(170, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "o"
        '
        'DTPDatum
        '
        Me.DTPDatum.CustomFormat = "dd.MM.yyyy"
        Me.DTPDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDatum.Location = New System.Drawing.Point(12, 122)
        Me.DTPDatum.Name = "DTPDatum"
        Me.DTPDatum.Size = New System.Drawing.Size(154, 20)
        Me.DTPDatum.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 107)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(153, 13)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Deň a čas odoslania pozvánky"
        '
        'cbTypPozvankyID2
        '
        Me.cbTypPozvankyID2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTypPozvankyID2.FormattingEnabled = True
        Me.cbTypPozvankyID2.Location = New System.Drawing.Point(9, 29)
        Me.cbTypPozvankyID2.Name = "cbTypPozvankyID2"
        Me.cbTypPozvankyID2.Size = New System.Drawing.Size(349, 21)
        Me.cbTypPozvankyID2.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Typ pozvánky"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(3, 494)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 13)
        Me.lblStatus.TabIndex = 18
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(9, 505)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(124, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Vložiť do zoznamu pozvánok"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'TabZoznamPozvanok
        '
        Me.TabZoznamPozvanok.Controls.Add(Me.Label21)
        Me.TabZoznamPozvanok.Controls.Add(Me.Label20)
        Me.TabZoznamPozvanok.Controls.Add(Me.grdview)
        Me.TabZoznamPozvanok.Controls.Add(Me.GroupBox6)
        Me.TabZoznamPozvanok.Location = New System.Drawing.Point(4, 22)
        Me.TabZoznamPozvanok.Name = "TabZoznamPozvanok"
        Me.TabZoznamPozvanok.Padding = New System.Windows.Forms.Padding(3)
        Me.TabZoznamPozvanok.Size = New System.Drawing.Size(509, 534)
        Me.TabZoznamPozvanok.TabIndex = 1
        Me.TabZoznamPozvanok.Text = "Zoznam pozvánok"
        Me.TabZoznamPozvanok.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(0, 513)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(305, 13)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "(Zmazanie záznamu v rade môžete uskutočniť klávesou delete)"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(365, 514)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(141, 13)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Zobrazených 500 záznamov"
        '
        'grdview
        '
        Me.grdview.AllowUserToAddRows = False
        Me.grdview.AllowUserToResizeColumns = False
        Me.grdview.AllowUserToResizeRows = False
        Me.grdview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdview.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdview.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.pkid, Me.phone, Me.dt, Me.OK, Me.dorucene, Me.msg})
        Me.grdview.Location = New System.Drawing.Point(-43, 98)
        Me.grdview.Name = "grdview"
        Me.grdview.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdview.Size = New System.Drawing.Size(549, 413)
        Me.grdview.TabIndex = 2
        '
        'pkid
        '
        Me.pkid.Frozen = True
        Me.pkid.HeaderText = "pkid"
        Me.pkid.Name = "pkid"
        Me.pkid.ReadOnly = True
        Me.pkid.Visible = False
        '
        'phone
        '
        Me.phone.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.phone.HeaderText = "T.č./e-mail"
        Me.phone.Name = "phone"
        Me.phone.ReadOnly = True
        Me.phone.Width = 83
        '
        'dt
        '
        Me.dt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.dt.HeaderText = "Dátum odoslania"
        Me.dt.Name = "dt"
        Me.dt.ReadOnly = True
        Me.dt.Width = 102
        '
        'OK
        '
        Me.OK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.OK.HeaderText = "Odoslané"
        Me.OK.Name = "OK"
        Me.OK.ReadOnly = True
        Me.OK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OK.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.OK.Width = 77
        '
        'dorucene
        '
        Me.dorucene.HeaderText = "Doručené"
        Me.dorucene.Name = "dorucene"
        Me.dorucene.ReadOnly = True
        '
        'msg
        '
        Me.msg.HeaderText = "Správa"
        Me.msg.Name = "msg"
        Me.msg.ReadOnly = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.btnSearch)
        Me.GroupBox6.Controls.Add(Me.txtTC2)
        Me.GroupBox6.Controls.Add(Me.chckTC)
        Me.GroupBox6.Controls.Add(Me.chckEmail)
        Me.GroupBox6.Controls.Add(Me.chckSms)
        Me.GroupBox6.Controls.Add(Me.DTPDo)
        Me.GroupBox6.Controls.Add(Me.chckDo)
        Me.GroupBox6.Controls.Add(Me.DTPOd)
        Me.GroupBox6.Controls.Add(Me.chckOd)
        Me.GroupBox6.Controls.Add(Me.chckUnsent)
        Me.GroupBox6.Controls.Add(Me.chckSent)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(496, 95)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Filter pozvánok"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(408, 20)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 65)
        Me.btnSearch.TabIndex = 31
        Me.btnSearch.Text = "Hľadať"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtTC2
        '
        Me.txtTC2.Location = New System.Drawing.Point(110, 65)
        Me.txtTC2.Name = "txtTC2"
        Me.txtTC2.Size = New System.Drawing.Size(277, 20)
        Me.txtTC2.TabIndex = 30
        '
        'chckTC
        '
        Me.chckTC.AutoSize = True
        Me.chckTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chckTC.Location = New System.Drawing.Point(7, 66)
        Me.chckTC.Name = "chckTC"
        Me.chckTC.Size = New System.Drawing.Size(77, 17)
        Me.chckTC.TabIndex = 29
        Me.chckTC.Text = "T.č./e-mail"
        Me.chckTC.UseVisualStyleBackColor = True
        '
        'chckEmail
        '
        Me.chckEmail.AutoSize = True
        Me.chckEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chckEmail.Location = New System.Drawing.Point(110, 43)
        Me.chckEmail.Name = "chckEmail"
        Me.chckEmail.Size = New System.Drawing.Size(70, 17)
        Me.chckEmail.TabIndex = 28
        Me.chckEmail.Text = "len e-mail"
        Me.chckEmail.UseVisualStyleBackColor = True
        '
        'chckSms
        '
        Me.chckSms.AutoSize = True
        Me.chckSms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chckSms.Location = New System.Drawing.Point(110, 17)
        Me.chckSms.Name = "chckSms"
        Me.chckSms.Size = New System.Drawing.Size(66, 17)
        Me.chckSms.TabIndex = 27
        Me.chckSms.Text = "len SMS"
        Me.chckSms.UseVisualStyleBackColor = True
        '
        'DTPDo
        '
        Me.DTPDo.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DTPDo.CustomFormat = "dd.MM.yyyy"
        Me.DTPDo.Enabled = False
        Me.DTPDo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DTPDo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDo.Location = New System.Drawing.Point(287, 43)
        Me.DTPDo.Name = "DTPDo"
        Me.DTPDo.Size = New System.Drawing.Size(100, 20)
        Me.DTPDo.TabIndex = 26
        '
        'chckDo
        '
        Me.chckDo.AutoSize = True
        Me.chckDo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chckDo.Location = New System.Drawing.Point(193, 43)
        Me.chckDo.Name = "chckDo"
        Me.chckDo.Size = New System.Drawing.Size(88, 17)
        Me.chckDo.TabIndex = 25
        Me.chckDo.Text = "Pozvánky do"
        Me.chckDo.UseVisualStyleBackColor = True
        '
        'DTPOd
        '
        Me.DTPOd.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DTPOd.CustomFormat = "dd.MM.yyyy"
        Me.DTPOd.Enabled = False
        Me.DTPOd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DTPOd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPOd.Location = New System.Drawing.Point(287, 17)
        Me.DTPOd.Name = "DTPOd"
        Me.DTPOd.Size = New System.Drawing.Size(100, 20)
        Me.DTPOd.TabIndex = 24
        '
        'chckOd
        '
        Me.chckOd.AutoSize = True
        Me.chckOd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chckOd.Location = New System.Drawing.Point(193, 19)
        Me.chckOd.Name = "chckOd"
        Me.chckOd.Size = New System.Drawing.Size(88, 17)
        Me.chckOd.TabIndex = 2
        Me.chckOd.Text = "Pozvánky od"
        Me.chckOd.UseVisualStyleBackColor = True
        '
        'chckUnsent
        '
        Me.chckUnsent.AutoSize = True
        Me.chckUnsent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chckUnsent.Location = New System.Drawing.Point(7, 43)
        Me.chckUnsent.Name = "chckUnsent"
        Me.chckUnsent.Size = New System.Drawing.Size(98, 17)
        Me.chckUnsent.TabIndex = 1
        Me.chckUnsent.Text = "len neodoslané"
        Me.chckUnsent.UseVisualStyleBackColor = True
        '
        'chckSent
        '
        Me.chckSent.AutoSize = True
        Me.chckSent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chckSent.Location = New System.Drawing.Point(7, 20)
        Me.chckSent.Name = "chckSent"
        Me.chckSent.Size = New System.Drawing.Size(86, 17)
        Me.chckSent.TabIndex = 0
        Me.chckSent.Text = "len odoslané"
        Me.chckSent.UseVisualStyleBackColor = True
        '
        'tabTypyPozvanok
        '
        Me.tabTypyPozvanok.Controls.Add(Me.GroupBox2)
        Me.tabTypyPozvanok.Location = New System.Drawing.Point(23, 4)
        Me.tabTypyPozvanok.Name = "tabTypyPozvanok"
        Me.tabTypyPozvanok.Size = New System.Drawing.Size(526, 572)
        Me.tabTypyPozvanok.TabIndex = 2
        Me.tabTypyPozvanok.Text = "Typy pozvánok"
        Me.tabTypyPozvanok.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.cbHodina)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtDni)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtEmail)
        Me.GroupBox2.Controls.Add(Me.txtSMS)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cbTypPozvankyID)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(522, 534)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(17, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(216, 13)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Nastavte si šablóny  typov pozvánok"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(19, 357)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(177, 23)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "Uložiť šablónu notifikácie"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cbHodina
        '
        Me.cbHodina.FormattingEnabled = True
        Me.cbHodina.ItemHeight = 13
        Me.cbHodina.Location = New System.Drawing.Point(120, 314)
        Me.cbHodina.Name = "cbHodina"
        Me.cbHodina.Size = New System.Drawing.Size(100, 21)
        Me.cbHodina.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(19, 320)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Čas odosielania"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(224, 286)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "dní"
        '
        'txtDni
        '
        Me.txtDni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDni.Location = New System.Drawing.Point(120, 283)
        Me.txtDni.Name = "txtDni"
        Me.txtDni.Size = New System.Drawing.Size(100, 20)
        Me.txtDni.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 283)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Predvoliť odoslanie o"
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Location = New System.Drawing.Point(15, 177)
        Me.txtEmail.MaxLength = 4000
        Me.txtEmail.Multiline = True
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(499, 86)
        Me.txtEmail.TabIndex = 3
        '
        'txtSMS
        '
        Me.txtSMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMS.Location = New System.Drawing.Point(17, 98)
        Me.txtSMS.MaxLength = 160
        Me.txtSMS.Multiline = True
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.Size = New System.Drawing.Size(497, 54)
        Me.txtSMS.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 161)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(151, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Text e-mail(max 4000 znakov):"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "SMS správa(max 160 znakov):"
        '
        'cbTypPozvankyID
        '
        Me.cbTypPozvankyID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTypPozvankyID.FormattingEnabled = True
        Me.cbTypPozvankyID.Location = New System.Drawing.Point(17, 52)
        Me.cbTypPozvankyID.Name = "cbTypPozvankyID"
        Me.cbTypPozvankyID.Size = New System.Drawing.Size(340, 21)
        Me.cbTypPozvankyID.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Typy pozvánky:"
        '
        'tabCredit
        '
        Me.tabCredit.Controls.Add(Me.GroupBox4)
        Me.tabCredit.Controls.Add(Me.GroupBox3)
        Me.tabCredit.Controls.Add(Me.grpKredit)
        Me.tabCredit.Controls.Add(Me.gpActivation)
        Me.tabCredit.Location = New System.Drawing.Point(23, 4)
        Me.tabCredit.Name = "tabCredit"
        Me.tabCredit.Size = New System.Drawing.Size(526, 572)
        Me.tabCredit.TabIndex = 3
        Me.tabCredit.Text = "Stav kreditu"
        Me.tabCredit.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblprice)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(3, 296)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(519, 47)
        Me.GroupBox4.TabIndex = 28
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Cenna odosielaných SMS"
        '
        'lblprice
        '
        Me.lblprice.AutoSize = True
        Me.lblprice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblprice.Location = New System.Drawing.Point(6, 20)
        Me.lblprice.Name = "lblprice"
        Me.lblprice.Size = New System.Drawing.Size(16, 13)
        Me.lblprice.TabIndex = 30
        Me.lblprice.Text = "..."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 349)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(519, 219)
        Me.GroupBox3.TabIndex = 27
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Objednávka kreditu / suport"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(361, 203)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(158, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Hotline: +421 900 000 000"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(441, 169)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'grpKredit
        '
        Me.grpKredit.Controls.Add(Me.Label6)
        Me.grpKredit.Controls.Add(Me.Label5)
        Me.grpKredit.Controls.Add(Me.lblCredit)
        Me.grpKredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.grpKredit.Location = New System.Drawing.Point(3, 238)
        Me.grpKredit.Name = "grpKredit"
        Me.grpKredit.Size = New System.Drawing.Size(519, 52)
        Me.grpKredit.TabIndex = 26
        Me.grpKredit.TabStop = False
        Me.grpKredit.Text = "Stav kreditu:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(213, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "EUR."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 13)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Váš aktuálny stav kreditu  je "
        '
        'lblCredit
        '
        Me.lblCredit.AutoSize = True
        Me.lblCredit.Location = New System.Drawing.Point(155, 25)
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Size = New System.Drawing.Size(39, 13)
        Me.lblCredit.TabIndex = 26
        Me.lblCredit.Text = "0.000"
        '
        'gpActivation
        '
        Me.gpActivation.Controls.Add(Me.lblCodeDes)
        Me.gpActivation.Controls.Add(Me.lblCode)
        Me.gpActivation.Controls.Add(Me.btnActivate)
        Me.gpActivation.Controls.Add(Me.lblInfo)
        Me.gpActivation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gpActivation.Location = New System.Drawing.Point(3, 3)
        Me.gpActivation.Name = "gpActivation"
        Me.gpActivation.Size = New System.Drawing.Size(519, 229)
        Me.gpActivation.TabIndex = 24
        Me.gpActivation.TabStop = False
        Me.gpActivation.Text = "Aktivácia / vloženie nového čísla:"
        '
        'lblCodeDes
        '
        Me.lblCodeDes.AutoSize = True
        Me.lblCodeDes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCodeDes.Location = New System.Drawing.Point(121, 132)
        Me.lblCodeDes.Name = "lblCodeDes"
        Me.lblCodeDes.Size = New System.Drawing.Size(65, 13)
        Me.lblCodeDes.TabIndex = 6
        Me.lblCodeDes.Text = "vp(medzera)"
        '
        'lblCode
        '
        Me.lblCode.AutoSize = True
        Me.lblCode.Location = New System.Drawing.Point(121, 119)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(25, 13)
        Me.lblCode.TabIndex = 5
        Me.lblCode.Text = "vp "
        '
        'btnActivate
        '
        Me.btnActivate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnActivate.Location = New System.Drawing.Point(20, 191)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(481, 22)
        Me.btnActivate.TabIndex = 4
        Me.btnActivate.Text = "Aktivuj aplikáciu na vložené čislo, SMS som odoslal podľa pokynov"
        Me.btnActivate.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(6, 14)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(455, 169)
        Me.lblInfo.TabIndex = 3
        Me.lblInfo.Text = resources.GetString("lblInfo.Text")
        '
        'TabPodmienky
        '
        Me.TabPodmienky.Controls.Add(Me.Label9)
        Me.TabPodmienky.Controls.Add(Me.btnNesuhlasim)
        Me.TabPodmienky.Controls.Add(Me.BtnAkceptujem)
        Me.TabPodmienky.Controls.Add(Me.txtPodmienky)
        Me.TabPodmienky.Location = New System.Drawing.Point(23, 4)
        Me.TabPodmienky.Name = "TabPodmienky"
        Me.TabPodmienky.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPodmienky.Size = New System.Drawing.Size(526, 572)
        Me.TabPodmienky.TabIndex = 4
        Me.TabPodmienky.Text = "Zmluva o poskytovaní"
        Me.TabPodmienky.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Licenčné podmienky:"
        '
        'btnNesuhlasim
        '
        Me.btnNesuhlasim.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNesuhlasim.Location = New System.Drawing.Point(278, 543)
        Me.btnNesuhlasim.Name = "btnNesuhlasim"
        Me.btnNesuhlasim.Size = New System.Drawing.Size(75, 23)
        Me.btnNesuhlasim.TabIndex = 2
        Me.btnNesuhlasim.Text = "Nesúhlasím"
        Me.btnNesuhlasim.UseVisualStyleBackColor = True
        '
        'BtnAkceptujem
        '
        Me.BtnAkceptujem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAkceptujem.Location = New System.Drawing.Point(371, 543)
        Me.BtnAkceptujem.Name = "BtnAkceptujem"
        Me.BtnAkceptujem.Size = New System.Drawing.Size(149, 23)
        Me.BtnAkceptujem.TabIndex = 1
        Me.BtnAkceptujem.Text = "Akceptujem a súhlasím"
        Me.BtnAkceptujem.UseVisualStyleBackColor = True
        '
        'txtPodmienky
        '
        Me.txtPodmienky.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPodmienky.Location = New System.Drawing.Point(8, 32)
        Me.txtPodmienky.Multiline = True
        Me.txtPodmienky.Name = "txtPodmienky"
        Me.txtPodmienky.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPodmienky.Size = New System.Drawing.Size(515, 505)
        Me.txtPodmienky.TabIndex = 0
        Me.txtPodmienky.Text = resources.GetString("txtPodmienky.Text")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-3, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(562, 68)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PictureBox2.Location = New System.Drawing.Point(552, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(5000, 68)
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(555, 647)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Tab)
        Me.Name = "frmMain"
        Me.Text = "Notifikátor 1.09"
        Me.Tab.ResumeLayout(False)
        Me.tabPozvanky.ResumeLayout(False)
        Me.TABSMS.ResumeLayout(False)
        Me.TabPozvanka.ResumeLayout(False)
        Me.TabPozvanka.PerformLayout()
        Me.gpEmail.ResumeLayout(False)
        Me.gpEmail.PerformLayout()
        Me.gpSMS.ResumeLayout(False)
        Me.gpSMS.PerformLayout()
        Me.TabZoznamPozvanok.ResumeLayout(False)
        Me.TabZoznamPozvanok.PerformLayout()
        CType(Me.grdview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.tabTypyPozvanok.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tabCredit.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpKredit.ResumeLayout(False)
        Me.grpKredit.PerformLayout()
        Me.gpActivation.ResumeLayout(False)
        Me.gpActivation.PerformLayout()
        Me.TabPodmienky.ResumeLayout(False)
        Me.TabPodmienky.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Tab As System.Windows.Forms.TabControl
    Friend WithEvents tabPozvanky As System.Windows.Forms.TabPage
    Friend WithEvents TABSMS As System.Windows.Forms.TabControl
    Friend WithEvents TabPozvanka As System.Windows.Forms.TabPage
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents TabZoznamPozvanok As System.Windows.Forms.TabPage
    Friend WithEvents tabTypyPozvanok As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tabCredit As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblprice As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grpKredit As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblCredit As System.Windows.Forms.Label
    Friend WithEvents gpActivation As System.Windows.Forms.GroupBox
    Friend WithEvents lblCodeDes As System.Windows.Forms.Label
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents TabPodmienky As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnNesuhlasim As System.Windows.Forms.Button
    Friend WithEvents BtnAkceptujem As System.Windows.Forms.Button
    Friend WithEvents txtPodmienky As System.Windows.Forms.TextBox
    Friend WithEvents cbTypPozvankyID As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDni As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtSMS As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbTypPozvankyID2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cbHodina As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DTPCas As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents DTPDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents gpSMS As System.Windows.Forms.GroupBox
    Friend WithEvents txtTC As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSMSPozvanka As System.Windows.Forms.TextBox
    Friend WithEvents cbDorucenie As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents gpEmail As System.Windows.Forms.GroupBox
    Friend WithEvents txtemailadresa As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtEmailPozvanka As System.Windows.Forms.TextBox
    Friend WithEvents grdview As DeleteKeyDataGridView
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chckUnsent As System.Windows.Forms.CheckBox
    Friend WithEvents chckSent As System.Windows.Forms.CheckBox
    Friend WithEvents chckOd As System.Windows.Forms.CheckBox
    Friend WithEvents chckEmail As System.Windows.Forms.CheckBox
    Friend WithEvents chckSms As System.Windows.Forms.CheckBox
    Friend WithEvents DTPDo As System.Windows.Forms.DateTimePicker
    Friend WithEvents chckDo As System.Windows.Forms.CheckBox
    Friend WithEvents DTPOd As System.Windows.Forms.DateTimePicker
    Friend WithEvents chckTC As System.Windows.Forms.CheckBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtTC2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents pkid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents phone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OK As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dorucene As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents msg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
