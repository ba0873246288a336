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
        Me.PopulateBtn = New System.Windows.Forms.Button
        Me.ProgramsLvw = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProgramsFoundLbl = New System.Windows.Forms.Label
        Me.IncludeChk = New System.Windows.Forms.CheckBox
        Me.ComputerNameBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.UpdatesOnlyChk = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Progbar = New System.Windows.Forms.ProgressBar
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PopulateBtn
        '
        Me.PopulateBtn.Location = New System.Drawing.Point(12, 137)
        Me.PopulateBtn.Name = "PopulateBtn"
        Me.PopulateBtn.Size = New System.Drawing.Size(114, 23)
        Me.PopulateBtn.TabIndex = 1
        Me.PopulateBtn.Text = "Get Programs"
        Me.PopulateBtn.UseVisualStyleBackColor = True
        '
        'ProgramsLvw
        '
        Me.ProgramsLvw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ProgramsLvw.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader2})
        Me.ProgramsLvw.Location = New System.Drawing.Point(12, 175)
        Me.ProgramsLvw.Name = "ProgramsLvw"
        Me.ProgramsLvw.Size = New System.Drawing.Size(509, 302)
        Me.ProgramsLvw.TabIndex = 3
        Me.ProgramsLvw.UseCompatibleStateImageBehavior = False
        Me.ProgramsLvw.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 370
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Version"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Is Update"
        Me.ColumnHeader2.Width = 70
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 482)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Number of programs found:"
        '
        'ProgramsFoundLbl
        '
        Me.ProgramsFoundLbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ProgramsFoundLbl.AutoSize = True
        Me.ProgramsFoundLbl.Location = New System.Drawing.Point(145, 482)
        Me.ProgramsFoundLbl.Name = "ProgramsFoundLbl"
        Me.ProgramsFoundLbl.Size = New System.Drawing.Size(13, 13)
        Me.ProgramsFoundLbl.TabIndex = 4
        Me.ProgramsFoundLbl.Text = "0"
        '
        'IncludeChk
        '
        Me.IncludeChk.AutoSize = True
        Me.IncludeChk.Location = New System.Drawing.Point(10, 54)
        Me.IncludeChk.Name = "IncludeChk"
        Me.IncludeChk.Size = New System.Drawing.Size(104, 17)
        Me.IncludeChk.TabIndex = 2
        Me.IncludeChk.Text = "Include Updates"
        Me.IncludeChk.UseVisualStyleBackColor = True
        '
        'ComputerNameBox
        '
        Me.ComputerNameBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComputerNameBox.Location = New System.Drawing.Point(99, 23)
        Me.ComputerNameBox.Name = "ComputerNameBox"
        Me.ComputerNameBox.Size = New System.Drawing.Size(153, 20)
        Me.ComputerNameBox.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Computer Name:"
        '
        'UpdatesOnlyChk
        '
        Me.UpdatesOnlyChk.AutoSize = True
        Me.UpdatesOnlyChk.Location = New System.Drawing.Point(10, 77)
        Me.UpdatesOnlyChk.Name = "UpdatesOnlyChk"
        Me.UpdatesOnlyChk.Size = New System.Drawing.Size(116, 17)
        Me.UpdatesOnlyChk.TabIndex = 8
        Me.UpdatesOnlyChk.Text = "Only show updates"
        Me.UpdatesOnlyChk.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(255, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(159, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "(Leave blank for local computer)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.IncludeChk)
        Me.GroupBox1.Controls.Add(Me.UpdatesOnlyChk)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ComputerNameBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(509, 114)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Settings"
        '
        'Progbar
        '
        Me.Progbar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Progbar.Location = New System.Drawing.Point(12, 502)
        Me.Progbar.MarqueeAnimationSpeed = 40
        Me.Progbar.Name = "Progbar"
        Me.Progbar.Size = New System.Drawing.Size(509, 17)
        Me.Progbar.TabIndex = 11
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(148, 137)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Export"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(229, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Esportazione in corso..."
        Me.Label4.Visible = False
        '
        'Form1
        '
        Me.AcceptButton = Me.PopulateBtn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(533, 530)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Progbar)
        Me.Controls.Add(Me.PopulateBtn)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ProgramsFoundLbl)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProgramsLvw)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Find Installed Programs"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PopulateBtn As System.Windows.Forms.Button
    Friend WithEvents ProgramsLvw As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgramsFoundLbl As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents IncludeChk As System.Windows.Forms.CheckBox
    Friend WithEvents ComputerNameBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UpdatesOnlyChk As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Progbar As System.Windows.Forms.ProgressBar
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
