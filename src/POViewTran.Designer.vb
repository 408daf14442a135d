<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class POViewTran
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(POViewTran))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tamount = New System.Windows.Forms.TextBox()
        Me.tqty = New System.Windows.Forms.TextBox()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdShowReport = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdPrnt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdExt = New System.Windows.Forms.ToolStripButton()
        Me.PanelAcct = New System.Windows.Forms.Panel()
        Me.h_projcode = New System.Windows.Forms.Button()
        Me.projcode = New System.Windows.Forms.TextBox()
        Me.h_pctrcode = New System.Windows.Forms.Button()
        Me.pctrcode = New System.Windows.Forms.TextBox()
        Me.txtpctrcode = New System.Windows.Forms.Label()
        Me.txtprojcode = New System.Windows.Forms.Label()
        Me.h_corrcode = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.corrcode = New System.Windows.Forms.TextBox()
        Me.vochtypeNone = New System.Windows.Forms.Button()
        Me.vochtypeAll = New System.Windows.Forms.Button()
        Me.vochtypelist = New System.Windows.Forms.CheckedListBox()
        Me.BranDefault = New System.Windows.Forms.Button()
        Me.BranAll = New System.Windows.Forms.Button()
        Me.h_brandcode = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.brandcode = New System.Windows.Forms.TextBox()
        Me.BranchList = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dateto = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.datefm = New System.Windows.Forms.DateTimePicker()
        Me.h_itemcode = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.itemcode = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnSummary = New System.Windows.Forms.RadioButton()
        Me.btnDetail = New System.Windows.Forms.RadioButton()
        Me.txtrefno = New System.Windows.Forms.Label()
        Me.refno = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.PanelAcct.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.tamount)
        Me.Panel1.Controls.Add(Me.tqty)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 780)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1452, 62)
        Me.Panel1.TabIndex = 307
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(1062, 14)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(138, 20)
        Me.Label6.TabIndex = 297
        Me.Label6.Text = "Total  Amount :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(735, 14)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 20)
        Me.Label3.TabIndex = 296
        Me.Label3.Text = "Total Quantity :"
        '
        'tamount
        '
        Me.tamount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.tamount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tamount.BackColor = System.Drawing.Color.Lavender
        Me.tamount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tamount.Location = New System.Drawing.Point(1220, 6)
        Me.tamount.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tamount.MaxLength = 0
        Me.tamount.Name = "tamount"
        Me.tamount.ReadOnly = True
        Me.tamount.Size = New System.Drawing.Size(164, 30)
        Me.tamount.TabIndex = 295
        Me.tamount.TabStop = False
        Me.tamount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tqty
        '
        Me.tqty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.tqty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tqty.BackColor = System.Drawing.Color.Lavender
        Me.tqty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tqty.Location = New System.Drawing.Point(888, 6)
        Me.tqty.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tqty.MaxLength = 0
        Me.tqty.Name = "tqty"
        Me.tqty.ReadOnly = True
        Me.tqty.Size = New System.Drawing.Size(164, 30)
        Me.tqty.TabIndex = 294
        Me.tqty.TabStop = False
        Me.tqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.Color.Lavender
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.MenuStrip.Size = New System.Drawing.Size(1452, 35)
        Me.MenuStrip.TabIndex = 309
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToExcelToolStripMenuItem, Me.ToolStripSeparator8, Me.ExitToolStripMenuItem2})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(50, 29)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me.ExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(200, 30)
        Me.ExportToExcelToolStripMenuItem.Text = "Export to Excel"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(197, 6)
        '
        'ExitToolStripMenuItem2
        '
        Me.ExitToolStripMenuItem2.Name = "ExitToolStripMenuItem2"
        Me.ExitToolStripMenuItem2.Size = New System.Drawing.Size(200, 30)
        Me.ExitToolStripMenuItem2.Text = "E&xit"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(51, 29)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdShowReport, Me.ToolStripSeparator10, Me.cmdPrnt, Me.ToolStripSeparator1, Me.cmdExt})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 35)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip.Size = New System.Drawing.Size(1452, 48)
        Me.ToolStrip.TabIndex = 310
        Me.ToolStrip.TabStop = True
        Me.ToolStrip.Text = "ToolStrip"
        '
        'cmdShowReport
        '
        Me.cmdShowReport.Image = CType(resources.GetObject("cmdShowReport.Image"), System.Drawing.Image)
        Me.cmdShowReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdShowReport.Name = "cmdShowReport"
        Me.cmdShowReport.Size = New System.Drawing.Size(60, 45)
        Me.cmdShowReport.Text = "&Show"
        Me.cmdShowReport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 48)
        '
        'cmdPrnt
        '
        Me.cmdPrnt.Image = CType(resources.GetObject("cmdPrnt.Image"), System.Drawing.Image)
        Me.cmdPrnt.ImageTransparentColor = System.Drawing.Color.Black
        Me.cmdPrnt.Name = "cmdPrnt"
        Me.cmdPrnt.Size = New System.Drawing.Size(52, 45)
        Me.cmdPrnt.Tag = "F01-08"
        Me.cmdPrnt.Text = "&Print"
        Me.cmdPrnt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 48)
        '
        'cmdExt
        '
        Me.cmdExt.Image = CType(resources.GetObject("cmdExt.Image"), System.Drawing.Image)
        Me.cmdExt.ImageTransparentColor = System.Drawing.Color.Black
        Me.cmdExt.Name = "cmdExt"
        Me.cmdExt.Size = New System.Drawing.Size(59, 45)
        Me.cmdExt.Tag = "F01-03"
        Me.cmdExt.Text = "&Close"
        Me.cmdExt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'PanelAcct
        '
        Me.PanelAcct.BackColor = System.Drawing.Color.White
        Me.PanelAcct.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelAcct.Controls.Add(Me.txtrefno)
        Me.PanelAcct.Controls.Add(Me.refno)
        Me.PanelAcct.Controls.Add(Me.btnSummary)
        Me.PanelAcct.Controls.Add(Me.btnDetail)
        Me.PanelAcct.Controls.Add(Me.h_projcode)
        Me.PanelAcct.Controls.Add(Me.projcode)
        Me.PanelAcct.Controls.Add(Me.h_pctrcode)
        Me.PanelAcct.Controls.Add(Me.pctrcode)
        Me.PanelAcct.Controls.Add(Me.txtpctrcode)
        Me.PanelAcct.Controls.Add(Me.txtprojcode)
        Me.PanelAcct.Controls.Add(Me.h_corrcode)
        Me.PanelAcct.Controls.Add(Me.Label8)
        Me.PanelAcct.Controls.Add(Me.corrcode)
        Me.PanelAcct.Controls.Add(Me.vochtypeNone)
        Me.PanelAcct.Controls.Add(Me.vochtypeAll)
        Me.PanelAcct.Controls.Add(Me.vochtypelist)
        Me.PanelAcct.Controls.Add(Me.BranDefault)
        Me.PanelAcct.Controls.Add(Me.BranAll)
        Me.PanelAcct.Controls.Add(Me.h_brandcode)
        Me.PanelAcct.Controls.Add(Me.Label10)
        Me.PanelAcct.Controls.Add(Me.brandcode)
        Me.PanelAcct.Controls.Add(Me.BranchList)
        Me.PanelAcct.Controls.Add(Me.Label2)
        Me.PanelAcct.Controls.Add(Me.dateto)
        Me.PanelAcct.Controls.Add(Me.Label1)
        Me.PanelAcct.Controls.Add(Me.datefm)
        Me.PanelAcct.Controls.Add(Me.h_itemcode)
        Me.PanelAcct.Controls.Add(Me.Label5)
        Me.PanelAcct.Controls.Add(Me.itemcode)
        Me.PanelAcct.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAcct.Location = New System.Drawing.Point(0, 83)
        Me.PanelAcct.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelAcct.Name = "PanelAcct"
        Me.PanelAcct.Size = New System.Drawing.Size(1452, 206)
        Me.PanelAcct.TabIndex = 311
        '
        'h_projcode
        '
        Me.h_projcode.BackColor = System.Drawing.Color.DarkGray
        Me.h_projcode.Location = New System.Drawing.Point(640, 148)
        Me.h_projcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.h_projcode.Name = "h_projcode"
        Me.h_projcode.Size = New System.Drawing.Size(32, 35)
        Me.h_projcode.TabIndex = 515
        Me.h_projcode.TabStop = False
        Me.h_projcode.Text = ">"
        Me.h_projcode.UseVisualStyleBackColor = False
        '
        'projcode
        '
        Me.projcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.projcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.projcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.projcode.Location = New System.Drawing.Point(504, 148)
        Me.projcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.projcode.MaxLength = 0
        Me.projcode.Name = "projcode"
        Me.projcode.Size = New System.Drawing.Size(138, 30)
        Me.projcode.TabIndex = 514
        '
        'h_pctrcode
        '
        Me.h_pctrcode.BackColor = System.Drawing.Color.DarkGray
        Me.h_pctrcode.Location = New System.Drawing.Point(638, 105)
        Me.h_pctrcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.h_pctrcode.Name = "h_pctrcode"
        Me.h_pctrcode.Size = New System.Drawing.Size(32, 35)
        Me.h_pctrcode.TabIndex = 513
        Me.h_pctrcode.TabStop = False
        Me.h_pctrcode.Text = ">"
        Me.h_pctrcode.UseVisualStyleBackColor = False
        '
        'pctrcode
        '
        Me.pctrcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.pctrcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.pctrcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctrcode.Location = New System.Drawing.Point(503, 105)
        Me.pctrcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pctrcode.MaxLength = 0
        Me.pctrcode.Name = "pctrcode"
        Me.pctrcode.Size = New System.Drawing.Size(138, 30)
        Me.pctrcode.TabIndex = 512
        '
        'txtpctrcode
        '
        Me.txtpctrcode.AutoSize = True
        Me.txtpctrcode.Location = New System.Drawing.Point(396, 111)
        Me.txtpctrcode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtpctrcode.Name = "txtpctrcode"
        Me.txtpctrcode.Size = New System.Drawing.Size(98, 20)
        Me.txtpctrcode.TabIndex = 506
        Me.txtpctrcode.Text = "Profit Centre"
        '
        'txtprojcode
        '
        Me.txtprojcode.AutoSize = True
        Me.txtprojcode.Location = New System.Drawing.Point(436, 154)
        Me.txtprojcode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtprojcode.Name = "txtprojcode"
        Me.txtprojcode.Size = New System.Drawing.Size(58, 20)
        Me.txtprojcode.TabIndex = 504
        Me.txtprojcode.Text = "Project"
        '
        'h_corrcode
        '
        Me.h_corrcode.BackColor = System.Drawing.Color.DarkGray
        Me.h_corrcode.Location = New System.Drawing.Point(334, 145)
        Me.h_corrcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.h_corrcode.Name = "h_corrcode"
        Me.h_corrcode.Size = New System.Drawing.Size(32, 35)
        Me.h_corrcode.TabIndex = 470
        Me.h_corrcode.TabStop = False
        Me.h_corrcode.Text = ">"
        Me.h_corrcode.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(46, 152)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 20)
        Me.Label8.TabIndex = 473
        Me.Label8.Text = "Account Code"
        '
        'corrcode
        '
        Me.corrcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.corrcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.corrcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.corrcode.Location = New System.Drawing.Point(170, 145)
        Me.corrcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.corrcode.MaxLength = 0
        Me.corrcode.Name = "corrcode"
        Me.corrcode.Size = New System.Drawing.Size(164, 30)
        Me.corrcode.TabIndex = 469
        '
        'vochtypeNone
        '
        Me.vochtypeNone.BackColor = System.Drawing.Color.White
        Me.vochtypeNone.Location = New System.Drawing.Point(955, 156)
        Me.vochtypeNone.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.vochtypeNone.Name = "vochtypeNone"
        Me.vochtypeNone.Size = New System.Drawing.Size(129, 35)
        Me.vochtypeNone.TabIndex = 468
        Me.vochtypeNone.TabStop = False
        Me.vochtypeNone.Text = "Select None"
        Me.vochtypeNone.UseVisualStyleBackColor = False
        '
        'vochtypeAll
        '
        Me.vochtypeAll.BackColor = System.Drawing.Color.White
        Me.vochtypeAll.Location = New System.Drawing.Point(836, 156)
        Me.vochtypeAll.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.vochtypeAll.Name = "vochtypeAll"
        Me.vochtypeAll.Size = New System.Drawing.Size(110, 35)
        Me.vochtypeAll.TabIndex = 467
        Me.vochtypeAll.TabStop = False
        Me.vochtypeAll.Text = "Select ALL"
        Me.vochtypeAll.UseVisualStyleBackColor = False
        '
        'vochtypelist
        '
        Me.vochtypelist.Enabled = False
        Me.vochtypelist.FormattingEnabled = True
        Me.vochtypelist.Location = New System.Drawing.Point(836, 5)
        Me.vochtypelist.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.vochtypelist.Name = "vochtypelist"
        Me.vochtypelist.ScrollAlwaysVisible = True
        Me.vochtypelist.Size = New System.Drawing.Size(248, 130)
        Me.vochtypelist.TabIndex = 466
        Me.vochtypelist.ThreeDCheckBoxes = True
        '
        'BranDefault
        '
        Me.BranDefault.BackColor = System.Drawing.Color.White
        Me.BranDefault.Location = New System.Drawing.Point(1237, 152)
        Me.BranDefault.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BranDefault.Name = "BranDefault"
        Me.BranDefault.Size = New System.Drawing.Size(136, 35)
        Me.BranDefault.TabIndex = 450
        Me.BranDefault.TabStop = False
        Me.BranDefault.Text = "Select Default"
        Me.BranDefault.UseVisualStyleBackColor = False
        '
        'BranAll
        '
        Me.BranAll.BackColor = System.Drawing.Color.White
        Me.BranAll.Location = New System.Drawing.Point(1129, 152)
        Me.BranAll.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BranAll.Name = "BranAll"
        Me.BranAll.Size = New System.Drawing.Size(106, 35)
        Me.BranAll.TabIndex = 449
        Me.BranAll.TabStop = False
        Me.BranAll.Text = "Select ALL"
        Me.BranAll.UseVisualStyleBackColor = False
        '
        'h_brandcode
        '
        Me.h_brandcode.BackColor = System.Drawing.Color.DarkGray
        Me.h_brandcode.Location = New System.Drawing.Point(334, 100)
        Me.h_brandcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.h_brandcode.Name = "h_brandcode"
        Me.h_brandcode.Size = New System.Drawing.Size(32, 35)
        Me.h_brandcode.TabIndex = 444
        Me.h_brandcode.TabStop = False
        Me.h_brandcode.Text = ">"
        Me.h_brandcode.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(72, 108)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 20)
        Me.Label10.TabIndex = 447
        Me.Label10.Text = "Item Brand"
        '
        'brandcode
        '
        Me.brandcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.brandcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.brandcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brandcode.Location = New System.Drawing.Point(170, 100)
        Me.brandcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.brandcode.MaxLength = 0
        Me.brandcode.Name = "brandcode"
        Me.brandcode.Size = New System.Drawing.Size(164, 30)
        Me.brandcode.TabIndex = 443
        '
        'BranchList
        '
        Me.BranchList.FormattingEnabled = True
        Me.BranchList.Location = New System.Drawing.Point(1129, 5)
        Me.BranchList.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BranchList.Name = "BranchList"
        Me.BranchList.ScrollAlwaysVisible = True
        Me.BranchList.Size = New System.Drawing.Size(244, 130)
        Me.BranchList.TabIndex = 404
        Me.BranchList.ThreeDCheckBoxes = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(339, 23)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 20)
        Me.Label2.TabIndex = 197
        Me.Label2.Text = "To :"
        '
        'dateto
        '
        Me.dateto.CustomFormat = "dd/MMM/yyyy"
        Me.dateto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateto.Location = New System.Drawing.Point(387, 17)
        Me.dateto.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dateto.Name = "dateto"
        Me.dateto.Size = New System.Drawing.Size(164, 26)
        Me.dateto.TabIndex = 195
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 20)
        Me.Label1.TabIndex = 196
        Me.Label1.Text = "Date Range, From"
        '
        'datefm
        '
        Me.datefm.CustomFormat = "dd/MMM/yyyy"
        Me.datefm.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datefm.Location = New System.Drawing.Point(170, 17)
        Me.datefm.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.datefm.Name = "datefm"
        Me.datefm.Size = New System.Drawing.Size(164, 26)
        Me.datefm.TabIndex = 194
        '
        'h_itemcode
        '
        Me.h_itemcode.BackColor = System.Drawing.Color.DarkGray
        Me.h_itemcode.Location = New System.Drawing.Point(334, 57)
        Me.h_itemcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.h_itemcode.Name = "h_itemcode"
        Me.h_itemcode.Size = New System.Drawing.Size(32, 35)
        Me.h_itemcode.TabIndex = 10
        Me.h_itemcode.TabStop = False
        Me.h_itemcode.Text = ">"
        Me.h_itemcode.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(78, 65)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 20)
        Me.Label5.TabIndex = 191
        Me.Label5.Text = "Item Code"
        '
        'itemcode
        '
        Me.itemcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.itemcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.itemcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemcode.Location = New System.Drawing.Point(170, 57)
        Me.itemcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.itemcode.MaxLength = 0
        Me.itemcode.Name = "itemcode"
        Me.itemcode.Size = New System.Drawing.Size(164, 30)
        Me.itemcode.TabIndex = 9
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 289)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(1452, 491)
        Me.DataGridView1.TabIndex = 312
        '
        'btnSummary
        '
        Me.btnSummary.AutoSize = True
        Me.btnSummary.Checked = True
        Me.btnSummary.Location = New System.Drawing.Point(704, 153)
        Me.btnSummary.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSummary.Name = "btnSummary"
        Me.btnSummary.Size = New System.Drawing.Size(101, 24)
        Me.btnSummary.TabIndex = 517
        Me.btnSummary.TabStop = True
        Me.btnSummary.Text = "Summary"
        Me.btnSummary.UseVisualStyleBackColor = True
        '
        'btnDetail
        '
        Me.btnDetail.AutoSize = True
        Me.btnDetail.Location = New System.Drawing.Point(704, 117)
        Me.btnDetail.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDetail.Name = "btnDetail"
        Me.btnDetail.Size = New System.Drawing.Size(75, 24)
        Me.btnDetail.TabIndex = 516
        Me.btnDetail.Text = "Detail"
        Me.btnDetail.UseVisualStyleBackColor = True
        '
        'txtrefno
        '
        Me.txtrefno.AutoSize = True
        Me.txtrefno.Location = New System.Drawing.Point(380, 67)
        Me.txtrefno.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtrefno.Name = "txtrefno"
        Me.txtrefno.Size = New System.Drawing.Size(112, 20)
        Me.txtrefno.TabIndex = 519
        Me.txtrefno.Text = "Reference No."
        '
        'refno
        '
        Me.refno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.refno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.refno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.refno.Location = New System.Drawing.Point(504, 62)
        Me.refno.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.refno.MaxLength = 25
        Me.refno.Name = "refno"
        Me.refno.Size = New System.Drawing.Size(226, 30)
        Me.refno.TabIndex = 518
        '
        'POViewTran
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1452, 842)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.PanelAcct)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.Panel1)
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "POViewTran"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.PanelAcct.ResumeLayout(False)
        Me.PanelAcct.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tamount As System.Windows.Forms.TextBox
    Friend WithEvents tqty As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdShowReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdPrnt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdExt As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelAcct As System.Windows.Forms.Panel
    Friend WithEvents h_brandcode As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents brandcode As System.Windows.Forms.TextBox
    Friend WithEvents BranchList As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dateto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents datefm As System.Windows.Forms.DateTimePicker
    Friend WithEvents h_itemcode As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents itemcode As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BranDefault As System.Windows.Forms.Button
    Friend WithEvents BranAll As System.Windows.Forms.Button
    Friend WithEvents vochtypeNone As System.Windows.Forms.Button
    Friend WithEvents vochtypeAll As System.Windows.Forms.Button
    Friend WithEvents vochtypelist As System.Windows.Forms.CheckedListBox
    Friend WithEvents h_corrcode As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents corrcode As System.Windows.Forms.TextBox
    Friend WithEvents h_projcode As System.Windows.Forms.Button
    Friend WithEvents projcode As System.Windows.Forms.TextBox
    Friend WithEvents h_pctrcode As System.Windows.Forms.Button
    Friend WithEvents pctrcode As System.Windows.Forms.TextBox
    Friend WithEvents txtpctrcode As System.Windows.Forms.Label
    Friend WithEvents txtprojcode As System.Windows.Forms.Label
    Friend WithEvents txtrefno As System.Windows.Forms.Label
    Friend WithEvents refno As System.Windows.Forms.TextBox
    Friend WithEvents btnSummary As System.Windows.Forms.RadioButton
    Friend WithEvents btnDetail As System.Windows.Forms.RadioButton
End Class
