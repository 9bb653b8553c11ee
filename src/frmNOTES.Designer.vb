<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNOTES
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNOTES))
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.cmdExitAndSave = New System.Windows.Forms.Button()
        Me.cmdExitNoSave = New System.Windows.Forms.Button()
        Me.labNLines = New System.Windows.Forms.Label()
        Me.cmdSaveOnly = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(10, 6)
        Me.txtUser.Multiline = True
        Me.txtUser.Name = "txtUser"
        Me.txtUser.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUser.Size = New System.Drawing.Size(905, 434)
        Me.txtUser.TabIndex = 0
        '
        'cmdExitAndSave
        '
        Me.cmdExitAndSave.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdExitAndSave.Location = New System.Drawing.Point(337, 476)
        Me.cmdExitAndSave.Name = "cmdExitAndSave"
        Me.cmdExitAndSave.Size = New System.Drawing.Size(210, 30)
        Me.cmdExitAndSave.TabIndex = 1
        Me.cmdExitAndSave.Text = "exit and SAVE changes"
        Me.cmdExitAndSave.UseVisualStyleBackColor = False
        '
        'cmdExitNoSave
        '
        Me.cmdExitNoSave.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdExitNoSave.Location = New System.Drawing.Point(652, 476)
        Me.cmdExitNoSave.Name = "cmdExitNoSave"
        Me.cmdExitNoSave.Size = New System.Drawing.Size(262, 30)
        Me.cmdExitNoSave.TabIndex = 2
        Me.cmdExitNoSave.Text = "exit and DO NOT save changes"
        Me.cmdExitNoSave.UseVisualStyleBackColor = False
        '
        'labNLines
        '
        Me.labNLines.Location = New System.Drawing.Point(6, 443)
        Me.labNLines.Name = "labNLines"
        Me.labNLines.Size = New System.Drawing.Size(847, 30)
        Me.labNLines.TabIndex = 3
        Me.labNLines.Text = "(will show # of lines)"
        Me.labNLines.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSaveOnly
        '
        Me.cmdSaveOnly.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdSaveOnly.Location = New System.Drawing.Point(10, 476)
        Me.cmdSaveOnly.Name = "cmdSaveOnly"
        Me.cmdSaveOnly.Size = New System.Drawing.Size(222, 30)
        Me.cmdSaveOnly.TabIndex = 4
        Me.cmdSaveOnly.Text = "just SAVE changes (no exit)"
        Me.cmdSaveOnly.UseVisualStyleBackColor = False
        '
        'frmNOTES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(928, 520)
        Me.Controls.Add(Me.cmdSaveOnly)
        Me.Controls.Add(Me.labNLines)
        Me.Controls.Add(Me.cmdExitNoSave)
        Me.Controls.Add(Me.cmdExitAndSave)
        Me.Controls.Add(Me.txtUser)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmNOTES"
        Me.Text = "add to / examine / edit the notes taken during the operation of this applicatio" & _
            "n"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents cmdExitAndSave As System.Windows.Forms.Button
    Friend WithEvents cmdExitNoSave As System.Windows.Forms.Button
    Friend WithEvents labNLines As System.Windows.Forms.Label
    Friend WithEvents cmdSaveOnly As System.Windows.Forms.Button
End Class
