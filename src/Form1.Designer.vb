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
        Me.btnPurge = New System.Windows.Forms.Button
        Me.lstVars = New System.Windows.Forms.ListBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnAll = New System.Windows.Forms.Button
        Me.btnNone = New System.Windows.Forms.Button
        Me.btnInvert = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnPurge
        '
        Me.btnPurge.Location = New System.Drawing.Point(12, 230)
        Me.btnPurge.Name = "btnPurge"
        Me.btnPurge.Size = New System.Drawing.Size(188, 51)
        Me.btnPurge.TabIndex = 0
        Me.btnPurge.Text = "Purge Selected"
        Me.btnPurge.UseVisualStyleBackColor = True
        '
        'lstVars
        '
        Me.lstVars.FormattingEnabled = True
        Me.lstVars.Location = New System.Drawing.Point(12, 27)
        Me.lstVars.Name = "lstVars"
        Me.lstVars.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstVars.Size = New System.Drawing.Size(188, 147)
        Me.lstVars.TabIndex = 1
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(97, 286)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(104, 13)
        Me.LinkLabel1.TabIndex = 17
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.zenrilio.com"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 286)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Free macro by:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Unused variables:"
        '
        'btnAll
        '
        Me.btnAll.Location = New System.Drawing.Point(12, 198)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(59, 26)
        Me.btnAll.TabIndex = 20
        Me.btnAll.Text = "Select All"
        Me.btnAll.UseVisualStyleBackColor = True
        '
        'btnNone
        '
        Me.btnNone.Location = New System.Drawing.Point(78, 198)
        Me.btnNone.Name = "btnNone"
        Me.btnNone.Size = New System.Drawing.Size(54, 26)
        Me.btnNone.TabIndex = 21
        Me.btnNone.Text = "Clear All"
        Me.btnNone.UseVisualStyleBackColor = True
        '
        'btnInvert
        '
        Me.btnInvert.Location = New System.Drawing.Point(141, 198)
        Me.btnInvert.Name = "btnInvert"
        Me.btnInvert.Size = New System.Drawing.Size(60, 26)
        Me.btnInvert.TabIndex = 22
        Me.btnInvert.Text = "Invert Sel"
        Me.btnInvert.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(18, 179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Use Shift and Ctrl to select multiple"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(209, 307)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnInvert)
        Me.Controls.Add(Me.btnNone)
        Me.Controls.Add(Me.btnAll)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.lstVars)
        Me.Controls.Add(Me.btnPurge)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "Purge Variables: Solid Edge"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPurge As System.Windows.Forms.Button
    Friend WithEvents lstVars As System.Windows.Forms.ListBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAll As System.Windows.Forms.Button
    Friend WithEvents btnNone As System.Windows.Forms.Button
    Friend WithEvents btnInvert As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
