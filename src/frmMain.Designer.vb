<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Me.txtBOT = New System.Windows.Forms.TextBox()
		Me.txtCOM = New System.Windows.Forms.TextBox()
		Me.labTest = New System.Windows.Forms.Label()
		Me.lstBOTall = New System.Windows.Forms.ListBox()
		Me.labShowCOM = New System.Windows.Forms.Label()
		Me.labCOM = New System.Windows.Forms.Label()
		Me.cmdMasterModeOptions = New System.Windows.Forms.Button()
		Me.labAllCOM = New System.Windows.Forms.Label()
		Me.lstOtherCOM = New System.Windows.Forms.ListBox()
		Me.labShowFamily = New System.Windows.Forms.Label()
		Me.grpStats = New System.Windows.Forms.GroupBox()
		Me.labUnique1 = New System.Windows.Forms.Label()
		Me.labBOT = New System.Windows.Forms.Label()
		Me.labShowBOT = New System.Windows.Forms.Label()
		Me.cmdSearchBOT = New System.Windows.Forms.Button()
		Me.txtSearchBOT = New System.Windows.Forms.TextBox()
		Me.cmdBOTnote = New System.Windows.Forms.Button()
		Me.cmdCOMnote = New System.Windows.Forms.Button()
		Me.txtSearchCOM = New System.Windows.Forms.TextBox()
		Me.cmdSearchCOM = New System.Windows.Forms.Button()
		Me.cmdEdit = New System.Windows.Forms.Button()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.labFirstLetter = New System.Windows.Forms.Label()
		Me.txtCNFL = New System.Windows.Forms.TextBox()
		Me.cmdCAVEATS = New System.Windows.Forms.Button()
		Me.labNBots = New System.Windows.Forms.Label()
		Me.labNComs = New System.Windows.Forms.Label()
		Me.labNOtherComs = New System.Windows.Forms.Label()
		Me.lstBOTsome = New System.Windows.Forms.ListBox()
		Me.lnkJalnelixHouse = New System.Windows.Forms.LinkLabel()
		Me.imgShowBOT = New System.Windows.Forms.PictureBox()
		Me.imgShowCOM = New System.Windows.Forms.PictureBox()
		Me.grpLinks = New System.Windows.Forms.GroupBox()
		Me.lnkGlossary = New System.Windows.Forms.LinkLabel()
		Me.cmdCredits = New System.Windows.Forms.Button()
		Me.txtShowFamily = New System.Windows.Forms.TextBox()
		Me.radSynonymsYes = New System.Windows.Forms.RadioButton()
		Me.radSynonymsNo = New System.Windows.Forms.RadioButton()
		Me.labSynonyms = New System.Windows.Forms.Label()
		Me.labPath = New System.Windows.Forms.Label()
		Me.cmdOpenDataFilesFolder = New System.Windows.Forms.Button()
		Me.cmdBot4TwoCom = New System.Windows.Forms.Button()
		Me.cmdOtherFeatures = New System.Windows.Forms.Button()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.grpStats.SuspendLayout()
		CType(Me.imgShowBOT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgShowCOM, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grpLinks.SuspendLayout()
		Me.SuspendLayout()
		'
		'txtBOT
		'
		Me.txtBOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBOT.Location = New System.Drawing.Point(25, 101)
		Me.txtBOT.Margin = New System.Windows.Forms.Padding(4)
		Me.txtBOT.Name = "txtBOT"
		Me.txtBOT.Size = New System.Drawing.Size(248, 23)
		Me.txtBOT.TabIndex = 0
		'
		'txtCOM
		'
		Me.txtCOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCOM.Location = New System.Drawing.Point(436, 73)
		Me.txtCOM.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCOM.Name = "txtCOM"
		Me.txtCOM.Size = New System.Drawing.Size(300, 23)
		Me.txtCOM.TabIndex = 1
		'
		'labTest
		'
		Me.labTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labTest.Location = New System.Drawing.Point(146, 166)
		Me.labTest.Name = "labTest"
		Me.labTest.Size = New System.Drawing.Size(413, 119)
		Me.labTest.TabIndex = 6
		Me.labTest.Text = "NOTE: test mode is ONLY for the encoding of the data --- you CANNOT run the appli" & _
    "cation from here"
		Me.labTest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lstBOTall
		'
		Me.lstBOTall.FormattingEnabled = True
		Me.lstBOTall.ItemHeight = 16
		Me.lstBOTall.Location = New System.Drawing.Point(22, 136)
		Me.lstBOTall.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
		Me.lstBOTall.Name = "lstBOTall"
		Me.lstBOTall.Size = New System.Drawing.Size(248, 260)
		Me.lstBOTall.TabIndex = 7
		'
		'labShowCOM
		'
		Me.labShowCOM.Location = New System.Drawing.Point(277, 304)
		Me.labShowCOM.Name = "labShowCOM"
		Me.labShowCOM.Size = New System.Drawing.Size(149, 74)
		Me.labShowCOM.TabIndex = 9
		Me.labShowCOM.Text = "click here to show the common name(s) associated with this botanical name"
		Me.labShowCOM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'labCOM
		'
		Me.labCOM.Location = New System.Drawing.Point(432, 49)
		Me.labCOM.Name = "labCOM"
		Me.labCOM.Size = New System.Drawing.Size(304, 20)
		Me.labCOM.TabIndex = 10
		Me.labCOM.Text = "choose a particular common name"
		Me.labCOM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cmdMasterModeOptions
		'
		Me.cmdMasterModeOptions.BackColor = System.Drawing.SystemColors.GradientActiveCaption
		Me.cmdMasterModeOptions.Location = New System.Drawing.Point(724, 500)
		Me.cmdMasterModeOptions.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
		Me.cmdMasterModeOptions.Name = "cmdMasterModeOptions"
		Me.cmdMasterModeOptions.Size = New System.Drawing.Size(300, 35)
		Me.cmdMasterModeOptions.TabIndex = 11
		Me.cmdMasterModeOptions.Text = "MASTER MODE OPTIONS"
		Me.cmdMasterModeOptions.UseVisualStyleBackColor = False
		'
		'labAllCOM
		'
		Me.labAllCOM.Location = New System.Drawing.Point(760, 13)
		Me.labAllCOM.Name = "labAllCOM"
		Me.labAllCOM.Size = New System.Drawing.Size(265, 65)
		Me.labAllCOM.TabIndex = 12
		Me.labAllCOM.Text = "for the common name selected, this box lists all common names that MIGHT refer to " & _
    "the same wood"
		Me.labAllCOM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lstOtherCOM
		'
		Me.lstOtherCOM.FormattingEnabled = True
		Me.lstOtherCOM.HorizontalScrollbar = True
		Me.lstOtherCOM.ItemHeight = 16
		Me.lstOtherCOM.Location = New System.Drawing.Point(760, 81)
		Me.lstOtherCOM.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
		Me.lstOtherCOM.Name = "lstOtherCOM"
		Me.lstOtherCOM.Size = New System.Drawing.Size(265, 372)
		Me.lstOtherCOM.TabIndex = 13
		'
		'labShowFamily
		'
		Me.labShowFamily.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labShowFamily.Location = New System.Drawing.Point(19, 416)
		Me.labShowFamily.Name = "labShowFamily"
		Me.labShowFamily.Size = New System.Drawing.Size(156, 35)
		Me.labShowFamily.TabIndex = 14
		Me.labShowFamily.Text = "family for this genus:"
		Me.labShowFamily.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'grpStats
		'
		Me.grpStats.Controls.Add(Me.labUnique1)
		Me.grpStats.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpStats.Location = New System.Drawing.Point(14, 455)
		Me.grpStats.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
		Me.grpStats.Name = "grpStats"
		Me.grpStats.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
		Me.grpStats.Size = New System.Drawing.Size(589, 40)
		Me.grpStats.TabIndex = 15
		Me.grpStats.TabStop = False
		Me.grpStats.Text = "database statistics --- the number of unique elements of each type in the databas" & _
    "e "
		'
		'labUnique1
		'
		Me.labUnique1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labUnique1.Location = New System.Drawing.Point(5, 15)
		Me.labUnique1.Name = "labUnique1"
		Me.labUnique1.Size = New System.Drawing.Size(584, 20)
		Me.labUnique1.TabIndex = 0
		Me.labUnique1.Text = "(statistics currently have no data)"
		Me.labUnique1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'labBOT
		'
		Me.labBOT.Location = New System.Drawing.Point(34, 29)
		Me.labBOT.Name = "labBOT"
		Me.labBOT.Size = New System.Drawing.Size(241, 68)
		Me.labBOT.TabIndex = 16
		Me.labBOT.Text = "click on the narrow box below to restore all species names, type there to choose a" & _
    " particular species name"
		Me.labBOT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'labShowBOT
		'
		Me.labShowBOT.Location = New System.Drawing.Point(277, 183)
		Me.labShowBOT.Name = "labShowBOT"
		Me.labShowBOT.Size = New System.Drawing.Size(149, 74)
		Me.labShowBOT.TabIndex = 17
		Me.labShowBOT.Text = "click here to show the botanical name(s) associated with this common name"
		Me.labShowBOT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cmdSearchBOT
		'
		Me.cmdSearchBOT.BackColor = System.Drawing.SystemColors.GradientActiveCaption
		Me.cmdSearchBOT.Location = New System.Drawing.Point(14, 500)
		Me.cmdSearchBOT.Name = "cmdSearchBOT"
		Me.cmdSearchBOT.Size = New System.Drawing.Size(180, 73)
		Me.cmdSearchBOT.TabIndex = 18
		Me.cmdSearchBOT.Text = "list all species names that contain the following string"
		Me.cmdSearchBOT.UseVisualStyleBackColor = False
		'
		'txtSearchBOT
		'
		Me.txtSearchBOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSearchBOT.Location = New System.Drawing.Point(16, 575)
		Me.txtSearchBOT.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSearchBOT.Name = "txtSearchBOT"
		Me.txtSearchBOT.Size = New System.Drawing.Size(245, 23)
		Me.txtSearchBOT.TabIndex = 19
		Me.txtSearchBOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmdBOTnote
		'
		Me.cmdBOTnote.BackColor = System.Drawing.SystemColors.GradientActiveCaption
		Me.cmdBOTnote.Location = New System.Drawing.Point(12, 599)
		Me.cmdBOTnote.Name = "cmdBOTnote"
		Me.cmdBOTnote.Size = New System.Drawing.Size(180, 73)
		Me.cmdBOTnote.TabIndex = 20
		Me.cmdBOTnote.Text = "make a note of the selected species name in the notes file"
		Me.cmdBOTnote.UseVisualStyleBackColor = False
		'
		'cmdCOMnote
		'
		Me.cmdCOMnote.BackColor = System.Drawing.SystemColors.GradientActiveCaption
		Me.cmdCOMnote.Location = New System.Drawing.Point(332, 602)
		Me.cmdCOMnote.Name = "cmdCOMnote"
		Me.cmdCOMnote.Size = New System.Drawing.Size(180, 73)
		Me.cmdCOMnote.TabIndex = 23
		Me.cmdCOMnote.Text = "make a note of the selected comon name in the notes file"
		Me.cmdCOMnote.UseVisualStyleBackColor = False
		'
		'txtSearchCOM
		'
		Me.txtSearchCOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSearchCOM.Location = New System.Drawing.Point(267, 575)
		Me.txtSearchCOM.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSearchCOM.Name = "txtSearchCOM"
		Me.txtSearchCOM.Size = New System.Drawing.Size(245, 23)
		Me.txtSearchCOM.TabIndex = 22
		Me.txtSearchCOM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmdSearchCOM
		'
		Me.cmdSearchCOM.BackColor = System.Drawing.SystemColors.GradientActiveCaption
		Me.cmdSearchCOM.Location = New System.Drawing.Point(332, 500)
		Me.cmdSearchCOM.Name = "cmdSearchCOM"
		Me.cmdSearchCOM.Size = New System.Drawing.Size(180, 73)
		Me.cmdSearchCOM.TabIndex = 21
		Me.cmdSearchCOM.Text = "list all common names (w/o country) that contain the following string"
		Me.cmdSearchCOM.UseVisualStyleBackColor = False
		'
		'cmdEdit
		'
		Me.cmdEdit.BackColor = System.Drawing.SystemColors.GradientActiveCaption
		Me.cmdEdit.Location = New System.Drawing.Point(202, 602)
		Me.cmdEdit.Name = "cmdEdit"
		Me.cmdEdit.Size = New System.Drawing.Size(123, 70)
		Me.cmdEdit.TabIndex = 25
		Me.cmdEdit.Text = "read/edit the notes file"
		Me.cmdEdit.UseVisualStyleBackColor = False
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.Location = New System.Drawing.Point(724, 657)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(300, 36)
		Me.cmdExit.TabIndex = 26
		Me.cmdExit.Text = "EXIT this application"
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'labFirstLetter
		'
		Me.labFirstLetter.Location = New System.Drawing.Point(449, 9)
		Me.labFirstLetter.Name = "labFirstLetter"
		Me.labFirstLetter.Size = New System.Drawing.Size(209, 31)
		Me.labFirstLetter.TabIndex = 27
		Me.labFirstLetter.Text = "common name first letter:"
		Me.labFirstLetter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtCNFL
		'
		Me.txtCNFL.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCNFL.Location = New System.Drawing.Point(664, 9)
		Me.txtCNFL.Name = "txtCNFL"
		Me.txtCNFL.Size = New System.Drawing.Size(26, 29)
		Me.txtCNFL.TabIndex = 28
		Me.txtCNFL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmdCAVEATS
		'
		Me.cmdCAVEATS.BackColor = System.Drawing.SystemColors.GradientActiveCaption
		Me.cmdCAVEATS.Location = New System.Drawing.Point(202, 500)
		Me.cmdCAVEATS.Name = "cmdCAVEATS"
		Me.cmdCAVEATS.Size = New System.Drawing.Size(124, 68)
		Me.cmdCAVEATS.TabIndex = 29
		Me.cmdCAVEATS.Text = "show the data caveats"
		Me.cmdCAVEATS.UseVisualStyleBackColor = False
		'
		'labNBots
		'
		Me.labNBots.Location = New System.Drawing.Point(12, 397)
		Me.labNBots.Name = "labNBots"
		Me.labNBots.Size = New System.Drawing.Size(249, 26)
		Me.labNBots.TabIndex = 31
		Me.labNBots.Text = "# names will go here"
		Me.labNBots.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'labNComs
		'
		Me.labNComs.Location = New System.Drawing.Point(436, 397)
		Me.labNComs.Name = "labNComs"
		Me.labNComs.Size = New System.Drawing.Size(254, 26)
		Me.labNComs.TabIndex = 32
		Me.labNComs.Text = "# names will go here"
		Me.labNComs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'labNOtherComs
		'
		Me.labNOtherComs.Location = New System.Drawing.Point(760, 455)
		Me.labNOtherComs.Name = "labNOtherComs"
		Me.labNOtherComs.Size = New System.Drawing.Size(349, 26)
		Me.labNOtherComs.TabIndex = 33
		Me.labNOtherComs.Text = "# names will go here"
		Me.labNOtherComs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lstBOTsome
		'
		Me.lstBOTsome.FormattingEnabled = True
		Me.lstBOTsome.ItemHeight = 16
		Me.lstBOTsome.Location = New System.Drawing.Point(-3, 166)
		Me.lstBOTsome.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
		Me.lstBOTsome.Name = "lstBOTsome"
		Me.lstBOTsome.Size = New System.Drawing.Size(248, 196)
		Me.lstBOTsome.TabIndex = 34
		'
		'lnkJalnelixHouse
		'
		Me.lnkJalnelixHouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lnkJalnelixHouse.LinkArea = New System.Windows.Forms.LinkArea(6, 5)
		Me.lnkJalnelixHouse.Location = New System.Drawing.Point(10, 26)
		Me.lnkJalnelixHouse.Name = "lnkJalnelixHouse"
		Me.lnkJalnelixHouse.Size = New System.Drawing.Size(376, 31)
		Me.lnkJalnelixHouse.TabIndex = 35
		Me.lnkJalnelixHouse.TabStop = True
		Me.lnkJalnelixHouse.Text = "click  HERE  to open the wood ID web site"
		Me.lnkJalnelixHouse.UseCompatibleTextRendering = True
		'
		'imgShowBOT
		'
		Me.imgShowBOT.Image = CType(resources.GetObject("imgShowBOT.Image"), System.Drawing.Image)
		Me.imgShowBOT.Location = New System.Drawing.Point(314, 151)
		Me.imgShowBOT.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
		Me.imgShowBOT.Name = "imgShowBOT"
		Me.imgShowBOT.Size = New System.Drawing.Size(70, 30)
		Me.imgShowBOT.TabIndex = 36
		Me.imgShowBOT.TabStop = False
		'
		'imgShowCOM
		'
		Me.imgShowCOM.Image = CType(resources.GetObject("imgShowCOM.Image"), System.Drawing.Image)
		Me.imgShowCOM.InitialImage = CType(resources.GetObject("imgShowCOM.InitialImage"), System.Drawing.Image)
		Me.imgShowCOM.Location = New System.Drawing.Point(314, 272)
		Me.imgShowCOM.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
		Me.imgShowCOM.Name = "imgShowCOM"
		Me.imgShowCOM.Size = New System.Drawing.Size(70, 30)
		Me.imgShowCOM.TabIndex = 4
		Me.imgShowCOM.TabStop = False
		'
		'grpLinks
		'
		Me.grpLinks.BackColor = System.Drawing.SystemColors.Control
		Me.grpLinks.Controls.Add(Me.lnkGlossary)
		Me.grpLinks.Controls.Add(Me.lnkJalnelixHouse)
		Me.grpLinks.Location = New System.Drawing.Point(725, 551)
		Me.grpLinks.Name = "grpLinks"
		Me.grpLinks.Size = New System.Drawing.Size(300, 100)
		Me.grpLinks.TabIndex = 37
		Me.grpLinks.TabStop = False
		Me.grpLinks.Text = "links"
		'
		'lnkGlossary
		'
		Me.lnkGlossary.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lnkGlossary.LinkArea = New System.Windows.Forms.LinkArea(6, 5)
		Me.lnkGlossary.Location = New System.Drawing.Point(8, 63)
		Me.lnkGlossary.Name = "lnkGlossary"
		Me.lnkGlossary.Size = New System.Drawing.Size(376, 31)
		Me.lnkGlossary.TabIndex = 36
		Me.lnkGlossary.TabStop = True
		Me.lnkGlossary.Text = "click  HERE  to open the wood  terms glossary"
		Me.lnkGlossary.UseCompatibleTextRendering = True
		'
		'cmdCredits
		'
		Me.cmdCredits.BackColor = System.Drawing.SystemColors.GradientActiveCaption
		Me.cmdCredits.Location = New System.Drawing.Point(519, 615)
		Me.cmdCredits.Name = "cmdCredits"
		Me.cmdCredits.Size = New System.Drawing.Size(200, 36)
		Me.cmdCredits.TabIndex = 38
		Me.cmdCredits.Text = "application credits"
		Me.cmdCredits.UseVisualStyleBackColor = False
		'
		'txtShowFamily
		'
		Me.txtShowFamily.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtShowFamily.Location = New System.Drawing.Point(179, 426)
		Me.txtShowFamily.Margin = New System.Windows.Forms.Padding(4)
		Me.txtShowFamily.Name = "txtShowFamily"
		Me.txtShowFamily.ReadOnly = True
		Me.txtShowFamily.Size = New System.Drawing.Size(205, 23)
		Me.txtShowFamily.TabIndex = 40
		Me.txtShowFamily.Text = "family will go here"
		'
		'radSynonymsYes
		'
		Me.radSynonymsYes.AutoSize = True
		Me.radSynonymsYes.Location = New System.Drawing.Point(174, 5)
		Me.radSynonymsYes.Name = "radSynonymsYes"
		Me.radSynonymsYes.Size = New System.Drawing.Size(48, 21)
		Me.radSynonymsYes.TabIndex = 41
		Me.radSynonymsYes.TabStop = True
		Me.radSynonymsYes.Text = "yes"
		Me.radSynonymsYes.UseVisualStyleBackColor = True
		'
		'radSynonymsNo
		'
		Me.radSynonymsNo.AutoSize = True
		Me.radSynonymsNo.Location = New System.Drawing.Point(233, 5)
		Me.radSynonymsNo.Name = "radSynonymsNo"
		Me.radSynonymsNo.Size = New System.Drawing.Size(42, 21)
		Me.radSynonymsNo.TabIndex = 42
		Me.radSynonymsNo.TabStop = True
		Me.radSynonymsNo.Text = "no"
		Me.radSynonymsNo.UseVisualStyleBackColor = True
		'
		'labSynonyms
		'
		Me.labSynonyms.AutoSize = True
		Me.labSynonyms.Location = New System.Drawing.Point(22, 5)
		Me.labSynonyms.Name = "labSynonyms"
		Me.labSynonyms.Size = New System.Drawing.Size(123, 17)
		Me.labSynonyms.TabIndex = 43
		Me.labSynonyms.Text = "show synonyms ? "
		'
		'labPath
		'
		Me.labPath.Location = New System.Drawing.Point(11, 675)
		Me.labPath.Name = "labPath"
		Me.labPath.Size = New System.Drawing.Size(583, 50)
		Me.labPath.TabIndex = 44
		Me.labPath.Text = "app and data are in the path: "
		Me.labPath.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cmdOpenDataFilesFolder
		'
		Me.cmdOpenDataFilesFolder.BackColor = System.Drawing.SystemColors.GradientActiveCaption
		Me.cmdOpenDataFilesFolder.Location = New System.Drawing.Point(519, 573)
		Me.cmdOpenDataFilesFolder.Name = "cmdOpenDataFilesFolder"
		Me.cmdOpenDataFilesFolder.Size = New System.Drawing.Size(200, 36)
		Me.cmdOpenDataFilesFolder.TabIndex = 45
		Me.cmdOpenDataFilesFolder.Text = "open the data files folder"
		Me.cmdOpenDataFilesFolder.UseVisualStyleBackColor = False
		'
		'cmdBot4TwoCom
		'
		Me.cmdBot4TwoCom.BackColor = System.Drawing.SystemColors.GradientActiveCaption
		Me.cmdBot4TwoCom.Location = New System.Drawing.Point(518, 500)
		Me.cmdBot4TwoCom.Name = "cmdBot4TwoCom"
		Me.cmdBot4TwoCom.Size = New System.Drawing.Size(200, 68)
		Me.cmdBot4TwoCom.TabIndex = 46
		Me.cmdBot4TwoCom.Text = "display shared names for 2 common names or 2 botanical names"
		Me.cmdBot4TwoCom.UseVisualStyleBackColor = False
		'
		'cmdOtherFeatures
		'
		Me.cmdOtherFeatures.BackColor = System.Drawing.SystemColors.GradientActiveCaption
		Me.cmdOtherFeatures.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOtherFeatures.Location = New System.Drawing.Point(519, 657)
		Me.cmdOtherFeatures.Name = "cmdOtherFeatures"
		Me.cmdOtherFeatures.Size = New System.Drawing.Size(200, 36)
		Me.cmdOtherFeatures.TabIndex = 47
		Me.cmdOtherFeatures.Text = "other features"
		Me.cmdOtherFeatures.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Cyan
		Me.Label1.Location = New System.Drawing.Point(493, 259)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(210, 64)
		Me.Label1.TabIndex = 48
		Me.Label1.Text = "the list box that will go here is created in the Function AddNewListBox"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label1.Visible = False
		'
		'frmMain
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1040, 723)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.cmdOtherFeatures)
		Me.Controls.Add(Me.cmdBot4TwoCom)
		Me.Controls.Add(Me.cmdOpenDataFilesFolder)
		Me.Controls.Add(Me.labPath)
		Me.Controls.Add(Me.labSynonyms)
		Me.Controls.Add(Me.radSynonymsNo)
		Me.Controls.Add(Me.radSynonymsYes)
		Me.Controls.Add(Me.txtShowFamily)
		Me.Controls.Add(Me.cmdCredits)
		Me.Controls.Add(Me.grpLinks)
		Me.Controls.Add(Me.imgShowCOM)
		Me.Controls.Add(Me.labShowBOT)
		Me.Controls.Add(Me.imgShowBOT)
		Me.Controls.Add(Me.lstBOTsome)
		Me.Controls.Add(Me.labNOtherComs)
		Me.Controls.Add(Me.labNComs)
		Me.Controls.Add(Me.labNBots)
		Me.Controls.Add(Me.cmdCAVEATS)
		Me.Controls.Add(Me.txtCNFL)
		Me.Controls.Add(Me.labFirstLetter)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.cmdEdit)
		Me.Controls.Add(Me.cmdCOMnote)
		Me.Controls.Add(Me.txtSearchCOM)
		Me.Controls.Add(Me.cmdSearchCOM)
		Me.Controls.Add(Me.cmdBOTnote)
		Me.Controls.Add(Me.txtSearchBOT)
		Me.Controls.Add(Me.cmdSearchBOT)
		Me.Controls.Add(Me.labBOT)
		Me.Controls.Add(Me.grpStats)
		Me.Controls.Add(Me.labShowFamily)
		Me.Controls.Add(Me.lstOtherCOM)
		Me.Controls.Add(Me.labAllCOM)
		Me.Controls.Add(Me.cmdMasterModeOptions)
		Me.Controls.Add(Me.labCOM)
		Me.Controls.Add(Me.labShowCOM)
		Me.Controls.Add(Me.lstBOTall)
		Me.Controls.Add(Me.labTest)
		Me.Controls.Add(Me.txtCOM)
		Me.Controls.Add(Me.txtBOT)
		Me.DoubleBuffered = True
		Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Margin = New System.Windows.Forms.Padding(4)
		Me.Name = "frmMain"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "wood names (ver will be filled in at runtime)"
		Me.grpStats.ResumeLayout(False)
		CType(Me.imgShowBOT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgShowCOM, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpLinks.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents txtBOT As System.Windows.Forms.TextBox
	Friend WithEvents txtCOM As System.Windows.Forms.TextBox
	Friend WithEvents imgShowCOM As System.Windows.Forms.PictureBox
	Friend WithEvents labTest As System.Windows.Forms.Label
	Friend WithEvents lstBOTall As System.Windows.Forms.ListBox
	Friend WithEvents labShowCOM As System.Windows.Forms.Label
	Friend WithEvents labCOM As System.Windows.Forms.Label
	Friend WithEvents cmdMasterModeOptions As System.Windows.Forms.Button
	Friend WithEvents labAllCOM As System.Windows.Forms.Label
	Friend WithEvents lstOtherCOM As System.Windows.Forms.ListBox
	Friend WithEvents labShowFamily As System.Windows.Forms.Label
	Friend WithEvents grpStats As System.Windows.Forms.GroupBox
	Friend WithEvents labUnique1 As System.Windows.Forms.Label
	Friend WithEvents labBOT As System.Windows.Forms.Label
	Friend WithEvents labShowBOT As System.Windows.Forms.Label
	Friend WithEvents cmdSearchBOT As System.Windows.Forms.Button
	Friend WithEvents txtSearchBOT As System.Windows.Forms.TextBox
	Friend WithEvents cmdBOTnote As System.Windows.Forms.Button
	Friend WithEvents cmdCOMnote As System.Windows.Forms.Button
	Friend WithEvents txtSearchCOM As System.Windows.Forms.TextBox
	Friend WithEvents cmdSearchCOM As System.Windows.Forms.Button
	Friend WithEvents cmdEdit As System.Windows.Forms.Button
	Friend WithEvents cmdExit As System.Windows.Forms.Button
	Friend WithEvents labFirstLetter As System.Windows.Forms.Label
	Friend WithEvents txtCNFL As System.Windows.Forms.TextBox
	Friend WithEvents cmdCAVEATS As System.Windows.Forms.Button
	Friend WithEvents labNBots As System.Windows.Forms.Label
	Friend WithEvents labNComs As System.Windows.Forms.Label
	Friend WithEvents labNOtherComs As System.Windows.Forms.Label
	Friend WithEvents lstBOTsome As System.Windows.Forms.ListBox
	Friend WithEvents lnkJalnelixHouse As System.Windows.Forms.LinkLabel
	Friend WithEvents imgShowBOT As System.Windows.Forms.PictureBox
	Friend WithEvents grpLinks As System.Windows.Forms.GroupBox
	Friend WithEvents lnkGlossary As System.Windows.Forms.LinkLabel
	Friend WithEvents cmdCredits As System.Windows.Forms.Button
	Friend WithEvents txtShowFamily As System.Windows.Forms.TextBox
	Friend WithEvents radSynonymsYes As System.Windows.Forms.RadioButton
	Friend WithEvents radSynonymsNo As System.Windows.Forms.RadioButton
	Friend WithEvents labSynonyms As System.Windows.Forms.Label
	Friend WithEvents labPath As System.Windows.Forms.Label
	Friend WithEvents cmdOpenDataFilesFolder As System.Windows.Forms.Button
	Friend WithEvents cmdBot4TwoCom As System.Windows.Forms.Button
	Friend WithEvents cmdOtherFeatures As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
