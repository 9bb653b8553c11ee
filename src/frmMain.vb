Public Class frmMain

	Public lstCOM As classListBoxArray

	Private Sub cmdCAVEATS_Click(sender As Object, e As EventArgs) Handles cmdCAVEATS.Click
		frmCAVEAT.Show()
		frmCAVEAT.show_caveats()
	End Sub

	Public Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		Dim nSppGenusPairs As Integer
		Dim oAssembly As System.Reflection.Assembly
		Dim oAssemblyName As System.Reflection.AssemblyName
		Dim temp As String
		Dim filename As String

		'location and size
		CenterToScreen()
		' Setting Left raises Move, and frmMain_Move then positions frmSynonyms too.
		Me.Left = Me.Left + 100

		err_string = "start"

		On Error GoTo err_handler

		' The form stays hidden while data loads. It is shown at the end, after frmWait is
		' disposed.
		Me.Visible = False

		wait_and_init()

		labPath.Text = "app and data are in the path: " & vbCrLf & dataPath

		If lstCOM Is Nothing Then lstCOM = New classListBoxArray(Me)

		err_string = "instantiate 27 list boxes"

		Dim il As Integer

		' There is one list box per letter A to Z, and the index is the letter's offset from "A".
		For il = 0 To 25
			lstCOM.AddNewListBox()
			lstCOM.Item(il).Visible = False
			lstCOM.Item(il).Hide()
		Next

		iLC = 0

		lstCOM.Item(iLC).Visible = True
		lstCOM.Item(iLC).Show()

		err_string = "init"

		' lstBOTsome is moved into the same column as lstBOTall. The handlers show only one of the
		' two at a time.
		lstBOTsome.Left = 22
		lstBOTsome.Top = 153
		lstBOTsome.Height = 244

		labShowBOT.Visible = False
		imgShowCOM.Visible = False
		labShowCOM.Visible = False
		lstBOTsome.Visible = False

		radSynonymsYes.Checked = True

		'print the version numbers on the form

		oAssembly = System.Reflection.Assembly.GetEntryAssembly
		oAssemblyName = oAssembly.GetName()

		temp = "wood name database Version "

		temp = IIf(devmode, temp, "wood name database (NON-INSTALL Version ")

		'locate the version of the .exe file
		temp = temp & oAssemblyName.Version.Major & "." & oAssemblyName.Version.Minor & "." & oAssemblyName.Version.Build

		temp = temp & " (125%), now running in " & kModeString & "), "

		temp = temp & "Jalnelix-provided, running as a VB.NET-2017 "
		' IntPtr.Size is 8 in a 64-bit process and 4 in a 32-bit one.
		temp = temp & IIf(IntPtr.Size = 8, "64", "32") & "-bit app as of June 2021"
		Me.Text = temp

		Dim irecs As Integer

		' TEST mode loads no data, so the statistics show zero counts.
		If kUserType <> usertype.TEST Then

			If kUserType = usertype.MASTER Then  'a MASTER creates the data in a form that's more efficiently loaded by a USER

				'do nothing

			End If

			'open and read the data --- same for BOTH MASTER and USER

			If kUserType = usertype.NORMAL Or kUserType = usertype.MASTER Then

				err_string = "calling input decryption on species file"

				filename = dataPath & "woodMASTERdata.plh"

				getwoodnames_from_encrypted(filename)

				get_synonyms()

				' synonyms - SYNONYM common names point to the proper common
				For irecs = 0 To ndaSYN - 1
					' Synonym rows are appended after the iDA species rows, so daCOM needs room
					' for both. Their common name starts with "SYNONYM", which the MASTER check
					' below uses to tell them apart from regular rows.
					daCOM(iDA + irecs).c = "SYNONYM FOR " & daSYN(irecs).accepted
					daCOM(iDA + irecs).b = daSYN(irecs).synonym
				Next
				' When a For loop ends, its counter is one past the limit. So irecs equals ndaSYN
				' here (0 when there are no synonyms), and iDA grows by exactly the number of
				' synonym rows.
				iDA = iDA + irecs 'include the synonyms in the COM list

				' The displayed pair count includes the appended synonym rows.
				nSppGenusPairs = iDA 'these will be used later

				err_string = "calling input decryption on family name file"

				filename = dataPath & "woodMasterfamilygenera.plh"

				getfamilynames(filename) 'get the file with the info in MAster mode, then call routine to get it into local arrays

				insert_family()

				err_string = "calling sort routines"

				'both BOT and COM are cleaned up and sorted, and BOT goes into lstBot
				'COM is stored from BOTdata because all of its info is contained in BOTdata
				QuickSortCOM(daCOM, 0, iDA - 1)

				Dim jBOT As Integer
				'eliminate country info for synonyms when present
				For irecs = 0 To iDA - 1
					' InStr is 1-based: for "oak (x)" jBOT is 4, and Left keeps the 3 characters
					' "oak".
					jBOT = InStr(daCOM(irecs).c, " (")
					If jBOT = 0 Then 'there is no country info
						daCOMnocountry(irecs) = daCOM(irecs)
					Else
						daCOMnocountry(irecs).b = daCOM(irecs).b 'botanical name
						daCOMnocountry(irecs).c = Microsoft.VisualBasic.Left(daCOM(irecs).c, jBOT - 1) 'common name
					End If
				Next

				For irecs = 0 To iDA - 1
					' daBOT starts as a copy of the common-name-sorted data. Both arrays then hold
					' the same rows, synonym rows included, in different orders.
					daBOT(irecs) = daCOM(irecs)
				Next

				QuickSortBOT(daBOT, 0, iDA - 1)

				'eliminate country info for synonyms when present
				For irecs = 0 To iDA - 1
					jBOT = InStr(daBOT(irecs).c, " (")
					If jBOT = 0 Then 'there is no country info
						daBOTnocountry(irecs) = daBOT(irecs)
					Else
						daBOTnocountry(irecs).b = daBOT(irecs).b 'botanical name
						daBOTnocountry(irecs).c = Microsoft.VisualBasic.Left(daBOT(irecs).c, jBOT - 1) 'common name
					End If
				Next

				'daCOM and DABOT are sorted

				fill_COM()
				fill_BOT()
				get_unique_genera()

			ElseIf kUserType = usertype.bogus Then

				' End stops the process at once, without running form closing events.
				MsgBox("invalid run mode ... this application will terminate")
				End

			End If

			If kUserType = usertype.MASTER Then

				Dim irecsBOT As Integer
				Dim isyn As Integer
				Dim synfilenum As Integer

				irecsBOT = 0 'init

				'create a file containing anomalous synonym data ... to be used later
				synfilenum = FreeFile()
				FileOpen(synfilenum, dataPath & "synonyms IN DB.txt", OpenMode.Output, OpenAccess.Write,,
						 -1)
				For irecs = 0 To iDA - 1
					For isyn = 0 To ndaSYN - 1
						' This lists synonyms that also appear as the botanical name of a regular,
						' non-SYNONYM row. The nested scan costs iDA times ndaSYN comparisons.
						If daSYN(isyn).synonym = daBOT(irecs).b AndAlso Microsoft.VisualBasic.Left(daBOT(irecs).c, 7) <> "SYNONYM" Then
							PrintLine(synfilenum, daSYN(isyn).synonym & " = " & daSYN(isyn).accepted)
							irecsBOT = irecsBOT + 1
						End If
					Next
				Next
				FileClose(synfilenum)

				If irecsBOT = 0 Then 'nothing bad was found
					'nothing to see here, move along ...
				Else
					' The path is quoted with Chr(34) because it contains spaces. The file is
					' opened in the editor only when at least one entry was written.
					Shell("c:\Program Files (x86)\\NOTEPAD++\notepad++.exe " & Chr(34) & dataPath & "synonyms IN DB.txt" & Chr(34), AppWinStyle.NormalFocus)
				End If

			End If

		End If

		MaximizeBox = False

		kSHOW = what_to_show.none

		show_pointer()

		labUnique1.Text = "species <-> common names = " & CStr(nSppGenusPairs) _
			& ",   common names = " & CStr(nUniqueCommon) _
			& ",   species = " & CStr(nBOTall) _
			& ",   genera = " & CStr(nUniqueGenera) _
			& ",   families = " & CStr(nUniqueFamilies)

		' frmWait was shown by wait_and_init and is closed here once loading is done.
		frmWait.Dispose()

		Me.Visible = True
		Application.DoEvents()

		Exit Sub

err_handler:
		' Any load failure ends the application after the message, so the form never appears with
		' partly loaded lists.
		err_msg("main form load", err_string)
		End

	End Sub

	Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click

		Dim Line As String
		Dim nLines As Integer
		Dim FileNumber As Integer, i As Integer

		Err.Clear()
		' With Resume Next, errors do not jump. Instead, Err.Number after the first LineInput
		' decides which branch runs below.
		On Error Resume Next

		'try to open the file, ASSUMING that it exists
		If Not System.IO.File.Exists(notesfilefullpath) Then 'not found, so create an EMPTY file

			'create a file
			i = FreeFile()
			' Writing one empty line creates the file, so the read below finds a file instead of
			' raising error 53.
			FileOpen(i, notesfilefullpath, OpenMode.Output, OpenAccess.Default,
					 OpenShare.Default, -1)
			PrintLine(i)
			FileClose(i)

		End If

		'now, read from the existing file
		FileNumber = FreeFile()
		FileOpen(FileNumber, notesfilefullpath, OpenMode.Input,,,)

		Dim Temp As String

		Temp = ""
		nLines = 0

		'read everything
		Line = LineInput(FileNumber)

		Temp = Line

		' Error 53 is "file not found" and 62 is "input past end of file", the standard VB runtime
		' codes.
		If Err.Number = 0 Then
			' Each pass appends the line read on the previous pass and then reads the next. The
			' last line read before EOF is therefore appended after the loop, when the loop ran; a
			' one-line file is already in Temp. nLines counts the lines before the last one.
			Do While Not EOF(FileNumber)

				If nLines = 0 Then
					Temp = Line
				Else
					Temp = Temp & vbCrLf & Line
				End If

				nLines = nLines + 1
				Line = LineInput(FileNumber)

			Loop

			'the file DID exist when we did the first READ so we have to return whatever that read had found

			If nLines > 0 Then Temp = Temp & vbCrLf & Line

			'show it

			frmNOTES.Show()
			frmNOTES.txtUser.Text = Temp

			frmNOTES.labNLines.Text = "this file, as read from the hard drive, contains " & CStr(nLines + 1) & " lines"

			FileClose(FileNumber)

		ElseIf Err.Number = 53 Then

			MsgBox("You have not yet CREATED a notes file," & vbCrLf & "so there's nothing to read")

		ElseIf Err.Number = 62 And Line = "" Then
			'this occurs when trying to read an empty file (i.e., one that was created and never added to)
			frmNOTES.Show()
			frmNOTES.txtUser.Text = ""
			frmNOTES.labNLines.Text = "this file, as read from the hard drive, contains " & CStr(0) & " lines"

			FileClose(FileNumber)

		Else

			MsgBox("problem reading the notes file. Error number = " & CStr(Err.Number) _
				   & vbCrLf & "the file being attempted is:" _
				   & vbCrLf & notesfilefullpath)

			FileClose(FileNumber)

		End If

	End Sub

	Private Sub cmdMasterModeOptions_Click(sender As Object, e As EventArgs) Handles cmdMasterModeOptions.Click
		If frmMasterOptions.Visible Then frmMasterOptions.Close()

		frmMasterOptions.Show()

	End Sub

	Public Sub fix_family_pair_files()

		'input files ... there are TWO instances of families in the raw files --- one from an older format

		'----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
		' PART ONE: WORK WITH THE DATA STORED UNIFIED/ENCRYTED AS USED BY THE USER-MODE OF THE APP
		'	what this part does is take in the unified encrypted file, and from that, create the three LISTS of families-genera-synonyms that will be put into the
		'	 raw file for the master mode to work on
		'----------------------------------------------------------------------------------------------------------------------------------------------------------------------------

		Dim family_genera_pair_all(kFAMILYMAX) As family_genera_pair
		' The capacities are fixed: 30001 raw pairs, 4001 reduced pairs and 40001 lines. Larger
		' inputs raise an index error, which goes to err_handler.
		Dim family_genera_pair_all_reduced(4000) As family_genera_pair
		Dim temp() As String

		Dim needed_pair_index(4000) As Integer

		Dim filename As String
		Dim lines(40000) As String
		Dim ifamily_genera_raw_list As Integer, ifamily_genera_raw_list_all As Integer
		Dim genera_index As Integer
		Dim ngenera As Integer

		Dim family_genera_index As Integer

		Dim irecs As Integer
		Dim itemp As Integer

		Dim icount As Integer

		Dim species_genera() As String
		Dim no_family(1000) As String

		Dim tbit As String
		Dim ifamily As Integer
		Dim satemp() As String

		On Error GoTo err_handler

		If True Then

			'first, get the data from the user-mode unified file, which has the names of all the unique families, and the
			'specific familiy-genera pairs
			'	we will get all the genera (their total) (number = iDA)
			'	we will  also get and put in no-family list for any genera that do not have names
			'	we will GET and PUT in the family-genera list file FROM the data file (not including entries that have no family name), ultimately including synonyms at the end
			'	that will also include any families which occur only ONCE in the name -- i.e., they are the only families in the list with that name

			'used by the USER ... both master and regular
			'MASTERdata file is now a save from the UNIFIED/encrypted data file
			'now, ALL of the information on genus-species, etc, including synoyms, IS IN the main file --- *I* as the maintainer to the app have the data
			'  where the genera have no family because they are not in my lists, OR they have more than one family, OR they have no name (???), QE send me a
			'  family-grerra-synonym file which includes the list of synonyms, etc that has to be verified and edited
			'we will pull that back, and use those values to update our file

			'read in data for use by the USER (at least for the moment)
			'read the existing family-genera pairs --- meaning NOT unique, because it may be the result of a merge, and the same person may check more than one version of the database
			'they are sorted from A TO Z, genera within familes

			'get relevant data from the master file

			'get all the unique species from the new file in order to get the genera involved
			'put them in an array

			'read the raw file
			'move files into virtual memory and then write to disk in order to sort

			'open and read the data

			err_string = "calling input decryption on species file"
			getwoodnames_from_encrypted(dataPath & "woodMASTERdata.plh")

			ReDim species_genera(iDA)

			'get only the genus to avoid duplicates --- this is an ALPHA sort, mind you
			For irecs = 0 To iDA - 1

				tbit = daCOM(irecs).b
				itemp = InStr(tbit, " ")
				' A botanical name without a space cannot be split into genus and species, so the
				' whole application ends here.
				If itemp = 0 Then
					MsgBox("wtf 3")
					End
				Else
					' The genus is the text before the first space, lowercased: "Quercus alba"
					' gives "quercus".
					tbit = LCase(Microsoft.VisualBasic.Left(tbit, itemp - 1))
					species_genera(irecs) = tbit
				End If
			Next

			QuickSortString(species_genera, 0, iDA - 1)

			' After sorting, duplicates are blanked so only the last entry of each run survives.
			' For example, quercus, quercus, ulmus becomes "", quercus, ulmus.
			For irecs = 1 To iDA - 1
				If species_genera(irecs) = species_genera(irecs - 1) Then species_genera(irecs - 1) = "" 'erase them
			Next

			'squish them down
			ifamily = 0
			' This compacts the non-blank genera to the front. ngenera is then the unique count,
			' and entries above it are leftovers.
			For irecs = 0 To iDA - 1
				If species_genera(irecs) <> "" Then
					species_genera(ifamily) = species_genera(irecs)
					ifamily = ifamily + 1
				End If
			Next

			ngenera = ifamily 'keep track of the #

			'READ IN THE FILE NOW ...
			'----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
			'add the ALL family names
			'----------------------------------------------------------------------------------------------------------------------------------------------------------------------------

			err_string = "read fg pairs"
			ifamily_genera_raw_list = read_lines(lines, dataPath & "woodMASTERfamilygenera.txt")
			ifamily_genera_raw_list_all = ifamily_genera_raw_list

			err_string = "move to structure"
			For irecs = 0 To ifamily_genera_raw_list_all - 1 'put in the values
				' Each pair line must contain a comma. Otherwise temp(1) does not exist and
				' err_handler takes over.
				temp = Split(lines(irecs), ",")
				family_genera_pair_all(irecs).family = temp(0)
				family_genera_pair_all(irecs).genera = temp(1)
			Next

			'sort the file by genera

			QuickSortFamilyGeneraPairByGenera(family_genera_pair_all, 0, ifamily_genera_raw_list_all - 1)

			'write the file to the data base --- for debugging right now

			filename = dataPath & "_family_genera_by_genera (" & CStr(ifamily_genera_raw_list_all) & ").txt"
			' File names carry the record count, e.g. 812 records give "_family_genera_by_genera
			' (812).txt". Runs with different counts therefore leave separate files.
			write_fgp(family_genera_pair_all, filename, ifamily_genera_raw_list_all)

			'at this point, we are ASSUMING that the data is sorted BY genera
			'catch family dupes BEFORE trying to work with it

			err_string = "catch family dupes 1"
			ifamily_genera_raw_list = 0
			For irecs = 1 To ifamily_genera_raw_list_all - 1
				If family_genera_pair_all(irecs).genera = family_genera_pair_all(irecs - 1).genera Then
					' lines() is reused as output from index 0. Its file content was already
					' copied into family_genera_pair_all. For genus x with adjacent families A, B
					' and C this writes "x,A,B" and "x,B,C", which the next loop merges.
					lines(ifamily_genera_raw_list) = family_genera_pair_all(irecs).genera & "," & family_genera_pair_all(irecs - 1).family & "," & family_genera_pair_all(irecs).family
					ifamily_genera_raw_list = ifamily_genera_raw_list + 1
				End If
			Next

			Dim ib As Integer
			Dim ja As Integer
			Dim isecondpart_list() As String
			Dim nsecondpart As Integer

			'catch family dupes AFTER trying to work with it, assuming that the same familyBOT is subject to being dupa both before AND after alphabetically

			For irecs = 1 To ifamily_genera_raw_list - 1

				err_string = "catch family dupes 2 with index = " & CStr(irecs)

				' The Do runs at most one merge per line. After a merge the previous line is
				' "-,-", whose first field differs from the genus, so the next pass exits.
				Do
					'split both of these into comma delimieted
					temp = Split(lines(irecs - 1), ",")
					satemp = Split(lines(irecs), ",") 'this one is NOT the same family as the i-1 one

					If temp(0) <> satemp(0) Then Exit Do

					'at this point we have the most recent string in 'string1', and the data in the ith line to be collapsed in string2

					lines(irecs) = temp(0) 'genera name
					For ja = 1 To UBound(temp)
						lines(irecs) = lines(irecs) & "," & temp(ja) 'these are the family names
					Next

					For ja = 1 To UBound(satemp)
						lines(irecs) = lines(irecs) & "," & satemp(ja)
					Next

					'eliminate dupes

					temp = Split(lines(irecs), ",") 'these are the species families AND the genus AND the family ... now REMOVE the parts beyond the species family

					'we are going to remove all synonym list dupes AFTER removing the first part which is the genus name, up through the last previous occurence of two commas together

					nsecondpart = UBound(temp) - 1

					ReDim isecondpart_list(nsecondpart)

					For ib = 0 To nsecondpart
						isecondpart_list(ib) = temp(ib + 1)
					Next

					' ALL the synonyms, which naturally INCLUDES the most recently added familyBOT ifamilystring
					QuickSortString(isecondpart_list, 0, nsecondpart)
					'remove any dupes
					nsecondpart = remove_dupes(isecondpart_list, nsecondpart + 1)

					'now PUT ENTIRE string back and clean up
					' the genus name
					'add the first familystring ... then add all those left in the list

					lines(irecs - 1) = "-,-"
					lines(irecs) = temp(0) 'genera name --- the FAMILY names have already been stuck in here
					For ib = 0 To nsecondpart - 1
						lines(irecs) = lines(irecs) & "," & isecondpart_list(ib)
					Next

				Loop While True

			Next

			'all dupes should have been removed ... so display them
			err_string = "write family output file"
			filename = dataPath & "_family_synonyms_raw (" & CStr(ifamily_genera_raw_list) & ").txt"
			write_lines(lines, filename, ifamily_genera_raw_list)

			err_string = "find unneeded family names"

			'-----------------------------------------------------------------------------------------------------------------------------------------
			'now subtract those not in use --- compare the two lists; anything in the ALL list must be in the raw list or else we discard it
			'---------------------------------------------------------------------------------------------------------------------------------------

			Dim nreduced As Integer
			'these are ALL names and don't need to be sorted TO compare them

			'NOTE NOTE NOTE: the data has been ALPHA from its retrieval ... so our comparisons are valid

			'---------------------------------------------------------------------------------------------------------------------------------------------------------------------
			'comparing the list of all unique genera (daBOT) to the list of all unique genera WITH FAMILIES (parts2.0-on of flines) to eliminate genera with no assigned family
			genera_index = 0 'the list of ALL species/genera pairs (sa temp)
			family_genera_index = 0 'the TOTAL list of all genera WITH assigned families
			ifamily = 0 'the REDUCED list

			' This is a merge walk over two sorted lists: species_genera (the unique genera) and the
			' pairs sorted by genus. Both lists must use the same ordering, or the < and >
			' branches step past real matches. The species genera were lowercased, so a pair
			' matches only when its genus text compares equal to the lowercase form.
			Do
				tbit = species_genera(genera_index)

				If family_genera_pair_all(family_genera_index).genera = tbit Then 'they match ... so record and move on

					' This records the index of each matched pair. Both indexes advance on a
					' match, so when the pair file lists a genus twice, only its first pair is
					' kept. The second pair then compares less than the next genus and is skipped.
					needed_pair_index(ifamily) = family_genera_index
					ifamily = ifamily + 1 'we need this one
					genera_index = genera_index + 1
					family_genera_index = family_genera_index + 1
				ElseIf family_genera_pair_all(family_genera_index).genera < tbit Then
					'NOT equal, species list NOT at high point
					family_genera_index = family_genera_index + 1 'move down the short list
				ElseIf family_genera_pair_all(family_genera_index).genera > tbit Then
					genera_index = genera_index + 1
				Else
					'NOT equal and short list at high point AND ssBOT list NOT at high point
					MsgBox("wtf 1")
					End
					'if this condition arises, it means that the main list has a genera that the short list does NOT, which is IMPOSSIBLE
				End If

			Loop While family_genera_index < ifamily_genera_raw_list_all AndAlso genera_index < ngenera

			'at this point, ifamily is the actual cound of the genera we DO NEED
			nreduced = ifamily

			For irecs = 0 To nreduced - 1 'load REDUCED (and SORTED) array for subsequent sorting
				family_genera_pair_all_reduced(irecs) = family_genera_pair_all(needed_pair_index(irecs))
			Next

			filename = dataPath & "_family_genera_reduced_by_genera (" & CStr(nreduced) & ").txt"
			write_fgp(family_genera_pair_all_reduced, filename, nreduced)

			'write out a reduced version of the raw file that doesn't have bogus stuff in it or synoyms
			ifamily = 0
			' ReDim with an upper bound of -1 gives an empty array, so a zero count is allowed
			' here. The guard below then skips the scan.
			ReDim satemp(ifamily_genera_raw_list - 1)
			If ifamily_genera_raw_list > 0 Then 'assuming that is doesn't happen
				For irecs = 0 To ifamily_genera_raw_list - 1 'where ifamily_genera_raw_list is the number of fields in lines()
					If Microsoft.VisualBasic.Left(lines(irecs), 1) <> "-" Then
						temp = Split(lines(irecs), ",")
						' This is a linear search: a raw line is kept only when its genus occurs
						' among the species genera.
						For ib = 0 To ngenera 'where ngenera is the number of unique genus names in species
							If temp(0) = species_genera(ib) Then
								satemp(ifamily) = lines(irecs)
								ifamily = ifamily + 1
								Exit For
							End If
						Next

					End If
				Next

				'write this a file because otherwise the data saved into each new reduced reduced one gets smaller and smaller
				filename = dataPath & "_family_synonyms_final (" & CStr(ifamily) & ").txt"
				write_lines(satemp, filename, ifamily)
			End If

			'--------------------------------------------------------------------------------------------------------------------------------------------
			'add a list of all genera without a family --- i.e., they are not on the acceptable list because they have no or more than one name for them in our lists
			'--------------------------------------------------------------------------------------------------------------------------------------------

			err_string = "get genera with no family"

			genera_index = 0
			family_genera_index = 0
			icount = 0

			' The reduced pairs were taken from matches with species_genera. So this walk can only
			' turn up species genera that have no pair.
			Do
				tbit = species_genera(genera_index)

				If family_genera_pair_all_reduced(family_genera_index).genera = tbit Then
					'they match, so move on
					genera_index = genera_index + 1
					family_genera_index = family_genera_index + 1

				ElseIf family_genera_pair_all_reduced(family_genera_index).genera < tbit Then
					'NOT equal, species list NOT at high point
					family_genera_index = family_genera_index + 1 'move down the short list
				ElseIf family_genera_pair_all_reduced(family_genera_index).genera > tbit Then
					no_family(icount) = tbit 'this is bad
					icount = icount + 1
					genera_index = genera_index + 1
				Else

					'NOT equal and short list at high point AND ssBOT list NOT at high point
					MsgBox("wtf 2")
					End
					'if this condition arises, it means that the main list has a genera that the short list does NOT, which is IMPOSSIBLE
				End If

				' Once the reduced pairs are used up, every species genus not yet matched is
				' listed as having no family.
				If family_genera_index >= nreduced Then
					For irecs = genera_index To ngenera - 1
						no_family(icount) = species_genera(irecs)
						icount = icount + 1
					Next
					Exit Do

				ElseIf genera_index < ngenera Then
					'do nothing

				Else

					Exit Do

				End If

			Loop While True

			filename = dataPath & "_genera_with_no_family (" & CStr(icount) & ").txt"
			write_lines(no_family, filename, icount)

			'--------------------------------------------------------------------------------------------------------------------------------------------
			'now sort by FAMILY name (assuming that they will be merged in this order)
			'--------------------------------------------------------------------------------------------------------------------------------------------

			QuickSortFamilyGeneraPairByFamily(family_genera_pair_all_reduced, 0, nreduced - 1)

			'set this file name globally so that it is available to the other form
			reduced_family_list_filename = dataPath & "_family_genera_reduced_by_family (" & CStr(nreduced) & ").txt"
			' reduced_family_list_filename is module-level so the other form can open this file.
			write_fgp(family_genera_pair_all_reduced, reduced_family_list_filename, nreduced)

		End If

		Exit Sub

err_handler:
		err_msg("fix_family_pair_files", err_string)

	End Sub

	Private Sub txtCNFL_TextChanged(sender As Object, e As EventArgs) Handles txtCNFL.TextChanged

		'if this is an empty string, show all the common names

		Dim Achar As Integer
		Dim message1 As String

		If txtCNFL.Text = "" Then
			' Slot 26 lies past Z and holds the filtered and selected common-name lists.
			iLC = 26
		Else

			message1 = UCase(Microsoft.VisualBasic.Left(txtCNFL.Text, 1))
			Achar = Asc(message1)
			' Anything but a letter falls back to "A". A letter maps to its offset: "d" becomes
			' "D" and iLC 3.
			If Achar < 65 Or Achar > 90 Then
				' Setting Text re-enters this handler. The nested call sees a single uppercase
				' letter and settles on the same index.
				txtCNFL.Text = "A"
				iLC = 0
			Else
				txtCNFL.Text = UCase(Microsoft.VisualBasic.Left(txtCNFL.Text, 1))
				iLC = Asc(txtCNFL.Text) - Asc("A")
			End If

		End If

		listCOMMON()

		labNComs.Text = CStr(lstCOM.Item(iLC).Items.Count)

	End Sub

	Private Sub newBotEntered(sender As Object, e As System.EventArgs) Handles lstBOTall.SelectedIndexChanged

		'if using the BOT list started with the ALL genera list, when branching off to search the common names associated with this genus,
		' the list of common names got CLEARED, so when we came back to this box, it was empty -- in short, either the list was updated here by typing
		' OR by clicking on it and reading the value.

		If blockerflag Then
			Exit Sub
		End If

		If lstBOTall.SelectedIndex < 0 Then Exit Sub 'when it is deselected, this index = -1 ... so don't run

		err_string = "start"

		On Error GoTo err_handler

		kSHOW = what_to_show.com
		show_pointer()

		err_string = "searching for the family/genus pair"

		txtShowFamily.Text = UCase(getFamily(lstBOTall.SelectedItem))

		If InStr(lstBOTall.SelectedItem, " ") Then 'the picked name has at least one space
			If handle_synonyms(lstBOTall.SelectedItem) Then
				txtBOT.Focus() 'suck focus back to enter FULL worthless part of name
			End If
		End If

		' Setting txtBOT.Text fires txtBOT_TextChanged. That handler changes
		' lstBOTall.SelectedIndex, which would fire this handler again. The flag makes both return
		' early.
		blockerflag = True
		txtBOT.Text = lstBOTall.SelectedItem
		blockerflag = False

		Exit Sub

err_handler:
		err_msg("select a botanical name from all", err_string)

	End Sub

	Private Sub lstBOTsome_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstBOTsome.SelectedIndexChanged

		'this is selection from a LIMITED list of species

		If lstBOTsome.SelectedIndex < 0 Then Exit Sub 'when it is deselected, this index = -1 ... so don't run

		err_string = "start"

		On Error GoTo err_handler

		kSHOW = what_to_show.com
		show_pointer()

		err_string = "searching for the family/genus pair"

		txtShowFamily.Text = UCase(getFamily(lstBOTsome.SelectedItem))

		txtBOT.Text = lstBOTsome.SelectedItem 'fill the BOT second box with the current item

		handle_synonyms(lstBOTsome.SelectedItem)

		Exit Sub

err_handler:
		err_msg("select a botanical name from some", err_string)

	End Sub

	Private Sub lstBOTsome_Click(sender As Object, e As EventArgs) Handles lstBOTsome.Click
		If lstBOTsome.SelectedItem = "" Then
			lstBOTsome.SelectedIndex = lstBOTsome.Items.Count - 1
		End If

	End Sub

	Private Sub txtCOM_TextChanged(sender As Object, e As System.EventArgs) Handles txtCOM.TextChanged
		'WORKS SOLELY FROM THE ALL LIST in case someone starts from there

		Dim i As Integer
		Dim itemp As Integer
		Dim nudge As Integer
		Dim word As String
		Dim bit1 As String

		On Error GoTo err_handler

		err_string = "starting"

		nudge = getLNUM(txtCOM.Text) 'return the index for COM box #1 ONLY

		If nudge = -1 Then
			iLC = 0 'set the list box to A
		Else
			iLC = nudge
		End If

		listCOMMON()

		kSHOW = what_to_show.bot

		err_string = "show pointer"
		show_pointer()

		word = txtCOM.Text
		itemp = Len(txtCOM.Text)

		If itemp = 1 Then
			word = UCase(word) 'upper case for first letter
		Else
			word = UCase(word)
		End If

		err_string = "index = "

		' This finds the first entry not less than the typed prefix. When none matches, the loop
		' ends with i at Count - 1.
		For i = 0 To lstCOM.Item(iLC).Items.Count - 2 'skip the header
			bit1 = UCase(Microsoft.VisualBasic.Left(comARRAY(iLC, i), itemp))
			If bit1 >= word Then
				'found first matching of a longer string
				Exit For
			End If
		Next

		err_string = "setting list index"

		'If no match, i has more unmatcheable strings, but i -1 is the last possible choice that can be returned

		lstCOM.Item(iLC).SelectedIndex = i
		lstCOM.Item(iLC).TopIndex = IIf(i > 0, i, 0)

		lstOtherCOM.Items.Clear()

		Exit Sub

err_handler:

		If err_string = "index = " Then err_string = err_string & CStr(i)

		err_msg("input a common name", err_string)

	End Sub

	Private Sub txtBOT_MouseClick(sender As Object, e As MouseEventArgs) Handles txtBOT.MouseClick

		'if the selected termination is a list box selection, don't undo the highlight and highlight the text box contents in Chnaged,
		' otherwise this code will clear the selected index on the list box; see TextChanged code
		lstBotChange = False
		' lstBotChange was cleared first, so this direct call is not swallowed by the early exit
		' in txtBOT_TextChanged.
		txtBOT_TextChanged(Me, Nothing)

	End Sub

	Private Sub txtBOT_TextChanged(sender As Object, e As EventArgs) Handles txtBOT.TextChanged

		'WORKS solely off of the ALL list

		Dim i As Integer

		' imgShowBOT and cmdSearchBOT set this flag before clearing txtBOT. That way the clearing
		' does not hide lstBOTsome and put the full list back.
		If lstBotChange Then
			lstBotChange = False 'if the change is in response to a KEY PRESS in a list box, then there is usually no rexeed selectable match in here
			Exit Sub 'and we would wipe out whatever the list box item is by just running hte code below ...
		End If

		If blockerflag Then
			Exit Sub
		End If

		Dim lll As Integer
		Dim tempBOT As String

		'go to lower case
		lll = txtBOT.SelectionStart
		' Assigning Text re-raises TextChanged and moves the caret, so the caret position is saved
		' and restored around each assignment.
		txtBOT.Text = LCase(txtBOT.Text)
		txtBOT.Select(lll, 0)

		Dim compare As String
		Dim word As String
		Dim string1 As String

		'This routine fires for each character depressed in the Text2 box.
		'At the event fires the box contents are incremented, therefore,
		'if the contents are blank, the event is the result of a backspace
		'and no record can be found (as we want to select the top record)
		'However if we are deleting back to the first character the box
		'will become blank after which we wish to go to the top of the list.
		'The old routine developed a mind of its own when it saw an empty
		'box, selrctiong a record somewhere in the list based upon selrc's
		'value.

		'figure out if we have a complete string in the box, if so, start looking right away, else give priority to the list box
		word = txtBOT.Text
		string1 = word
		' Trim removes only leading and trailing spaces. So a second space is dropped only when it
		' sits at an end, e.g. "quercus alba " becomes "quercus alba".
		lll = InStr(string1, " ")
		If lll Then
			'if there is a match with a space in the string, now search for a SECOND iteration
			lll = InStr(lll + 1, string1, " ")
			If lll Then

				'if we have two spaces, get rid of all but one and from the contents in the processing string

				string1 = Trim(string1)
				lll = txtBOT.SelectionStart
				txtBOT.Text = string1
				txtBOT.Select(lll, 0)

			End If
		End If 'this is mostly for autosynonyms ... there is a space there with hte hyphenated nam

		err_string = "starting"

		If txtBOT.Text = "" Then
			lstBOTall.SelectedIndex = -1
			imgShowCOM.Visible = False
			labShowCOM.Visible = False
			labNBots.Text = CStr(nBOTall)
			frmSynonyms.Hide()
		Else
			kSHOW = what_to_show.com
			err_string = "show pointer"
			show_pointer()
			'... watch it, BOTsome must be able to show these also!
			labNBots.Text = CStr(iDA)
		End If

		lstBOTsome.Hide()
		lstBOTall.Show()

		Application.DoEvents()

		'now search for a particular name in the box, assuming that nothing has been selected in the list box

		lll = Len(string1)

		If lll = 0 Then
			lstBOTall.TopIndex = 0 'go fully to the left of the list box ... this use case shouldn't happen
		Else

			err_string = "finding selected BOT"

			' This is a linear scan for the first name not less than the typed prefix. It relies
			' on saBOT being in ascending order under the same lowercase comparison. When none
			' matches, the loop ends with i on the last name.
			For i = 0 To nBOTall - 2

				compare = LCase(Microsoft.VisualBasic.Left(saBOT(i), lll))

				If compare >= string1 Then Exit For

			Next

			err_string = "setting list index for BOT"

			' The flag stops newBotEntered from reacting to this programmatic selection.
			blockerflag = True
			lstBOTall.SelectedIndex = i
			lstBOTall.TopIndex = IIf(i > 0, i, 0)
			blockerflag = False

			'this changes the selection in the list box so we have change this to jump to the common name selection if it is the sme item
			'it may be that this routine has set one when the ENTER key is pressed --- in which case, this routine has it selected and it just needs the processing for
			' the reverse lookup

		End If

		'figure out which possibilities are selected

		tempBOT = "9999" 'something invalid

		If lstBOTall.Visible Then
			tempBOT = lstBOTall.SelectedItem
		ElseIf lstBOTsome.Visible Then
			tempBOT = lstBOTsome.SelectedItem
		End If

		'this condition should, and should only occur, if the box is empty --- an impossibnle BOTname with only a goBOTie in the box gets filtered out up front

		If txtBOT.Text = tempBOT Then

			tempBOT = UCase(getFamily(tempBOT))

			txtShowFamily.Text = tempBOT

			handle_synonyms(txtBOT.Text)

		End If

	End Sub

	Private Sub imgShowCOM_Click_1(sender As Object, e As EventArgs) Handles imgShowCOM.Click

		'wipe the slate clean
		'remember!! ... we CLEARED ALL COMMON name boxes before filling in the SELECTEDONE so an input = 26!

		Dim iCOM As Integer
		Dim tempBOT As String
		Dim LCcount As Integer

		On Error GoTo err_handler

		err_string = "starting"

		' Results go into slot 26, so the A to Z boxes keep their contents.
		iLC = 26 '--- silent or "RESET' ... don't do anything on 26 = empty letter
		'it will select all on the current set of species/genus pairs ... so be sure iDA (!) is set correctly for this

		txtCNFL.Text = ""

		'old BOT includes common names these are BOTanical names '''

		tempBOT = ""

		If lstBOTall.Visible Then
			tempBOT = lstBOTall.SelectedItem
		ElseIf lstBOTsome.Visible Then
			tempBOT = lstBOTsome.SelectedItem
		Else
			Err.Raise(999, Me, "ONE of the lstBOT boxes has to be visible !")
			done()
		End If

		handle_synonyms(tempBOT)

		'if we enter with a synonym, this routine gets the accepted name replacement ... otherwise it just returns what it is givem
		tempBOT = replaceSynonym(tempBOT)

		' reset this COM box, and then put the selected names into it, in appropriate categories

		lstCOM.Item(iLC).Items.Clear()
		err_string = "index = "

		LCcount = 0 'name counter

		For iCOM = 0 To iDA - 1 'this searches on the species name

			If daCOM(iCOM).b = tempBOT Then

				lstCOM.Item(iLC).Items.Add(daCOM(iCOM).c)
				LCcount = LCcount + 1

			End If

		Next

		labNComs.Text = CStr(LCcount)

		'empty the TEXTbox
		'empty the txtbox selected index
		txtCOM.Text = ""
		txtCNFL.Text = ""
		'and the other box
		lstOtherCOM.Items.Clear()

		labNOtherComs.Text = ""

		lstComChange = True

		Exit Sub

err_handler:
		If err_string = "index = " Then err_string = err_string & CStr(iCOM)

		err_msg("show common names", err_string)

	End Sub

	''' <summary>
	''' Shows the synonyms window for kItem and returns True when it was shown. If kItem is a
	''' synonym, it names the accepted name and that name's other synonyms. Otherwise it lists the
	''' synonyms pointing to kItem. Every call scans all ndaSYN entries.
	''' </summary>
	Private Function handle_synonyms(ByVal kItem As String) As Boolean

		'return true if it actually did something ...

		If Not (radSynonymsYes.Checked) Then Return False

		'this routine tries to get all laternmative suggenic names for the indicates species/name
		'	bot for the enterd botanical name AND ALSO TRIES TO RETURN THE UNITEDD WORD list entry that matches this

		Dim j As Integer
		Dim tempBOT As String
		Dim tempdisplay As String
		Dim templinex As String
		Dim BOTstring As String
		Dim returnvalue As Boolean

		'At this point we have either just clicked the button or we have just changed the box contents

		BOTstring = kItem 'the original name, preserved

		tempBOT = replaceSynonym(BOTstring) 'fills in tempBOT with the alternative IF selected --- glossary terms, etc
		'BOTstring is the name to look up the synonyms on

		returnvalue = False

		'we clicked the synonym button, so we will look up a new name  Otherwise we ENTERED the program with a name that in tempBOT is the name used in the program, unchanged)

		If tempBOT = BOTstring Then 'this is the NON SYNONYM case
			tempdisplay = ""
			'there is no synonym
			templinex = BOTstring & " has the following synonyms:" & vbCrLf &
						"-----------------------------"

			For j = 0 To ndaSYN - 1 'so there IS a synonym that points TO this name
				If daSYN(j).accepted = BOTstring Then

					tempdisplay = templinex & tempdisplay & vbCrLf & daSYN(j).synonym

					' Clearing templinex puts the heading in front of the first synonym only. For
					' synonyms S1 and S2 the text is the heading, then S1, then S2.
					templinex = ""

				End If
			Next

			If tempdisplay = "" Then
				frmSynonyms.Hide()
			Else
				frmSynonyms.Show()
				frmSynonyms.txtSynonyms.Clear()
				frmSynonyms.txtSynonyms.Text = tempdisplay
				Application.DoEvents()
				returnvalue = True
			End If

		Else

			frmSynonyms.Show()
			frmSynonyms.txtSynonyms.Clear()

			templinex = BOTstring & " is a synonym for " & vbCrLf & tempBOT

			tempdisplay = vbCrLf & " which also has the following" & vbCrLf & "other synonyms:" & vbCrLf & "-----------------------------"

			For j = 0 To ndaSYN - 1 'so there IS a synonym that points TO this name
				If daSYN(j).accepted = tempBOT AndAlso daSYN(j).synonym <> BOTstring Then

					templinex = templinex & tempdisplay & vbCrLf & daSYN(j).synonym

					' Likewise, the "other synonyms" heading is added once. With no other
					' synonyms, only the first two lines remain.
					tempdisplay = ""

				End If
			Next

			frmSynonyms.txtSynonyms.Text = templinex
			Application.DoEvents()
			returnvalue = True

		End If

		Return returnvalue

	End Function

	Private Sub imgShowBOT_Click(sender As Object, e As EventArgs) Handles imgShowBOT.Click

		'wipe the slate clean

		Dim idex As Integer
		Dim tempCOM As String

		On Error GoTo err_handler

		err_string = "starting"

		tempCOM = lstCOM.Item(iLC).SelectedItem

		'old BOT includes common names these are BOTanical names '''

		lstBOTsome.Items.Clear()
		lstBOTall.Hide()
		lstBOTsome.Show()

		'other COMmon list includes common names which are naturally not NOT BOTany names ''''''''''''''''''''''''''''''''
		'reset this COM box, and then put the selected names into it, in appropriate categories
		err_string = "index = "

		nBOTsome = 0
		For idex = 0 To iDA - 1 'this searches on the species name (because the list has only one common name with multiple species, and there is no BOTdata sort)

			If daBOT(idex).c = tempCOM Then

				lstBOTsome.Items.Add(daBOT(idex).b)
				nBOTsome = nBOTsome + 1 'count of the BOT names

			End If

		Next

		labNBots.Text = CStr(nBOTsome)

		'empty the TEXTbox
		'empty the txtbox selected index
		lstBotChange = True
		txtBOT.Text = ""
		'THIS WIPES OUT THE TEXT TOO
		txtShowFamily.Text = ""

		Exit Sub

err_handler:

		If err_string = "index = " Then err_string = err_string & CStr(idex)
		err_msg("show botanical names", err_string)

	End Sub

	Private Sub imgShowCOM_Click(sender As Object, e As EventArgs)

		'wipe the slate clean
		'remember!! ... we cleared all COMmon name boxes before filling in the SELECTEDONE so an input = 26!

		Dim iCOM As Integer
		Dim tempBOT As String
		Dim LCcount As Integer

		On Error GoTo err_handler

		err_string = "starting"

		iLC = 26 '--- silent or "RESET' ... don't do anything on 26 = empty letter
		'it will select all on the current set of species/genus pairs ... so be sure iDA (!) is set correctly for this

		txtCNFL.Text = ""

		'old BOT includes common names these are BOTanical names '''

		tempBOT = ""

		If lstBOTall.Visible Then
			tempBOT = lstBOTall.SelectedItem
		ElseIf lstBOTsome.Visible Then
			tempBOT = lstBOTsome.SelectedItem
		Else
			Err.Raise(999, Me, "ONE of the lstBOT boxes has to be visible !")
			done()
		End If

		' reset this COM box, and then put the selected names into it, in appropriate categories

		lstCOM.Item(iLC).Items.Clear()
		err_string = "index = "

		LCcount = 0 'name counter

		For iCOM = 0 To iDA - 1 'this searches on the species name

			If daCOM(iCOM).b = tempBOT Then

				lstCOM.Item(iLC).Items.Add(daCOM(iCOM).c)
				LCcount = LCcount + 1

			End If

		Next

		labNComs.Text = CStr(LCcount)

		'empty the TEXTbox
		'empty the txtbox selected index
		txtCOM.Text = ""
		txtCNFL.Text = ""
		'and the other box
		lstOtherCOM.Items.Clear()

		labNOtherComs.Text = ""

		lstComChange = True

		Exit Sub

err_handler:
		If err_string = "index = " Then err_string = err_string & CStr(iCOM)

		err_msg("show common names", err_string)

	End Sub

	Private Sub txtSearchBOT_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchBOT.KeyPress
		'If the user pressed the Enter key.
		If e.KeyChar = ChrW(Keys.Enter) Then
			cmdSearchBOT_Click(Me, Nothing)
		End If
	End Sub

	Private Sub cmdSearchBOT_Click(sender As Object, e As EventArgs) Handles cmdSearchBOT.Click

		Dim i As Integer
		Dim tempBOT As String

		On Error GoTo err_handler

		err_string = "opening botanical name text box"

		tempBOT = LCase(txtSearchBOT.Text)

		If tempBOT = "" Then
			MsgBox("you have to enter something to search FOR")
			Exit Sub
		End If

		'remove existing list and put in a partial if it's there
		'if found then show box with image on it with a link to it

		lstBOTall.Hide()
		lstBOTsome.Show()

		lstBOTsome.Items.Clear()
		nBOTsome = 0

		err_string = "index = "

		For i = 0 To nBOTall - 1
			' This is a case-insensitive substring match. Both sides are lowercased, and any
			' nonzero InStr counts as found.
			If InStr(LCase(saBOT(i)), tempBOT) Then
				lstBOTsome.Items.Add(saBOT(i))
				nBOTsome = nBOTsome + 1
			End If

		Next

		labNBots.Text = CStr(nBOTsome)
		' As in imgShowBOT_Click, this keeps the search results showing when txtBOT is cleared.
		lstBotChange = True
		txtBOT.Text = ""

		Exit Sub

err_handler:
		If err_string = "index = " Then err_string = err_string & CStr(i)

		err_msg("search the botanical names", err_string)

	End Sub

	Private Sub txtSearchCOM_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchCOM.KeyPress
		'If the user pressed the Enter key.
		If e.KeyChar = ChrW(Keys.Enter) Then
			cmdSearchCOM_Click(Me, Nothing)
		End If
	End Sub

	Private Sub cmdSearchCOM_Click(sender As Object, e As EventArgs) Handles cmdSearchCOM.Click

		Dim i As Integer
		Dim tempCOM As String
		Dim array_index As Integer
		Dim OK As Boolean
		Dim unitest As String
		Dim iparenthesis As Integer

		On Error GoTo err_handler

		err_string = "opening common name text box"

		tempCOM = LCase(txtSearchCOM.Text)

		If tempCOM = "" Then
			MsgBox("you have to enter something to search FOR")
			Exit Sub
		End If

		iLC = 26
		listCOMMON()

		lstCOM.Item(iLC).Items.Clear()
		i = 0
		err_string = "index = "

		For array_index = 0 To nCOM - 1

			OK = False 'init

			unitest = LCase(saCOM(array_index))

			If InStr(unitest, tempCOM) Then

				' A hit that falls only inside the parenthesised country part is not listed: the
				' name is cut before "(" and tested again.
				iparenthesis = InStr(unitest, "(")

				If iparenthesis Then 'we have it

					unitest = Microsoft.VisualBasic.Left(unitest, iparenthesis - 1)

					If InStr(unitest, tempCOM) Then OK = True

				Else 'there are no countries

					OK = True

				End If

				If OK Then
					lstCOM.Item(iLC).Items.Add(saCOM(array_index))
					i = i + 1
				End If

			End If

		Next

		labNComs.Text = CStr(i)

		lstComChange = True

		Exit Sub

err_handler:

		If err_string = "index = " Then err_string = err_string & CStr(array_index)
		err_msg("search the common names", err_string)

	End Sub

	Private Sub cmdBOTnote_Click(sender As Object, e As EventArgs) Handles cmdBOTnote.Click

		Dim iwhich As Integer
		Dim fnum As Integer

		On Error GoTo err_handler

		fnum = FreeFile()
		err_string = "cannot open file: " & notesfilefullpath

		If lstBOTall.Visible Then
			iwhich = 1
		ElseIf lstBOTsome.Visible Then
			iwhich = 2
		Else
			MsgBox("internal error on BOT list box type" & vbCrLf & "cannot select botanical item for writing")
		End If

		err_string = "cannot write a botanical name to the notes file"

		If iwhich = 1 Then

			If lstBOTall.SelectedIndex >= 0 Then

				' Append mode adds one line per click and creates the file if it is missing.
				FileOpen(fnum, notesfilefullpath, OpenMode.Append,,,)
				PrintLine(fnum, lstBOTall.Text)

			Else

				MsgBox("you haved asked to save a specified botanical name, but you did not " _
					   & vbCrLf & "SPECIFY any name, so this click will have no effect")

			End If

		ElseIf iwhich = 2 Then

			If lstBOTsome.SelectedIndex >= 0 Then

				FileOpen(fnum, notesfilefullpath, OpenMode.Append,,,)
				PrintLine(fnum, lstBOTsome.Text)

			Else

				MsgBox("you haved asked to save a specified botanical name, but you did not " _
					   & vbCrLf & "SPECIFY any name, so this click will have no effect")

			End If

		End If

		FileClose(fnum)

		Exit Sub

err_handler:
		err_msg("make a note of a botanical name", err_string)

	End Sub

	Private Sub cmdCOMnote_Click(sender As Object, e As EventArgs) Handles cmdCOMnote.Click

		Dim fnum As Integer
		'get selected (unique) name from one of the possible boxes (only one can be active) and append it to the notes file

		On Error GoTo err_handler

		fnum = FreeFile()
		err_string = "cannot open file: " & notesfilefullpath

		If lstCOM.Item(iLC).SelectedIndex >= 0 Then 'something is there

			FileOpen(fnum, notesfilefullpath, OpenMode.Append,,,)

			err_string = "cannot write a common name to the notes file"
			PrintLine(fnum, lstCOM.Item(iLC).Text)

			FileClose(fnum)

		Else

			MsgBox("you haved asked to save a specified common name, but you did not " _
				   & vbCrLf & "SPECIFY any name, so this click will have no effect")

		End If

		Exit Sub

err_handler:
		err_msg("make a note of a common name", err_string)

	End Sub

	Sub wait_and_init()

		frmWait.Show()
		Application.DoEvents()

		appPath = My.Application.Info.DirectoryPath

		devmode = IIf(InStr(appPath, "\_dev\vbDOTnet\"), True, False)

		' dataPath always ends with a backslash, because file names are appended to it directly.
		dataPath = IIf(devmode, "c:\__HOBBITHOUSE\wood name database\", appPath & "\")

		notesfilefullpath = dataPath & "notes.txt"

		Dim CLcommand As String

		' Command() returns the whole argument string, so any extra argument turns off both mode
		' switches.
		CLcommand = Command()

		labTest.Visible = False

		lstBOTall.Visible = True
		cmdBOTnote.Visible = True
		cmdCOMnote.Visible = True
		cmdEdit.Visible = True

		cmdBOTnote.Visible = True
		cmdCOMnote.Visible = True

		cmdOpenDataFilesFolder.Enabled = False
		cmdMasterModeOptions.Enabled = True
		cmdMasterModeOptions.Text = "MASTER MODE OPTIONS"

		' "test" is compared case-insensitively and checked first, so it wins over development
		' mode. "magic on" must match exactly.
		If LCase(CLcommand) = "test" Then

			kUserType = usertype.TEST
			kModeString = "TEST mode"

			'create all the necessary files first in test mode, then run in the version with blanks for encoded names
			labTest.Visible = True

			'now hide all irrelevant controls
			lstBOTall.Visible = False

			cmdBOTnote.Visible = False
			cmdCOMnote.Visible = False
			cmdEdit.Visible = False

			cmdMasterModeOptions.Enabled = False
			cmdOpenDataFilesFolder.BackColor = Color.Gray
			cmdMasterModeOptions.BackColor = Color.Gray

		ElseIf CLcommand = "magic on" Or devmode Then 'this is for ME
			kUserType = usertype.MASTER
			kModeString = "MASTER mode"
			cmdOpenDataFilesFolder.Enabled = True
		Else

			kUserType = usertype.NORMAL
			kModeString = "normal user mode"
			cmdOpenDataFilesFolder.Text = "master mode only"
			cmdOpenDataFilesFolder.BackColor = Color.Gray
			cmdMasterModeOptions.Text = "(SOME) MASTER MODE OPTIONS"

		End If

		Application.DoEvents()

	End Sub

	Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
		done()
	End Sub

	Public Sub fill_COM()

		'wipe out duplicates

		Dim icom As Integer
		Dim ineed As Integer
		Dim iunique_COM As Integer

		Dim word As String

		'COM List COMMONname

		word = ""
		iunique_COM = 0

		For ineed = 0 To 25
			' ja counts the names per letter and gives the next free column in comARRAY.
			ja(ineed) = 0 'init array of array of pointers
			lstCOM.Item(ineed).Items.Clear()
		Next

		err_string = "eliminating common name duplicates"

		' This relies on daCOM being sorted by common name so that duplicates are adjacent. Each
		' new name is stored in its letter box, in comARRAY and in saCOM.
		For icom = 0 To iDA - 1 'get all the sorted data, this procedure does not re-sort

			If daCOM(icom).c <> word Then

				word = daCOM(icom).c
				' The first letter picks the box: "maple" gives "M", and 77 - 65 = 12. A name not
				' starting with A to Z gives an index outside 0 to 25, and the add fails.
				iLC = Asc(UCase(Microsoft.VisualBasic.Left(word, 1))) - Asc("A")

				lstCOM.Item(iLC).Items.Add(word) 'put it in the A-list box
				comARRAY(iLC, ja(iLC)) = word 'new array
				ja(iLC) = ja(iLC) + 1
				saCOM(iunique_COM) = word 'this piece of data executed ONCE per unique name
				iunique_COM = iunique_COM + 1
			End If

		Next

		nCOM = iunique_COM
		nUniqueCommon = iunique_COM

		labNComs.Text = CStr(nCOM)

		err_string = "done with common names"

		iLC = 0 'set the letters for the first BOX on th leftmost letter

		Me.txtCNFL.Text = Chr(iLC + Asc("A"))
		lstCOM.Item(iLC).Show()

		lstComChange = False

	End Sub

	Public Sub fill_BOT()

		Dim icom As Integer
		Dim iunique_BOT As Integer

		Dim word As String

		'BOT List BOTanical
		word = ""
		iunique_BOT = 0

		lstBOTall.Items.Clear()
		err_string = "eliminating botanical name duplicates"

		For icom = 0 To iDA - 1 'loop throught the data, always putting a NEW NAME into the list and not repeating the previous loop done

			If daBOT(icom).b <> word Then

				word = daBOT(icom).b
				lstBOTall.Items.Add(word)

				saBOT(iunique_BOT) = word
				iunique_BOT = iunique_BOT + 1
			End If

		Next

		lstBotChange = False 'init to the name list display, you can add your own click choice here

		nBOTall = iunique_BOT
		labNBots.Text = CStr(nBOTall)

	End Sub

	Public Sub get_unique_genera()

		Dim iBOTspaceIndex As Integer
		Dim ibot As Integer
		Dim tempstr As String
		Dim uniquebotstr As String

		'**Store genusname = tempstr /space index = iBOTspaceindex
		uniquebotstr = ""
		nUniqueGenera = 0

		err_string = "getting number of unique genera"

		' This counts genus changes between neighbours, so saBOT must be sorted. For example,
		' "acer a", "acer b", "alnus c" give 2.
		For ibot = 0 To nBOTall - 1 'this MUST compare SEQUENTIAL differences, NOT SAVED differences

			iBOTspaceIndex = InStr(saBOT(ibot), " ") 'terminator space after genusname

			If iBOTspaceIndex = 0 Then

				Err.Raise(999, "missing blank in botanical name")
				done()

			Else

				err_string = "bad bot name = ->" & saBOT(ibot) & "<- with index = " & CStr(ibot)

				tempstr = Microsoft.VisualBasic.Left(saBOT(ibot), iBOTspaceIndex - 1)

				'We now have JUST the genusname
				If tempstr <> uniquebotstr Then

					'	This means we have a NEW genusname
					uniquebotstr = tempstr
					nUniqueGenera = nUniqueGenera + 1

				End If

			End If

		Next

	End Sub

	Private Sub lstOtherCOM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstOtherCOM.SelectedIndexChanged
		Dim temp As String

		temp = lstOtherCOM.SelectedItem
		If temp <> "" Then
			txtCOM.Text = temp
			fill_otherCOM(temp)
			lstBOTsome.Items.Clear()
			txtBOT.Clear()
			lstBOTall.Hide()
			lstBOTsome.Show()
			frmSynonyms.Hide()
			txtShowFamily.Text = ""
		End If
	End Sub

	Private Sub lnkJalnelixHouse_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkJalnelixHouse.LinkClicked
		Try
			VisitLink1()
		Catch ex As Exception
			MessageBox.Show("Unable to open link that was clicked.")
		End Try
	End Sub

	Public Sub VisitLink1()
		lnkJalnelixHouse.LinkVisited = True
		System.Diagnostics.Process.Start("http://www.hobbithouseinc.example/personal/woodpics")
	End Sub

	Private Sub lnkGlossary_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkGlossary.LinkClicked
		Try
			VisitLink2()
		Catch ex As Exception
			MessageBox.Show("Unable to open link that was clicked.")
		End Try
	End Sub

	Public Sub VisitLink2()
		lnkGlossary.LinkVisited = True
		System.Diagnostics.Process.Start("http://www.hobbithouseinc.example/personal/woodpics/_glossary.htm")
	End Sub

	Private Sub cmdCredits_Click(sender As Object, e As EventArgs) Handles cmdCredits.Click
		showCredits()
	End Sub

	Private Sub frmMain_Move(sender As Object, e As EventArgs) Handles Me.Move
		' Whenever this form moves, frmSynonyms is kept 10 pixels to its left and 100 pixels below
		' its top edge.
		frmSynonyms.Left = Me.Left - frmSynonyms.Width - 10
		frmSynonyms.Top = Me.Top + 100
	End Sub

	Private Sub OpenDataFilesFolder(sender As Object, e As EventArgs) Handles cmdOpenDataFilesFolder.Click

		If kUserType = usertype.NORMAL Then
			MsgBox("only available in master mode")
		Else
			' The path is quoted so that a data path with spaces reaches explorer as one argument.
			Shell("c:\Windows\explorer.exe " & Chr(34) & dataPath & Chr(34), AppWinStyle.NormalFocus)
		End If

	End Sub

	Private Sub Bot4TwoCom(sender As Object, e As EventArgs) Handles cmdBot4TwoCom.Click

		frmSharedNames.Show()

	End Sub

	Private Sub cmdOtherFeatures_Click(sender As Object, e As EventArgs) Handles cmdOtherFeatures.Click

		frmOtherOptions.Show()

	End Sub

End Class
