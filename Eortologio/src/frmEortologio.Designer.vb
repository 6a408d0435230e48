Partial Public Class frmEortologio
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEortologio))
        Dim optionset1 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("0")
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("tlbCalendars")
        Dim stateButtonTool4 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("iouliano", "0")
        Dim stateButtonTool5 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("orthodoxo", "0")
        Dim stateButtonTool6 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ditiko", "0")
        Dim stateButtonTool7 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("iouliano", "0")
        Dim stateButtonTool8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("orthodoxo", "0")
        Dim stateButtonTool9 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ditiko", "0")
        Me.UltraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
        Me.UltraCalendarLook1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook
        Me.UltraMonthViewMulti1 = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtOnoParagwga = New System.Windows.Forms.TextBox
        Me.txtOnoOnoma = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtThriOnoma = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtEthOnoma = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtPagOnoma = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1_Fill_Panel = New System.Windows.Forms.Panel
        Me._Panel1_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.toolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel1_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel1_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel1_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtKinPasxa = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtKinParagwga = New System.Windows.Forms.TextBox
        Me.txtKinOnoma = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lstResults = New System.Windows.Forms.ListBox
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblSelectedDate = New System.Windows.Forms.Label
        Me.frmEortologio_Fill_Panel = New System.Windows.Forms.Panel
        Me.lnkMore = New System.Windows.Forms.LinkLabel
        Me.lblProgrammer = New System.Windows.Forms.LinkLabel
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtSimSimeiwsi = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.IconMenu = New System.Windows.Forms.ContextMenu
        Me.MenuOpen = New System.Windows.Forms.MenuItem
        Me.MenuExit = New System.Windows.Forms.MenuItem
        CType(Me.UltraMonthViewMulti1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.frmEortologio_Fill_Panel.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraCalendarInfo1
        '
        Me.UltraCalendarInfo1.SelectTypeDay = Infragistics.Win.UltraWinSchedule.SelectType.Single
        '
        'UltraMonthViewMulti1
        '
        Me.UltraMonthViewMulti1.AccessibleDescription = resources.GetString("UltraMonthViewMulti1.AccessibleDescription")
        Me.UltraMonthViewMulti1.AccessibleName = resources.GetString("UltraMonthViewMulti1.AccessibleName")
        Me.UltraMonthViewMulti1.Anchor = CType(resources.GetObject("UltraMonthViewMulti1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.UltraMonthViewMulti1.BackColor = System.Drawing.SystemColors.Window
        Me.UltraMonthViewMulti1.BackgroundImage = CType(resources.GetObject("UltraMonthViewMulti1.BackgroundImage"), System.Drawing.Image)
        Me.UltraMonthViewMulti1.CalendarInfo = Me.UltraCalendarInfo1
        Me.UltraMonthViewMulti1.CalendarLook = Me.UltraCalendarLook1
        Me.UltraMonthViewMulti1.Dock = CType(resources.GetObject("UltraMonthViewMulti1.Dock"), System.Windows.Forms.DockStyle)
        Me.UltraMonthViewMulti1.Enabled = CType(resources.GetObject("UltraMonthViewMulti1.Enabled"), Boolean)
        Me.UltraMonthViewMulti1.Font = CType(resources.GetObject("UltraMonthViewMulti1.Font"), System.Drawing.Font)
        Me.UltraMonthViewMulti1.ImeMode = CType(resources.GetObject("UltraMonthViewMulti1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.UltraMonthViewMulti1.Location = CType(resources.GetObject("UltraMonthViewMulti1.Location"), System.Drawing.Point)
        Me.UltraMonthViewMulti1.MonthDimensions = New System.Drawing.Size(1, 3)
        Me.UltraMonthViewMulti1.Name = "UltraMonthViewMulti1"
        Me.UltraMonthViewMulti1.RightToLeft = CType(resources.GetObject("UltraMonthViewMulti1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.UltraMonthViewMulti1.Size = CType(resources.GetObject("UltraMonthViewMulti1.Size"), System.Drawing.Size)
        Me.UltraMonthViewMulti1.TabIndex = CType(resources.GetObject("UltraMonthViewMulti1.TabIndex"), Integer)
        Me.UltraMonthViewMulti1.Text = resources.GetString("UltraMonthViewMulti1.Text")
        Me.UltraMonthViewMulti1.Visible = CType(resources.GetObject("UltraMonthViewMulti1.Visible"), Boolean)
        Me.UltraMonthViewMulti1.WeekNumbersVisible = True
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtOnoParagwga)
        Me.GroupBox1.Controls.Add(Me.txtOnoOnoma)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Font = CType(resources.GetObject("GroupBox1.Font"), System.Drawing.Font)
        Me.GroupBox1.ImeMode = CType(resources.GetObject("GroupBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox1.Location = CType(resources.GetObject("GroupBox1.Location"), System.Drawing.Point)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = CType(resources.GetObject("GroupBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox1.Size = CType(resources.GetObject("GroupBox1.Size"), System.Drawing.Size)
        Me.GroupBox1.TabIndex = CType(resources.GetObject("GroupBox1.TabIndex"), Integer)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = resources.GetString("GroupBox1.Text")
        Me.GroupBox1.Visible = CType(resources.GetObject("GroupBox1.Visible"), Boolean)
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = CType(resources.GetObject("Label2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
        '
        'txtOnoParagwga
        '
        Me.txtOnoParagwga.AccessibleDescription = resources.GetString("txtOnoParagwga.AccessibleDescription")
        Me.txtOnoParagwga.AccessibleName = resources.GetString("txtOnoParagwga.AccessibleName")
        Me.txtOnoParagwga.Anchor = CType(resources.GetObject("txtOnoParagwga.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtOnoParagwga.AutoSize = CType(resources.GetObject("txtOnoParagwga.AutoSize"), Boolean)
        Me.txtOnoParagwga.BackgroundImage = CType(resources.GetObject("txtOnoParagwga.BackgroundImage"), System.Drawing.Image)
        Me.txtOnoParagwga.Dock = CType(resources.GetObject("txtOnoParagwga.Dock"), System.Windows.Forms.DockStyle)
        Me.txtOnoParagwga.Enabled = CType(resources.GetObject("txtOnoParagwga.Enabled"), Boolean)
        Me.txtOnoParagwga.Font = CType(resources.GetObject("txtOnoParagwga.Font"), System.Drawing.Font)
        Me.txtOnoParagwga.ForeColor = System.Drawing.Color.DarkOrange
        Me.txtOnoParagwga.ImeMode = CType(resources.GetObject("txtOnoParagwga.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtOnoParagwga.Location = CType(resources.GetObject("txtOnoParagwga.Location"), System.Drawing.Point)
        Me.txtOnoParagwga.MaxLength = CType(resources.GetObject("txtOnoParagwga.MaxLength"), Integer)
        Me.txtOnoParagwga.Multiline = CType(resources.GetObject("txtOnoParagwga.Multiline"), Boolean)
        Me.txtOnoParagwga.Name = "txtOnoParagwga"
        Me.txtOnoParagwga.PasswordChar = CType(resources.GetObject("txtOnoParagwga.PasswordChar"), Char)
        Me.txtOnoParagwga.RightToLeft = CType(resources.GetObject("txtOnoParagwga.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtOnoParagwga.ScrollBars = CType(resources.GetObject("txtOnoParagwga.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtOnoParagwga.Size = CType(resources.GetObject("txtOnoParagwga.Size"), System.Drawing.Size)
        Me.txtOnoParagwga.TabIndex = CType(resources.GetObject("txtOnoParagwga.TabIndex"), Integer)
        Me.txtOnoParagwga.Text = resources.GetString("txtOnoParagwga.Text")
        Me.txtOnoParagwga.TextAlign = CType(resources.GetObject("txtOnoParagwga.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtOnoParagwga.Visible = CType(resources.GetObject("txtOnoParagwga.Visible"), Boolean)
        Me.txtOnoParagwga.WordWrap = CType(resources.GetObject("txtOnoParagwga.WordWrap"), Boolean)
        '
        'txtOnoOnoma
        '
        Me.txtOnoOnoma.AccessibleDescription = resources.GetString("txtOnoOnoma.AccessibleDescription")
        Me.txtOnoOnoma.AccessibleName = resources.GetString("txtOnoOnoma.AccessibleName")
        Me.txtOnoOnoma.Anchor = CType(resources.GetObject("txtOnoOnoma.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtOnoOnoma.AutoSize = CType(resources.GetObject("txtOnoOnoma.AutoSize"), Boolean)
        Me.txtOnoOnoma.BackgroundImage = CType(resources.GetObject("txtOnoOnoma.BackgroundImage"), System.Drawing.Image)
        Me.txtOnoOnoma.Dock = CType(resources.GetObject("txtOnoOnoma.Dock"), System.Windows.Forms.DockStyle)
        Me.txtOnoOnoma.Enabled = CType(resources.GetObject("txtOnoOnoma.Enabled"), Boolean)
        Me.txtOnoOnoma.Font = CType(resources.GetObject("txtOnoOnoma.Font"), System.Drawing.Font)
        Me.txtOnoOnoma.ForeColor = System.Drawing.Color.DarkOrange
        Me.txtOnoOnoma.ImeMode = CType(resources.GetObject("txtOnoOnoma.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtOnoOnoma.Location = CType(resources.GetObject("txtOnoOnoma.Location"), System.Drawing.Point)
        Me.txtOnoOnoma.MaxLength = CType(resources.GetObject("txtOnoOnoma.MaxLength"), Integer)
        Me.txtOnoOnoma.Multiline = CType(resources.GetObject("txtOnoOnoma.Multiline"), Boolean)
        Me.txtOnoOnoma.Name = "txtOnoOnoma"
        Me.txtOnoOnoma.PasswordChar = CType(resources.GetObject("txtOnoOnoma.PasswordChar"), Char)
        Me.txtOnoOnoma.RightToLeft = CType(resources.GetObject("txtOnoOnoma.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtOnoOnoma.ScrollBars = CType(resources.GetObject("txtOnoOnoma.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtOnoOnoma.Size = CType(resources.GetObject("txtOnoOnoma.Size"), System.Drawing.Size)
        Me.txtOnoOnoma.TabIndex = CType(resources.GetObject("txtOnoOnoma.TabIndex"), Integer)
        Me.txtOnoOnoma.Text = resources.GetString("txtOnoOnoma.Text")
        Me.txtOnoOnoma.TextAlign = CType(resources.GetObject("txtOnoOnoma.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtOnoOnoma.Visible = CType(resources.GetObject("txtOnoOnoma.Visible"), Boolean)
        Me.txtOnoOnoma.WordWrap = CType(resources.GetObject("txtOnoOnoma.WordWrap"), Boolean)
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
        Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
        Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Controls.Add(Me.txtThriOnoma)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Dock = CType(resources.GetObject("GroupBox2.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox2.Enabled = CType(resources.GetObject("GroupBox2.Enabled"), Boolean)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Font = CType(resources.GetObject("GroupBox2.Font"), System.Drawing.Font)
        Me.GroupBox2.ImeMode = CType(resources.GetObject("GroupBox2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox2.Location = CType(resources.GetObject("GroupBox2.Location"), System.Drawing.Point)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = CType(resources.GetObject("GroupBox2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox2.Size = CType(resources.GetObject("GroupBox2.Size"), System.Drawing.Size)
        Me.GroupBox2.TabIndex = CType(resources.GetObject("GroupBox2.TabIndex"), Integer)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = resources.GetString("GroupBox2.Text")
        Me.GroupBox2.Visible = CType(resources.GetObject("GroupBox2.Visible"), Boolean)
        '
        'txtThriOnoma
        '
        Me.txtThriOnoma.AccessibleDescription = resources.GetString("txtThriOnoma.AccessibleDescription")
        Me.txtThriOnoma.AccessibleName = resources.GetString("txtThriOnoma.AccessibleName")
        Me.txtThriOnoma.Anchor = CType(resources.GetObject("txtThriOnoma.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtThriOnoma.AutoSize = CType(resources.GetObject("txtThriOnoma.AutoSize"), Boolean)
        Me.txtThriOnoma.BackgroundImage = CType(resources.GetObject("txtThriOnoma.BackgroundImage"), System.Drawing.Image)
        Me.txtThriOnoma.Dock = CType(resources.GetObject("txtThriOnoma.Dock"), System.Windows.Forms.DockStyle)
        Me.txtThriOnoma.Enabled = CType(resources.GetObject("txtThriOnoma.Enabled"), Boolean)
        Me.txtThriOnoma.Font = CType(resources.GetObject("txtThriOnoma.Font"), System.Drawing.Font)
        Me.txtThriOnoma.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtThriOnoma.ImeMode = CType(resources.GetObject("txtThriOnoma.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtThriOnoma.Location = CType(resources.GetObject("txtThriOnoma.Location"), System.Drawing.Point)
        Me.txtThriOnoma.MaxLength = CType(resources.GetObject("txtThriOnoma.MaxLength"), Integer)
        Me.txtThriOnoma.Multiline = CType(resources.GetObject("txtThriOnoma.Multiline"), Boolean)
        Me.txtThriOnoma.Name = "txtThriOnoma"
        Me.txtThriOnoma.PasswordChar = CType(resources.GetObject("txtThriOnoma.PasswordChar"), Char)
        Me.txtThriOnoma.RightToLeft = CType(resources.GetObject("txtThriOnoma.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtThriOnoma.ScrollBars = CType(resources.GetObject("txtThriOnoma.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtThriOnoma.Size = CType(resources.GetObject("txtThriOnoma.Size"), System.Drawing.Size)
        Me.txtThriOnoma.TabIndex = CType(resources.GetObject("txtThriOnoma.TabIndex"), Integer)
        Me.txtThriOnoma.Text = resources.GetString("txtThriOnoma.Text")
        Me.txtThriOnoma.TextAlign = CType(resources.GetObject("txtThriOnoma.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtThriOnoma.Visible = CType(resources.GetObject("txtThriOnoma.Visible"), Boolean)
        Me.txtThriOnoma.WordWrap = CType(resources.GetObject("txtThriOnoma.WordWrap"), Boolean)
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = resources.GetString("Label4.AccessibleDescription")
        Me.Label4.AccessibleName = resources.GetString("Label4.AccessibleName")
        Me.Label4.Anchor = CType(resources.GetObject("Label4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = CType(resources.GetObject("Label4.AutoSize"), Boolean)
        Me.Label4.Dock = CType(resources.GetObject("Label4.Dock"), System.Windows.Forms.DockStyle)
        Me.Label4.Enabled = CType(resources.GetObject("Label4.Enabled"), Boolean)
        Me.Label4.Font = CType(resources.GetObject("Label4.Font"), System.Drawing.Font)
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = CType(resources.GetObject("Label4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label4.ImageIndex = CType(resources.GetObject("Label4.ImageIndex"), Integer)
        Me.Label4.ImeMode = CType(resources.GetObject("Label4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.Point)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = CType(resources.GetObject("Label4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label4.Size = CType(resources.GetObject("Label4.Size"), System.Drawing.Size)
        Me.Label4.TabIndex = CType(resources.GetObject("Label4.TabIndex"), Integer)
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = CType(resources.GetObject("Label4.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label4.Visible = CType(resources.GetObject("Label4.Visible"), Boolean)
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = resources.GetString("GroupBox3.AccessibleDescription")
        Me.GroupBox3.AccessibleName = resources.GetString("GroupBox3.AccessibleName")
        Me.GroupBox3.Anchor = CType(resources.GetObject("GroupBox3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackgroundImage = CType(resources.GetObject("GroupBox3.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox3.Controls.Add(Me.txtEthOnoma)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Dock = CType(resources.GetObject("GroupBox3.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox3.Enabled = CType(resources.GetObject("GroupBox3.Enabled"), Boolean)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Font = CType(resources.GetObject("GroupBox3.Font"), System.Drawing.Font)
        Me.GroupBox3.ImeMode = CType(resources.GetObject("GroupBox3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox3.Location = CType(resources.GetObject("GroupBox3.Location"), System.Drawing.Point)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = CType(resources.GetObject("GroupBox3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox3.Size = CType(resources.GetObject("GroupBox3.Size"), System.Drawing.Size)
        Me.GroupBox3.TabIndex = CType(resources.GetObject("GroupBox3.TabIndex"), Integer)
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = resources.GetString("GroupBox3.Text")
        Me.GroupBox3.Visible = CType(resources.GetObject("GroupBox3.Visible"), Boolean)
        '
        'txtEthOnoma
        '
        Me.txtEthOnoma.AccessibleDescription = resources.GetString("txtEthOnoma.AccessibleDescription")
        Me.txtEthOnoma.AccessibleName = resources.GetString("txtEthOnoma.AccessibleName")
        Me.txtEthOnoma.Anchor = CType(resources.GetObject("txtEthOnoma.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtEthOnoma.AutoSize = CType(resources.GetObject("txtEthOnoma.AutoSize"), Boolean)
        Me.txtEthOnoma.BackgroundImage = CType(resources.GetObject("txtEthOnoma.BackgroundImage"), System.Drawing.Image)
        Me.txtEthOnoma.Dock = CType(resources.GetObject("txtEthOnoma.Dock"), System.Windows.Forms.DockStyle)
        Me.txtEthOnoma.Enabled = CType(resources.GetObject("txtEthOnoma.Enabled"), Boolean)
        Me.txtEthOnoma.Font = CType(resources.GetObject("txtEthOnoma.Font"), System.Drawing.Font)
        Me.txtEthOnoma.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtEthOnoma.ImeMode = CType(resources.GetObject("txtEthOnoma.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtEthOnoma.Location = CType(resources.GetObject("txtEthOnoma.Location"), System.Drawing.Point)
        Me.txtEthOnoma.MaxLength = CType(resources.GetObject("txtEthOnoma.MaxLength"), Integer)
        Me.txtEthOnoma.Multiline = CType(resources.GetObject("txtEthOnoma.Multiline"), Boolean)
        Me.txtEthOnoma.Name = "txtEthOnoma"
        Me.txtEthOnoma.PasswordChar = CType(resources.GetObject("txtEthOnoma.PasswordChar"), Char)
        Me.txtEthOnoma.RightToLeft = CType(resources.GetObject("txtEthOnoma.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtEthOnoma.ScrollBars = CType(resources.GetObject("txtEthOnoma.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtEthOnoma.Size = CType(resources.GetObject("txtEthOnoma.Size"), System.Drawing.Size)
        Me.txtEthOnoma.TabIndex = CType(resources.GetObject("txtEthOnoma.TabIndex"), Integer)
        Me.txtEthOnoma.Text = resources.GetString("txtEthOnoma.Text")
        Me.txtEthOnoma.TextAlign = CType(resources.GetObject("txtEthOnoma.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtEthOnoma.Visible = CType(resources.GetObject("txtEthOnoma.Visible"), Boolean)
        Me.txtEthOnoma.WordWrap = CType(resources.GetObject("txtEthOnoma.WordWrap"), Boolean)
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = resources.GetString("Label3.AccessibleDescription")
        Me.Label3.AccessibleName = resources.GetString("Label3.AccessibleName")
        Me.Label3.Anchor = CType(resources.GetObject("Label3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = CType(resources.GetObject("Label3.AutoSize"), Boolean)
        Me.Label3.Dock = CType(resources.GetObject("Label3.Dock"), System.Windows.Forms.DockStyle)
        Me.Label3.Enabled = CType(resources.GetObject("Label3.Enabled"), Boolean)
        Me.Label3.Font = CType(resources.GetObject("Label3.Font"), System.Drawing.Font)
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = CType(resources.GetObject("Label3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label3.ImageIndex = CType(resources.GetObject("Label3.ImageIndex"), Integer)
        Me.Label3.ImeMode = CType(resources.GetObject("Label3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.Point)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = CType(resources.GetObject("Label3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label3.Size = CType(resources.GetObject("Label3.Size"), System.Drawing.Size)
        Me.Label3.TabIndex = CType(resources.GetObject("Label3.TabIndex"), Integer)
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = CType(resources.GetObject("Label3.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label3.Visible = CType(resources.GetObject("Label3.Visible"), Boolean)
        '
        'GroupBox4
        '
        Me.GroupBox4.AccessibleDescription = resources.GetString("GroupBox4.AccessibleDescription")
        Me.GroupBox4.AccessibleName = resources.GetString("GroupBox4.AccessibleName")
        Me.GroupBox4.Anchor = CType(resources.GetObject("GroupBox4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackgroundImage = CType(resources.GetObject("GroupBox4.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox4.Controls.Add(Me.txtPagOnoma)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Dock = CType(resources.GetObject("GroupBox4.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox4.Enabled = CType(resources.GetObject("GroupBox4.Enabled"), Boolean)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Font = CType(resources.GetObject("GroupBox4.Font"), System.Drawing.Font)
        Me.GroupBox4.ImeMode = CType(resources.GetObject("GroupBox4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox4.Location = CType(resources.GetObject("GroupBox4.Location"), System.Drawing.Point)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = CType(resources.GetObject("GroupBox4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox4.Size = CType(resources.GetObject("GroupBox4.Size"), System.Drawing.Size)
        Me.GroupBox4.TabIndex = CType(resources.GetObject("GroupBox4.TabIndex"), Integer)
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = resources.GetString("GroupBox4.Text")
        Me.GroupBox4.Visible = CType(resources.GetObject("GroupBox4.Visible"), Boolean)
        '
        'txtPagOnoma
        '
        Me.txtPagOnoma.AccessibleDescription = resources.GetString("txtPagOnoma.AccessibleDescription")
        Me.txtPagOnoma.AccessibleName = resources.GetString("txtPagOnoma.AccessibleName")
        Me.txtPagOnoma.Anchor = CType(resources.GetObject("txtPagOnoma.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPagOnoma.AutoSize = CType(resources.GetObject("txtPagOnoma.AutoSize"), Boolean)
        Me.txtPagOnoma.BackgroundImage = CType(resources.GetObject("txtPagOnoma.BackgroundImage"), System.Drawing.Image)
        Me.txtPagOnoma.Dock = CType(resources.GetObject("txtPagOnoma.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPagOnoma.Enabled = CType(resources.GetObject("txtPagOnoma.Enabled"), Boolean)
        Me.txtPagOnoma.Font = CType(resources.GetObject("txtPagOnoma.Font"), System.Drawing.Font)
        Me.txtPagOnoma.ForeColor = System.Drawing.Color.Goldenrod
        Me.txtPagOnoma.ImeMode = CType(resources.GetObject("txtPagOnoma.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPagOnoma.Location = CType(resources.GetObject("txtPagOnoma.Location"), System.Drawing.Point)
        Me.txtPagOnoma.MaxLength = CType(resources.GetObject("txtPagOnoma.MaxLength"), Integer)
        Me.txtPagOnoma.Multiline = CType(resources.GetObject("txtPagOnoma.Multiline"), Boolean)
        Me.txtPagOnoma.Name = "txtPagOnoma"
        Me.txtPagOnoma.PasswordChar = CType(resources.GetObject("txtPagOnoma.PasswordChar"), Char)
        Me.txtPagOnoma.RightToLeft = CType(resources.GetObject("txtPagOnoma.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPagOnoma.ScrollBars = CType(resources.GetObject("txtPagOnoma.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtPagOnoma.Size = CType(resources.GetObject("txtPagOnoma.Size"), System.Drawing.Size)
        Me.txtPagOnoma.TabIndex = CType(resources.GetObject("txtPagOnoma.TabIndex"), Integer)
        Me.txtPagOnoma.Text = resources.GetString("txtPagOnoma.Text")
        Me.txtPagOnoma.TextAlign = CType(resources.GetObject("txtPagOnoma.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtPagOnoma.Visible = CType(resources.GetObject("txtPagOnoma.Visible"), Boolean)
        Me.txtPagOnoma.WordWrap = CType(resources.GetObject("txtPagOnoma.WordWrap"), Boolean)
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = resources.GetString("Label5.AccessibleDescription")
        Me.Label5.AccessibleName = resources.GetString("Label5.AccessibleName")
        Me.Label5.Anchor = CType(resources.GetObject("Label5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = CType(resources.GetObject("Label5.AutoSize"), Boolean)
        Me.Label5.Dock = CType(resources.GetObject("Label5.Dock"), System.Windows.Forms.DockStyle)
        Me.Label5.Enabled = CType(resources.GetObject("Label5.Enabled"), Boolean)
        Me.Label5.Font = CType(resources.GetObject("Label5.Font"), System.Drawing.Font)
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.ImageAlign = CType(resources.GetObject("Label5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label5.ImageIndex = CType(resources.GetObject("Label5.ImageIndex"), Integer)
        Me.Label5.ImeMode = CType(resources.GetObject("Label5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.Point)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = CType(resources.GetObject("Label5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label5.Size = CType(resources.GetObject("Label5.Size"), System.Drawing.Size)
        Me.Label5.TabIndex = CType(resources.GetObject("Label5.TabIndex"), Integer)
        Me.Label5.Text = resources.GetString("Label5.Text")
        Me.Label5.TextAlign = CType(resources.GetObject("Label5.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label5.Visible = CType(resources.GetObject("Label5.Visible"), Boolean)
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = resources.GetString("btnSave.AccessibleDescription")
        Me.btnSave.AccessibleName = resources.GetString("btnSave.AccessibleName")
        Me.btnSave.Anchor = CType(resources.GetObject("btnSave.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackgroundImage = CType(resources.GetObject("btnSave.BackgroundImage"), System.Drawing.Image)
        Me.btnSave.Dock = CType(resources.GetObject("btnSave.Dock"), System.Windows.Forms.DockStyle)
        Me.btnSave.Enabled = CType(resources.GetObject("btnSave.Enabled"), Boolean)
        Me.btnSave.FlatStyle = CType(resources.GetObject("btnSave.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnSave.Font = CType(resources.GetObject("btnSave.Font"), System.Drawing.Font)
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = CType(resources.GetObject("btnSave.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnSave.ImageIndex = CType(resources.GetObject("btnSave.ImageIndex"), Integer)
        Me.btnSave.ImeMode = CType(resources.GetObject("btnSave.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnSave.Location = CType(resources.GetObject("btnSave.Location"), System.Drawing.Point)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RightToLeft = CType(resources.GetObject("btnSave.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnSave.Size = CType(resources.GetObject("btnSave.Size"), System.Drawing.Size)
        Me.btnSave.TabIndex = CType(resources.GetObject("btnSave.TabIndex"), Integer)
        Me.btnSave.Text = resources.GetString("btnSave.Text")
        Me.btnSave.TextAlign = CType(resources.GetObject("btnSave.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnSave.Visible = CType(resources.GetObject("btnSave.Visible"), Boolean)
        '
        'btnClose
        '
        Me.btnClose.AccessibleDescription = resources.GetString("btnClose.AccessibleDescription")
        Me.btnClose.AccessibleName = resources.GetString("btnClose.AccessibleName")
        Me.btnClose.Anchor = CType(resources.GetObject("btnClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = CType(resources.GetObject("btnClose.Dock"), System.Windows.Forms.DockStyle)
        Me.btnClose.Enabled = CType(resources.GetObject("btnClose.Enabled"), Boolean)
        Me.btnClose.FlatStyle = CType(resources.GetObject("btnClose.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnClose.Font = CType(resources.GetObject("btnClose.Font"), System.Drawing.Font)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = CType(resources.GetObject("btnClose.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.ImageIndex = CType(resources.GetObject("btnClose.ImageIndex"), Integer)
        Me.btnClose.ImeMode = CType(resources.GetObject("btnClose.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnClose.Location = CType(resources.GetObject("btnClose.Location"), System.Drawing.Point)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = CType(resources.GetObject("btnClose.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnClose.Size = CType(resources.GetObject("btnClose.Size"), System.Drawing.Size)
        Me.btnClose.TabIndex = CType(resources.GetObject("btnClose.TabIndex"), Integer)
        Me.btnClose.Text = resources.GetString("btnClose.Text")
        Me.btnClose.TextAlign = CType(resources.GetObject("btnClose.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.Visible = CType(resources.GetObject("btnClose.Visible"), Boolean)
        '
        'GroupBox6
        '
        Me.GroupBox6.AccessibleDescription = resources.GetString("GroupBox6.AccessibleDescription")
        Me.GroupBox6.AccessibleName = resources.GetString("GroupBox6.AccessibleName")
        Me.GroupBox6.Anchor = CType(resources.GetObject("GroupBox6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.BackgroundImage = CType(resources.GetObject("GroupBox6.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox6.Controls.Add(Me.Panel1)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.txtKinPasxa)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.txtKinParagwga)
        Me.GroupBox6.Controls.Add(Me.txtKinOnoma)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Dock = CType(resources.GetObject("GroupBox6.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox6.Enabled = CType(resources.GetObject("GroupBox6.Enabled"), Boolean)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox6.Font = CType(resources.GetObject("GroupBox6.Font"), System.Drawing.Font)
        Me.GroupBox6.ImeMode = CType(resources.GetObject("GroupBox6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox6.Location = CType(resources.GetObject("GroupBox6.Location"), System.Drawing.Point)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = CType(resources.GetObject("GroupBox6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox6.Size = CType(resources.GetObject("GroupBox6.Size"), System.Drawing.Size)
        Me.GroupBox6.TabIndex = CType(resources.GetObject("GroupBox6.TabIndex"), Integer)
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = resources.GetString("GroupBox6.Text")
        Me.GroupBox6.Visible = CType(resources.GetObject("GroupBox6.Visible"), Boolean)
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = resources.GetString("Panel1.AccessibleDescription")
        Me.Panel1.AccessibleName = resources.GetString("Panel1.AccessibleName")
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.Panel1_Fill_Panel)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Left)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Right)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Top)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Bottom)
        Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
        Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
        Me.Panel1.ImeMode = CType(resources.GetObject("Panel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = CType(resources.GetObject("Panel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
        Me.Panel1.Text = resources.GetString("Panel1.Text")
        Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
        '
        'Panel1_Fill_Panel
        '
        Me.Panel1_Fill_Panel.AccessibleDescription = resources.GetString("Panel1_Fill_Panel.AccessibleDescription")
        Me.Panel1_Fill_Panel.AccessibleName = resources.GetString("Panel1_Fill_Panel.AccessibleName")
        Me.Panel1_Fill_Panel.Anchor = CType(resources.GetObject("Panel1_Fill_Panel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1_Fill_Panel.AutoScroll = CType(resources.GetObject("Panel1_Fill_Panel.AutoScroll"), Boolean)
        Me.Panel1_Fill_Panel.AutoScrollMargin = CType(resources.GetObject("Panel1_Fill_Panel.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1_Fill_Panel.AutoScrollMinSize = CType(resources.GetObject("Panel1_Fill_Panel.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1_Fill_Panel.BackgroundImage = CType(resources.GetObject("Panel1_Fill_Panel.BackgroundImage"), System.Drawing.Image)
        Me.Panel1_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1_Fill_Panel.Dock = CType(resources.GetObject("Panel1_Fill_Panel.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1_Fill_Panel.Enabled = CType(resources.GetObject("Panel1_Fill_Panel.Enabled"), Boolean)
        Me.Panel1_Fill_Panel.Font = CType(resources.GetObject("Panel1_Fill_Panel.Font"), System.Drawing.Font)
        Me.Panel1_Fill_Panel.ImeMode = CType(resources.GetObject("Panel1_Fill_Panel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel1_Fill_Panel.Location = CType(resources.GetObject("Panel1_Fill_Panel.Location"), System.Drawing.Point)
        Me.Panel1_Fill_Panel.Name = "Panel1_Fill_Panel"
        Me.Panel1_Fill_Panel.RightToLeft = CType(resources.GetObject("Panel1_Fill_Panel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel1_Fill_Panel.Size = CType(resources.GetObject("Panel1_Fill_Panel.Size"), System.Drawing.Size)
        Me.Panel1_Fill_Panel.TabIndex = CType(resources.GetObject("Panel1_Fill_Panel.TabIndex"), Integer)
        Me.Panel1_Fill_Panel.Text = resources.GetString("Panel1_Fill_Panel.Text")
        Me.Panel1_Fill_Panel.Visible = CType(resources.GetObject("Panel1_Fill_Panel.Visible"), Boolean)
        '
        '_Panel1_Toolbars_Dock_Area_Left
        '
        Me._Panel1_Toolbars_Dock_Area_Left.AccessibleDescription = resources.GetString("_Panel1_Toolbars_Dock_Area_Left.AccessibleDescription")
        Me._Panel1_Toolbars_Dock_Area_Left.AccessibleName = resources.GetString("_Panel1_Toolbars_Dock_Area_Left.AccessibleName")
        Me._Panel1_Toolbars_Dock_Area_Left.Anchor = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Left.Anchor"), System.Windows.Forms.AnchorStyles)
        Me._Panel1_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Left.BackgroundImage = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Left.BackgroundImage"), System.Drawing.Image)
        Me._Panel1_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel1_Toolbars_Dock_Area_Left.Enabled = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Left.Enabled"), Boolean)
        Me._Panel1_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Left.ImeMode = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Left.ImeMode"), System.Windows.Forms.ImeMode)
        Me._Panel1_Toolbars_Dock_Area_Left.Location = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Left.Location"), System.Drawing.Point)
        Me._Panel1_Toolbars_Dock_Area_Left.Name = "_Panel1_Toolbars_Dock_Area_Left"
        Me._Panel1_Toolbars_Dock_Area_Left.RightToLeft = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Left.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me._Panel1_Toolbars_Dock_Area_Left.Size = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Left.Size"), System.Drawing.Size)
        Me._Panel1_Toolbars_Dock_Area_Left.Text = resources.GetString("_Panel1_Toolbars_Dock_Area_Left.Text")
        Me._Panel1_Toolbars_Dock_Area_Left.ToolbarsManager = Me.toolbar
        Me._Panel1_Toolbars_Dock_Area_Left.Visible = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Left.Visible"), Boolean)
        '
        'toolbar
        '
        Me.toolbar.DockWithinContainer = Me.Panel1
        Me.toolbar.OptionSets.Add(optionset1)
        Me.toolbar.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingLocation = New System.Drawing.Point(608, 191)
        UltraToolbar1.FloatingSize = New System.Drawing.Size(80, 21)
        UltraToolbar1.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.False
        UltraToolbar1.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.False
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.False
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.False
        UltraToolbar1.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.False
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.False
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.False
        UltraToolbar1.Settings.BorderStyleDocked = Infragistics.Win.UIElementBorderStyle.Rounded1
        UltraToolbar1.Text = resources.GetString("UltraToolbar1.Text")
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {stateButtonTool4, stateButtonTool5, stateButtonTool6})
        Me.toolbar.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.toolbar.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.False
        Me.toolbar.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.False
        Me.toolbar.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.True
        stateButtonTool7.OptionSetKey = "0"
        stateButtonTool7.SharedProps.Caption = resources.GetString("resource.Caption")
        stateButtonTool7.SharedProps.Category = resources.GetString("resource.Category")
        stateButtonTool7.SharedProps.CustomizerCaption = resources.GetString("resource.CustomizerCaption")
        stateButtonTool7.SharedProps.CustomizerDescription = resources.GetString("resource.CustomizerDescription")
        stateButtonTool7.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        stateButtonTool7.SharedProps.ToolTipText = resources.GetString("resource.ToolTipText")
        stateButtonTool8.OptionSetKey = "0"
        stateButtonTool8.SharedProps.Caption = resources.GetString("resource.Caption1")
        stateButtonTool8.SharedProps.Category = resources.GetString("resource.Category1")
        stateButtonTool8.SharedProps.CustomizerCaption = resources.GetString("resource.CustomizerCaption1")
        stateButtonTool8.SharedProps.CustomizerDescription = resources.GetString("resource.CustomizerDescription1")
        stateButtonTool8.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        stateButtonTool8.SharedProps.ToolTipText = resources.GetString("resource.ToolTipText1")
        stateButtonTool9.OptionSetKey = "0"
        stateButtonTool9.SharedProps.Caption = resources.GetString("resource.Caption2")
        stateButtonTool9.SharedProps.Category = resources.GetString("resource.Category2")
        stateButtonTool9.SharedProps.CustomizerCaption = resources.GetString("resource.CustomizerCaption2")
        stateButtonTool9.SharedProps.CustomizerDescription = resources.GetString("resource.CustomizerDescription2")
        stateButtonTool9.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        stateButtonTool9.SharedProps.ToolTipText = resources.GetString("resource.ToolTipText2")
        Me.toolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {stateButtonTool7, stateButtonTool8, stateButtonTool9})
        '
        '_Panel1_Toolbars_Dock_Area_Right
        '
        Me._Panel1_Toolbars_Dock_Area_Right.AccessibleDescription = resources.GetString("_Panel1_Toolbars_Dock_Area_Right.AccessibleDescription")
        Me._Panel1_Toolbars_Dock_Area_Right.AccessibleName = resources.GetString("_Panel1_Toolbars_Dock_Area_Right.AccessibleName")
        Me._Panel1_Toolbars_Dock_Area_Right.Anchor = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Right.Anchor"), System.Windows.Forms.AnchorStyles)
        Me._Panel1_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Right.BackgroundImage = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Right.BackgroundImage"), System.Drawing.Image)
        Me._Panel1_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel1_Toolbars_Dock_Area_Right.Enabled = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Right.Enabled"), Boolean)
        Me._Panel1_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Right.ImeMode = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Right.ImeMode"), System.Windows.Forms.ImeMode)
        Me._Panel1_Toolbars_Dock_Area_Right.Location = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Right.Location"), System.Drawing.Point)
        Me._Panel1_Toolbars_Dock_Area_Right.Name = "_Panel1_Toolbars_Dock_Area_Right"
        Me._Panel1_Toolbars_Dock_Area_Right.RightToLeft = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Right.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me._Panel1_Toolbars_Dock_Area_Right.Size = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Right.Size"), System.Drawing.Size)
        Me._Panel1_Toolbars_Dock_Area_Right.Text = resources.GetString("_Panel1_Toolbars_Dock_Area_Right.Text")
        Me._Panel1_Toolbars_Dock_Area_Right.ToolbarsManager = Me.toolbar
        Me._Panel1_Toolbars_Dock_Area_Right.Visible = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Right.Visible"), Boolean)
        '
        '_Panel1_Toolbars_Dock_Area_Top
        '
        Me._Panel1_Toolbars_Dock_Area_Top.AccessibleDescription = resources.GetString("_Panel1_Toolbars_Dock_Area_Top.AccessibleDescription")
        Me._Panel1_Toolbars_Dock_Area_Top.AccessibleName = resources.GetString("_Panel1_Toolbars_Dock_Area_Top.AccessibleName")
        Me._Panel1_Toolbars_Dock_Area_Top.Anchor = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Top.Anchor"), System.Windows.Forms.AnchorStyles)
        Me._Panel1_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Top.BackgroundImage = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Top.BackgroundImage"), System.Drawing.Image)
        Me._Panel1_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel1_Toolbars_Dock_Area_Top.Enabled = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Top.Enabled"), Boolean)
        Me._Panel1_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Top.ImeMode = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Top.ImeMode"), System.Windows.Forms.ImeMode)
        Me._Panel1_Toolbars_Dock_Area_Top.Location = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Top.Location"), System.Drawing.Point)
        Me._Panel1_Toolbars_Dock_Area_Top.Name = "_Panel1_Toolbars_Dock_Area_Top"
        Me._Panel1_Toolbars_Dock_Area_Top.RightToLeft = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Top.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me._Panel1_Toolbars_Dock_Area_Top.Size = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Top.Size"), System.Drawing.Size)
        Me._Panel1_Toolbars_Dock_Area_Top.Text = resources.GetString("_Panel1_Toolbars_Dock_Area_Top.Text")
        Me._Panel1_Toolbars_Dock_Area_Top.ToolbarsManager = Me.toolbar
        Me._Panel1_Toolbars_Dock_Area_Top.Visible = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Top.Visible"), Boolean)
        '
        '_Panel1_Toolbars_Dock_Area_Bottom
        '
        Me._Panel1_Toolbars_Dock_Area_Bottom.AccessibleDescription = resources.GetString("_Panel1_Toolbars_Dock_Area_Bottom.AccessibleDescription")
        Me._Panel1_Toolbars_Dock_Area_Bottom.AccessibleName = resources.GetString("_Panel1_Toolbars_Dock_Area_Bottom.AccessibleName")
        Me._Panel1_Toolbars_Dock_Area_Bottom.Anchor = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Bottom.Anchor"), System.Windows.Forms.AnchorStyles)
        Me._Panel1_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Bottom.BackgroundImage = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Bottom.BackgroundImage"), System.Drawing.Image)
        Me._Panel1_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel1_Toolbars_Dock_Area_Bottom.Enabled = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Bottom.Enabled"), Boolean)
        Me._Panel1_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Bottom.ImeMode = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Bottom.ImeMode"), System.Windows.Forms.ImeMode)
        Me._Panel1_Toolbars_Dock_Area_Bottom.Location = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Bottom.Location"), System.Drawing.Point)
        Me._Panel1_Toolbars_Dock_Area_Bottom.Name = "_Panel1_Toolbars_Dock_Area_Bottom"
        Me._Panel1_Toolbars_Dock_Area_Bottom.RightToLeft = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Bottom.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me._Panel1_Toolbars_Dock_Area_Bottom.Size = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Bottom.Size"), System.Drawing.Size)
        Me._Panel1_Toolbars_Dock_Area_Bottom.Text = resources.GetString("_Panel1_Toolbars_Dock_Area_Bottom.Text")
        Me._Panel1_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.toolbar
        Me._Panel1_Toolbars_Dock_Area_Bottom.Visible = CType(resources.GetObject("_Panel1_Toolbars_Dock_Area_Bottom.Visible"), Boolean)
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = resources.GetString("Label8.AccessibleDescription")
        Me.Label8.AccessibleName = resources.GetString("Label8.AccessibleName")
        Me.Label8.Anchor = CType(resources.GetObject("Label8.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = CType(resources.GetObject("Label8.AutoSize"), Boolean)
        Me.Label8.Dock = CType(resources.GetObject("Label8.Dock"), System.Windows.Forms.DockStyle)
        Me.Label8.Enabled = CType(resources.GetObject("Label8.Enabled"), Boolean)
        Me.Label8.Font = CType(resources.GetObject("Label8.Font"), System.Drawing.Font)
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.ImageAlign = CType(resources.GetObject("Label8.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label8.ImageIndex = CType(resources.GetObject("Label8.ImageIndex"), Integer)
        Me.Label8.ImeMode = CType(resources.GetObject("Label8.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label8.Location = CType(resources.GetObject("Label8.Location"), System.Drawing.Point)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = CType(resources.GetObject("Label8.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label8.Size = CType(resources.GetObject("Label8.Size"), System.Drawing.Size)
        Me.Label8.TabIndex = CType(resources.GetObject("Label8.TabIndex"), Integer)
        Me.Label8.Text = resources.GetString("Label8.Text")
        Me.Label8.TextAlign = CType(resources.GetObject("Label8.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label8.Visible = CType(resources.GetObject("Label8.Visible"), Boolean)
        '
        'txtKinPasxa
        '
        Me.txtKinPasxa.AccessibleDescription = resources.GetString("txtKinPasxa.AccessibleDescription")
        Me.txtKinPasxa.AccessibleName = resources.GetString("txtKinPasxa.AccessibleName")
        Me.txtKinPasxa.Anchor = CType(resources.GetObject("txtKinPasxa.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtKinPasxa.AutoSize = CType(resources.GetObject("txtKinPasxa.AutoSize"), Boolean)
        Me.txtKinPasxa.BackgroundImage = CType(resources.GetObject("txtKinPasxa.BackgroundImage"), System.Drawing.Image)
        Me.txtKinPasxa.Dock = CType(resources.GetObject("txtKinPasxa.Dock"), System.Windows.Forms.DockStyle)
        Me.txtKinPasxa.Enabled = CType(resources.GetObject("txtKinPasxa.Enabled"), Boolean)
        Me.txtKinPasxa.Font = CType(resources.GetObject("txtKinPasxa.Font"), System.Drawing.Font)
        Me.txtKinPasxa.ImeMode = CType(resources.GetObject("txtKinPasxa.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtKinPasxa.Location = CType(resources.GetObject("txtKinPasxa.Location"), System.Drawing.Point)
        Me.txtKinPasxa.MaxLength = CType(resources.GetObject("txtKinPasxa.MaxLength"), Integer)
        Me.txtKinPasxa.Multiline = CType(resources.GetObject("txtKinPasxa.Multiline"), Boolean)
        Me.txtKinPasxa.Name = "txtKinPasxa"
        Me.txtKinPasxa.PasswordChar = CType(resources.GetObject("txtKinPasxa.PasswordChar"), Char)
        Me.txtKinPasxa.ReadOnly = True
        Me.txtKinPasxa.RightToLeft = CType(resources.GetObject("txtKinPasxa.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtKinPasxa.ScrollBars = CType(resources.GetObject("txtKinPasxa.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtKinPasxa.Size = CType(resources.GetObject("txtKinPasxa.Size"), System.Drawing.Size)
        Me.txtKinPasxa.TabIndex = CType(resources.GetObject("txtKinPasxa.TabIndex"), Integer)
        Me.txtKinPasxa.Text = resources.GetString("txtKinPasxa.Text")
        Me.txtKinPasxa.TextAlign = CType(resources.GetObject("txtKinPasxa.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtKinPasxa.Visible = CType(resources.GetObject("txtKinPasxa.Visible"), Boolean)
        Me.txtKinPasxa.WordWrap = CType(resources.GetObject("txtKinPasxa.WordWrap"), Boolean)
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = resources.GetString("Label12.AccessibleDescription")
        Me.Label12.AccessibleName = resources.GetString("Label12.AccessibleName")
        Me.Label12.Anchor = CType(resources.GetObject("Label12.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = CType(resources.GetObject("Label12.AutoSize"), Boolean)
        Me.Label12.Dock = CType(resources.GetObject("Label12.Dock"), System.Windows.Forms.DockStyle)
        Me.Label12.Enabled = CType(resources.GetObject("Label12.Enabled"), Boolean)
        Me.Label12.Font = CType(resources.GetObject("Label12.Font"), System.Drawing.Font)
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.ImageAlign = CType(resources.GetObject("Label12.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label12.ImageIndex = CType(resources.GetObject("Label12.ImageIndex"), Integer)
        Me.Label12.ImeMode = CType(resources.GetObject("Label12.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label12.Location = CType(resources.GetObject("Label12.Location"), System.Drawing.Point)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = CType(resources.GetObject("Label12.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label12.Size = CType(resources.GetObject("Label12.Size"), System.Drawing.Size)
        Me.Label12.TabIndex = CType(resources.GetObject("Label12.TabIndex"), Integer)
        Me.Label12.Text = resources.GetString("Label12.Text")
        Me.Label12.TextAlign = CType(resources.GetObject("Label12.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label12.Visible = CType(resources.GetObject("Label12.Visible"), Boolean)
        '
        'txtKinParagwga
        '
        Me.txtKinParagwga.AccessibleDescription = resources.GetString("txtKinParagwga.AccessibleDescription")
        Me.txtKinParagwga.AccessibleName = resources.GetString("txtKinParagwga.AccessibleName")
        Me.txtKinParagwga.Anchor = CType(resources.GetObject("txtKinParagwga.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtKinParagwga.AutoSize = CType(resources.GetObject("txtKinParagwga.AutoSize"), Boolean)
        Me.txtKinParagwga.BackgroundImage = CType(resources.GetObject("txtKinParagwga.BackgroundImage"), System.Drawing.Image)
        Me.txtKinParagwga.Dock = CType(resources.GetObject("txtKinParagwga.Dock"), System.Windows.Forms.DockStyle)
        Me.txtKinParagwga.Enabled = CType(resources.GetObject("txtKinParagwga.Enabled"), Boolean)
        Me.txtKinParagwga.Font = CType(resources.GetObject("txtKinParagwga.Font"), System.Drawing.Font)
        Me.txtKinParagwga.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtKinParagwga.ImeMode = CType(resources.GetObject("txtKinParagwga.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtKinParagwga.Location = CType(resources.GetObject("txtKinParagwga.Location"), System.Drawing.Point)
        Me.txtKinParagwga.MaxLength = CType(resources.GetObject("txtKinParagwga.MaxLength"), Integer)
        Me.txtKinParagwga.Multiline = CType(resources.GetObject("txtKinParagwga.Multiline"), Boolean)
        Me.txtKinParagwga.Name = "txtKinParagwga"
        Me.txtKinParagwga.PasswordChar = CType(resources.GetObject("txtKinParagwga.PasswordChar"), Char)
        Me.txtKinParagwga.RightToLeft = CType(resources.GetObject("txtKinParagwga.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtKinParagwga.ScrollBars = CType(resources.GetObject("txtKinParagwga.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtKinParagwga.Size = CType(resources.GetObject("txtKinParagwga.Size"), System.Drawing.Size)
        Me.txtKinParagwga.TabIndex = CType(resources.GetObject("txtKinParagwga.TabIndex"), Integer)
        Me.txtKinParagwga.Text = resources.GetString("txtKinParagwga.Text")
        Me.txtKinParagwga.TextAlign = CType(resources.GetObject("txtKinParagwga.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtKinParagwga.Visible = CType(resources.GetObject("txtKinParagwga.Visible"), Boolean)
        Me.txtKinParagwga.WordWrap = CType(resources.GetObject("txtKinParagwga.WordWrap"), Boolean)
        '
        'txtKinOnoma
        '
        Me.txtKinOnoma.AccessibleDescription = resources.GetString("txtKinOnoma.AccessibleDescription")
        Me.txtKinOnoma.AccessibleName = resources.GetString("txtKinOnoma.AccessibleName")
        Me.txtKinOnoma.Anchor = CType(resources.GetObject("txtKinOnoma.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtKinOnoma.AutoSize = CType(resources.GetObject("txtKinOnoma.AutoSize"), Boolean)
        Me.txtKinOnoma.BackgroundImage = CType(resources.GetObject("txtKinOnoma.BackgroundImage"), System.Drawing.Image)
        Me.txtKinOnoma.Dock = CType(resources.GetObject("txtKinOnoma.Dock"), System.Windows.Forms.DockStyle)
        Me.txtKinOnoma.Enabled = CType(resources.GetObject("txtKinOnoma.Enabled"), Boolean)
        Me.txtKinOnoma.Font = CType(resources.GetObject("txtKinOnoma.Font"), System.Drawing.Font)
        Me.txtKinOnoma.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtKinOnoma.ImeMode = CType(resources.GetObject("txtKinOnoma.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtKinOnoma.Location = CType(resources.GetObject("txtKinOnoma.Location"), System.Drawing.Point)
        Me.txtKinOnoma.MaxLength = CType(resources.GetObject("txtKinOnoma.MaxLength"), Integer)
        Me.txtKinOnoma.Multiline = CType(resources.GetObject("txtKinOnoma.Multiline"), Boolean)
        Me.txtKinOnoma.Name = "txtKinOnoma"
        Me.txtKinOnoma.PasswordChar = CType(resources.GetObject("txtKinOnoma.PasswordChar"), Char)
        Me.txtKinOnoma.RightToLeft = CType(resources.GetObject("txtKinOnoma.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtKinOnoma.ScrollBars = CType(resources.GetObject("txtKinOnoma.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtKinOnoma.Size = CType(resources.GetObject("txtKinOnoma.Size"), System.Drawing.Size)
        Me.txtKinOnoma.TabIndex = CType(resources.GetObject("txtKinOnoma.TabIndex"), Integer)
        Me.txtKinOnoma.Text = resources.GetString("txtKinOnoma.Text")
        Me.txtKinOnoma.TextAlign = CType(resources.GetObject("txtKinOnoma.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtKinOnoma.Visible = CType(resources.GetObject("txtKinOnoma.Visible"), Boolean)
        Me.txtKinOnoma.WordWrap = CType(resources.GetObject("txtKinOnoma.WordWrap"), Boolean)
        '
        'Label13
        '
        Me.Label13.AccessibleDescription = resources.GetString("Label13.AccessibleDescription")
        Me.Label13.AccessibleName = resources.GetString("Label13.AccessibleName")
        Me.Label13.Anchor = CType(resources.GetObject("Label13.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = CType(resources.GetObject("Label13.AutoSize"), Boolean)
        Me.Label13.Dock = CType(resources.GetObject("Label13.Dock"), System.Windows.Forms.DockStyle)
        Me.Label13.Enabled = CType(resources.GetObject("Label13.Enabled"), Boolean)
        Me.Label13.Font = CType(resources.GetObject("Label13.Font"), System.Drawing.Font)
        Me.Label13.Image = CType(resources.GetObject("Label13.Image"), System.Drawing.Image)
        Me.Label13.ImageAlign = CType(resources.GetObject("Label13.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label13.ImageIndex = CType(resources.GetObject("Label13.ImageIndex"), Integer)
        Me.Label13.ImeMode = CType(resources.GetObject("Label13.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label13.Location = CType(resources.GetObject("Label13.Location"), System.Drawing.Point)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = CType(resources.GetObject("Label13.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label13.Size = CType(resources.GetObject("Label13.Size"), System.Drawing.Size)
        Me.Label13.TabIndex = CType(resources.GetObject("Label13.TabIndex"), Integer)
        Me.Label13.Text = resources.GetString("Label13.Text")
        Me.Label13.TextAlign = CType(resources.GetObject("Label13.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label13.Visible = CType(resources.GetObject("Label13.Visible"), Boolean)
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = resources.GetString("Label11.AccessibleDescription")
        Me.Label11.AccessibleName = resources.GetString("Label11.AccessibleName")
        Me.Label11.Anchor = CType(resources.GetObject("Label11.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = CType(resources.GetObject("Label11.AutoSize"), Boolean)
        Me.Label11.Dock = CType(resources.GetObject("Label11.Dock"), System.Windows.Forms.DockStyle)
        Me.Label11.Enabled = CType(resources.GetObject("Label11.Enabled"), Boolean)
        Me.Label11.Font = CType(resources.GetObject("Label11.Font"), System.Drawing.Font)
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.ImageAlign = CType(resources.GetObject("Label11.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label11.ImageIndex = CType(resources.GetObject("Label11.ImageIndex"), Integer)
        Me.Label11.ImeMode = CType(resources.GetObject("Label11.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label11.Location = CType(resources.GetObject("Label11.Location"), System.Drawing.Point)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = CType(resources.GetObject("Label11.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label11.Size = CType(resources.GetObject("Label11.Size"), System.Drawing.Size)
        Me.Label11.TabIndex = CType(resources.GetObject("Label11.TabIndex"), Integer)
        Me.Label11.Text = resources.GetString("Label11.Text")
        Me.Label11.TextAlign = CType(resources.GetObject("Label11.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label11.Visible = CType(resources.GetObject("Label11.Visible"), Boolean)
        '
        'GroupBox5
        '
        Me.GroupBox5.AccessibleDescription = resources.GetString("GroupBox5.AccessibleDescription")
        Me.GroupBox5.AccessibleName = resources.GetString("GroupBox5.AccessibleName")
        Me.GroupBox5.Anchor = CType(resources.GetObject("GroupBox5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackgroundImage = CType(resources.GetObject("GroupBox5.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox5.Controls.Add(Me.lstResults)
        Me.GroupBox5.Controls.Add(Me.cmdSearch)
        Me.GroupBox5.Controls.Add(Me.txtSearch)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Dock = CType(resources.GetObject("GroupBox5.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox5.Enabled = CType(resources.GetObject("GroupBox5.Enabled"), Boolean)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Font = CType(resources.GetObject("GroupBox5.Font"), System.Drawing.Font)
        Me.GroupBox5.ImeMode = CType(resources.GetObject("GroupBox5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox5.Location = CType(resources.GetObject("GroupBox5.Location"), System.Drawing.Point)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = CType(resources.GetObject("GroupBox5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox5.Size = CType(resources.GetObject("GroupBox5.Size"), System.Drawing.Size)
        Me.GroupBox5.TabIndex = CType(resources.GetObject("GroupBox5.TabIndex"), Integer)
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = resources.GetString("GroupBox5.Text")
        Me.GroupBox5.Visible = CType(resources.GetObject("GroupBox5.Visible"), Boolean)
        '
        'lstResults
        '
        Me.lstResults.AccessibleDescription = resources.GetString("lstResults.AccessibleDescription")
        Me.lstResults.AccessibleName = resources.GetString("lstResults.AccessibleName")
        Me.lstResults.Anchor = CType(resources.GetObject("lstResults.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstResults.BackColor = System.Drawing.SystemColors.Control
        Me.lstResults.BackgroundImage = CType(resources.GetObject("lstResults.BackgroundImage"), System.Drawing.Image)
        Me.lstResults.ColumnWidth = CType(resources.GetObject("lstResults.ColumnWidth"), Integer)
        Me.lstResults.Dock = CType(resources.GetObject("lstResults.Dock"), System.Windows.Forms.DockStyle)
        Me.lstResults.Enabled = CType(resources.GetObject("lstResults.Enabled"), Boolean)
        Me.lstResults.Font = CType(resources.GetObject("lstResults.Font"), System.Drawing.Font)
        Me.lstResults.HorizontalExtent = CType(resources.GetObject("lstResults.HorizontalExtent"), Integer)
        Me.lstResults.HorizontalScrollbar = CType(resources.GetObject("lstResults.HorizontalScrollbar"), Boolean)
        Me.lstResults.ImeMode = CType(resources.GetObject("lstResults.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstResults.IntegralHeight = CType(resources.GetObject("lstResults.IntegralHeight"), Boolean)
        Me.lstResults.ItemHeight = CType(resources.GetObject("lstResults.ItemHeight"), Integer)
        Me.lstResults.Location = CType(resources.GetObject("lstResults.Location"), System.Drawing.Point)
        Me.lstResults.Name = "lstResults"
        Me.lstResults.RightToLeft = CType(resources.GetObject("lstResults.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstResults.ScrollAlwaysVisible = CType(resources.GetObject("lstResults.ScrollAlwaysVisible"), Boolean)
        Me.lstResults.Size = CType(resources.GetObject("lstResults.Size"), System.Drawing.Size)
        Me.lstResults.TabIndex = CType(resources.GetObject("lstResults.TabIndex"), Integer)
        Me.lstResults.Visible = CType(resources.GetObject("lstResults.Visible"), Boolean)
        '
        'cmdSearch
        '
        Me.cmdSearch.AccessibleDescription = resources.GetString("cmdSearch.AccessibleDescription")
        Me.cmdSearch.AccessibleName = resources.GetString("cmdSearch.AccessibleName")
        Me.cmdSearch.Anchor = CType(resources.GetObject("cmdSearch.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmdSearch.BackgroundImage = CType(resources.GetObject("cmdSearch.BackgroundImage"), System.Drawing.Image)
        Me.cmdSearch.Dock = CType(resources.GetObject("cmdSearch.Dock"), System.Windows.Forms.DockStyle)
        Me.cmdSearch.Enabled = CType(resources.GetObject("cmdSearch.Enabled"), Boolean)
        Me.cmdSearch.FlatStyle = CType(resources.GetObject("cmdSearch.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cmdSearch.Font = CType(resources.GetObject("cmdSearch.Font"), System.Drawing.Font)
        Me.cmdSearch.Image = CType(resources.GetObject("cmdSearch.Image"), System.Drawing.Image)
        Me.cmdSearch.ImageAlign = CType(resources.GetObject("cmdSearch.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cmdSearch.ImageIndex = CType(resources.GetObject("cmdSearch.ImageIndex"), Integer)
        Me.cmdSearch.ImeMode = CType(resources.GetObject("cmdSearch.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmdSearch.Location = CType(resources.GetObject("cmdSearch.Location"), System.Drawing.Point)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.RightToLeft = CType(resources.GetObject("cmdSearch.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmdSearch.Size = CType(resources.GetObject("cmdSearch.Size"), System.Drawing.Size)
        Me.cmdSearch.TabIndex = CType(resources.GetObject("cmdSearch.TabIndex"), Integer)
        Me.cmdSearch.Text = resources.GetString("cmdSearch.Text")
        Me.cmdSearch.TextAlign = CType(resources.GetObject("cmdSearch.TextAlign"), System.Drawing.ContentAlignment)
        Me.cmdSearch.Visible = CType(resources.GetObject("cmdSearch.Visible"), Boolean)
        '
        'txtSearch
        '
        Me.txtSearch.AccessibleDescription = resources.GetString("txtSearch.AccessibleDescription")
        Me.txtSearch.AccessibleName = resources.GetString("txtSearch.AccessibleName")
        Me.txtSearch.Anchor = CType(resources.GetObject("txtSearch.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.AutoSize = CType(resources.GetObject("txtSearch.AutoSize"), Boolean)
        Me.txtSearch.BackgroundImage = CType(resources.GetObject("txtSearch.BackgroundImage"), System.Drawing.Image)
        Me.txtSearch.Dock = CType(resources.GetObject("txtSearch.Dock"), System.Windows.Forms.DockStyle)
        Me.txtSearch.Enabled = CType(resources.GetObject("txtSearch.Enabled"), Boolean)
        Me.txtSearch.Font = CType(resources.GetObject("txtSearch.Font"), System.Drawing.Font)
        Me.txtSearch.ImeMode = CType(resources.GetObject("txtSearch.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtSearch.Location = CType(resources.GetObject("txtSearch.Location"), System.Drawing.Point)
        Me.txtSearch.MaxLength = CType(resources.GetObject("txtSearch.MaxLength"), Integer)
        Me.txtSearch.Multiline = CType(resources.GetObject("txtSearch.Multiline"), Boolean)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.PasswordChar = CType(resources.GetObject("txtSearch.PasswordChar"), Char)
        Me.txtSearch.RightToLeft = CType(resources.GetObject("txtSearch.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtSearch.ScrollBars = CType(resources.GetObject("txtSearch.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtSearch.Size = CType(resources.GetObject("txtSearch.Size"), System.Drawing.Size)
        Me.txtSearch.TabIndex = CType(resources.GetObject("txtSearch.TabIndex"), Integer)
        Me.txtSearch.Text = resources.GetString("txtSearch.Text")
        Me.txtSearch.TextAlign = CType(resources.GetObject("txtSearch.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtSearch.Visible = CType(resources.GetObject("txtSearch.Visible"), Boolean)
        Me.txtSearch.WordWrap = CType(resources.GetObject("txtSearch.WordWrap"), Boolean)
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = resources.GetString("Label6.AccessibleDescription")
        Me.Label6.AccessibleName = resources.GetString("Label6.AccessibleName")
        Me.Label6.Anchor = CType(resources.GetObject("Label6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = CType(resources.GetObject("Label6.AutoSize"), Boolean)
        Me.Label6.Dock = CType(resources.GetObject("Label6.Dock"), System.Windows.Forms.DockStyle)
        Me.Label6.Enabled = CType(resources.GetObject("Label6.Enabled"), Boolean)
        Me.Label6.Font = CType(resources.GetObject("Label6.Font"), System.Drawing.Font)
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.ImageAlign = CType(resources.GetObject("Label6.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label6.ImageIndex = CType(resources.GetObject("Label6.ImageIndex"), Integer)
        Me.Label6.ImeMode = CType(resources.GetObject("Label6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.Point)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = CType(resources.GetObject("Label6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label6.Size = CType(resources.GetObject("Label6.Size"), System.Drawing.Size)
        Me.Label6.TabIndex = CType(resources.GetObject("Label6.TabIndex"), Integer)
        Me.Label6.Text = resources.GetString("Label6.Text")
        Me.Label6.TextAlign = CType(resources.GetObject("Label6.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label6.Visible = CType(resources.GetObject("Label6.Visible"), Boolean)
        '
        'lblSelectedDate
        '
        Me.lblSelectedDate.AccessibleDescription = resources.GetString("lblSelectedDate.AccessibleDescription")
        Me.lblSelectedDate.AccessibleName = resources.GetString("lblSelectedDate.AccessibleName")
        Me.lblSelectedDate.Anchor = CType(resources.GetObject("lblSelectedDate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSelectedDate.AutoSize = CType(resources.GetObject("lblSelectedDate.AutoSize"), Boolean)
        Me.lblSelectedDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectedDate.Dock = CType(resources.GetObject("lblSelectedDate.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSelectedDate.Enabled = CType(resources.GetObject("lblSelectedDate.Enabled"), Boolean)
        Me.lblSelectedDate.Font = CType(resources.GetObject("lblSelectedDate.Font"), System.Drawing.Font)
        Me.lblSelectedDate.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblSelectedDate.Image = CType(resources.GetObject("lblSelectedDate.Image"), System.Drawing.Image)
        Me.lblSelectedDate.ImageAlign = CType(resources.GetObject("lblSelectedDate.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSelectedDate.ImageIndex = CType(resources.GetObject("lblSelectedDate.ImageIndex"), Integer)
        Me.lblSelectedDate.ImeMode = CType(resources.GetObject("lblSelectedDate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSelectedDate.Location = CType(resources.GetObject("lblSelectedDate.Location"), System.Drawing.Point)
        Me.lblSelectedDate.Name = "lblSelectedDate"
        Me.lblSelectedDate.RightToLeft = CType(resources.GetObject("lblSelectedDate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblSelectedDate.Size = CType(resources.GetObject("lblSelectedDate.Size"), System.Drawing.Size)
        Me.lblSelectedDate.TabIndex = CType(resources.GetObject("lblSelectedDate.TabIndex"), Integer)
        Me.lblSelectedDate.Text = resources.GetString("lblSelectedDate.Text")
        Me.lblSelectedDate.TextAlign = CType(resources.GetObject("lblSelectedDate.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSelectedDate.Visible = CType(resources.GetObject("lblSelectedDate.Visible"), Boolean)
        '
        'frmEortologio_Fill_Panel
        '
        Me.frmEortologio_Fill_Panel.AccessibleDescription = resources.GetString("frmEortologio_Fill_Panel.AccessibleDescription")
        Me.frmEortologio_Fill_Panel.AccessibleName = resources.GetString("frmEortologio_Fill_Panel.AccessibleName")
        Me.frmEortologio_Fill_Panel.Anchor = CType(resources.GetObject("frmEortologio_Fill_Panel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.frmEortologio_Fill_Panel.AutoScroll = CType(resources.GetObject("frmEortologio_Fill_Panel.AutoScroll"), Boolean)
        Me.frmEortologio_Fill_Panel.AutoScrollMargin = CType(resources.GetObject("frmEortologio_Fill_Panel.AutoScrollMargin"), System.Drawing.Size)
        Me.frmEortologio_Fill_Panel.AutoScrollMinSize = CType(resources.GetObject("frmEortologio_Fill_Panel.AutoScrollMinSize"), System.Drawing.Size)
        Me.frmEortologio_Fill_Panel.BackgroundImage = CType(resources.GetObject("frmEortologio_Fill_Panel.BackgroundImage"), System.Drawing.Image)
        Me.frmEortologio_Fill_Panel.Controls.Add(Me.btnSave)
        Me.frmEortologio_Fill_Panel.Controls.Add(Me.lnkMore)
        Me.frmEortologio_Fill_Panel.Controls.Add(Me.lblProgrammer)
        Me.frmEortologio_Fill_Panel.Controls.Add(Me.GroupBox7)
        Me.frmEortologio_Fill_Panel.Controls.Add(Me.lblSelectedDate)
        Me.frmEortologio_Fill_Panel.Controls.Add(Me.GroupBox5)
        Me.frmEortologio_Fill_Panel.Controls.Add(Me.btnClose)
        Me.frmEortologio_Fill_Panel.Controls.Add(Me.GroupBox4)
        Me.frmEortologio_Fill_Panel.Controls.Add(Me.GroupBox3)
        Me.frmEortologio_Fill_Panel.Controls.Add(Me.GroupBox2)
        Me.frmEortologio_Fill_Panel.Controls.Add(Me.GroupBox1)
        Me.frmEortologio_Fill_Panel.Controls.Add(Me.UltraMonthViewMulti1)
        Me.frmEortologio_Fill_Panel.Controls.Add(Me.GroupBox6)
        Me.frmEortologio_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmEortologio_Fill_Panel.Dock = CType(resources.GetObject("frmEortologio_Fill_Panel.Dock"), System.Windows.Forms.DockStyle)
        Me.frmEortologio_Fill_Panel.Enabled = CType(resources.GetObject("frmEortologio_Fill_Panel.Enabled"), Boolean)
        Me.frmEortologio_Fill_Panel.Font = CType(resources.GetObject("frmEortologio_Fill_Panel.Font"), System.Drawing.Font)
        Me.frmEortologio_Fill_Panel.ImeMode = CType(resources.GetObject("frmEortologio_Fill_Panel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.frmEortologio_Fill_Panel.Location = CType(resources.GetObject("frmEortologio_Fill_Panel.Location"), System.Drawing.Point)
        Me.frmEortologio_Fill_Panel.Name = "frmEortologio_Fill_Panel"
        Me.frmEortologio_Fill_Panel.RightToLeft = CType(resources.GetObject("frmEortologio_Fill_Panel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.frmEortologio_Fill_Panel.Size = CType(resources.GetObject("frmEortologio_Fill_Panel.Size"), System.Drawing.Size)
        Me.frmEortologio_Fill_Panel.TabIndex = CType(resources.GetObject("frmEortologio_Fill_Panel.TabIndex"), Integer)
        Me.frmEortologio_Fill_Panel.Text = resources.GetString("frmEortologio_Fill_Panel.Text")
        Me.frmEortologio_Fill_Panel.Visible = CType(resources.GetObject("frmEortologio_Fill_Panel.Visible"), Boolean)
        '
        'lnkMore
        '
        Me.lnkMore.AccessibleDescription = resources.GetString("lnkMore.AccessibleDescription")
        Me.lnkMore.AccessibleName = resources.GetString("lnkMore.AccessibleName")
        Me.lnkMore.Anchor = CType(resources.GetObject("lnkMore.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lnkMore.AutoSize = CType(resources.GetObject("lnkMore.AutoSize"), Boolean)
        Me.lnkMore.Dock = CType(resources.GetObject("lnkMore.Dock"), System.Windows.Forms.DockStyle)
        Me.lnkMore.Enabled = CType(resources.GetObject("lnkMore.Enabled"), Boolean)
        Me.lnkMore.Font = CType(resources.GetObject("lnkMore.Font"), System.Drawing.Font)
        Me.lnkMore.Image = CType(resources.GetObject("lnkMore.Image"), System.Drawing.Image)
        Me.lnkMore.ImageAlign = CType(resources.GetObject("lnkMore.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lnkMore.ImageIndex = CType(resources.GetObject("lnkMore.ImageIndex"), Integer)
        Me.lnkMore.ImeMode = CType(resources.GetObject("lnkMore.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lnkMore.LinkArea = CType(resources.GetObject("lnkMore.LinkArea"), System.Windows.Forms.LinkArea)
        Me.lnkMore.Location = CType(resources.GetObject("lnkMore.Location"), System.Drawing.Point)
        Me.lnkMore.Name = "lnkMore"
        Me.lnkMore.RightToLeft = CType(resources.GetObject("lnkMore.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lnkMore.Size = CType(resources.GetObject("lnkMore.Size"), System.Drawing.Size)
        Me.lnkMore.TabIndex = CType(resources.GetObject("lnkMore.TabIndex"), Integer)
        Me.lnkMore.TabStop = True
        Me.lnkMore.Text = resources.GetString("lnkMore.Text")
        Me.lnkMore.TextAlign = CType(resources.GetObject("lnkMore.TextAlign"), System.Drawing.ContentAlignment)
        Me.lnkMore.Visible = CType(resources.GetObject("lnkMore.Visible"), Boolean)
        '
        'lblProgrammer
        '
        Me.lblProgrammer.AccessibleDescription = resources.GetString("lblProgrammer.AccessibleDescription")
        Me.lblProgrammer.AccessibleName = resources.GetString("lblProgrammer.AccessibleName")
        Me.lblProgrammer.Anchor = CType(resources.GetObject("lblProgrammer.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblProgrammer.AutoSize = CType(resources.GetObject("lblProgrammer.AutoSize"), Boolean)
        Me.lblProgrammer.Dock = CType(resources.GetObject("lblProgrammer.Dock"), System.Windows.Forms.DockStyle)
        Me.lblProgrammer.Enabled = CType(resources.GetObject("lblProgrammer.Enabled"), Boolean)
        Me.lblProgrammer.Font = CType(resources.GetObject("lblProgrammer.Font"), System.Drawing.Font)
        Me.lblProgrammer.Image = CType(resources.GetObject("lblProgrammer.Image"), System.Drawing.Image)
        Me.lblProgrammer.ImageAlign = CType(resources.GetObject("lblProgrammer.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblProgrammer.ImageIndex = CType(resources.GetObject("lblProgrammer.ImageIndex"), Integer)
        Me.lblProgrammer.ImeMode = CType(resources.GetObject("lblProgrammer.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblProgrammer.LinkArea = CType(resources.GetObject("lblProgrammer.LinkArea"), System.Windows.Forms.LinkArea)
        Me.lblProgrammer.Location = CType(resources.GetObject("lblProgrammer.Location"), System.Drawing.Point)
        Me.lblProgrammer.Name = "lblProgrammer"
        Me.lblProgrammer.RightToLeft = CType(resources.GetObject("lblProgrammer.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblProgrammer.Size = CType(resources.GetObject("lblProgrammer.Size"), System.Drawing.Size)
        Me.lblProgrammer.TabIndex = CType(resources.GetObject("lblProgrammer.TabIndex"), Integer)
        Me.lblProgrammer.TabStop = True
        Me.lblProgrammer.Text = resources.GetString("lblProgrammer.Text")
        Me.lblProgrammer.TextAlign = CType(resources.GetObject("lblProgrammer.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblProgrammer.Visible = CType(resources.GetObject("lblProgrammer.Visible"), Boolean)
        '
        'GroupBox7
        '
        Me.GroupBox7.AccessibleDescription = resources.GetString("GroupBox7.AccessibleDescription")
        Me.GroupBox7.AccessibleName = resources.GetString("GroupBox7.AccessibleName")
        Me.GroupBox7.Anchor = CType(resources.GetObject("GroupBox7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.BackgroundImage = CType(resources.GetObject("GroupBox7.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox7.Controls.Add(Me.txtSimSimeiwsi)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Dock = CType(resources.GetObject("GroupBox7.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox7.Enabled = CType(resources.GetObject("GroupBox7.Enabled"), Boolean)
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox7.Font = CType(resources.GetObject("GroupBox7.Font"), System.Drawing.Font)
        Me.GroupBox7.ImeMode = CType(resources.GetObject("GroupBox7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox7.Location = CType(resources.GetObject("GroupBox7.Location"), System.Drawing.Point)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = CType(resources.GetObject("GroupBox7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox7.Size = CType(resources.GetObject("GroupBox7.Size"), System.Drawing.Size)
        Me.GroupBox7.TabIndex = CType(resources.GetObject("GroupBox7.TabIndex"), Integer)
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = resources.GetString("GroupBox7.Text")
        Me.GroupBox7.Visible = CType(resources.GetObject("GroupBox7.Visible"), Boolean)
        '
        'txtSimSimeiwsi
        '
        Me.txtSimSimeiwsi.AccessibleDescription = resources.GetString("txtSimSimeiwsi.AccessibleDescription")
        Me.txtSimSimeiwsi.AccessibleName = resources.GetString("txtSimSimeiwsi.AccessibleName")
        Me.txtSimSimeiwsi.Anchor = CType(resources.GetObject("txtSimSimeiwsi.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtSimSimeiwsi.AutoSize = CType(resources.GetObject("txtSimSimeiwsi.AutoSize"), Boolean)
        Me.txtSimSimeiwsi.BackgroundImage = CType(resources.GetObject("txtSimSimeiwsi.BackgroundImage"), System.Drawing.Image)
        Me.txtSimSimeiwsi.Dock = CType(resources.GetObject("txtSimSimeiwsi.Dock"), System.Windows.Forms.DockStyle)
        Me.txtSimSimeiwsi.Enabled = CType(resources.GetObject("txtSimSimeiwsi.Enabled"), Boolean)
        Me.txtSimSimeiwsi.Font = CType(resources.GetObject("txtSimSimeiwsi.Font"), System.Drawing.Font)
        Me.txtSimSimeiwsi.ForeColor = System.Drawing.Color.Sienna
        Me.txtSimSimeiwsi.ImeMode = CType(resources.GetObject("txtSimSimeiwsi.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtSimSimeiwsi.Location = CType(resources.GetObject("txtSimSimeiwsi.Location"), System.Drawing.Point)
        Me.txtSimSimeiwsi.MaxLength = CType(resources.GetObject("txtSimSimeiwsi.MaxLength"), Integer)
        Me.txtSimSimeiwsi.Multiline = CType(resources.GetObject("txtSimSimeiwsi.Multiline"), Boolean)
        Me.txtSimSimeiwsi.Name = "txtSimSimeiwsi"
        Me.txtSimSimeiwsi.PasswordChar = CType(resources.GetObject("txtSimSimeiwsi.PasswordChar"), Char)
        Me.txtSimSimeiwsi.RightToLeft = CType(resources.GetObject("txtSimSimeiwsi.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtSimSimeiwsi.ScrollBars = CType(resources.GetObject("txtSimSimeiwsi.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtSimSimeiwsi.Size = CType(resources.GetObject("txtSimSimeiwsi.Size"), System.Drawing.Size)
        Me.txtSimSimeiwsi.TabIndex = CType(resources.GetObject("txtSimSimeiwsi.TabIndex"), Integer)
        Me.txtSimSimeiwsi.Text = resources.GetString("txtSimSimeiwsi.Text")
        Me.txtSimSimeiwsi.TextAlign = CType(resources.GetObject("txtSimSimeiwsi.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtSimSimeiwsi.Visible = CType(resources.GetObject("txtSimSimeiwsi.Visible"), Boolean)
        Me.txtSimSimeiwsi.WordWrap = CType(resources.GetObject("txtSimSimeiwsi.WordWrap"), Boolean)
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = resources.GetString("Label7.AccessibleDescription")
        Me.Label7.AccessibleName = resources.GetString("Label7.AccessibleName")
        Me.Label7.Anchor = CType(resources.GetObject("Label7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = CType(resources.GetObject("Label7.AutoSize"), Boolean)
        Me.Label7.Dock = CType(resources.GetObject("Label7.Dock"), System.Windows.Forms.DockStyle)
        Me.Label7.Enabled = CType(resources.GetObject("Label7.Enabled"), Boolean)
        Me.Label7.Font = CType(resources.GetObject("Label7.Font"), System.Drawing.Font)
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.ImageAlign = CType(resources.GetObject("Label7.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label7.ImageIndex = CType(resources.GetObject("Label7.ImageIndex"), Integer)
        Me.Label7.ImeMode = CType(resources.GetObject("Label7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.Point)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = CType(resources.GetObject("Label7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label7.Size = CType(resources.GetObject("Label7.Size"), System.Drawing.Size)
        Me.Label7.TabIndex = CType(resources.GetObject("Label7.TabIndex"), Integer)
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label7.TextAlign = CType(resources.GetObject("Label7.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label7.Visible = CType(resources.GetObject("Label7.Visible"), Boolean)
        '
        'IconMenu
        '
        Me.IconMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuOpen, Me.MenuExit})
        Me.IconMenu.RightToLeft = CType(resources.GetObject("IconMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuOpen
        '
        Me.MenuOpen.Enabled = CType(resources.GetObject("MenuOpen.Enabled"), Boolean)
        Me.MenuOpen.Index = 0
        Me.MenuOpen.Shortcut = CType(resources.GetObject("MenuOpen.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuOpen.ShowShortcut = CType(resources.GetObject("MenuOpen.ShowShortcut"), Boolean)
        Me.MenuOpen.Text = resources.GetString("MenuOpen.Text")
        Me.MenuOpen.Visible = CType(resources.GetObject("MenuOpen.Visible"), Boolean)
        '
        'MenuExit
        '
        Me.MenuExit.Enabled = CType(resources.GetObject("MenuExit.Enabled"), Boolean)
        Me.MenuExit.Index = 1
        Me.MenuExit.Shortcut = CType(resources.GetObject("MenuExit.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuExit.ShowShortcut = CType(resources.GetObject("MenuExit.ShowShortcut"), Boolean)
        Me.MenuExit.Text = resources.GetString("MenuExit.Text")
        Me.MenuExit.Visible = CType(resources.GetObject("MenuExit.Visible"), Boolean)
        '
        'frmEortologio
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.frmEortologio_Fill_Panel)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmEortologio"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.UltraMonthViewMulti1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.frmEortologio_Fill_Panel.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
