' Manages the animals registered for one event. Choosing a year fills the event combo, and
' choosing an event loads its BovinPresenteCollection into the grid. One animal at a time is
' edited in a detail panel bound to dBindBovin: either an animal newly extracted from the entry
' control (_Mode Ajout) or the object returned by Copy from a grid row (_Mode Modification). _Mode
' and the object in dBindBovin together decide, in MajAfficheBovin, which panel and buttons are
' usable. Saves go through SaveToDatabase and are then written into _ColBovin. ResetMajBovin
' offers to save pending edits and runs before every clear or reload, and the current animal's
' alerts are bound through dBindAlertes.
Imports Microsoft.Extensions.DependencyInjection

Imports Krypton.Toolkit

Imports System.IO.Abstractions

Imports GallaTor.Extensions
Imports GallaTor.Winforms
Imports GallaTor.Winforms.Core
Imports GallaTor.Winforms.KryptonToolkit
Imports GallaTor.Winforms.KryptonToolkit.Forms
Imports GallaTor.Objets.Core
Imports GallaTor.Objets.Editions
Imports GallaTor.UI.Core
Imports GallaTor.UI.Specialized

Imports Lordaren.Elevage.Objets.ManifElevage
Imports Lordaren.Elevage.Editions.Publipostages
Imports Lordaren.Legacy.Elevage.Concours.VB
Imports Lordaren.Legacy.Elevage.Concours.Krypton.VB.Forms.ManifElevage
Imports GallaTor.Objets.References

Partial Public NotInheritable Class GestBovinInscritManif
	Inherits BaseForm

#Region "Gestion de la liste des bovins"

	''' <summary>
	''' Does nothing unless the entry control holds an animal. Duplicates are detected by comparing
	''' the formatted identifier strings of the animals already in _ColBovin with the loaded one.
	''' Without a current event nothing is extracted and only the display is refreshed.
	''' </summary>
	Private Sub Btn_AddBovin_Click(sender As Object, e As EventArgs) Handles btnAddBovin.Click
		If ctlBovin_LoadBovin.Bovin IsNot Nothing Then
			CursorSetHourglass()

			' Contr�ler si le bovin est d�j� pr�sent dans la liste.
			Dim hashNumBovinPresent As HashSet(Of String) = New HashSet(Of String)
			' _ColBovin is Nothing before any list has been loaded; the set then stays empty and
			' no duplicate can be found.
			If _ColBovin IsNot Nothing Then
				For Each bov As BovinPresente In _ColBovin
					hashNumBovinPresent.Add(bov.NumeroBovin.IdentifiantBovinFormatted)
				Next
			End If

			Dim bovA_Ajouter As BovinPresente
			Dim evt As Evenement = TryCast(dBindEvenement.Current, Evenement)
			If evt IsNot Nothing Then
				If hashNumBovinPresent.Contains(ctlBovin_LoadBovin.Bovin.IdentifiantBovinFormatted) Then
					UserMessage.MessageCritical("Bovin d�j� pr�sent dans la liste !", "Le bovin {0} est d�j� pr�sent dans la liste. Il ne peut �tre ajout� une seconde fois.", ctlBovin_LoadBovin.Bovin.IdentifiantBovinFormatted)
				Else
					' Only a non-Nothing extraction switches to Ajout mode and binds the animal.
					' Otherwise the mode is left as it was and MajAfficheBovin just redraws the
					' current state.
					bovA_Ajouter = BovinPresenteExtractor.ExtraireBovin(evt, ctlBovin_LoadBovin.Bovin)
					If bovA_Ajouter IsNot Nothing Then
						_Mode = ModeMajObjet.Ajout

						' Binding a new object raises DataSourceChanged, whose handler rebinds
						' dBindAlertes to this animal's alerts; ResetBindings(False) then pushes
						' the values to the controls.
						dBindBovin.DataSource = bovA_Ajouter
						dBindBovin.ResetBindings(False)
					End If

					MajAfficheBovin()
				End If
			Else
				MajAfficheBovin()
			End If

			' The entry control is cleared on every path, including a rejected duplicate, so the
			' next number can be typed straight away.
			ctlBovin_LoadBovin.ResetBovin()
			CursorSetDefaut()

			' Repositionner le focus sur le bouton ajouter.
			Btn_AjouterBovin.Focus()
		End If
	End Sub

	''' <summary>
	''' Works on the animal bound to the panel, not on the list entry; the list only changes when
	''' Btn_ModifierBovin saves and writes the object back into _ColBovin.
	''' </summary>
	Private Sub btnMajIdentite_Click(sender As Object, e As EventArgs) Handles btnMajIdentite.Click
		Dim bov As BovinPresente = TryCast(dBindBovin.Current, BovinPresente)
		If bov IsNot Nothing Then
			CursorSetHourglass()
			BovinPresenteExtractor.ChargeIdentite(bov)
			bov.EvaluateAlertes()
			bov.NettoyerPerfLaitieres()
			MajAfficheBovin()
			CursorSetDefaut()
		End If
	End Sub

	''' <summary>
	''' Unlike the identity and milk-performance refreshes, this one clears the alerts before
	''' recomputing the category, so the alerts are rebuilt from scratch.
	''' </summary>
	Private Sub btnActualiserCategorie_Click(sender As Object, e As EventArgs) Handles btnActualiserCategorie.Click
		Dim bov As BovinPresente = TryCast(dBindBovin.Current, BovinPresente)
		If bov IsNot Nothing Then
			CursorSetHourglass()
			bov.ClearAlertes()
			BovinPresenteExtractor.DetermineCategorie(bov)
			bov.EvaluateAlertes()
			bov.NettoyerPerfLaitieres()
			MajAfficheBovin()
			CursorSetDefaut()
		End If
	End Sub

	Private Sub Btn_EffacerBovin_Click(sender As Object, e As EventArgs) Handles Btn_EffacerBovin.Click
		ResetMajBovin()
	End Sub

	''' <summary>
	''' Validate gates the whole action. The animal joins _ColBovin only after a successful save and
	''' reload, but the panel is reset whatever the save result.
	''' </summary>
	Private Sub Btn_AjouterBovin_Click(sender As Object, e As EventArgs) Handles Btn_AjouterBovin.Click
		Dim bov As BovinPresente = TryCast(dBindBovin.Current, BovinPresente)
		If bov IsNot Nothing AndAlso bov.Validate() Then
			If bov.SaveToDatabase() Then
				bov.Reload()
				_ColBovin.Add(bov)
			End If
			ResetMajBovin()
		End If
	End Sub

	''' <summary>
	''' The list entry is found by ObjectId. If no entry matches (-1), nothing is saved and the
	''' panel keeps its content; on success the saved object replaces the entry at that index.
	''' </summary>
	Private Sub Btn_ModifierBovin_Click(sender As Object, e As EventArgs) Handles Btn_ModifierBovin.Click
		Dim bov As BovinPresente = TryCast(dBindBovin.Current, BovinPresente)
		If bov IsNot Nothing AndAlso bov.Validate() Then
			Dim intIndex As Integer = _ColBovin.FindObjectIndexByGuid(bov.ObjectId)
			If intIndex <> -1 Then
				If bov.SaveToDatabase() Then
					bov.Reload()
					_ColBovin(intIndex) = bov
				End If
				ResetMajBovin()
			End If
		End If
	End Sub

	''' <summary>
	''' Delete must leave the object in the Deleted state before anything is persisted. It is
	''' removed from _ColBovin only if the save succeeds; ResetMajBovin then skips its save prompt
	''' because the state is Deleted.
	''' </summary>
	Private Sub Btn_SupprimerBovin_Click(sender As Object, e As EventArgs) Handles Btn_SupprimerBovin.Click
		Dim bov As BovinPresente = TryCast(dBindBovin.Current, BovinPresente)
		If bov IsNot Nothing Then
			Dim intIndex As Integer = _ColBovin.FindObjectIndexByGuid(bov.ObjectId)
			If intIndex <> -1 Then
				bov.Delete()
				If bov.DataState = DataState.Deleted Then
					If bov.SaveToDatabase() Then
						_ColBovin.RemoveAt(intIndex)
					End If
					ResetMajBovin()
				End If
			End If
		End If
	End Sub

	Private Sub Btn_PrintPanneauBovin_Click(sender As Object, e As EventArgs) Handles Btn_PrintPanneauBovin.Click
		PrintPanneauBovin(PanneauMode.Impression)
	End Sub

	Private Sub Btn_SavePanneauBovin_Click(sender As Object, e As EventArgs) Handles Btn_SavePanneauBovin.Click
		PrintPanneauBovin(PanneauMode.Enregistrement)
	End Sub

	''' <summary>
	''' The dialog supplies both the cancel answer and the output choice. Printing needs a chosen
	''' model type, and saving needs a non-empty folder; a missing value ends the method silently.
	''' </summary>
	Private Sub PrintPanneauBovin(mode As PanneauMode)
		Dim bov As BovinPresente = TryCast(dBindBovin.Current, BovinPresente)
		If bov IsNot Nothing Then
			Dim eventImpr As New ChoosePrinterEventArgs

			Dim typeReportSelected As Type
			Dim dirSortieWord As String
			Using frmChoosePanneau As ChoosePanneauDialog = Services.GetRequiredService(Of ChoosePanneauDialog)
				frmChoosePanneau.Mode = mode
				frmChoosePanneau.ShowDialog(InitialFormPosition.CenterParentOwner)
				eventImpr.SetReponse(frmChoosePanneau)
				If eventImpr.CancelPrint Then
					Exit Sub
				End If

				typeReportSelected = frmChoosePanneau.ModelSelected
				dirSortieWord = frmChoosePanneau.FolderSelected
			End Using

			If mode = PanneauMode.Impression Then
				If typeReportSelected Is Nothing Then
					Exit Sub
				End If
			ElseIf mode = PanneauMode.Enregistrement Then
				If String.IsNullOrEmpty(dirSortieWord) Then
					Exit Sub
				End If
			End If

			' The publipostage type is instantiated through the service container. The document
			' counts selected elements, so the animal is marked Selected before it is added, and a
			' zero count ends without output.
			Using doc As PanneauBovinBasePublipostage = CType(typeReportSelected.CreateInstance(Services), PanneauBovinBasePublipostage)
				bov.Selected = True

				doc.AjouterElement(bov)
				If doc.NombreTotalSelectionne = 0 Then
					Exit Sub
				End If

				' Document events are routed to the form only while output runs. The early exit
				' above happens before this connection, so it needs no disconnect.
				ConnectBaseFormEvents(doc)

				If mode = PanneauMode.Impression Then
					doc.Print(False, False, eventImpr)
				ElseIf mode = PanneauMode.Enregistrement Then
					' The folder path is wrapped as an IDirectoryInfo through
					' System.IO.Abstractions, which SaveAsWordFile expects.
					Dim fileSys As IFileSystem = New System.IO.Abstractions.FileSystem
					doc.SaveAsWordFile(fileSys.DirectoryInfo.New(dirSortieWord))
				End If

				DisconnectBaseFormEvents(doc)
			End Using
		End If
	End Sub

	''' <summary>
	''' Acts only on an alert that is not yet lifted. The alert is saved at once only when its
	''' animal already exists in the database (state other than Added); for a new animal the change
	''' stays on the in-memory alert.
	''' </summary>
	Private Sub btnLeverAlerte_Click(sender As Object, e As EventArgs) Handles btnLeverAlerte.Click
		Dim bov As BovinPresente = TryCast(dBindBovin.Current, BovinPresente)
		If bov IsNot Nothing Then
			Dim alerte As AlerteBovinPresente = DirectCast(dBindAlertes.Current, AlerteBovinPresente)
			If alerte IsNot Nothing AndAlso alerte.EstLevee = False Then
				alerte.LeverAlerte()
				If bov.DataState <> DataState.Added Then
					alerte.SaveToDatabase()
					dBindAlertes.ResetBindings(False)
				End If

				MajAfficheAlertes()
			End If
		End If
	End Sub

	''' <summary>
	''' Mirror of the lift action: applies only to a lifted alert, with the same rule on when the
	''' alert is saved.
	''' </summary>
	Private Sub btnReactiverAlerte_Click(sender As Object, e As EventArgs) Handles btnReactiverAlerte.Click
		Dim bov As BovinPresente = TryCast(dBindBovin.Current, BovinPresente)
		If bov IsNot Nothing Then
			Dim alerte As AlerteBovinPresente = DirectCast(dBindAlertes.Current, AlerteBovinPresente)
			If alerte IsNot Nothing AndAlso alerte.EstLevee Then
				alerte.ReactiverAlerte()
				If bov.DataState <> DataState.Added Then
					alerte.SaveToDatabase()
					dBindAlertes.ResetBindings(False)
				End If

				MajAfficheAlertes()
			End If
		End If
	End Sub

	Private Sub btnDetailAlerte_Click(sender As Object, e As EventArgs) Handles btnDetailAlerte.Click
		OuvrirDetailAlerte()
	End Sub

	''' <summary>
	''' Clears the panel first, then recomputes category, alerts and milk performances for every
	''' selected animal. MgtLecture.Start and Close bracket the loop, and the progress bar runs from
	''' 1 to the number selected.
	''' </summary>
	Private Sub btnActualiserListe_Click(sender As Object, e As EventArgs) Handles btnActualiserListe.Click
		ResetMajBovin()

		StatusSetInfo(FormIcons.Processing, "D�marrage de l'actualisation des bovins ...")
		ProgressBarInitialize(_ColBovin.SelectedItems.Count)
		CursorSetHourglass()
		MgtLecture.Start()
		Dim i As Integer = 1
		Dim intTraites As Integer = 0
		' Captured before the loop because each processed animal is deselected. Example: with 10
		' selected, 6 saved and 1 failed, the summary reports 3 unchanged.
		Dim intNbSelectionne As Integer = _ColBovin.NombreTotalSelectionne
		Dim intNbEnErreur As Integer = 0
		For Each bov As BovinPresente In _ColBovin.SelectedItems
			ProgressBarSetValue(i)
			StatusSetInfo(FormIcons.Processing, "Actualisation du bovin {0} en cours ...", bov.NumeroBovin.IdentifiantBovinFormatted)

			BovinPresenteExtractor.DetermineCategorie(bov)
			bov.EvaluateAlertes()
			bov.NettoyerPerfLaitieres()
			' An animal whose save fails is selected again, so after the run the selection holds
			' exactly the failures and the refresh button stays enabled for a retry.
			bov.Selected = False

			If bov.IsDirty Then
				If bov.SaveToDatabase() Then
					intTraites += 1
				Else
					intNbEnErreur += 1
					bov.Selected = True
				End If

				' The reload runs after a failed save as well as a successful one, so the
				' in-memory object reflects the database either way.
				bov.Reload()
			End If

			i += 1
		Next
		MgtLecture.Close()
		ProgressBarReset()
		StatusClearInfo()
		CursorSetDefaut()
		' Shows the recomputed values in the grid; CompteElements then updates the status line and
		' the refresh button from the remaining selection.
		dBindListeBovin.ResetBindings(False)
		CompteElements()

		UserMessage.MessageInformation("Actualisation termin�e", "Le traitement d'actualisation de(s) {0} bovin(s) s'est termin� avec succ�s." & Environment.NewLine & "Bilan :" & Environment.NewLine & "{1} bovin(s) modifi�(s)." & Environment.NewLine & "{2} bovin(s) non modifi�(s)." & Environment.NewLine & "{3} bovin(s) en erreur(s)." & Environment.NewLine,
			intNbSelectionne,
			intTraites,
			intNbSelectionne - intTraites - intNbEnErreur,
			intNbEnErreur)
	End Sub

	''' <summary>
	''' Reloads milk performances, then re-evaluates alerts and cleans the performances, as the
	''' other single-animal refresh actions do.
	''' </summary>
	Private Sub btnActualiserPerfLait_Click(sender As Object, e As EventArgs) Handles btnActualiserPerfLait.Click
		Dim bov As BovinPresente = TryCast(dBindBovin.Current, BovinPresente)
		If bov IsNot Nothing Then
			CursorSetHourglass()
			BovinPresenteExtractor.ChargePerformancesLaitieres(bov)
			bov.EvaluateAlertes()
			bov.NettoyerPerfLaitieres()
			MajAfficheBovin()
			CursorSetDefaut()
		End If
	End Sub

	''' <summary>
	''' Any pending edit is settled first, which may prompt to save. The panel then receives the
	''' result of Copy rather than the grid row itself.
	''' </summary>
	Private Sub dGridBovins_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dGridBovins.CellDoubleClick
		If _Mode <> ModeMajObjet.None Then
			ResetMajBovin()
		End If

		Dim bov As BovinPresente = TryCast(dBindListeBovin.Current, BovinPresente)
		If bov IsNot Nothing Then
			_Mode = ModeMajObjet.Modification

			dBindBovin.DataSource = bov.Copy
			MajAfficheBovin()
		End If
	End Sub

	''' <summary>
	''' Shows zero counts while no collection exists. The refresh button is enabled only when at
	''' least one animal is selected.
	''' </summary>
	Protected Overrides Sub OnCompteElements(e As EventArgs)
		MyBase.OnCompteElements(e)

		If _ColBovin Is Nothing Then
			StatusSetInfo(FormIcons.Information, "Nb bovins : {0}  -  Nb bovins s�lectionn�s : {1}", 0, 0)
		Else
			StatusSetInfo(FormIcons.Information, "Nb bovins : {0}  -  Nb bovins s�lectionn�s : {1}", _ColBovin.Count, _ColBovin.NombreTotalSelectionne)
			multiSelBovins.LinkedElementsCount = _ColBovin.Count

			btnActualiserListe.Enabled = (_ColBovin.NombreTotalSelectionne > 0)
		End If
	End Sub

	''' <summary>
	''' A DataState of None means nothing changed, and Deleted means the change was already handled;
	''' any other state asks the user. A Yes saves through the handler for the current _Mode, and in
	''' None mode nothing is saved. Binding the type afterwards empties the panel.
	''' </summary>
	Private Sub ResetMajBovin()
		Dim bov As BovinPresente = TryCast(dBindBovin.Current, BovinPresente)
		If bov IsNot Nothing Then
			If bov.DataState <> DataState.None AndAlso bov.DataState <> DataState.Deleted Then
				If UserMessage.MessageQuestion(MessageQuestionType.RevertQuestion, "Les donn�es ont �t� modifi�es !", "Les donn�es du bovin {0} ont �t� modifi�es.".ToFormatInvariant(bov.NumeroBovinComplet) & Environment.NewLine & "Voulez-vous enregistrer ces modifications ?") = UserMessageResponse.Yes Then
					If _Mode = ModeMajObjet.Ajout Then
						Btn_AjouterBovin_Click(Me, EventArgs.Empty)
					ElseIf _Mode = ModeMajObjet.Modification Then
						Btn_ModifierBovin_Click(Me, EventArgs.Empty)
					End If
				End If
			End If
		End If
		dBindBovin.DataSource = GetType(BovinPresente)
		_Mode = ModeMajObjet.None

		MajAfficheBovin()
	End Sub

	''' <summary>
	''' The panel is hidden when nothing is bound or _Mode is None. Otherwise Ajout mode allows only
	''' Ajouter and Effacer, and Modification allows every action except Ajouter.
	''' </summary>
	Private Sub MajAfficheBovin()
		Dim bov As BovinPresente = TryCast(dBindBovin.Current, BovinPresente)
		If bov Is Nothing Or _Mode = ModeMajObjet.None Then
			' Rien n'a �t� chargez dans le dataGrid. Feriez donc bien de tout remettre � z�ro.
			Pan_MajBovin.Visible = False
			ctlBovin_LoadBovin.PaysBovinEnabled = True
			ctlBovin_LoadBovin.NumeroBovinEnabled = True
			btnAddBovin.Enabled = True
			hdrIdentite.ValuesPrimary.Description = String.Empty

			Btn_AjouterBovin.Enabled = True
			Btn_ModifierBovin.Enabled = False
			Btn_SupprimerBovin.Enabled = False
			Btn_SavePanneauBovin.Enabled = False
			Btn_PrintPanneauBovin.Enabled = False
			Btn_EffacerBovin.Enabled = False
		Else
			' The entry control is cleared and locked while an animal is being edited, so a second
			' animal cannot be loaded over it.
			ctlBovin_LoadBovin.ResetBovin()
			ctlBovin_LoadBovin.PaysBovinEnabled = False
			ctlBovin_LoadBovin.NumeroBovinEnabled = False
			btnAddBovin.Enabled = False
			Btn_PrintPanneauBovin.Enabled = True
			Btn_EffacerBovin.Enabled = True
			If _Mode = ModeMajObjet.Ajout Then
				Btn_AjouterBovin.Enabled = True
				Btn_ModifierBovin.Enabled = False
				Btn_SupprimerBovin.Enabled = False
				Btn_SavePanneauBovin.Enabled = False
				Btn_PrintPanneauBovin.Enabled = False
				Btn_EffacerBovin.Enabled = True
			Else
				Btn_AjouterBovin.Enabled = False
				Btn_ModifierBovin.Enabled = True
				Btn_SupprimerBovin.Enabled = True
				Btn_SavePanneauBovin.Enabled = True
				Btn_PrintPanneauBovin.Enabled = True
				Btn_EffacerBovin.Enabled = True
			End If

			hdrIdentite.ValuesPrimary.Description = "ID : {0}".ToFormatInvariant(bov.IdBovin)

			MajAfficheBovinPerformance(bov)

			hdrAlertes.ValuesPrimary.Description = "Nb. alertes : {0}".ToFormatInvariant(bov.NombreAlertes)

			dBindBovin.ResetBindings(False)
			Pan_MajBovin.Visible = True

			' Refreshes the counts and the alert buttons after the panel has been rebound to the
			' current animal.
			CompteElements()

			MajAfficheAlertes()
		End If
	End Sub

	''' <summary>
	''' The lift button is enabled only for an active alert and the reactivate button only for a
	''' lifted one; with no current alert all three are disabled.
	''' </summary>
	Private Sub MajAfficheAlertes()
		Dim alerte As AlerteBovinPresente = DirectCast(dBindAlertes.Current, AlerteBovinPresente)
		If alerte Is Nothing Then
			btnLeverAlerte.Enabled = False
			btnReactiverAlerte.Enabled = False
			btnDetailAlerte.Enabled = False
		Else
			btnLeverAlerte.Enabled = Not alerte.EstLevee
			btnReactiverAlerte.Enabled = alerte.EstLevee
			btnDetailAlerte.Enabled = True
		End If
	End Sub

	''' <summary>
	''' Category VL or VT enables milk performance together with the rank field; GL enables it
	''' without the rank field; any other category, or no animal, hides everything. The performance
	''' type then picks the fields. Example: VL with MC shows the control date, best control and
	''' lactation number, and hides duration, milk, TB and TA. GL with FV hides every field but
	''' leaves the type list and refresh button enabled.
	''' </summary>
	Private Sub MajAfficheBovinPerformance(bov As BovinPresente)
		Dim bPerfLaitActivee As Boolean
		' Starts at True, but every branch for a non-Nothing animal overwrites it; with no animal,
		' bPerfLaitActivee being False already hides every field.
		Dim bPerfLaitDateeActivee As Boolean = True
		Dim bPerfDatee As Boolean = False
		Dim bPerfAutre As Boolean = False
		Dim bPerfAucune As Boolean = False
		If bov Is Nothing Then
			bPerfLaitActivee = False
			bPerfDatee = False
		Else
			Select Case bov.CodeCategorie
				Case "VL", "VT"
					bPerfLaitActivee = True
					bPerfLaitDateeActivee = True
				Case "GL"
					bPerfLaitActivee = True
					bPerfLaitDateeActivee = False
				Case Else
					bPerfLaitActivee = False
					bPerfLaitDateeActivee = False
			End Select

			Select Case bov.TypePerformanceLaitiere
				Case "MC", "MCM"
					bPerfDatee = True
					bPerfAutre = False
					bPerfAucune = False
				Case "FV"
					bPerfDatee = False
					bPerfAutre = True
					bPerfAucune = False
				Case "XX"
					bPerfDatee = False
					bPerfAutre = False
					bPerfAucune = True
				Case Else
					bPerfDatee = False
					bPerfAutre = False
					bPerfAucune = False
			End Select
		End If

		cmbTypePerfLaitiere.ListeEnabled = bPerfLaitActivee
		btnActualiserPerfLait.Enabled = bPerfLaitActivee
		txtNbRangLactActuelle.TextEnabled = bPerfLaitActivee And bPerfLaitDateeActivee
		DtPick_PerfLaitDtControle.Visible = bPerfLaitActivee And bPerfDatee
		txtNbPerfNumLact.Visible = bPerfLaitActivee AndAlso Not (bPerfAutre OrElse bPerfAucune)
		txtNbPerfDureeLact.Visible = bPerfLaitActivee AndAlso Not (bPerfDatee OrElse bPerfAutre OrElse bPerfAucune)
		txtNbPerfLait.Visible = bPerfLaitActivee AndAlso Not (bPerfDatee OrElse bPerfAutre OrElse bPerfAucune)
		txtNbPerfTB.Visible = bPerfLaitActivee AndAlso Not (bPerfDatee OrElse bPerfAutre OrElse bPerfAucune)
		txtNbPerfTA.Visible = bPerfLaitActivee AndAlso Not (bPerfDatee OrElse bPerfAutre OrElse bPerfAucune)
		txtNbLaitMeilleurCtle.Visible = bPerfLaitActivee And bPerfDatee
	End Sub

	''' <summary>
	''' Settles any pending edit first. With no event, the grid is bound to the type and an empty
	''' collection is created; otherwise the event's animals are loaded and all start unselected.
	''' </summary>
	Private Sub LoadListeBovin()
		ResetMajBovin()

		Dim evt As Evenement = TryCast(dBindEvenement.Current, Evenement)
		If evt Is Nothing Then
			dBindListeBovin.DataSource = GetType(BovinPresente)
			_ColBovin = BovinPresenteCollection.NewInstance
		Else
			_ColBovin = BovinPresenteCollection.Load(evt)
			_ColBovin.SelectNone()
			dBindListeBovin.DataSource = _ColBovin
		End If

		CompteElements()
	End Sub

#End Region

#Region "Chargement des manifestions"
	''' <summary>
	''' Each combo item is keyed by IdEvenement, shows the title and carries the event as its model.
	''' With no year or no events the list header is disabled, and the animal list is reloaded in
	''' every case.
	''' </summary>
	Private Sub LoadComboManifestation()
		ResetMajBovin()

		If ctlAnnee.Annee Is Nothing Then
			cmbManifestation.Clear()
		Else
			Dim coll As New IntegerComboItemCollection
			For Each evt As Evenement In EvenementCollection.Load(ctlAnnee.Annee.ToOldAnnee)
				coll.Add(evt.IdEvenement, evt.Titre, evt)
			Next

			cmbManifestation.Initialize(coll)
		End If

		If cmbManifestation.Count = 0 Then
			hdrListeBovins.Enabled = False
		Else
			hdrListeBovins.Enabled = True
			cmbManifestation.Select()
		End If

		LoadListeBovin()
	End Sub

#End Region

#Region "Gestion de la liste des alertes"

	''' <summary>
	''' Needs both a current alert and a current animal. The detail form comes from the service
	''' container and is disposed when the dialog closes.
	''' </summary>
	Private Sub OuvrirDetailAlerte()
		Dim alert As AlerteBovinPresente = DirectCast(dBindAlertes.Current, AlerteBovinPresente)
		Dim bov As BovinPresente = DirectCast(dBindBovin.Current, BovinPresente)

		If alert IsNot Nothing AndAlso bov IsNot Nothing Then
			Using frmAlerte As MajAlerte = Services.GetRequiredService(Of MajAlerte)
				frmAlerte.Alerte = alert
				frmAlerte.Bovin = bov
				frmAlerte.ShowDialog(InitialFormPosition.CenterParentOwner)
			End Using
		End If
	End Sub
#End Region

#Region "Evenements des �l�ments graphiques"
	''' <summary>
	''' Keeps the list header count in step with every change to the bound list.
	''' </summary>
	Private Sub dBindListeBovin_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles dBindListeBovin.ListChanged
		hdrListeBovins.ValuesPrimary.Description = "Nb : {0}".ToFormatInvariant(dBindListeBovin.Count)
	End Sub

	Private Sub dBindBovin_DataSourceChanged(sender As Object, e As EventArgs) Handles dBindBovin.DataSourceChanged
		' Mono's BindingSource drops the designer's DataMember "Alertes", so the alerts follow the animal here.
		dBindAlertes.DataSource = If(CObj(TryCast(dBindBovin.Current, BovinPresente)?.Alertes), GetType(AlerteBovinPresente))
	End Sub

	''' <summary>
	''' Commits any pending edit on the previous alert before the buttons are recomputed; the type
	''' test skips the empty placeholder.
	''' </summary>
	Private Sub dBindAlertes_CurrentChanged(sender As Object, e As EventArgs) Handles dBindAlertes.CurrentChanged
		dBindAlertes.EndEdit()
		If TypeOf dBindAlertes.Current Is AlerteBovinPresente Then
			MajAfficheAlertes()
		End If
	End Sub

	Private Sub dGridAlertes_DoubleClick(sender As Object, e As EventArgs) Handles dGridAlertes.DoubleClick
		OuvrirDetailAlerte()
	End Sub

	''' <summary>
	''' Commits check-box edits immediately, so the change to Selected is counted without leaving
	''' the cell; ResetCurrentItem then redraws the row.
	''' </summary>
	Private Sub dGridListeBovins_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dGridBovins.CurrentCellDirtyStateChanged
		If TypeOf DirectCast(sender, DataGridView).CurrentCell Is DataGridViewCheckBoxCell Then
			dGridBovins.CommitEdit(DataGridViewDataErrorContexts.Commit)
			CompteElements()
			dBindListeBovin.ResetCurrentItem()
		End If
	End Sub

	Private Sub dGridListeBovins_DataSourceChanged(sender As Object, e As EventArgs) Handles dGridBovins.DataSourceChanged
		CompteElements()
	End Sub

	Private Sub ctlAnnee_AnneeChanged(sender As Object, e As EventArgs) Handles ctlAnnee.AnneeChanged
		' Remembers whether painting was already suspended, so a caller that suspended it is not
		' resumed early by this handler.
		Dim bIsPaintingSuspend As Boolean = PaintingSuspend
		CursorSetHourglass()
		If Not bIsPaintingSuspend Then
			SuspendRefresh()
		End If

		LoadComboManifestation()

		If Not bIsPaintingSuspend Then
			ResumeRefresh()
		End If
		CursorSetDefaut()
	End Sub

	''' <summary>
	''' Rebinds dBindEvenement to the chosen event, or to the type when there is none, before
	''' LoadListeBovin reads dBindEvenement.Current.
	''' </summary>
	Private Sub cmbManifestation_ValueChanged(sender As Object, e As EventArgs) Handles cmbManifestation.ValueChanged
		Dim bIsPaintingSuspend As Boolean = PaintingSuspend
		Cursor = Cursors.WaitCursor
		If Not bIsPaintingSuspend Then
			SuspendRefresh()
		End If

		Dim evt As Evenement = DirectCast(cmbManifestation.SelectedModel, Evenement)
		If evt Is Nothing Then
			dBindEvenement.DataSource = GetType(Evenement)
		Else
			dBindEvenement.DataSource = evt
		End If
		LoadListeBovin()

		If Not bIsPaintingSuspend Then
			ResumeRefresh()
		End If
		Cursor = Cursors.Default
	End Sub
#End Region

End Class
