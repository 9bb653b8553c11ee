<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSharedNames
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
        Me.txtONE = New System.Windows.Forms.TextBox
        Me.txtTWO = New System.Windows.Forms.TextBox
        Me.lstONE = New System.Windows.Forms.ListBox
        Me.lstTWO = New System.Windows.Forms.ListBox
        Me.radCOM1 = New System.Windows.Forms.RadioButton
        Me.radBOT1 = New System.Windows.Forms.RadioButton
        Me.cmdDOIT = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.labONE = New System.Windows.Forms.Label
        Me.labTWO = New System.Windows.Forms.Label
        Me.labShared = New System.Windows.Forms.Label
        Me.radBOT2 = New System.Windows.Forms.RadioButton
        Me.radCOM2 = New System.Windows.Forms.RadioButton
        Me.grp1 = New System.Windows.Forms.GroupBox
        Me.grp2 = New System.Windows.Forms.GroupBox
        Me.lstShared = New System.Windows.Forms.ListBox
        Me.grp1.SuspendLayout()
        Me.grp2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtONE
        '
        Me.txtONE.Location = New System.Drawing.Point(10, 60)
        Me.txtONE.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtONE.Name = "txtONE"
        Me.txtONE.Size = New System.Drawing.Size(277, 26)
        Me.txtONE.TabIndex = 0
        '
        'txtTWO
        '
        Me.txtTWO.Location = New System.Drawing.Point(2, 57)
        Me.txtTWO.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtTWO.Name = "txtTWO"
        Me.txtTWO.Size = New System.Drawing.Size(277, 26)
        Me.txtTWO.TabIndex = 1
        '
        'lstONE
        '
        Me.lstONE.FormattingEnabled = True
        Me.lstONE.ItemHeight = 20
        Me.lstONE.Location = New System.Drawing.Point(10, 95)
        Me.lstONE.Name = "lstONE"
        Me.lstONE.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstONE.Size = New System.Drawing.Size(277, 244)
        Me.lstONE.TabIndex = 2
        '
        'lstTWO
        '
        Me.lstTWO.FormattingEnabled = True
        Me.lstTWO.ItemHeight = 20
        Me.lstTWO.Location = New System.Drawing.Point(0, 93)
        Me.lstTWO.Name = "lstTWO"
        Me.lstTWO.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstTWO.Size = New System.Drawing.Size(277, 244)
        Me.lstTWO.TabIndex = 3
        '
        'radCOM1
        '
        Me.radCOM1.AutoSize = True
        Me.radCOM1.Location = New System.Drawing.Point(14, 28)
        Me.radCOM1.Name = "radCOM1"
        Me.radCOM1.Size = New System.Drawing.Size(132, 24)
        Me.radCOM1.TabIndex = 4
        Me.radCOM1.TabStop = True
        Me.radCOM1.Text = "common name"
        Me.radCOM1.UseVisualStyleBackColor = True
        '
        'radBOT1
        '
        Me.radBOT1.AutoSize = True
        Me.radBOT1.Location = New System.Drawing.Point(152, 28)
        Me.radBOT1.Name = "radBOT1"
        Me.radBOT1.Size = New System.Drawing.Size(135, 24)
        Me.radBOT1.TabIndex = 5
        Me.radBOT1.TabStop = True
        Me.radBOT1.Text = "botanical name"
        Me.radBOT1.UseVisualStyleBackColor = True
        '
        'cmdDOIT
        '
        Me.cmdDOIT.Location = New System.Drawing.Point(612, 363)
        Me.cmdDOIT.Name = "cmdDOIT"
        Me.cmdDOIT.Size = New System.Drawing.Size(440, 30)
        Me.cmdDOIT.TabIndex = 6
        Me.cmdDOIT.Text = "find shared names"
        Me.cmdDOIT.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(582, 24)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "type in two names and then click on ""find shared names"""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labONE
        '
        Me.labONE.Location = New System.Drawing.Point(24, 382)
        Me.labONE.Name = "labONE"
        Me.labONE.Size = New System.Drawing.Size(288, 24)
        Me.labONE.TabIndex = 8
        Me.labONE.Text = "# names"
        Me.labONE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labTWO
        '
        Me.labTWO.Location = New System.Drawing.Point(322, 382)
        Me.labTWO.Name = "labTWO"
        Me.labTWO.Size = New System.Drawing.Size(275, 24)
        Me.labTWO.TabIndex = 9
        Me.labTWO.Text = "# names"
        Me.labTWO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labShared
        '
        Me.labShared.Location = New System.Drawing.Point(612, 333)
        Me.labShared.Name = "labShared"
        Me.labShared.Size = New System.Drawing.Size(454, 24)
        Me.labShared.TabIndex = 10
        Me.labShared.Text = "# of shared names = "
        Me.labShared.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radBOT2
        '
        Me.radBOT2.AutoSize = True
        Me.radBOT2.Location = New System.Drawing.Point(144, 25)
        Me.radBOT2.Name = "radBOT2"
        Me.radBOT2.Size = New System.Drawing.Size(135, 24)
        Me.radBOT2.TabIndex = 12
        Me.radBOT2.TabStop = True
        Me.radBOT2.Text = "botanical name"
        Me.radBOT2.UseVisualStyleBackColor = True
        '
        'radCOM2
        '
        Me.radCOM2.AutoSize = True
        Me.radCOM2.Location = New System.Drawing.Point(6, 25)
        Me.radCOM2.Name = "radCOM2"
        Me.radCOM2.Size = New System.Drawing.Size(132, 24)
        Me.radCOM2.TabIndex = 11
        Me.radCOM2.TabStop = True
        Me.radCOM2.Text = "common name"
        Me.radCOM2.UseVisualStyleBackColor = True
        '
        'grp1
        '
        Me.grp1.Controls.Add(Me.radBOT1)
        Me.grp1.Controls.Add(Me.radCOM1)
        Me.grp1.Controls.Add(Me.lstONE)
        Me.grp1.Controls.Add(Me.txtONE)
        Me.grp1.Location = New System.Drawing.Point(14, 33)
        Me.grp1.Name = "grp1"
        Me.grp1.Size = New System.Drawing.Size(298, 346)
        Me.grp1.TabIndex = 13
        Me.grp1.TabStop = False
        Me.grp1.Text = "name 1 info"
        '
        'grp2
        '
        Me.grp2.Controls.Add(Me.radCOM2)
        Me.grp2.Controls.Add(Me.radBOT2)
        Me.grp2.Controls.Add(Me.txtTWO)
        Me.grp2.Controls.Add(Me.lstTWO)
        Me.grp2.Location = New System.Drawing.Point(318, 33)
        Me.grp2.Name = "grp2"
        Me.grp2.Size = New System.Drawing.Size(288, 346)
        Me.grp2.TabIndex = 14
        Me.grp2.TabStop = False
        Me.grp2.Text = "name 2 info"
        '
        'lstShared
        '
        Me.lstShared.FormattingEnabled = True
        Me.lstShared.ItemHeight = 20
        Me.lstShared.Location = New System.Drawing.Point(612, 42)
        Me.lstShared.Name = "lstShared"
        Me.lstShared.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstShared.Size = New System.Drawing.Size(454, 284)
        Me.lstShared.TabIndex = 13
        '
        'frmSharedNames
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1078, 413)
        Me.Controls.Add(Me.lstShared)
        Me.Controls.Add(Me.grp2)
        Me.Controls.Add(Me.grp1)
        Me.Controls.Add(Me.labShared)
        Me.Controls.Add(Me.labTWO)
        Me.Controls.Add(Me.labONE)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdDOIT)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmSharedNames"
        Me.Text = "frmTwoCom"
        Me.grp1.ResumeLayout(False)
        Me.grp1.PerformLayout()
        Me.grp2.ResumeLayout(False)
        Me.grp2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtONE As System.Windows.Forms.TextBox
    Friend WithEvents txtTWO As System.Windows.Forms.TextBox
    Friend WithEvents lstONE As System.Windows.Forms.ListBox
    Friend WithEvents lstTWO As System.Windows.Forms.ListBox
    Friend WithEvents radCOM1 As System.Windows.Forms.RadioButton
    Friend WithEvents radBOT1 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdDOIT As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents labONE As System.Windows.Forms.Label
    Friend WithEvents labTWO As System.Windows.Forms.Label
    Friend WithEvents labShared As System.Windows.Forms.Label
    Friend WithEvents radBOT2 As System.Windows.Forms.RadioButton
    Friend WithEvents radCOM2 As System.Windows.Forms.RadioButton
    Friend WithEvents grp1 As System.Windows.Forms.GroupBox
    Friend WithEvents grp2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstShared As System.Windows.Forms.ListBox
End Class
