<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMasterOptions))
        Me.txtList = New System.Windows.Forms.TextBox()
        Me.labNnames = New System.Windows.Forms.Label()
        Me.groupList = New System.Windows.Forms.GroupBox()
        Me.cmdListBOTnoqualifier = New System.Windows.Forms.Button()
        Me.cmdListBOTnocountry = New System.Windows.Forms.Button()
        Me.cmdCopyOtherCOM = New System.Windows.Forms.Button()
        Me.chkIncludeCOMforBOT = New System.Windows.Forms.CheckBox()
        Me.cmdListBOT = New System.Windows.Forms.Button()
        Me.cmdListCOMforGenus = New System.Windows.Forms.Button()
        Me.cmdListCOMforBOT = New System.Windows.Forms.Button()
        Me.cmdClearCOM = New System.Windows.Forms.Button()
        Me.cmdClearBOT = New System.Windows.Forms.Button()
        Me.labCOM = New System.Windows.Forms.Label()
        Me.labBOT = New System.Windows.Forms.Label()
        Me.txtCOM = New System.Windows.Forms.TextBox()
        Me.txtBOT = New System.Windows.Forms.TextBox()
        Me.radOutToNotesfile = New System.Windows.Forms.RadioButton()
        Me.radOutToTXTbox = New System.Windows.Forms.RadioButton()
        Me.groupMasterMode = New System.Windows.Forms.GroupBox()
        Me.cmdReportDupes = New System.Windows.Forms.Button()
        Me.cmdShowSynonyms = New System.Windows.Forms.Button()
        Me.cmdFileOutputForm = New System.Windows.Forms.Button()
        Me.cmdEncryptFamily = New System.Windows.Forms.Button()
        Me.cmdEncryptNames = New System.Windows.Forms.Button()
        Me.cmdShowMain = New System.Windows.Forms.Button()
        Me.labNormalUser = New System.Windows.Forms.Label()
        Me.groupList.SuspendLayout()
        Me.groupMasterMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtList
        '
        Me.txtList.Location = New System.Drawing.Point(598, 37)
        Me.txtList.Multiline = True
        Me.txtList.Name = "txtList"
        Me.txtList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtList.Size = New System.Drawing.Size(425, 396)
        Me.txtList.TabIndex = 13
        '
        'labNnames
        '
        Me.labNnames.Location = New System.Drawing.Point(594, 14)
        Me.labNnames.Name = "labNnames"
        Me.labNnames.Size = New System.Drawing.Size(429, 20)
        Me.labNnames.TabIndex = 14
        Me.labNnames.Text = "will be filled in with the number of names"
        Me.labNnames.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'groupList
        '
        Me.groupList.BackColor = System.Drawing.SystemColors.Control
        Me.groupList.Controls.Add(Me.cmdListBOTnoqualifier)
        Me.groupList.Controls.Add(Me.cmdListBOTnocountry)
        Me.groupList.Controls.Add(Me.cmdCopyOtherCOM)
        Me.groupList.Controls.Add(Me.chkIncludeCOMforBOT)
        Me.groupList.Controls.Add(Me.cmdListBOT)
        Me.groupList.Controls.Add(Me.cmdListCOMforGenus)
        Me.groupList.Controls.Add(Me.cmdListCOMforBOT)
        Me.groupList.Controls.Add(Me.cmdClearCOM)
        Me.groupList.Controls.Add(Me.cmdClearBOT)
        Me.groupList.Controls.Add(Me.labCOM)
        Me.groupList.Controls.Add(Me.labBOT)
        Me.groupList.Controls.Add(Me.txtCOM)
        Me.groupList.Controls.Add(Me.txtBOT)
        Me.groupList.Controls.Add(Me.radOutToNotesfile)
        Me.groupList.Controls.Add(Me.radOutToTXTbox)
        Me.groupList.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupList.Location = New System.Drawing.Point(16, 14)
        Me.groupList.Name = "groupList"
        Me.groupList.Size = New System.Drawing.Size(576, 340)
        Me.groupList.TabIndex = 15
        Me.groupList.TabStop = False
        Me.groupList.Text = "various forms of extended listings (shown in the text box to the right)"
        '
        'cmdListBOTnoqualifier
        '
        Me.cmdListBOTnoqualifier.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdListBOTnoqualifier.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdListBOTnoqualifier.Location = New System.Drawing.Point(18, 191)
        Me.cmdListBOTnoqualifier.Name = "cmdListBOTnoqualifier"
        Me.cmdListBOTnoqualifier.Size = New System.Drawing.Size(531, 30)
        Me.cmdListBOTnoqualifier.TabIndex = 20
        Me.cmdListBOTnoqualifier.Text = "as above but no qualifier OR country name"
        Me.cmdListBOTnoqualifier.UseVisualStyleBackColor = False
        '
        'cmdListBOTnocountry
        '
        Me.cmdListBOTnocountry.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdListBOTnocountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdListBOTnocountry.Location = New System.Drawing.Point(18, 155)
        Me.cmdListBOTnocountry.Name = "cmdListBOTnocountry"
        Me.cmdListBOTnocountry.Size = New System.Drawing.Size(531, 30)
        Me.cmdListBOTnocountry.TabIndex = 19
        Me.cmdListBOTnocountry.Text = "as above but no country names"
        Me.cmdListBOTnocountry.UseVisualStyleBackColor = False
        '
        'cmdCopyOtherCOM
        '
        Me.cmdCopyOtherCOM.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdCopyOtherCOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopyOtherCOM.Location = New System.Drawing.Point(18, 300)
        Me.cmdCopyOtherCOM.Name = "cmdCopyOtherCOM"
        Me.cmdCopyOtherCOM.Size = New System.Drawing.Size(531, 30)
        Me.cmdCopyOtherCOM.TabIndex = 18
        Me.cmdCopyOtherCOM.Text = "copy txtOtherCOM to the text box at right"
        Me.cmdCopyOtherCOM.UseVisualStyleBackColor = False
        '
        'chkIncludeCOMforBOT
        '
        Me.chkIncludeCOMforBOT.AutoSize = True
        Me.chkIncludeCOMforBOT.BackColor = System.Drawing.SystemColors.Control
        Me.chkIncludeCOMforBOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIncludeCOMforBOT.Location = New System.Drawing.Point(306, 103)
        Me.chkIncludeCOMforBOT.Name = "chkIncludeCOMforBOT"
        Me.chkIncludeCOMforBOT.Size = New System.Drawing.Size(271, 29)
        Me.chkIncludeCOMforBOT.TabIndex = 17
        Me.chkIncludeCOMforBOT.Text = "include COM for each BOT"
        Me.chkIncludeCOMforBOT.UseVisualStyleBackColor = False
        '
        'cmdListBOT
        '
        Me.cmdListBOT.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdListBOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdListBOT.Location = New System.Drawing.Point(18, 89)
        Me.cmdListBOT.Name = "cmdListBOT"
        Me.cmdListBOT.Size = New System.Drawing.Size(282, 60)
        Me.cmdListBOT.TabIndex = 16
        Me.cmdListBOT.Text = "list all BOT that have COM's that contain this COM"
        Me.cmdListBOT.UseVisualStyleBackColor = False
        '
        'cmdListCOMforGenus
        '
        Me.cmdListCOMforGenus.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdListCOMforGenus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdListCOMforGenus.Location = New System.Drawing.Point(18, 264)
        Me.cmdListCOMforGenus.Name = "cmdListCOMforGenus"
        Me.cmdListCOMforGenus.Size = New System.Drawing.Size(230, 30)
        Me.cmdListCOMforGenus.TabIndex = 15
        Me.cmdListCOMforGenus.Text = "list all COM for GENUS"
        Me.cmdListCOMforGenus.UseVisualStyleBackColor = False
        '
        'cmdListCOMforBOT
        '
        Me.cmdListCOMforBOT.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdListCOMforBOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdListCOMforBOT.Location = New System.Drawing.Point(18, 227)
        Me.cmdListCOMforBOT.Name = "cmdListCOMforBOT"
        Me.cmdListCOMforBOT.Size = New System.Drawing.Size(230, 30)
        Me.cmdListCOMforBOT.TabIndex = 14
        Me.cmdListCOMforBOT.Text = "list all COM for BOT"
        Me.cmdListCOMforBOT.UseVisualStyleBackColor = False
        '
        'cmdClearCOM
        '
        Me.cmdClearCOM.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdClearCOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearCOM.Location = New System.Drawing.Point(477, 57)
        Me.cmdClearCOM.Name = "cmdClearCOM"
        Me.cmdClearCOM.Size = New System.Drawing.Size(72, 30)
        Me.cmdClearCOM.TabIndex = 13
        Me.cmdClearCOM.Text = "clear"
        Me.cmdClearCOM.UseVisualStyleBackColor = False
        '
        'cmdClearBOT
        '
        Me.cmdClearBOT.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdClearBOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearBOT.Location = New System.Drawing.Point(195, 57)
        Me.cmdClearBOT.Name = "cmdClearBOT"
        Me.cmdClearBOT.Size = New System.Drawing.Size(72, 30)
        Me.cmdClearBOT.TabIndex = 12
        Me.cmdClearBOT.Text = "clear"
        Me.cmdClearBOT.UseVisualStyleBackColor = False
        '
        'labCOM
        '
        Me.labCOM.AutoSize = True
        Me.labCOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCOM.Location = New System.Drawing.Point(391, 60)
        Me.labCOM.Name = "labCOM"
        Me.labCOM.Size = New System.Drawing.Size(60, 25)
        Me.labCOM.TabIndex = 5
        Me.labCOM.Text = "COM"
        '
        'labBOT
        '
        Me.labBOT.AutoSize = True
        Me.labBOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBOT.Location = New System.Drawing.Point(121, 57)
        Me.labBOT.Name = "labBOT"
        Me.labBOT.Size = New System.Drawing.Size(54, 25)
        Me.labBOT.TabIndex = 4
        Me.labBOT.Text = "BOT"
        '
        'txtCOM
        '
        Me.txtCOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOM.Location = New System.Drawing.Point(289, 25)
        Me.txtCOM.Name = "txtCOM"
        Me.txtCOM.Size = New System.Drawing.Size(260, 30)
        Me.txtCOM.TabIndex = 3
        '
        'txtBOT
        '
        Me.txtBOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBOT.Location = New System.Drawing.Point(7, 25)
        Me.txtBOT.Name = "txtBOT"
        Me.txtBOT.Size = New System.Drawing.Size(260, 30)
        Me.txtBOT.TabIndex = 2
        '
        'radOutToNotesfile
        '
        Me.radOutToNotesfile.BackColor = System.Drawing.SystemColors.Control
        Me.radOutToNotesfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radOutToNotesfile.Location = New System.Drawing.Point(267, 263)
        Me.radOutToNotesfile.Name = "radOutToNotesfile"
        Me.radOutToNotesfile.Size = New System.Drawing.Size(310, 30)
        Me.radOutToNotesfile.TabIndex = 1
        Me.radOutToNotesfile.TabStop = True
        Me.radOutToNotesfile.Text = "output to text box AND notes file"
        Me.radOutToNotesfile.UseVisualStyleBackColor = False
        '
        'radOutToTXTbox
        '
        Me.radOutToTXTbox.AutoSize = True
        Me.radOutToTXTbox.BackColor = System.Drawing.SystemColors.Control
        Me.radOutToTXTbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radOutToTXTbox.Location = New System.Drawing.Point(270, 228)
        Me.radOutToTXTbox.Name = "radOutToTXTbox"
        Me.radOutToTXTbox.Size = New System.Drawing.Size(222, 29)
        Me.radOutToTXTbox.TabIndex = 0
        Me.radOutToTXTbox.TabStop = True
        Me.radOutToTXTbox.Text = "output to text box only"
        Me.radOutToTXTbox.UseVisualStyleBackColor = False
        '
        'groupMasterMode
        '
        Me.groupMasterMode.Controls.Add(Me.cmdReportDupes)
        Me.groupMasterMode.Controls.Add(Me.cmdShowSynonyms)
        Me.groupMasterMode.Controls.Add(Me.cmdFileOutputForm)
        Me.groupMasterMode.Controls.Add(Me.cmdEncryptFamily)
        Me.groupMasterMode.Controls.Add(Me.cmdEncryptNames)
        Me.groupMasterMode.Controls.Add(Me.cmdShowMain)
        Me.groupMasterMode.Location = New System.Drawing.Point(17, 360)
        Me.groupMasterMode.Name = "groupMasterMode"
        Me.groupMasterMode.Size = New System.Drawing.Size(576, 178)
        Me.groupMasterMode.TabIndex = 21
        Me.groupMasterMode.TabStop = False
        Me.groupMasterMode.Text = "not for the normal user"
        '
        'cmdReportDupes
        '
        Me.cmdReportDupes.Location = New System.Drawing.Point(298, 130)
        Me.cmdReportDupes.Name = "cmdReportDupes"
        Me.cmdReportDupes.Size = New System.Drawing.Size(250, 30)
        Me.cmdReportDupes.TabIndex = 48
        Me.cmdReportDupes.Text = "report dupes in main data"
        Me.cmdReportDupes.UseVisualStyleBackColor = True
        '
        'cmdShowSynonyms
        '
        Me.cmdShowSynonyms.Location = New System.Drawing.Point(17, 61)
        Me.cmdShowSynonyms.Name = "cmdShowSynonyms"
        Me.cmdShowSynonyms.Size = New System.Drawing.Size(531, 30)
        Me.cmdShowSynonyms.TabIndex = 47
        Me.cmdShowSynonyms.Text = "open the synonyms data file in notepad++"
        Me.cmdShowSynonyms.UseVisualStyleBackColor = True
        '
        'cmdFileOutputForm
        '
        Me.cmdFileOutputForm.Location = New System.Drawing.Point(16, 131)
        Me.cmdFileOutputForm.Name = "cmdFileOutputForm"
        Me.cmdFileOutputForm.Size = New System.Drawing.Size(250, 30)
        Me.cmdFileOutputForm.TabIndex = 46
        Me.cmdFileOutputForm.Text = "open the file output form"
        Me.cmdFileOutputForm.UseVisualStyleBackColor = True
        '
        'cmdEncryptFamily
        '
        Me.cmdEncryptFamily.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdEncryptFamily.Location = New System.Drawing.Point(298, 95)
        Me.cmdEncryptFamily.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdEncryptFamily.Name = "cmdEncryptFamily"
        Me.cmdEncryptFamily.Size = New System.Drawing.Size(250, 30)
        Me.cmdEncryptFamily.TabIndex = 45
        Me.cmdEncryptFamily.Text = "encrypt the family data"
        Me.cmdEncryptFamily.UseVisualStyleBackColor = False
        '
        'cmdEncryptNames
        '
        Me.cmdEncryptNames.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdEncryptNames.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEncryptNames.Location = New System.Drawing.Point(17, 96)
        Me.cmdEncryptNames.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdEncryptNames.Name = "cmdEncryptNames"
        Me.cmdEncryptNames.Size = New System.Drawing.Size(250, 30)
        Me.cmdEncryptNames.TabIndex = 44
        Me.cmdEncryptNames.Text = "encrypt the name data"
        Me.cmdEncryptNames.UseVisualStyleBackColor = False
        '
        'cmdShowMain
        '
        Me.cmdShowMain.Location = New System.Drawing.Point(17, 25)
        Me.cmdShowMain.Name = "cmdShowMain"
        Me.cmdShowMain.Size = New System.Drawing.Size(531, 30)
        Me.cmdShowMain.TabIndex = 43
        Me.cmdShowMain.Text = "open the (unencrypted) main data file in notepad++"
        Me.cmdShowMain.UseVisualStyleBackColor = True
        '
        'labNormalUser
        '
        Me.labNormalUser.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labNormalUser.Location = New System.Drawing.Point(598, 442)
        Me.labNormalUser.Name = "labNormalUser"
        Me.labNormalUser.Size = New System.Drawing.Size(437, 96)
        Me.labNormalUser.TabIndex = 22
        Me.labNormalUser.Text = "options not available in normal user mode"
        Me.labNormalUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMasterOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1038, 555)
        Me.Controls.Add(Me.labNormalUser)
        Me.Controls.Add(Me.groupMasterMode)
        Me.Controls.Add(Me.groupList)
        Me.Controls.Add(Me.labNnames)
        Me.Controls.Add(Me.txtList)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmMasterOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Master Mode Options"
        Me.groupList.ResumeLayout(False)
        Me.groupList.PerformLayout()
        Me.groupMasterMode.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtList As System.Windows.Forms.TextBox
    Friend WithEvents labNnames As System.Windows.Forms.Label
    Friend WithEvents groupList As System.Windows.Forms.GroupBox
    Friend WithEvents cmdClearBOT As System.Windows.Forms.Button
    Friend WithEvents labCOM As System.Windows.Forms.Label
    Friend WithEvents labBOT As System.Windows.Forms.Label
    Friend WithEvents txtCOM As System.Windows.Forms.TextBox
    Friend WithEvents txtBOT As System.Windows.Forms.TextBox
    Friend WithEvents radOutToNotesfile As System.Windows.Forms.RadioButton
    Friend WithEvents radOutToTXTbox As System.Windows.Forms.RadioButton
    Friend WithEvents cmdClearCOM As System.Windows.Forms.Button
    Friend WithEvents cmdListBOT As System.Windows.Forms.Button
    Friend WithEvents cmdListCOMforGenus As System.Windows.Forms.Button
    Friend WithEvents cmdListCOMforBOT As System.Windows.Forms.Button
    Friend WithEvents chkIncludeCOMforBOT As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCopyOtherCOM As System.Windows.Forms.Button
    Friend WithEvents cmdListBOTnocountry As System.Windows.Forms.Button
    Friend WithEvents cmdListBOTnoqualifier As System.Windows.Forms.Button
    Friend WithEvents groupMasterMode As System.Windows.Forms.GroupBox
    Friend WithEvents cmdReportDupes As System.Windows.Forms.Button
    Friend WithEvents cmdShowSynonyms As System.Windows.Forms.Button
    Friend WithEvents cmdFileOutputForm As System.Windows.Forms.Button
    Friend WithEvents cmdEncryptFamily As System.Windows.Forms.Button
    Friend WithEvents cmdEncryptNames As System.Windows.Forms.Button
    Friend WithEvents cmdShowMain As System.Windows.Forms.Button
    Friend WithEvents labNormalUser As System.Windows.Forms.Label
End Class
