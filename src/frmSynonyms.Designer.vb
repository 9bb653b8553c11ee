<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSynonyms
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
        Me.txtSynonyms = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtSynonyms
        '
        Me.txtSynonyms.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtSynonyms.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSynonyms.Location = New System.Drawing.Point(5, 13)
        Me.txtSynonyms.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSynonyms.Multiline = True
        Me.txtSynonyms.Name = "txtSynonyms"
        Me.txtSynonyms.ReadOnly = True
        Me.txtSynonyms.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSynonyms.Size = New System.Drawing.Size(270, 304)
        Me.txtSynonyms.TabIndex = 0
        '
        'frmSynonyms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 339)
        Me.Controls.Add(Me.txtSynonyms)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmSynonyms"
        Me.Text = "synonyms"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSynonyms As System.Windows.Forms.TextBox
End Class
