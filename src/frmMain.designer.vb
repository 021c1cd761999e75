<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.cmdSimpleColumn = New System.Windows.Forms.Button
        Me.cmdStackedColumn = New System.Windows.Forms.Button
        Me.cmd100PercentStackedColumn = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdClose = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSimpleColumn
        '
        Me.cmdSimpleColumn.BackColor = System.Drawing.Color.SlateGray
        Me.cmdSimpleColumn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSimpleColumn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSimpleColumn.Location = New System.Drawing.Point(97, 27)
        Me.cmdSimpleColumn.Name = "cmdSimpleColumn"
        Me.cmdSimpleColumn.Size = New System.Drawing.Size(171, 47)
        Me.cmdSimpleColumn.TabIndex = 0
        Me.cmdSimpleColumn.Text = "Column"
        Me.cmdSimpleColumn.UseVisualStyleBackColor = False
        '
        'cmdStackedColumn
        '
        Me.cmdStackedColumn.BackColor = System.Drawing.Color.SlateGray
        Me.cmdStackedColumn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStackedColumn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStackedColumn.Location = New System.Drawing.Point(97, 75)
        Me.cmdStackedColumn.Name = "cmdStackedColumn"
        Me.cmdStackedColumn.Size = New System.Drawing.Size(171, 47)
        Me.cmdStackedColumn.TabIndex = 1
        Me.cmdStackedColumn.Text = "Stacked Column"
        Me.cmdStackedColumn.UseVisualStyleBackColor = False
        '
        'cmd100PercentStackedColumn
        '
        Me.cmd100PercentStackedColumn.BackColor = System.Drawing.Color.SlateGray
        Me.cmd100PercentStackedColumn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd100PercentStackedColumn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd100PercentStackedColumn.Location = New System.Drawing.Point(97, 123)
        Me.cmd100PercentStackedColumn.Name = "cmd100PercentStackedColumn"
        Me.cmd100PercentStackedColumn.Size = New System.Drawing.Size(171, 47)
        Me.cmd100PercentStackedColumn.TabIndex = 2
        Me.cmd100PercentStackedColumn.Text = "100% Stacked Column"
        Me.cmd100PercentStackedColumn.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.cmdClose)
        Me.GroupBox1.Controls.Add(Me.cmdSimpleColumn)
        Me.GroupBox1.Controls.Add(Me.cmd100PercentStackedColumn)
        Me.GroupBox1.Controls.Add(Me.cmdStackedColumn)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.SlateGray
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(0, 0, 3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0, 0, 3, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(364, 234)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Choose Column Chart Type"
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.SlateGray
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(97, 170)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(171, 47)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 234)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSimpleColumn As System.Windows.Forms.Button
    Friend WithEvents cmdStackedColumn As System.Windows.Forms.Button
    Friend WithEvents cmd100PercentStackedColumn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button

End Class
