<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FF))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.yyy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.OpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SysNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RealNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FaqToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpFile = New System.Windows.Forms.OpenFileDialog()
        Me.butGB = New System.Windows.Forms.GroupBox()
        Me.xLoad = New System.Windows.Forms.Button()
        Me.xSave = New System.Windows.Forms.Button()
        Me.xInfo = New System.Windows.Forms.Button()
        Me.xP = New System.Windows.Forms.Button()
        Me.xL = New System.Windows.Forms.Button()
        Me.xPaste = New System.Windows.Forms.Button()
        Me.xCopy = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.nx = New System.Windows.Forms.DomainUpDown()
        Me.OpXar = New System.Windows.Forms.OpenFileDialog()
        Me.SaveXar = New System.Windows.Forms.SaveFileDialog()
        Me.panelGB = New System.Windows.Forms.GroupBox()
        Me.info = New System.Windows.Forms.Label()
        Me.listGB = New System.Windows.Forms.GroupBox()
        Me.GBpoisk = New System.Windows.Forms.GroupBox()
        Me.Bpoisk = New System.Windows.Forms.Button()
        Me.poisk = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.tableGB = New System.Windows.Forms.GroupBox()
        Me.DG = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.yyy.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.butGB.SuspendLayout()
        Me.panelGB.SuspendLayout()
        Me.listGB.SuspendLayout()
        Me.GBpoisk.SuspendLayout()
        Me.tableGB.SuspendLayout()
        DirectCast(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'yyy
        '
        Me.yyy.AllowDrop = True
        Me.yyy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripSeparator1, Me.ToolStripMenuItem4})
        Me.yyy.Name = "yyy"
        Me.yyy.Size = New System.Drawing.Size(224, 54)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(223, 22)
        Me.ToolStripMenuItem2.Text = "Удалить авто (выделенное)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(220, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(223, 22)
        Me.ToolStripMenuItem4.Text = "Создать новое авто"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OpToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.FaqToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpToolStripMenuItem, Me.GfToolStripMenuItem, Me.FaqToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(884, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'OpToolStripMenuItem
        '
        Me.OpToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.OpToolStripMenuItem.Name = "OpToolStripMenuItem"
        Me.OpToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.OpToolStripMenuItem.Text = "Открыть"
        '
        'GfToolStripMenuItem
        '
        Me.GfToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SysNameToolStripMenuItem, Me.RealNameToolStripMenuItem})
        Me.GfToolStripMenuItem.Enabled = False
        Me.GfToolStripMenuItem.Name = "GfToolStripMenuItem"
        Me.GfToolStripMenuItem.Size = New System.Drawing.Size(107, 20)
        Me.GfToolStripMenuItem.Text = "Дополнительно"
        '
        'SysNameToolStripMenuItem
        '
        Me.SysNameToolStripMenuItem.Enabled = False
        Me.SysNameToolStripMenuItem.Name = "SysNameToolStripMenuItem"
        Me.SysNameToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.SysNameToolStripMenuItem.Text = "Системные имена "
        '
        'RealNameToolStripMenuItem
        '
        Me.RealNameToolStripMenuItem.Enabled = False
        Me.RealNameToolStripMenuItem.Name = "RealNameToolStripMenuItem"
        Me.RealNameToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.RealNameToolStripMenuItem.Text = "Реальные имена"
        '
        'FaqToolStripMenuItem
        '
        Me.FaqToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.FaqToolStripMenuItem.Name = "FaqToolStripMenuItem"
        Me.FaqToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.FaqToolStripMenuItem.Text = "Справка"
        '
        'butGB
        '
        Me.butGB.Controls.Add(Me.xLoad)
        Me.butGB.Controls.Add(Me.xSave)
        Me.butGB.Controls.Add(Me.xInfo)
        Me.butGB.Controls.Add(Me.xP)
        Me.butGB.Controls.Add(Me.xL)
        Me.butGB.Controls.Add(Me.xPaste)
        Me.butGB.Controls.Add(Me.xCopy)
        Me.butGB.Controls.Add(Me.Button2)
        Me.butGB.Controls.Add(Me.Button1)
        Me.butGB.Controls.Add(Me.nx)
        Me.butGB.Location = New System.Drawing.Point(2, 20)
        Me.butGB.Name = "butGB"
        Me.butGB.Size = New System.Drawing.Size(224, 91)
        Me.butGB.TabIndex = 3
        Me.butGB.TabStop = False
        '
        'xLoad
        '
        Me.xLoad.BackgroundImage = CType(resources.GetObject("xLoad.BackgroundImage"), System.Drawing.Image)
        Me.xLoad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.xLoad.Location = New System.Drawing.Point(150, 51)
        Me.xLoad.Name = "xLoad"
        Me.xLoad.Size = New System.Drawing.Size(30, 30)
        Me.xLoad.TabIndex = 7
        Me.xLoad.UseVisualStyleBackColor = True
        '
        'xSave
        '
        Me.xSave.BackgroundImage = CType(resources.GetObject("xSave.BackgroundImage"), System.Drawing.Image)
        Me.xSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.xSave.Location = New System.Drawing.Point(186, 51)
        Me.xSave.Name = "xSave"
        Me.xSave.Size = New System.Drawing.Size(30, 30)
        Me.xSave.TabIndex = 8
        Me.xSave.UseVisualStyleBackColor = True
        '
        'xInfo
        '
        Me.xInfo.Enabled = False
        Me.xInfo.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.xInfo.ForeColor = System.Drawing.Color.Black
        Me.xInfo.Location = New System.Drawing.Point(42, 20)
        Me.xInfo.Name = "xInfo"
        Me.xInfo.Size = New System.Drawing.Size(138, 29)
        Me.xInfo.TabIndex = 7
        Me.xInfo.UseVisualStyleBackColor = True
        '
        'xP
        '
        Me.xP.BackgroundImage = CType(resources.GetObject("xP.BackgroundImage"), System.Drawing.Image)
        Me.xP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.xP.Location = New System.Drawing.Point(186, 20)
        Me.xP.Name = "xP"
        Me.xP.Size = New System.Drawing.Size(30, 29)
        Me.xP.TabIndex = 2
        Me.xP.UseVisualStyleBackColor = True
        '
        'xL
        '
        Me.xL.BackgroundImage = CType(resources.GetObject("xL.BackgroundImage"), System.Drawing.Image)
        Me.xL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.xL.Location = New System.Drawing.Point(6, 20)
        Me.xL.Name = "xL"
        Me.xL.Size = New System.Drawing.Size(30, 29)
        Me.xL.TabIndex = 1
        Me.xL.UseVisualStyleBackColor = True
        '
        'xPaste
        '
        Me.xPaste.BackgroundImage = CType(resources.GetObject("xPaste.BackgroundImage"), System.Drawing.Image)
        Me.xPaste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.xPaste.Location = New System.Drawing.Point(114, 51)
        Me.xPaste.Name = "xPaste"
        Me.xPaste.Size = New System.Drawing.Size(30, 30)
        Me.xPaste.TabIndex = 6
        Me.xPaste.UseVisualStyleBackColor = True
        '
        'xCopy
        '
        Me.xCopy.BackgroundImage = CType(resources.GetObject("xCopy.BackgroundImage"), System.Drawing.Image)
        Me.xCopy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.xCopy.Location = New System.Drawing.Point(78, 51)
        Me.xCopy.Name = "xCopy"
        Me.xCopy.Size = New System.Drawing.Size(30, 30)
        Me.xCopy.TabIndex = 5
        Me.xCopy.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button2.Location = New System.Drawing.Point(6, 51)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30, 30)
        Me.Button2.TabIndex = 3
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.Location = New System.Drawing.Point(42, 51)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 30)
        Me.Button1.TabIndex = 4
        Me.Button1.UseVisualStyleBackColor = False
        '
        'nx
        '
        Me.nx.BackColor = System.Drawing.Color.WhiteSmoke
        Me.nx.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.nx.Enabled = False
        Me.nx.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.nx.Location = New System.Drawing.Point(272, 41)
        Me.nx.Name = "nx"
        Me.nx.ReadOnly = True
        Me.nx.Size = New System.Drawing.Size(53, 22)
        Me.nx.TabIndex = 0
        Me.nx.TabStop = False
        Me.nx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'panelGB
        '
        Me.panelGB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panelGB.Controls.Add(Me.info)
        Me.panelGB.Location = New System.Drawing.Point(-6, 586)
        Me.panelGB.Name = "panelGB"
        Me.panelGB.Size = New System.Drawing.Size(900, 36)
        Me.panelGB.TabIndex = 4
        Me.panelGB.TabStop = False
        '
        'info
        '
        Me.info.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.info.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.info.Location = New System.Drawing.Point(8, 10)
        Me.info.Name = "info"
        Me.info.Size = New System.Drawing.Size(882, 26)
        Me.info.TabIndex = 0
        '
        'listGB
        '
        Me.listGB.Controls.Add(Me.GBpoisk)
        Me.listGB.Controls.Add(Me.ListBox1)
        Me.listGB.Location = New System.Drawing.Point(2, 107)
        Me.listGB.Name = "listGB"
        Me.listGB.Size = New System.Drawing.Size(224, 483)
        Me.listGB.TabIndex = 5
        Me.listGB.TabStop = False
        '
        'GBpoisk
        '
        Me.GBpoisk.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GBpoisk.Controls.Add(Me.Bpoisk)
        Me.GBpoisk.Controls.Add(Me.poisk)
        Me.GBpoisk.Location = New System.Drawing.Point(5, 443)
        Me.GBpoisk.Name = "GBpoisk"
        Me.GBpoisk.Size = New System.Drawing.Size(213, 35)
        Me.GBpoisk.TabIndex = 12
        Me.GBpoisk.TabStop = False
        '
        'Bpoisk
        '
        Me.Bpoisk.BackgroundImage = CType(resources.GetObject("Bpoisk.BackgroundImage"), System.Drawing.Image)
        Me.Bpoisk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Bpoisk.Location = New System.Drawing.Point(164, 8)
        Me.Bpoisk.Name = "Bpoisk"
        Me.Bpoisk.Size = New System.Drawing.Size(46, 23)
        Me.Bpoisk.TabIndex = 13
        Me.Bpoisk.UseVisualStyleBackColor = True
        '
        'poisk
        '
        Me.poisk.BackColor = System.Drawing.Color.White
        Me.poisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.poisk.ForeColor = System.Drawing.Color.Black
        Me.poisk.Location = New System.Drawing.Point(3, 9)
        Me.poisk.MaxLength = 32
        Me.poisk.Name = "poisk"
        Me.poisk.Size = New System.Drawing.Size(159, 22)
        Me.poisk.TabIndex = 12
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox1.ContextMenuStrip = Me.yyy
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.Black
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(5, 10)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(213, 432)
        Me.ListBox1.TabIndex = 9
        '
        'tableGB
        '
        Me.tableGB.Controls.Add(Me.DG)
        Me.tableGB.Location = New System.Drawing.Point(228, 20)
        Me.tableGB.Name = "tableGB"
        Me.tableGB.Size = New System.Drawing.Size(654, 570)
        Me.tableGB.TabIndex = 3
        Me.tableGB.TabStop = False
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.AllowUserToDeleteRows = False
        Me.DG.AllowUserToResizeColumns = False
        Me.DG.AllowUserToResizeRows = False
        Me.DG.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DG.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.tip, Me.Column3})
        Me.DG.GridColor = System.Drawing.Color.DimGray
        Me.DG.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DG.Location = New System.Drawing.Point(6, 10)
        Me.DG.MultiSelect = False
        Me.DG.Name = "DG"
        Me.DG.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.NullValue = Nothing
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DG.RowHeadersVisible = False
        Me.DG.RowHeadersWidth = 35
        Me.DG.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DG.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DG.Size = New System.Drawing.Size(642, 540)
        Me.DG.TabIndex = 10
        '
        'Column1
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column1.FillWeight = 50.0!
        Me.Column1.Frozen = True
        Me.Column1.HeaderText = "№"
        Me.Column1.MaxInputLength = 3
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 35
        '
        'Column2
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.DarkOrange
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column2.Frozen = True
        Me.Column2.HeaderText = "Знач"
        Me.Column2.MaxInputLength = 32
        Me.Column2.Name = "Column2"
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 130
        '
        'tip
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.tip.DefaultCellStyle = DataGridViewCellStyle3
        Me.tip.Frozen = True
        Me.tip.HeaderText = "Тип"
        Me.tip.MaxInputLength = 2
        Me.tip.Name = "tip"
        Me.tip.ReadOnly = True
        Me.tip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.tip.Width = 32
        '
        'Column3
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.DarkOrange
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column3.Frozen = True
        Me.Column3.HeaderText = "Описание"
        Me.Column3.MaxInputLength = 1024
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 470
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'FF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(884, 612)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.butGB)
        Me.Controls.Add(Me.listGB)
        Me.Controls.Add(Me.tableGB)
        Me.Controls.Add(Me.panelGB)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RHAM 5.0.1"
        Me.yyy.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.butGB.ResumeLayout(False)
        Me.panelGB.ResumeLayout(False)
        Me.listGB.ResumeLayout(False)
        Me.GBpoisk.ResumeLayout(False)
        Me.GBpoisk.PerformLayout()
        Me.tableGB.ResumeLayout(False)
        DirectCast(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FaqToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents yyy As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents butGB As System.Windows.Forms.GroupBox
    Friend WithEvents nx As System.Windows.Forms.DomainUpDown
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OpXar As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveXar As System.Windows.Forms.SaveFileDialog
    Friend WithEvents xCopy As System.Windows.Forms.Button
    Friend WithEvents xPaste As System.Windows.Forms.Button
    Friend WithEvents xP As System.Windows.Forms.Button
    Friend WithEvents xL As System.Windows.Forms.Button
    Friend WithEvents xInfo As System.Windows.Forms.Button
    Friend WithEvents xLoad As System.Windows.Forms.Button
    Friend WithEvents xSave As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panelGB As System.Windows.Forms.GroupBox
    Friend WithEvents listGB As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents tableGB As System.Windows.Forms.GroupBox
    Public WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents info As System.Windows.Forms.Label
    Friend WithEvents GfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SysNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RealNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GBpoisk As System.Windows.Forms.GroupBox
    Friend WithEvents Bpoisk As System.Windows.Forms.Button
    Friend WithEvents poisk As System.Windows.Forms.TextBox
    Friend WithEvents tooltip As System.Windows.Forms.ToolTip

End Class
