' Produces yearly statistics of births, marriages and deaths, and sorts records by date, working
' on the shared ToutesLesFiches array of tab-separated records. It also holds form helpers: one
' toggles the marriage form's witness fields, one opens a web page, and one controls window
' closing. Statistique and TriChronologique both split each record and read the record type from
' field 0 and the date from fields 1 to 3. Small year values are converted with
' CalculerDateGregorienne before use. TriChronologique reorders the records, saves the file
' through EnregistrerFichier and then refreshes the display.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modOutils
	
	Sub Statistique()
		Dim DateJulienne, DateGregorienneJJ, DateGregorienneMM, DateGregorienneAAAA As Short
		Dim i, j, ianneemini, ianneemaxi As Integer
		Dim iNaiss(13), iMariage(13), iDeces(13) As Integer
		Dim iNaissAn(13), iMariageAn(13), iDecesAn(13) As Integer
		Dim iNaissmois, iMariagemois, iDecesmois As Integer
		Dim iG_Naiss, iG_Deces As Integer
		Dim iF_Naiss, iF_Deces As Integer
		Dim iTot_Naiss, iTot_Mariage, iTot_Deces As Integer
		Dim iTot_Garcon_Naiss, iTot_Garcon_Deces As Integer
		Dim iTot_Fille_Naiss, iTot_Fille_Deces As Integer
		Dim sFichier, chainesigneG_Naiss, chainesigneG_Deces As String
		' Month labels for the final table; label i-1 heads the column for month index i, because
		' the month arrays are indexed 1 to 12.
		Dim tblMois() As String = {"Jan", "Fév", "Mar", "Avr", "Mai", "Jun", "Jui", "Aou", "Sep", "Oct", "Nov", "Déc"}
		Dim objSauf As System.IO.StreamWriter = Nothing
		
		' In evaluation mode the routine stops here, before Statistique.txt is created or
		' overwritten.
		If iniValidationSA3 = False Then
			MessageBox.Show("La version d'évaluation de SaisieActe3 ne permet pas cette fonction.", "Version d'évaluation", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Exit Sub
		End If
		
		' The minimum starts above any expected year and the maximum at 0. With no matching
		' records the year loop below runs from 3000 down to 0 and writes no yearly line.
		ianneemini = 3000
		ianneemaxi = 0
		iTot_Garcon_Naiss = 0
		iTot_Garcon_Deces = 0
		iTot_Fille_Naiss = 0
		iTot_Fille_Deces = 0
		iNaissmois = 0
		iMariagemois = 0
		iDecesmois = 0
		iG_Naiss = 0
		iF_Naiss = 0
		iG_Deces = 0
		iF_Deces = 0
		iTot_Naiss = 0
		iTot_Mariage = 0
		iTot_Deces = 0
		
		'Déterminer l'année mini et l'année maxi pour couvrir tous les actes.
		sFichier = sDirSaisieacte & "\" & "Statistique.txt"
		' Append is False, so each run replaces the previous Statistique.txt in sDirSaisieacte.
		objSauf = New System.IO.StreamWriter(sFichier, False, System.Text.Encoding.Default)
		
		For i = 1 To NbFiche
			Fiche = ToutesLesFiches(i).Split(vbTab)
			Select Case Fiche(0)
				Case "b", "B", "N", "R", "Z", "m", "M", "C", "V", "H", "F", "P", "O", "Y", "s", "S", "D", "T", "W", "MPF"
					' A year field below 100 is converted with CalculerDateGregorienne, and the
					' Gregorian day, month and year are then read from the three variables. Larger
					' values are taken as a Gregorian date as written.
					If CDbl(Fiche(3)) < 100 Then
						CalculerDateGregorienne(Fiche(1), Fiche(2), Fiche(3), DateGregorienneJJ, DateGregorienneMM, DateGregorienneAAAA)
					Else
						DateGregorienneJJ = CShort(Fiche(1))
						DateGregorienneMM = CShort(Fiche(2))
						DateGregorienneAAAA = CShort(Fiche(3))
					End If
					If DateGregorienneAAAA < ianneemini Then
						ianneemini = DateGregorienneAAAA
					End If
					If DateGregorienneAAAA > ianneemaxi Then
						ianneemaxi = DateGregorienneAAAA
					End If
			End Select
			
		Next 
		
		For i = 0 To 12
			iNaiss(i) = 0
			iMariage(i) = 0
			iDeces(i) = 0
		Next 
		
		' Each year in the range triggers a full pass over every record, so the cost is years
		' times records. For example, records dated 1750 and 1752 give passes for 1750, 1751 and
		' 1752. A year with no matching records writes no line.
		For j = ianneemini To ianneemaxi
			' Per-year counters are reset here. The overall totals, such as iTot_Naiss and
			' iG_Naiss, keep growing across all years.
			iTot_Garcon_Naiss = 0
			iTot_Garcon_Deces = 0
			iTot_Fille_Naiss = 0
			iTot_Fille_Deces = 0
			iNaissmois = 0
			iMariagemois = 0
			iDecesmois = 0
			
			For i = 0 To 12
				iNaissAn(i) = 0
				iMariageAn(i) = 0
				iDecesAn(i) = 0
			Next 
			
			For i = 1 To NbFiche
				Fiche = ToutesLesFiches(i).Split(vbTab)
				Select Case Fiche(0)
					Case "b", "B", "N", "R", "Z", "m", "M", "C", "V", "H", "F", "P", "O", "Y", "s", "S", "D", "T", "W", "MPF"
						If CDbl(Fiche(3)) < 100 Then
							CalculerDateGregorienne(Fiche(1), Fiche(2), Fiche(3), DateGregorienneJJ, DateGregorienneMM, DateGregorienneAAAA)
						Else
							DateGregorienneJJ = CShort(Fiche(1))
							DateGregorienneMM = CShort(Fiche(2))
							DateGregorienneAAAA = CShort(Fiche(3))
						End If
						' Only records whose Gregorian year equals the current year j are counted
						' in this pass. The month indexes the per-year monthly arrays.
						If DateGregorienneAAAA = j Then
							Select Case Fiche(0)
								Case "b", "B", "N", "R", "Z"
									iTot_Naiss = iTot_Naiss + 1
									iNaissmois = iNaissmois + 1
									iNaissAn(DateGregorienneMM) = iNaissAn(DateGregorienneMM) + 1
									' Field 31 holds the birth record's sex letter in either case.
									' Any other value counts toward the birth total but toward
									' neither Garçon nor Fille.
									If Fiche(31) = "M" Or Fiche(31) = "m" Then
										iTot_Garcon_Naiss = iTot_Garcon_Naiss + 1
										iG_Naiss = iG_Naiss + 1
									End If
									If Fiche(31) = "F" Or Fiche(31) = "f" Then
										iTot_Fille_Naiss = iTot_Fille_Naiss + 1
										iF_Naiss = iF_Naiss + 1
									End If
								Case "m", "M", "C", "V", "H", "F", "P", "O", "Y"
									iTot_Mariage = iTot_Mariage + 1
									iMariagemois = iMariagemois + 1
									iMariageAn(DateGregorienneMM) = iMariageAn(DateGregorienneMM) + 1
								Case "s", "S", "D", "T", "W", "MPF"
									iTot_Deces = iTot_Deces + 1
									iDecesmois = iDecesmois + 1
									iDecesAn(DateGregorienneMM) = iDecesAn(DateGregorienneMM) + 1
									' Death records read the sex letter from field 35 instead of
									' field 31.
									If Fiche(35) = "M" Or Fiche(35) = "m" Then
										iTot_Garcon_Deces = iTot_Garcon_Deces + 1
										iG_Deces = iG_Deces + 1
									End If
									If Fiche(35) = "F" Or Fiche(35) = "f" Then
										iTot_Fille_Deces = iTot_Fille_Deces + 1
										iF_Deces = iF_Deces + 1
									End If
							End Select
						End If
				End Select
			Next 
			
			' The "!" mark flags a year where the births (or deaths) total differs from boys plus
			' girls. For example, 5 births with 3 boys and 1 girl give "!" after the births
			' bracket.
			If iNaissmois + iMariagemois + iDecesmois <> 0 Then
				If iNaissmois = (iTot_Garcon_Naiss + iTot_Fille_Naiss) Then
					chainesigneG_Naiss = " "
				Else
					chainesigneG_Naiss = "!"
				End If
				If iDecesmois = (iTot_Garcon_Deces + iTot_Fille_Deces) Then
					chainesigneG_Deces = " "
				Else
					chainesigneG_Deces = "!"
				End If
				Chaine = ""
				' Each number is passed through FormateEntierToString with width 4 and space
				' padding, which keeps the columns lined up from year to year.
				Chaine = Chaine & FormateEntierToString(4, j, " "c) & "  :  Naiss.=" & FormateEntierToString(4, iNaissmois, " "c)
				Chaine = Chaine & " (Garçon=" & FormateEntierToString(4, iTot_Garcon_Naiss, " "c) & " Fille=" & FormateEntierToString(4, iTot_Fille_Naiss, " "c)
				Chaine = Chaine & ")" & chainesigneG_Naiss & "  Mariage=" & FormateEntierToString(4, iMariagemois, " "c)
				Chaine = Chaine & "  Décès=" & FormateEntierToString(4, iDecesmois, " "c)
				Chaine = Chaine & " (Garçon=" & FormateEntierToString(4, iTot_Garcon_Deces, " "c) & " Fille=" & FormateEntierToString(4, iTot_Fille_Deces, " "c)
				Chaine = Chaine & ")" & chainesigneG_Deces & " soit " & FormateEntierToString(4, iNaissmois + iMariagemois + iDecesmois, " "c) & " actes."
				objSauf.WriteLine(Chaine)
			End If
			
			' The per-year monthly counts are folded into the whole-period arrays used by the
			' final table.
			For i = 0 To 12
				iNaiss(i) = iNaiss(i) + iNaissAn(i)
				iMariage(i) = iMariage(i) + iMariageAn(i)
				iDeces(i) = iDeces(i) + iDecesAn(i)
			Next 
		Next 
		
		' The same "!" check is applied to the totals for the whole period.
		If iTot_Naiss = (iG_Naiss + iF_Naiss) Then
			chainesigneG_Naiss = " "
		Else
			chainesigneG_Naiss = "!"
		End If
		If iTot_Deces = (iG_Deces + iF_Deces) Then
			chainesigneG_Deces = " "
		Else
			chainesigneG_Deces = "!"
		End If
		Chaine = ""
		Chaine = Chaine & vbCrLf & "Totaux:  Naiss.=" & FormateEntierToString(4, iTot_Naiss, " "c)
		Chaine = Chaine & " (Garçon=" & FormateEntierToString(4, iG_Naiss, " "c) & " Fille=" & FormateEntierToString(4, iF_Naiss, " "c)
		Chaine = Chaine & ")" & chainesigneG_Naiss & "  Mariage=" & FormateEntierToString(4, iTot_Mariage, " "c)
		Chaine = Chaine & "  Décès=" & FormateEntierToString(4, iTot_Deces, " "c)
		Chaine = Chaine & " (Garçon=" & FormateEntierToString(4, iG_Deces, " "c) & " Fille=" & FormateEntierToString(4, iF_Deces, " "c)
		Chaine = Chaine & ")" & chainesigneG_Deces & "  soit " & FormateEntierToString(4, iTot_Naiss + iTot_Mariage + iTot_Deces, " "c) & " actes."
		Chaine = Chaine & vbCrLf
		objSauf.WriteLine(Chaine)
		
		' These counters are reused here as row sums for the month table.
		iNaissmois = 0
		iMariagemois = 0
		iDecesmois = 0
		
		objSauf.WriteLine("Sur toute la période")
		objSauf.Write("Mois         ")
		For i = 1 To 12
			objSauf.Write("  " & tblMois(i - 1) & " ")
		Next 
		objSauf.WriteLine()
		objSauf.Write("Naissances : ")
		For i = 1 To 12
			' Indices 1 to 12 are printed, so index 0 never appears in the table.
			objSauf.Write(FormateEntierToString(4, iNaiss(i), " "c) & " ")
			iNaissmois = iNaissmois + iNaiss(i)
		Next 
		objSauf.WriteLine("   =" & FormateEntierToString(4, iNaissmois, " "c))
		
		objSauf.Write("Mariages   : ")
		For i = 1 To 12
			objSauf.Write(FormateEntierToString(4, iMariage(i), " "c) & " ")
			iMariagemois = iMariagemois + iMariage(i)
		Next 
		objSauf.WriteLine("   =" & FormateEntierToString(4, iMariagemois, " "c))
		
		objSauf.Write("Décès      : ")
		For i = 1 To 12
			objSauf.Write(FormateEntierToString(4, iDeces(i), " "c) & " ")
			iDecesmois = iDecesmois + iDeces(i)
		Next 
		objSauf.WriteLine("   =" & FormateEntierToString(4, iDecesmois, " "c))
		' Closing the writer flushes the report before the path is shown to the user.
		objSauf.Close()
		
		Chaine = "Statistiques sur la période terminées." & vbCrLf
		Chaine = Chaine & "Fichier : " & sFichier & vbCrLf
		MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
	End Sub
	
	Sub DatesMinEtMax(ByRef datemini As String, ByRef datemaxi As String)
		Dim i, j As Object
		Dim mini As Object = 10000, maxi As Object = -10000
		
		' Every record is scanned, whatever its type.
		For i = 1 To NbFiche
			Fiche = ToutesLesFiches(i).Split(vbTab)
			' Field 3 is compared as a number without Gregorian conversion, unlike the Gregorian
			' years in Statistique. With no records, the results are "10000" and "-10000".
			If Val(Fiche(3)) < Val(mini) Then
				' The raw text of field 3 is kept, not its numeric value, so the result keeps the
				' record's own formatting.
				mini = Fiche(3)
			End If
			If Val(Fiche(3)) > Val(maxi) Then
				maxi = Fiche(3)
			End If
			
		Next 
		
		datemini = mini.ToString
		datemaxi = maxi.ToString
	End Sub
	
	Sub TriChronologique()
		Dim tblAnneeMoisJourRef(), tblAnneeMoisJourSaisie, tblFiche() As String
		Dim Ijour, Imois, Iannee As Short
		Dim it(), i, iString, iFichier As Integer
		
		' A negative TypeFicheEnCours blocks sorting until the record being entered has been
		' validated.
		If TypeFicheEnCours < 0 Then
			MessageBox.Show("Veuillez d'abord valider la fiche en cours de saisie.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Exit Sub
		End If
		
		ReDim it(NbFiche)
		ReDim tblAnneeMoisJourRef(NbFiche)
		ReDim tblFiche(NbFiche)
		' For each record this builds a sort key and an index it(iFichier) pointing back to the
		' original position.
		For iFichier = 1 To NbFiche
			it(iFichier) = 0
			tblAnneeMoisJourRef(iFichier) = Nothing
			tblFiche(iFichier) = Nothing
			Fiche = ToutesLesFiches(iFichier).Split(vbTab)
			it(iFichier) = iFichier
			' "Re" records get an all-zero key, giving them the smallest possible date key.
			If Fiche(0) = "Re" Then
				Iannee = 0
				Imois = 0
				Ijour = 0
			Else
				Iannee = CShort(Fiche(3))
				' Here the conversion threshold is a year below 20, while Statistique uses below
				' 100.
				If Iannee < 20 Then
					Ijour = CShort(Imois = Iannee)
					CalculerDateGregorienne(Fiche(1), Fiche(2), Fiche(3), Ijour, Imois, Iannee)
				Else
					Ijour = CShort(Fiche(1))
					Imois = CShort(Fiche(2))
				End If
			End If
			' The key uses the form yyyyMMdd, for example year 1750, month 3, day 7 gives
			' "17500307". Comparing these keys as text therefore matches date order.
			tblAnneeMoisJourRef(iFichier) = Iannee.ToString("0000") & Imois.ToString("00") & Ijour.ToString("00")
		Next
		' TriCroissant receives the keys together with the index array, and the it() order it
		' leaves behind drives the rebuild below.
		TriCroissant(tblAnneeMoisJourRef, it)
		
		' The records are copied into tblFiche first, because overwriting ToutesLesFiches in place
		' would lose records that are still waiting to be read.
		For iFichier = 0 To NbFiche
			i = it(iFichier)
			tblFiche(iFichier) = ToutesLesFiches(i)
		Next 
		
		For iFichier = 0 To NbFiche
			ToutesLesFiches(iFichier) = tblFiche(iFichier)
		Next 
		
		'sauvegarder le fichier
		EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
		' After saving, the last record is displayed and becomes the current one.
		ChoixAffichageFiche(NbFiche)
		NoFicheEnCours = NbFiche
		' Fiche still holds the fields of the last record split in the key loop, which was the
		' final record before sorting.
		AnneeOld = Fiche(3)
		
		MessageBox.Show("Les fiches ont été triées, puis le fichier a été sauvegardé.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
		
	End Sub
	
	''' <summary>
	''' When icas is 1, the witness names, notes and labels are hidden and the marriage place field
	''' is shown. Values 0 and 2 to 6 do the reverse, and any other value leaves the form unchanged.
	''' </summary>
	Sub ConfigMariageConge(ByVal icas As Integer)
		'(groupbox3) Témoins
		
		Select Case icas
			Case 1
				With My.Forms.frmMariage
					.GroupBox3M.Text = ""
					.txtMPrenomT1.Visible = False
					.txtMPrenomT2.Visible = False
					.txtMPrenomT3.Visible = False
					.txtMPrenomT4.Visible = False
					.txtMNomT1.Visible = False
					.txtMNomT2.Visible = False
					.txtMNomT3.Visible = False
					.txtMNomT4.Visible = False
					.txtMNoteT1.Visible = False
					.txtMNoteT2.Visible = False
					.txtMNoteT3.Visible = False
					.txtMNoteT4.Visible = False
					.Label24M.Visible = False
					.Label25M.Visible = False
					.Label26M.Visible = False
					.Label16M.Visible = False
					.Label17M.Visible = False
					.Label18M.Visible = False
					.Label19M.Visible = False
					.txtMLieuMariage.Visible = True
					.lblMLieuMariageM.Visible = True
				End With
			Case 0, 2, 3, 4, 5, 6
				With My.Forms.frmMariage
					.GroupBox3M.Text = "TÉMOINS"
					.txtMPrenomT1.Visible = True
					.txtMPrenomT2.Visible = True
					.txtMPrenomT3.Visible = True
					.txtMPrenomT4.Visible = True
					.txtMNomT1.Visible = True
					.txtMNomT2.Visible = True
					.txtMNomT3.Visible = True
					.txtMNomT4.Visible = True
					.txtMNoteT1.Visible = True
					.txtMNoteT2.Visible = True
					.txtMNoteT3.Visible = True
					.txtMNoteT4.Visible = True
					.Label24M.Visible = True
					.Label25M.Visible = True
					.Label26M.Visible = True
					.Label16M.Visible = True
					.Label17M.Visible = True
					.Label18M.Visible = True
					.Label19M.Visible = True
					.txtMLieuMariage.Visible = False
					.lblMLieuMariageM.Visible = False
				End With
		End Select
	End Sub
	
	Sub AfficherPageInternet(ByVal adresse As String)
		' Nothing is started when the network is reported as unavailable.
		If My.Computer.Network.IsAvailable = False Then
			MessageBox.Show("Actuellement, vous n'êtes pas connecté à Internet !", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Exit Sub
		End If
		'Start the default web browser and
		' navigate to the given address.
		System.Diagnostics.Process.Start(adresse)
		
	End Sub
	
	''' <summary>
	''' Saves the window position into the shared PositionFenetreX and PositionFenetreY, and returns
	''' the size through the ByRef parameters for the caller to store. Closing is allowed only when
	''' bDemandeFermetureFenetre has been set. The flag is cleared on that use, so the next close
	''' attempt is refused unless it is set again.
	''' </summary>
	Sub FormeClosing(ByVal frmForme As System.Windows.Forms.Form, ByRef cancel As Boolean, ByRef largeur As Integer, ByRef hauteur As Integer)
		
		Dim Réponse As MsgBoxResult
		
		PositionFenetreX = frmForme.Location.X
		PositionFenetreY = frmForme.Location.Y
		
		largeur = frmForme.Width
		hauteur = frmForme.Height
		
		If bDemandeFermetureFenetre = True Then
			bDemandeFermetureFenetre = False
			cancel = False
		Else
			Chaine = "Il vous faut absolument valider cette fiche." & vbCrLf & "ou " & vbCrLf & "Si vous avez fini de saisir, aller dans le menu <Fichier>" & vbCrLf & "de la fenêtre principale et cliquer sur <Fermer> ou <Quitter>."
			MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
			cancel = True
		End If
	End Sub
End Module
