<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCAVEAT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCAVEAT))
        Me.txtCAVEATS = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtCAVEATS
        '
        Me.txtCAVEATS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAVEATS.Location = New System.Drawing.Point(16, 13)
        Me.txtCAVEATS.Multiline = True
        Me.txtCAVEATS.Name = "txtCAVEATS"
        Me.txtCAVEATS.ReadOnly = True
        Me.txtCAVEATS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCAVEATS.Size = New System.Drawing.Size(894, 504)
        Me.txtCAVEATS.TabIndex = 0
        '
        'frmCAVEAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 536)
        Me.Controls.Add(Me.txtCAVEATS)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCAVEAT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "data caveats"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCAVEATS As System.Windows.Forms.TextBox
End Class
