<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmOtherOptions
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
        Me.cmdFindShared = New System.Windows.Forms.Button()
        Me.grpFindShared = New System.Windows.Forms.GroupBox()
        Me.txtWord2 = New System.Windows.Forms.TextBox()
        Me.labWord2 = New System.Windows.Forms.Label()
        Me.labWord1 = New System.Windows.Forms.Label()
        Me.txtWord1 = New System.Windows.Forms.TextBox()
        Me.lstDisplay = New System.Windows.Forms.ListBox()
        Me.cmdSortByBOT = New System.Windows.Forms.Button()
        Me.cmdSortByCom = New System.Windows.Forms.Button()
        Me.grpFindShared.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdFindShared
        '
        Me.cmdFindShared.Location = New System.Drawing.Point(7, 97)
        Me.cmdFindShared.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdFindShared.Name = "cmdFindShared"
        Me.cmdFindShared.Size = New System.Drawing.Size(611, 33)
        Me.cmdFindShared.TabIndex = 0
        Me.cmdFindShared.Text = "given these two words or phrases, find any name that shares them"
        Me.cmdFindShared.UseVisualStyleBackColor = True
        '
        'grpFindShared
        '
        Me.grpFindShared.Controls.Add(Me.txtWord2)
        Me.grpFindShared.Controls.Add(Me.labWord2)
        Me.grpFindShared.Controls.Add(Me.labWord1)
        Me.grpFindShared.Controls.Add(Me.txtWord1)
        Me.grpFindShared.Controls.Add(Me.cmdFindShared)
        Me.grpFindShared.Location = New System.Drawing.Point(12, 12)
        Me.grpFindShared.Name = "grpFindShared"
        Me.grpFindShared.Size = New System.Drawing.Size(627, 138)
        Me.grpFindShared.TabIndex = 1
        Me.grpFindShared.TabStop = False
        Me.grpFindShared.Text = "find shared words or phrases"
        '
        'txtWord2
        '
        Me.txtWord2.Location = New System.Drawing.Point(169, 63)
        Me.txtWord2.Name = "txtWord2"
        Me.txtWord2.Size = New System.Drawing.Size(449, 30)
        Me.txtWord2.TabIndex = 4
        '
        'labWord2
        '
        Me.labWord2.AutoSize = True
        Me.labWord2.Location = New System.Drawing.Point(6, 63)
        Me.labWord2.Name = "labWord2"
        Me.labWord2.Size = New System.Drawing.Size(157, 25)
        Me.labWord2.TabIndex = 3
        Me.labWord2.Text = "word or phrase 2"
        '
        'labWord1
        '
        Me.labWord1.AutoSize = True
        Me.labWord1.Location = New System.Drawing.Point(6, 32)
        Me.labWord1.Name = "labWord1"
        Me.labWord1.Size = New System.Drawing.Size(157, 25)
        Me.labWord1.TabIndex = 2
        Me.labWord1.Text = "word or phrase 1"
        '
        'txtWord1
        '
        Me.txtWord1.Location = New System.Drawing.Point(169, 27)
        Me.txtWord1.Name = "txtWord1"
        Me.txtWord1.Size = New System.Drawing.Size(449, 30)
        Me.txtWord1.TabIndex = 1
        '
        'lstDisplay
        '
        Me.lstDisplay.FormattingEnabled = True
        Me.lstDisplay.HorizontalScrollbar = True
        Me.lstDisplay.ItemHeight = 25
        Me.lstDisplay.Location = New System.Drawing.Point(13, 156)
        Me.lstDisplay.Name = "lstDisplay"
        Me.lstDisplay.Size = New System.Drawing.Size(626, 204)
        Me.lstDisplay.TabIndex = 2
        '
        'cmdSortByBOT
        '
        Me.cmdSortByBOT.Location = New System.Drawing.Point(13, 366)
        Me.cmdSortByBOT.Name = "cmdSortByBOT"
        Me.cmdSortByBOT.Size = New System.Drawing.Size(132, 30)
        Me.cmdSortByBOT.TabIndex = 3
        Me.cmdSortByBOT.Text = "sort by BOT"
        Me.cmdSortByBOT.UseVisualStyleBackColor = True
        '
        'cmdSortByCom
        '
        Me.cmdSortByCom.Location = New System.Drawing.Point(151, 366)
        Me.cmdSortByCom.Name = "cmdSortByCom"
        Me.cmdSortByCom.Size = New System.Drawing.Size(132, 30)
        Me.cmdSortByCom.TabIndex = 4
        Me.cmdSortByCom.Text = "sort by COM"
        Me.cmdSortByCom.UseVisualStyleBackColor = True
        '
        'frmOtherOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 406)
        Me.Controls.Add(Me.cmdSortByCom)
        Me.Controls.Add(Me.cmdSortByBOT)
        Me.Controls.Add(Me.lstDisplay)
        Me.Controls.Add(Me.grpFindShared)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmOtherOptions"
        Me.Text = "Form2"
        Me.grpFindShared.ResumeLayout(False)
        Me.grpFindShared.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdFindShared As System.Windows.Forms.Button
    Friend WithEvents grpFindShared As System.Windows.Forms.GroupBox
    Friend WithEvents txtWord2 As System.Windows.Forms.TextBox
    Friend WithEvents labWord2 As System.Windows.Forms.Label
    Friend WithEvents labWord1 As System.Windows.Forms.Label
    Friend WithEvents txtWord1 As System.Windows.Forms.TextBox
    Friend WithEvents lstDisplay As System.Windows.Forms.ListBox
    Friend WithEvents cmdSortByBOT As System.Windows.Forms.Button
    Friend WithEvents cmdSortByCom As System.Windows.Forms.Button
End Class
