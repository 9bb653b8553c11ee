<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutput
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
        Me.cmdCreate = New System.Windows.Forms.Button
        Me.optType6 = New System.Windows.Forms.RadioButton
        Me.optType5 = New System.Windows.Forms.RadioButton
        Me.optType4 = New System.Windows.Forms.RadioButton
        Me.optType3 = New System.Windows.Forms.RadioButton
        Me.optType2 = New System.Windows.Forms.RadioButton
        Me.optType1 = New System.Windows.Forms.RadioButton
        Me.optType0 = New System.Windows.Forms.RadioButton
        Me.labSelect = New System.Windows.Forms.Label
        Me.cmdDataSetRaw = New System.Windows.Forms.Button
        Me.cmdDataSetFinal = New System.Windows.Forms.Button
        Me.txtWoodType = New System.Windows.Forms.TextBox
        Me.txtGenus = New System.Windows.Forms.TextBox
        Me.labWoodType = New System.Windows.Forms.Label
        Me.labGenus = New System.Windows.Forms.Label
        Me.grpDataSet = New System.Windows.Forms.GroupBox
        Me.grpDataSet.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCreate
        '
        Me.cmdCreate.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdCreate.Location = New System.Drawing.Point(618, 112)
        Me.cmdCreate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdCreate.Name = "cmdCreate"
        Me.cmdCreate.Size = New System.Drawing.Size(232, 62)
        Me.cmdCreate.TabIndex = 26
        Me.cmdCreate.Text = "create the output file as specified to the left"
        Me.cmdCreate.UseVisualStyleBackColor = False
        '
        'optType6
        '
        Me.optType6.AutoSize = True
        Me.optType6.Location = New System.Drawing.Point(20, 240)
        Me.optType6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.optType6.Name = "optType6"
        Me.optType6.Size = New System.Drawing.Size(322, 29)
        Me.optType6.TabIndex = 25
        Me.optType6.TabStop = True
        Me.optType6.Text = "text file of unique common names"
        Me.optType6.UseVisualStyleBackColor = True
        '
        'optType5
        '
        Me.optType5.AutoSize = True
        Me.optType5.Location = New System.Drawing.Point(20, 210)
        Me.optType5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.optType5.Name = "optType5"
        Me.optType5.Size = New System.Drawing.Size(684, 29)
        Me.optType5.TabIndex = 24
        Me.optType5.TabStop = True
        Me.optType5.Text = "csv (Excel) formatted as:   species, common, family, genera, specific epithet"
        Me.optType5.UseVisualStyleBackColor = True
        '
        'optType4
        '
        Me.optType4.AutoSize = True
        Me.optType4.Location = New System.Drawing.Point(20, 180)
        Me.optType4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.optType4.Name = "optType4"
        Me.optType4.Size = New System.Drawing.Size(479, 29)
        Me.optType4.TabIndex = 23
        Me.optType4.TabStop = True
        Me.optType4.Text = "csv (Excel) formatted as:   species, common, familly"
        Me.optType4.UseVisualStyleBackColor = True
        '
        'optType3
        '
        Me.optType3.AutoSize = True
        Me.optType3.Location = New System.Drawing.Point(20, 150)
        Me.optType3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.optType3.Name = "optType3"
        Me.optType3.Size = New System.Drawing.Size(415, 29)
        Me.optType3.TabIndex = 22
        Me.optType3.TabStop = True
        Me.optType3.Text = "csv (Excel) formatted as:   species, common"
        Me.optType3.UseVisualStyleBackColor = True
        '
        'optType2
        '
        Me.optType2.AutoSize = True
        Me.optType2.Location = New System.Drawing.Point(20, 120)
        Me.optType2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.optType2.Name = "optType2"
        Me.optType2.Size = New System.Drawing.Size(414, 29)
        Me.optType2.TabIndex = 21
        Me.optType2.TabStop = True
        Me.optType2.Text = "csv (Excel) formatted as    common, species"
        Me.optType2.UseVisualStyleBackColor = True
        '
        'optType1
        '
        Me.optType1.AutoSize = True
        Me.optType1.Location = New System.Drawing.Point(20, 90)
        Me.optType1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.optType1.Name = "optType1"
        Me.optType1.Size = New System.Drawing.Size(421, 29)
        Me.optType1.TabIndex = 20
        Me.optType1.TabStop = True
        Me.optType1.Text = "text formatted as:               species = common"
        Me.optType1.UseVisualStyleBackColor = True
        '
        'optType0
        '
        Me.optType0.AutoSize = True
        Me.optType0.Location = New System.Drawing.Point(20, 60)
        Me.optType0.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.optType0.Name = "optType0"
        Me.optType0.Size = New System.Drawing.Size(531, 29)
        Me.optType0.TabIndex = 19
        Me.optType0.TabStop = True
        Me.optType0.Text = "text formatted as:               common = species (DEFAULT)"
        Me.optType0.UseVisualStyleBackColor = True
        '
        'labSelect
        '
        Me.labSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSelect.Location = New System.Drawing.Point(12, 9)
        Me.labSelect.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labSelect.Name = "labSelect"
        Me.labSelect.Size = New System.Drawing.Size(838, 38)
        Me.labSelect.TabIndex = 18
        Me.labSelect.Text = "SELECT THE DESIRED FORM FOR THE OUTPUT FILE"
        Me.labSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDataSetRaw
        '
        Me.cmdDataSetRaw.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDataSetRaw.Location = New System.Drawing.Point(15, 25)
        Me.cmdDataSetRaw.Name = "cmdDataSetRaw"
        Me.cmdDataSetRaw.Size = New System.Drawing.Size(253, 67)
        Me.cmdDataSetRaw.TabIndex = 34
        Me.cmdDataSetRaw.Text = "create a raw data set from the wood type and genus specified"
        Me.cmdDataSetRaw.UseVisualStyleBackColor = True
        '
        'cmdDataSetFinal
        '
        Me.cmdDataSetFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDataSetFinal.Location = New System.Drawing.Point(275, 25)
        Me.cmdDataSetFinal.Name = "cmdDataSetFinal"
        Me.cmdDataSetFinal.Size = New System.Drawing.Size(256, 67)
        Me.cmdDataSetFinal.TabIndex = 35
        Me.cmdDataSetFinal.Text = "create a final data set for the wood type specified"
        Me.cmdDataSetFinal.UseVisualStyleBackColor = True
        '
        'txtWoodType
        '
        Me.txtWoodType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWoodType.Location = New System.Drawing.Point(540, 92)
        Me.txtWoodType.Name = "txtWoodType"
        Me.txtWoodType.Size = New System.Drawing.Size(157, 30)
        Me.txtWoodType.TabIndex = 36
        Me.txtWoodType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGenus
        '
        Me.txtGenus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGenus.Location = New System.Drawing.Point(538, 129)
        Me.txtGenus.Name = "txtGenus"
        Me.txtGenus.Size = New System.Drawing.Size(159, 30)
        Me.txtGenus.TabIndex = 37
        Me.txtGenus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labWoodType
        '
        Me.labWoodType.AutoSize = True
        Me.labWoodType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWoodType.Location = New System.Drawing.Point(19, 95)
        Me.labWoodType.Name = "labWoodType"
        Me.labWoodType.Size = New System.Drawing.Size(515, 25)
        Me.labWoodType.TabIndex = 38
        Me.labWoodType.Text = "wood type to use in creating the wood name data set ........."
        '
        'labGenus
        '
        Me.labGenus.AutoSize = True
        Me.labGenus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGenus.Location = New System.Drawing.Point(19, 129)
        Me.labGenus.Name = "labGenus"
        Me.labGenus.Size = New System.Drawing.Size(515, 25)
        Me.labGenus.TabIndex = 39
        Me.labGenus.Text = "genus to use in creating the wood name data set ................"
        '
        'grpDataSet
        '
        Me.grpDataSet.Controls.Add(Me.cmdDataSetRaw)
        Me.grpDataSet.Controls.Add(Me.labGenus)
        Me.grpDataSet.Controls.Add(Me.cmdDataSetFinal)
        Me.grpDataSet.Controls.Add(Me.labWoodType)
        Me.grpDataSet.Controls.Add(Me.txtWoodType)
        Me.grpDataSet.Controls.Add(Me.txtGenus)
        Me.grpDataSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDataSet.Location = New System.Drawing.Point(20, 272)
        Me.grpDataSet.Name = "grpDataSet"
        Me.grpDataSet.Size = New System.Drawing.Size(721, 174)
        Me.grpDataSet.TabIndex = 40
        Me.grpDataSet.TabStop = False
        Me.grpDataSet.Text = "create a wood name data set for the wood ID web site"
        '
        'frmOutput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(871, 466)
        Me.Controls.Add(Me.grpDataSet)
        Me.Controls.Add(Me.cmdCreate)
        Me.Controls.Add(Me.optType6)
        Me.Controls.Add(Me.optType5)
        Me.Controls.Add(Me.optType4)
        Me.Controls.Add(Me.optType3)
        Me.Controls.Add(Me.optType2)
        Me.Controls.Add(Me.optType1)
        Me.Controls.Add(Me.optType0)
        Me.Controls.Add(Me.labSelect)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmOutput"
        Me.Text = "create an output file"
        Me.grpDataSet.ResumeLayout(False)
        Me.grpDataSet.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCreate As System.Windows.Forms.Button
    Friend WithEvents optType6 As System.Windows.Forms.RadioButton
    Friend WithEvents optType5 As System.Windows.Forms.RadioButton
    Friend WithEvents optType4 As System.Windows.Forms.RadioButton
    Friend WithEvents optType3 As System.Windows.Forms.RadioButton
    Friend WithEvents optType2 As System.Windows.Forms.RadioButton
    Friend WithEvents optType1 As System.Windows.Forms.RadioButton
    Friend WithEvents optType0 As System.Windows.Forms.RadioButton
    Friend WithEvents labSelect As System.Windows.Forms.Label
    Friend WithEvents cmdDataSetRaw As System.Windows.Forms.Button
    Friend WithEvents cmdDataSetFinal As System.Windows.Forms.Button
    Friend WithEvents txtWoodType As System.Windows.Forms.TextBox
    Friend WithEvents txtGenus As System.Windows.Forms.TextBox
    Friend WithEvents labWoodType As System.Windows.Forms.Label
    Friend WithEvents labGenus As System.Windows.Forms.Label
    Friend WithEvents grpDataSet As System.Windows.Forms.GroupBox
End Class
