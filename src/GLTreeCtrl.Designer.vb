<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GLTreeCtrl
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GLTreeCtrl))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdEdt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdPrvw = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdExt = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.findacctstatus = New System.Windows.Forms.ComboBox()
        Me.AutoRefresh = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.findctrlcode = New System.Windows.Forms.TextBox()
        Me.FindNow = New System.Windows.Forms.Button()
        Me.findctrldesc = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.FindGrid = New System.Windows.Forms.DataGridView()
        Me.ilOutlookIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.FindGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "remov_16.gif")
        Me.ImageList1.Images.SetKeyName(1, "foldr_16.gif")
        Me.ImageList1.Images.SetKeyName(2, "Entry.ico")
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNew, Me.ToolStripSeparator2, Me.cmdEdt, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator3, Me.cmdPrvw, Me.ToolStripSeparator5, Me.cmdExt})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(1568, 43)
        Me.ToolStrip.TabIndex = 89
        Me.ToolStrip.TabStop = True
        Me.ToolStrip.Text = "ToolStrip"
        '
        'cmdNew
        '
        Me.cmdNew.AutoSize = False
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 35)
        Me.cmdNew.Tag = "F01-08"
        Me.cmdNew.Text = "&New"
        Me.cmdNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 43)
        '
        'cmdEdt
        '
        Me.cmdEdt.AutoSize = False
        Me.cmdEdt.Image = CType(resources.GetObject("cmdEdt.Image"), System.Drawing.Image)
        Me.cmdEdt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEdt.Name = "cmdEdt"
        Me.cmdEdt.Size = New System.Drawing.Size(75, 33)
        Me.cmdEdt.Text = "&Edit"
        Me.cmdEdt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(94, 40)
        Me.ToolStripButton2.Tag = "F01-03"
        Me.ToolStripButton2.Text = "Re&fresh Tree"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 43)
        '
        'cmdPrvw
        '
        Me.cmdPrvw.Image = CType(resources.GetObject("cmdPrvw.Image"), System.Drawing.Image)
        Me.cmdPrvw.ImageTransparentColor = System.Drawing.Color.Black
        Me.cmdPrvw.Name = "cmdPrvw"
        Me.cmdPrvw.Size = New System.Drawing.Size(64, 40)
        Me.cmdPrvw.Tag = "F01-08"
        Me.cmdPrvw.Text = "&Preview"
        Me.cmdPrvw.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 43)
        '
        'cmdExt
        '
        Me.cmdExt.AutoSize = False
        Me.cmdExt.Image = CType(resources.GetObject("cmdExt.Image"), System.Drawing.Image)
        Me.cmdExt.ImageTransparentColor = System.Drawing.Color.Black
        Me.cmdExt.Name = "cmdExt"
        Me.cmdExt.Size = New System.Drawing.Size(40, 33)
        Me.cmdExt.Tag = "F01-03"
        Me.cmdExt.Text = "&Close"
        Me.cmdExt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Lavender
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 655)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1568, 44)
        Me.Panel1.TabIndex = 151
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Lavender
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.findacctstatus)
        Me.Panel3.Controls.Add(Me.AutoRefresh)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.findctrlcode)
        Me.Panel3.Controls.Add(Me.FindNow)
        Me.Panel3.Controls.Add(Me.findctrldesc)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 43)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1568, 71)
        Me.Panel3.TabIndex = 152
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Lavender
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(769, 10)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 17)
        Me.Label1.TabIndex = 436
        Me.Label1.Text = "Status"
        '
        'findacctstatus
        '
        Me.findacctstatus.BackColor = System.Drawing.SystemColors.Info
        Me.findacctstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.findacctstatus.FormattingEnabled = True
        Me.findacctstatus.Items.AddRange(New Object() {"ALL", "ACTIVE", "INACTIVE"})
        Me.findacctstatus.Location = New System.Drawing.Point(740, 31)
        Me.findacctstatus.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.findacctstatus.Name = "findacctstatus"
        Me.findacctstatus.Size = New System.Drawing.Size(145, 24)
        Me.findacctstatus.TabIndex = 435
        '
        'AutoRefresh
        '
        Me.AutoRefresh.AutoSize = True
        Me.AutoRefresh.BackColor = System.Drawing.Color.Transparent
        Me.AutoRefresh.Location = New System.Drawing.Point(1320, 37)
        Me.AutoRefresh.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.AutoRefresh.Name = "AutoRefresh"
        Me.AutoRefresh.Size = New System.Drawing.Size(113, 21)
        Me.AutoRefresh.TabIndex = 403
        Me.AutoRefresh.Text = "Auto Refresh"
        Me.AutoRefresh.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(475, 11)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 17)
        Me.Label3.TabIndex = 154
        Me.Label3.Text = "Description"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(239, 11)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 17)
        Me.Label2.TabIndex = 153
        Me.Label2.Text = "Code"
        '
        'findctrlcode
        '
        Me.findctrlcode.BackColor = System.Drawing.Color.White
        Me.findctrlcode.ForeColor = System.Drawing.Color.DarkGreen
        Me.findctrlcode.Location = New System.Drawing.Point(227, 33)
        Me.findctrlcode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.findctrlcode.MaxLength = 0
        Me.findctrlcode.Name = "findctrlcode"
        Me.findctrlcode.Size = New System.Drawing.Size(155, 22)
        Me.findctrlcode.TabIndex = 152
        '
        'FindNow
        '
        Me.FindNow.Location = New System.Drawing.Point(916, 27)
        Me.FindNow.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FindNow.Name = "FindNow"
        Me.FindNow.Size = New System.Drawing.Size(105, 31)
        Me.FindNow.TabIndex = 151
        Me.FindNow.Text = "Find &Now"
        Me.FindNow.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FindNow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.FindNow.UseVisualStyleBackColor = True
        '
        'findctrldesc
        '
        Me.findctrldesc.BackColor = System.Drawing.Color.White
        Me.findctrldesc.ForeColor = System.Drawing.Color.DarkGreen
        Me.findctrldesc.Location = New System.Drawing.Point(391, 33)
        Me.findctrldesc.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.findctrldesc.MaxLength = 0
        Me.findctrldesc.Name = "findctrldesc"
        Me.findctrldesc.Size = New System.Drawing.Size(340, 22)
        Me.findctrldesc.TabIndex = 150
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Lavender
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 114)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(44, 541)
        Me.Panel2.TabIndex = 153
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Lavender
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(1524, 114)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(44, 541)
        Me.Panel4.TabIndex = 154
        '
        'FindGrid
        '
        Me.FindGrid.AllowUserToAddRows = False
        Me.FindGrid.AllowUserToDeleteRows = False
        Me.FindGrid.AllowUserToOrderColumns = True
        Me.FindGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FindGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FindGrid.Location = New System.Drawing.Point(44, 114)
        Me.FindGrid.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FindGrid.Name = "FindGrid"
        Me.FindGrid.Size = New System.Drawing.Size(1480, 541)
        Me.FindGrid.TabIndex = 155
        '
        'ilOutlookIcons
        '
        Me.ilOutlookIcons.ImageStream = CType(resources.GetObject("ilOutlookIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilOutlookIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.ilOutlookIcons.Images.SetKeyName(0, "module")
        Me.ilOutlookIcons.Images.SetKeyName(1, "setup")
        Me.ilOutlookIcons.Images.SetKeyName(2, "transactions")
        Me.ilOutlookIcons.Images.SetKeyName(3, "preview")
        Me.ilOutlookIcons.Images.SetKeyName(4, "setup1")
        Me.ilOutlookIcons.Images.SetKeyName(5, "edit_16.gif")
        Me.ilOutlookIcons.Images.SetKeyName(6, "DATWTRAN.ICO")
        Me.ilOutlookIcons.Images.SetKeyName(7, "print")
        Me.ilOutlookIcons.Images.SetKeyName(8, "APPTL.ICO")
        Me.ilOutlookIcons.Images.SetKeyName(9, "fax_16.gif")
        Me.ilOutlookIcons.Images.SetKeyName(10, "Entry.ico")
        Me.ilOutlookIcons.Images.SetKeyName(11, "PRNTVOCH.ICO")
        Me.ilOutlookIcons.Images.SetKeyName(12, "process")
        Me.ilOutlookIcons.Images.SetKeyName(13, "Posting.gif")
        Me.ilOutlookIcons.Images.SetKeyName(14, "")
        Me.ilOutlookIcons.Images.SetKeyName(15, "")
        Me.ilOutlookIcons.Images.SetKeyName(16, "REFRESH.BMP")
        Me.ilOutlookIcons.Images.SetKeyName(17, "sinfo_16.gif")
        Me.ilOutlookIcons.Images.SetKeyName(18, "user_16.gif")
        Me.ilOutlookIcons.Images.SetKeyName(19, "about_16.gif")
        Me.ilOutlookIcons.Images.SetKeyName(20, "ACTXEXE.ICO")
        Me.ilOutlookIcons.Images.SetKeyName(21, "exit")
        Me.ilOutlookIcons.Images.SetKeyName(22, "module_gl")
        Me.ilOutlookIcons.Images.SetKeyName(23, "copy")
        '
        'GLTreeCtrl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1568, 699)
        Me.Controls.Add(Me.FindGrid)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "GLTreeCtrl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Head of Accounts"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.FindGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdEdt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdExt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents FindGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents findctrlcode As System.Windows.Forms.TextBox
    Friend WithEvents FindNow As System.Windows.Forms.Button
    Friend WithEvents findctrldesc As System.Windows.Forms.TextBox
    Friend WithEvents AutoRefresh As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents findacctstatus As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdPrvw As System.Windows.Forms.ToolStripButton
    Friend WithEvents ilOutlookIcons As System.Windows.Forms.ImageList
End Class
