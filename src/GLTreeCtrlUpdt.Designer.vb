<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GLTreeCtrlUpdt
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ctrlcode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ctrldesc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.acctgroup = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.accttype = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.parentcode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.acctstatus = New System.Windows.Forms.ComboBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdExt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Code"
        '
        'ctrlcode
        '
        Me.ctrlcode.Location = New System.Drawing.Point(140, 20)
        Me.ctrlcode.Name = "ctrlcode"
        Me.ctrlcode.Size = New System.Drawing.Size(150, 22)
        Me.ctrlcode.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Description"
        '
        'ctrldesc
        '
        Me.ctrldesc.Location = New System.Drawing.Point(140, 55)
        Me.ctrldesc.Name = "ctrldesc"
        Me.ctrldesc.Size = New System.Drawing.Size(340, 22)
        Me.ctrldesc.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Group"
        '
        'acctgroup
        '
        Me.acctgroup.Location = New System.Drawing.Point(140, 90)
        Me.acctgroup.Name = "acctgroup"
        Me.acctgroup.Size = New System.Drawing.Size(150, 22)
        Me.acctgroup.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 17)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Type"
        '
        'accttype
        '
        Me.accttype.Location = New System.Drawing.Point(140, 125)
        Me.accttype.Name = "accttype"
        Me.accttype.Size = New System.Drawing.Size(150, 22)
        Me.accttype.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Parent Code"
        '
        'parentcode
        '
        Me.parentcode.Location = New System.Drawing.Point(140, 160)
        Me.parentcode.Name = "parentcode"
        Me.parentcode.Size = New System.Drawing.Size(150, 22)
        Me.parentcode.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 198)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 17)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Status"
        '
        'acctstatus
        '
        Me.acctstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.acctstatus.Items.AddRange(New Object() {"ACTIVE", "INACTIVE"})
        Me.acctstatus.Location = New System.Drawing.Point(140, 195)
        Me.acctstatus.Name = "acctstatus"
        Me.acctstatus.Size = New System.Drawing.Size(150, 22)
        Me.acctstatus.TabIndex = 11
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(140, 235)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(100, 31)
        Me.cmdSave.TabIndex = 12
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdExt
        '
        Me.cmdExt.Location = New System.Drawing.Point(250, 235)
        Me.cmdExt.Name = "cmdExt"
        Me.cmdExt.Size = New System.Drawing.Size(100, 31)
        Me.cmdExt.TabIndex = 13
        Me.cmdExt.Text = "&Close"
        Me.cmdExt.UseVisualStyleBackColor = True
        '
        'GLTreeCtrlUpdt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(510, 285)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ctrlcode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ctrldesc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.acctgroup)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.accttype)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.parentcode)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.acctstatus)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdExt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GLTreeCtrlUpdt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Head of Account"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ctrlcode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ctrldesc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents acctgroup As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents accttype As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents parentcode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents acctstatus As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExt As System.Windows.Forms.Button
End Class
