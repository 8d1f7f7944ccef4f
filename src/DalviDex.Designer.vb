<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DalviDex
    Inherits ISH.PlugInLib.AbstractPlugInUC

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DalviDex))
        Me.panMain = New System.Windows.Forms.Panel()
        Me.lblNoDataSource = New System.Windows.Forms.Label()
        Me.lblNotSelected = New System.Windows.Forms.Label()
        Me.panFL = New System.Windows.Forms.Panel()
        Me.cmdZuwLoe = New System.Windows.Forms.Button()
        Me.cmdZuw = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.warnPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.panTop = New System.Windows.Forms.Panel()
        Me.btnTriggerStatKennExport = New System.Windows.Forms.Button()
        Me.ToolTipZuw = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cbBodenkonstruktion = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Krisenraum = New System.Windows.Forms.CheckBox()
        Me.cbDeckenart = New System.Windows.Forms.ComboBox()
        Me.cbDeckenkonstruktion = New System.Windows.Forms.ComboBox()
        Me.cbBelegbar = New System.Windows.Forms.ComboBox()
        Me.cbMietzustand = New System.Windows.Forms.ComboBox()
        Me.lbZoneVal = New System.Windows.Forms.Label()
        Me.cbSicherheitszone = New System.Windows.Forms.ComboBox()
        Me.lblSicherheitswertigkeit = New System.Windows.Forms.Label()
        Me.lblSicherheitswertigkeitkorr = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbRadlastkategorie = New System.Windows.Forms.ComboBox()
        Me.lblSicherheitswertigkeitkorrVal = New System.Windows.Forms.Label()
        Me.lblSicherheitswertigkeitVal = New System.Windows.Forms.Label()
        Me.cbSicherheitsklasse = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nupNutzwertfaktor = New ISHPlugIn.NullableNumericUpDown()
        Me.nupSicherheitsfaktor = New ISHPlugIn.NullableNumericUpDown()
        Me.nupSicherheitskorrekturfaktor = New ISHPlugIn.NullableNumericUpDown()
        Me.nupDeckennutzlast = New ISHPlugIn.NullableNumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtpRaumzuordnung = New System.Windows.Forms.DateTimePicker()
        Me.txtRaumzuordnung = New System.Windows.Forms.TextBox()
        Me.lblNutzwertVal = New System.Windows.Forms.Label()
        Me.panMain.SuspendLayout()
        Me.panFL.SuspendLayout()
        CType(Me.warnPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTop.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panMain
        '
        Me.panMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panMain.Controls.Add(Me.lblNoDataSource)
        Me.panMain.Controls.Add(Me.lblNotSelected)
        Me.panMain.Controls.Add(Me.panFL)
        Me.panMain.Location = New System.Drawing.Point(3, 138)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(947, 588)
        Me.panMain.TabIndex = 8
        '
        'lblNoDataSource
        '
        Me.lblNoDataSource.AutoSize = True
        Me.lblNoDataSource.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoDataSource.ForeColor = System.Drawing.Color.Firebrick
        Me.lblNoDataSource.Location = New System.Drawing.Point(271, 552)
        Me.lblNoDataSource.Name = "lblNoDataSource"
        Me.lblNoDataSource.Size = New System.Drawing.Size(240, 18)
        Me.lblNoDataSource.TabIndex = 11
        Me.lblNoDataSource.Text = "Datenquellen nicht vorhanden!"
        '
        'lblNotSelected
        '
        Me.lblNotSelected.AutoSize = True
        Me.lblNotSelected.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotSelected.ForeColor = System.Drawing.Color.Firebrick
        Me.lblNotSelected.Location = New System.Drawing.Point(133, 552)
        Me.lblNotSelected.Name = "lblNotSelected"
        Me.lblNotSelected.Size = New System.Drawing.Size(174, 18)
        Me.lblNotSelected.TabIndex = 10
        Me.lblNotSelected.Text = "Keine Fläche gewählt!"
        '
        'panFL
        '
        Me.panFL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panFL.AutoScroll = True
        Me.panFL.BackColor = System.Drawing.SystemColors.Window
        Me.panFL.Controls.Add(Me.cmdZuwLoe)
        Me.panFL.Controls.Add(Me.cmdZuw)
        Me.panFL.Location = New System.Drawing.Point(0, -10)
        Me.panFL.Name = "panFL"
        Me.panFL.Size = New System.Drawing.Size(947, 549)
        Me.panFL.TabIndex = 7
        '
        'cmdZuwLoe
        '
        Me.cmdZuwLoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdZuwLoe.Image = CType(resources.GetObject("cmdZuwLoe.Image"), System.Drawing.Image)
        Me.cmdZuwLoe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdZuwLoe.Location = New System.Drawing.Point(594, 513)
        Me.cmdZuwLoe.Name = "cmdZuwLoe"
        Me.cmdZuwLoe.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.cmdZuwLoe.Size = New System.Drawing.Size(127, 24)
        Me.cmdZuwLoe.TabIndex = 26
        Me.cmdZuwLoe.Text = "Zuweisung löschen"
        Me.cmdZuwLoe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdZuwLoe.UseVisualStyleBackColor = True
        Me.cmdZuwLoe.Visible = False
        '
        'cmdZuw
        '
        Me.cmdZuw.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdZuw.Image = My.Resources.Resources.icon_save
        Me.cmdZuw.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdZuw.Location = New System.Drawing.Point(860, 499)
        Me.cmdZuw.Name = "cmdZuw"
        Me.cmdZuw.Size = New System.Drawing.Size(84, 24)
        Me.cmdZuw.TabIndex = 2
        Me.cmdZuw.Text = "Speichern"
        Me.cmdZuw.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdZuw.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 109)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 16)
        Me.Label14.TabIndex = 73
        Me.Label14.Text = "Deckennutzlast"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 83)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(122, 16)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Deckenkonstruktion"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 16)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Deckenart"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 16)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Bodenkonstruktion"
        '
        'warnPro
        '
        Me.warnPro.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.warnPro.ContainerControl = Me
        Me.warnPro.Icon = CType(resources.GetObject("warnPro.Icon"), System.Drawing.Icon)
        '
        'errPro
        '
        Me.errPro.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errPro.ContainerControl = Me
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.SystemColors.Window
        Me.panTop.Controls.Add(Me.btnTriggerStatKennExport)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(0, 0)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(953, 122)
        Me.panTop.TabIndex = 15
        '
        'btnTriggerStatKennExport
        '
        Me.btnTriggerStatKennExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTriggerStatKennExport.Location = New System.Drawing.Point(724, 96)
        Me.btnTriggerStatKennExport.Name = "btnTriggerStatKennExport"
        Me.btnTriggerStatKennExport.Size = New System.Drawing.Size(223, 23)
        Me.btnTriggerStatKennExport.TabIndex = 0
        Me.btnTriggerStatKennExport.Text = "Stat. Kennzahlen senden"
        Me.btnTriggerStatKennExport.UseVisualStyleBackColor = True
        Me.btnTriggerStatKennExport.Visible = False
        '
        'ToolTipZuw
        '
        Me.ToolTipZuw.ShowAlways = True
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 213)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 16)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "Nutzwertfaktor"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 265)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(155, 16)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "Sicherheitskorrekturfaktor"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 239)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 16)
        Me.Label12.TabIndex = 79
        Me.Label12.Text = "Sicherheitsfaktor"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 135)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 16)
        Me.Label13.TabIndex = 80
        Me.Label13.Text = "Sicherheitszone"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 187)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 16)
        Me.Label16.TabIndex = 81
        Me.Label16.Text = "Sicherheitsklasse"
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 31)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 16)
        Me.Label20.TabIndex = 85
        Me.Label20.Text = "Belegbar"
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(3, 161)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 16)
        Me.Label21.TabIndex = 86
        Me.Label21.Text = "Mietzustand"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Window
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 190.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 196.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 352.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cbBodenkonstruktion, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Krisenraum, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbDeckenart, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cbDeckenkonstruktion, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cbBelegbar, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cbMietzustand, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lbZoneVal, 3, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cbSicherheitszone, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSicherheitswertigkeit, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSicherheitswertigkeitkorr, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.cbRadlastkategorie, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSicherheitswertigkeitkorrVal, 3, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSicherheitswertigkeitVal, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.cbSicherheitsklasse, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.nupNutzwertfaktor, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.nupSicherheitsfaktor, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.nupSicherheitskorrekturfaktor, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.nupDeckennutzlast, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.dtpRaumzuordnung, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txtRaumzuordnung, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.lblNutzwertVal, 3, 8)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(15, 131)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 17
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(932, 448)
        Me.TableLayoutPanel1.TabIndex = 88
        '
        'cbBodenkonstruktion
        '
        Me.cbBodenkonstruktion.DisplayMember = "displayname"
        Me.cbBodenkonstruktion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBodenkonstruktion.Enabled = False
        Me.cbBodenkonstruktion.FormattingEnabled = True
        Me.cbBodenkonstruktion.Location = New System.Drawing.Point(193, 3)
        Me.cbBodenkonstruktion.Name = "cbBodenkonstruktion"
        Me.cbBodenkonstruktion.Size = New System.Drawing.Size(188, 21)
        Me.cbBodenkonstruktion.TabIndex = 88
        Me.cbBodenkonstruktion.Tag = "bodenkonstruktion"
        Me.cbBodenkonstruktion.ValueMember = "value"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(504, 5)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 16)
        Me.Label22.TabIndex = 104
        Me.Label22.Text = "Krisenraum"
        '
        'Krisenraum
        '
        Me.Krisenraum.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Krisenraum.AutoSize = True
        Me.Krisenraum.Location = New System.Drawing.Point(583, 6)
        Me.Krisenraum.Name = "Krisenraum"
        Me.Krisenraum.Size = New System.Drawing.Size(15, 14)
        Me.Krisenraum.TabIndex = 105
        Me.Krisenraum.Tag = "Krisenraum"
        '
        'cbDeckenart
        '
        Me.cbDeckenart.DisplayMember = "displayname"
        Me.cbDeckenart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDeckenart.Enabled = False
        Me.cbDeckenart.FormattingEnabled = True
        Me.cbDeckenart.Location = New System.Drawing.Point(193, 55)
        Me.cbDeckenart.Name = "cbDeckenart"
        Me.cbDeckenart.Size = New System.Drawing.Size(188, 21)
        Me.cbDeckenart.TabIndex = 88
        Me.cbDeckenart.Tag = "deckenart"
        Me.cbDeckenart.ValueMember = "value"
        '
        'cbDeckenkonstruktion
        '
        Me.cbDeckenkonstruktion.DisplayMember = "displayname"
        Me.cbDeckenkonstruktion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDeckenkonstruktion.Enabled = False
        Me.cbDeckenkonstruktion.FormattingEnabled = True
        Me.cbDeckenkonstruktion.Location = New System.Drawing.Point(193, 81)
        Me.cbDeckenkonstruktion.Name = "cbDeckenkonstruktion"
        Me.cbDeckenkonstruktion.Size = New System.Drawing.Size(188, 21)
        Me.cbDeckenkonstruktion.TabIndex = 88
        Me.cbDeckenkonstruktion.Tag = "deckenkonstruktion"
        Me.cbDeckenkonstruktion.ValueMember = "value"
        '
        'cbBelegbar
        '
        Me.cbBelegbar.DisplayMember = "displayname"
        Me.cbBelegbar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBelegbar.Enabled = False
        Me.cbBelegbar.FormattingEnabled = True
        Me.cbBelegbar.Location = New System.Drawing.Point(193, 29)
        Me.cbBelegbar.Name = "cbBelegbar"
        Me.cbBelegbar.Size = New System.Drawing.Size(188, 21)
        Me.cbBelegbar.TabIndex = 89
        Me.cbBelegbar.Tag = "belegbar"
        Me.cbBelegbar.ValueMember = "value"
        '
        'cbMietzustand
        '
        Me.cbMietzustand.DisplayMember = "displayname"
        Me.cbMietzustand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMietzustand.Enabled = False
        Me.cbMietzustand.FormattingEnabled = True
        Me.cbMietzustand.Location = New System.Drawing.Point(193, 159)
        Me.cbMietzustand.Name = "cbMietzustand"
        Me.cbMietzustand.Size = New System.Drawing.Size(188, 21)
        Me.cbMietzustand.TabIndex = 91
        Me.cbMietzustand.Tag = "mietzustand"
        Me.cbMietzustand.ValueMember = "value"
        '
        'lbZoneVal
        '
        Me.lbZoneVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbZoneVal.AutoSize = True
        Me.lbZoneVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbZoneVal.Location = New System.Drawing.Point(583, 317)
        Me.lbZoneVal.Name = "lbZoneVal"
        Me.lbZoneVal.Size = New System.Drawing.Size(0, 16)
        Me.lbZoneVal.TabIndex = 0
        '
        'cbSicherheitszone
        '
        Me.cbSicherheitszone.DisplayMember = "displayname"
        Me.cbSicherheitszone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSicherheitszone.Enabled = False
        Me.cbSicherheitszone.FormattingEnabled = True
        Me.cbSicherheitszone.Location = New System.Drawing.Point(193, 133)
        Me.cbSicherheitszone.Name = "cbSicherheitszone"
        Me.cbSicherheitszone.Size = New System.Drawing.Size(188, 21)
        Me.cbSicherheitszone.TabIndex = 96
        Me.cbSicherheitszone.Tag = "sicherheitszone"
        Me.cbSicherheitszone.ValueMember = "value"
        '
        'lblSicherheitswertigkeit
        '
        Me.lblSicherheitswertigkeit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSicherheitswertigkeit.AutoSize = True
        Me.lblSicherheitswertigkeit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSicherheitswertigkeit.Location = New System.Drawing.Point(387, 239)
        Me.lblSicherheitswertigkeit.Name = "lblSicherheitswertigkeit"
        Me.lblSicherheitswertigkeit.Size = New System.Drawing.Size(131, 16)
        Me.lblSicherheitswertigkeit.TabIndex = 100
        Me.lblSicherheitswertigkeit.Text = "Sicherheitswertigkeit:"
        '
        'lblSicherheitswertigkeitkorr
        '
        Me.lblSicherheitswertigkeitkorr.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSicherheitswertigkeitkorr.AutoSize = True
        Me.lblSicherheitswertigkeitkorr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSicherheitswertigkeitkorr.Location = New System.Drawing.Point(387, 265)
        Me.lblSicherheitswertigkeitkorr.Name = "lblSicherheitswertigkeitkorr"
        Me.lblSicherheitswertigkeitkorr.Size = New System.Drawing.Size(185, 16)
        Me.lblSicherheitswertigkeitkorr.TabIndex = 98
        Me.lblSicherheitswertigkeitkorr.Text = "Sicherheitswertigkeit korrigiert:"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 291)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "Radlastkategorie"
        '
        'cbRadlastkategorie
        '
        Me.cbRadlastkategorie.DisplayMember = "displayname"
        Me.cbRadlastkategorie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRadlastkategorie.Enabled = False
        Me.cbRadlastkategorie.FormattingEnabled = True
        Me.cbRadlastkategorie.Location = New System.Drawing.Point(193, 289)
        Me.cbRadlastkategorie.Name = "cbRadlastkategorie"
        Me.cbRadlastkategorie.Size = New System.Drawing.Size(188, 21)
        Me.cbRadlastkategorie.TabIndex = 105
        Me.cbRadlastkategorie.Tag = "rzradlastkategorie;rzradlastwert"
        Me.cbRadlastkategorie.ValueMember = "value"
        '
        'lblSicherheitswertigkeitkorrVal
        '
        Me.lblSicherheitswertigkeitkorrVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSicherheitswertigkeitkorrVal.AutoSize = True
        Me.lblSicherheitswertigkeitkorrVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSicherheitswertigkeitkorrVal.Location = New System.Drawing.Point(583, 265)
        Me.lblSicherheitswertigkeitkorrVal.Name = "lblSicherheitswertigkeitkorrVal"
        Me.lblSicherheitswertigkeitkorrVal.Size = New System.Drawing.Size(0, 16)
        Me.lblSicherheitswertigkeitkorrVal.TabIndex = 99
        '
        'lblSicherheitswertigkeitVal
        '
        Me.lblSicherheitswertigkeitVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSicherheitswertigkeitVal.AutoSize = True
        Me.lblSicherheitswertigkeitVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSicherheitswertigkeitVal.Location = New System.Drawing.Point(583, 239)
        Me.lblSicherheitswertigkeitVal.Name = "lblSicherheitswertigkeitVal"
        Me.lblSicherheitswertigkeitVal.Size = New System.Drawing.Size(0, 16)
        Me.lblSicherheitswertigkeitVal.TabIndex = 103
        '
        'cbSicherheitsklasse
        '
        Me.cbSicherheitsklasse.DisplayMember = "displayname"
        Me.cbSicherheitsklasse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSicherheitsklasse.Enabled = False
        Me.cbSicherheitsklasse.FormattingEnabled = True
        Me.cbSicherheitsklasse.Location = New System.Drawing.Point(193, 185)
        Me.cbSicherheitsklasse.Name = "cbSicherheitsklasse"
        Me.cbSicherheitsklasse.Size = New System.Drawing.Size(188, 21)
        Me.cbSicherheitsklasse.TabIndex = 95
        Me.cbSicherheitsklasse.Tag = "sicherheitsklasse"
        Me.cbSicherheitsklasse.ValueMember = "value"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(387, 213)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 16)
        Me.Label3.TabIndex = 101
        Me.Label3.Text = "Nutzwert:"
        '
        'nupNutzwertfaktor
        '
        Me.nupNutzwertfaktor.DecimalPlaces = 2
        Me.nupNutzwertfaktor.Enabled = False
        Me.nupNutzwertfaktor.Location = New System.Drawing.Point(194, 213)
        Me.nupNutzwertfaktor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nupNutzwertfaktor.Maximum = 99999
        Me.nupNutzwertfaktor.Name = "nupNutzwertfaktor"
        Me.nupNutzwertfaktor.Size = New System.Drawing.Size(186, 16)
        Me.nupNutzwertfaktor.TabIndex = 107
        Me.nupNutzwertfaktor.Tag = "nutzwertfaktor"
        Me.nupNutzwertfaktor.Value = CType(resources.GetObject("nupNutzwertfaktor.Value"), Object)
        '
        'nupSicherheitsfaktor
        '
        Me.nupSicherheitsfaktor.DecimalPlaces = 2
        Me.nupSicherheitsfaktor.Enabled = False
        Me.nupSicherheitsfaktor.Location = New System.Drawing.Point(194, 239)
        Me.nupSicherheitsfaktor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nupSicherheitsfaktor.Maximum = 99999
        Me.nupSicherheitsfaktor.Name = "nupSicherheitsfaktor"
        Me.nupSicherheitsfaktor.Size = New System.Drawing.Size(186, 16)
        Me.nupSicherheitsfaktor.TabIndex = 108
        Me.nupSicherheitsfaktor.Tag = "sicherheitsfaktor"
        Me.nupSicherheitsfaktor.Value = CType(resources.GetObject("nupSicherheitsfaktor.Value"), Object)
        '
        'nupSicherheitskorrekturfaktor
        '
        Me.nupSicherheitskorrekturfaktor.DecimalPlaces = 2
        Me.nupSicherheitskorrekturfaktor.Enabled = False
        Me.nupSicherheitskorrekturfaktor.Location = New System.Drawing.Point(194, 265)
        Me.nupSicherheitskorrekturfaktor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nupSicherheitskorrekturfaktor.Maximum = 99999
        Me.nupSicherheitskorrekturfaktor.Name = "nupSicherheitskorrekturfaktor"
        Me.nupSicherheitskorrekturfaktor.Size = New System.Drawing.Size(186, 16)
        Me.nupSicherheitskorrekturfaktor.TabIndex = 109
        Me.nupSicherheitskorrekturfaktor.Tag = "sicherheitskorrekturfaktor"
        Me.nupSicherheitskorrekturfaktor.Value = CType(resources.GetObject("nupSicherheitskorrekturfaktor.Value"), Object)
        '
        'nupDeckennutzlast
        '
        Me.nupDeckennutzlast.DecimalPlaces = 2
        Me.nupDeckennutzlast.Enabled = False
        Me.nupDeckennutzlast.Location = New System.Drawing.Point(194, 109)
        Me.nupDeckennutzlast.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nupDeckennutzlast.Maximum = 99999
        Me.nupDeckennutzlast.Name = "nupDeckennutzlast"
        Me.nupDeckennutzlast.Size = New System.Drawing.Size(186, 16)
        Me.nupDeckennutzlast.TabIndex = 106
        Me.nupDeckennutzlast.Tag = "deckennutzlast"
        Me.nupDeckennutzlast.Value = CType(resources.GetObject("nupDeckennutzlast.Value"), Object)
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(387, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 16)
        Me.Label2.TabIndex = 110
        Me.Label2.Text = "kg"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 317)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 16)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "Raumzuordnung bis"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 343)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(175, 16)
        Me.Label6.TabIndex = 112
        Me.Label6.Text = "Bemerkung Raumzuordnung "
        '
        'dtpRaumzuordnung
        '
        Me.dtpRaumzuordnung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRaumzuordnung.Location = New System.Drawing.Point(193, 315)
        Me.dtpRaumzuordnung.Name = "dtpRaumzuordnung"
        Me.dtpRaumzuordnung.ShowCheckBox = True
        Me.dtpRaumzuordnung.Size = New System.Drawing.Size(188, 20)
        Me.dtpRaumzuordnung.TabIndex = 114
        Me.dtpRaumzuordnung.Tag = "Raumzuordnung"
        '
        'txtRaumzuordnung
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtRaumzuordnung, 2)
        Me.txtRaumzuordnung.Location = New System.Drawing.Point(193, 341)
        Me.txtRaumzuordnung.Multiline = True
        Me.txtRaumzuordnung.Name = "txtRaumzuordnung"
        Me.TableLayoutPanel1.SetRowSpan(Me.txtRaumzuordnung, 2)
        Me.txtRaumzuordnung.Size = New System.Drawing.Size(384, 46)
        Me.txtRaumzuordnung.TabIndex = 113
        Me.txtRaumzuordnung.Tag = "RaumzuordnungBemerkung"
        '
        'lblNutzwertVal
        '
        Me.lblNutzwertVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblNutzwertVal.AutoSize = True
        Me.lblNutzwertVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNutzwertVal.Location = New System.Drawing.Point(583, 213)
        Me.lblNutzwertVal.Name = "lblNutzwertVal"
        Me.lblNutzwertVal.Size = New System.Drawing.Size(0, 16)
        Me.lblNutzwertVal.TabIndex = 102
        '
        'DalviDex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.panMain)
        Me.Name = "DalviDex"
        Me.Size = New System.Drawing.Size(953, 729)
        Me.panMain.ResumeLayout(False)
        Me.panMain.PerformLayout()
        Me.panFL.ResumeLayout(False)
        CType(Me.warnPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTop.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents lblNoDataSource As System.Windows.Forms.Label
    Friend WithEvents lblNotSelected As System.Windows.Forms.Label
    Friend WithEvents warnPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents errPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents ToolTipZuw As System.Windows.Forms.ToolTip
    Friend WithEvents panFL As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdZuwLoe As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdZuw As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lbZoneVal As System.Windows.Forms.Label
    Friend WithEvents cbBodenkonstruktion As System.Windows.Forms.ComboBox
    Friend WithEvents cbDeckenart As System.Windows.Forms.ComboBox
    Friend WithEvents cbDeckenkonstruktion As System.Windows.Forms.ComboBox
    Friend WithEvents cbBelegbar As System.Windows.Forms.ComboBox
    Friend WithEvents cbMietzustand As System.Windows.Forms.ComboBox
    Friend WithEvents cbSicherheitsklasse As System.Windows.Forms.ComboBox
    Friend WithEvents cbSicherheitszone As System.Windows.Forms.ComboBox
    Friend WithEvents lblSicherheitswertigkeitkorr As System.Windows.Forms.Label
    Friend WithEvents lblSicherheitswertigkeitkorrVal As System.Windows.Forms.Label
    Friend WithEvents lblSicherheitswertigkeit As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblNutzwertVal As System.Windows.Forms.Label
    Friend WithEvents lblSicherheitswertigkeitVal As System.Windows.Forms.Label
    Friend WithEvents btnTriggerStatKennExport As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbRadlastkategorie As System.Windows.Forms.ComboBox
    Friend WithEvents nupDeckennutzlast As ISHPlugIn.NullableNumericUpDown
    Friend WithEvents nupNutzwertfaktor As ISHPlugIn.NullableNumericUpDown
    Friend WithEvents nupSicherheitsfaktor As ISHPlugIn.NullableNumericUpDown
    Friend WithEvents nupSicherheitskorrekturfaktor As ISHPlugIn.NullableNumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtRaumzuordnung As System.Windows.Forms.TextBox
    Friend WithEvents dtpRaumzuordnung As System.Windows.Forms.DateTimePicker
    Friend WithEvents Krisenraum As System.Windows.Forms.CheckBox

End Class
