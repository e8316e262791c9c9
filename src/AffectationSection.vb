Imports GallaTor.Objets.References
Imports GallaTor.UI.Core
Imports GallaTor.UI.Specialized
Imports Lordaren.Core.Data
Imports Lordaren.Data
Imports Lordaren.Elevage.Objets.ManifElevage

''' <summary>
''' Screen for placing present animals of a race into a section. The left grid lists animals of
''' the selected event and race whose section is wrong or missing, and the right grid lists
''' those in the selected section.
''' </summary>
Public NotInheritable Class AffectationSection
    ''' <summary>
    ''' Section par défaut à sélectionner dans le combo (Facultatif). Rempli uniquement depuis l'écran "Gestion des catalogues"
    ''' </summary>
    ''' <remarks></remarks>
    Private _InitSection As Section
    ''' <summary>
    ''' Collection "locale" des bovins encore présents disponibles pour l'affectation
    ''' </summary>
    ''' <remarks></remarks>
    Private _ColDispo As BovinPresenteCollection
    ''' <summary>
    ''' Collection "locale" des bovins déjà affectés à la section en cours
    ''' </summary>
    ''' <remarks></remarks>
    Private _ColAffecte As BovinPresenteCollection
    ''' <summary>
    ''' Utilisé comme drapeau lors du chargement des données. Indique que le chargement en cours ne doit pas déclencher d'actions
    ''' </summary>
    ''' <remarks></remarks>
    Private _IsLoading As Boolean

    Public Sub New(ByVal services As IServiceProvider)
        MyBase.New(services)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Must be set before the form loads, because LoadCombos reads it only once, during Load.
    ''' </summary>
    Public Property SectionInitiale As Section
        Get
            Return _InitSection
        End Get
        Set(ByVal value As Section)
            _InitSection = value
        End Set
    End Property

    ''' <summary>
    ''' The combos are filled before MajAffiche so the button states reflect the initial
    ''' selection.
    ''' </summary>
    Private Sub For_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Remplissage des combos
        ctlAnnee.FillAnnees(2006)
        Me.LoadCombos()

        'Affichage des données
        Me.MajAffiche()
    End Sub

    ''' <summary>
    ''' Charge les combos Annee, puis suivant la section sélectionné par paramètre, Manifestation -> Race -> Section
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadCombos()
        'Récupération des données provenant directement du paramétrage, au moment de l'appel de l'écran (à null si pas de données)
        Dim initEvtId As Integer
        Dim initRacId As Integer
        Dim initSecId As Integer

        'Lancement du début de chargement, qui fonctionne en cascade
        If _InitSection IsNot Nothing Then
            Dim race As Groupe = _InitSection.GroupeRace
            ' Without a race nothing is selected, and the method returns before the lock step,
            ' so the lists keep their enabled state.
            If race Is Nothing Then
                Return
            End If

            Dim evt As Evenement = race.Manifestation
            initEvtId = evt.IdEvenement
            initRacId = race.IdGroupe
            initSecId = _InitSection.IdSection

            'Repositionne le flag comme si on avait fait une sélection à la main
            _IsLoading = True

            'Par contre, lance le chargement de l'ensemble des combos, à reculons !
            ctlAnnee.Annee = evt.Annee.ToRenewedAnnee()

            'Lance le chargement de la manifestation, puis les races, sections, et bovins
            Me.LoadComboManifestation(ctlAnnee.Annee.ToOldAnnee(), initEvtId)
            ' While _IsLoading is True the ValueChanged handlers return early. Loading the
            ' manifestation and race with preselected IDs therefore does not cascade into
            ' reloading the lists with default selections.
            Me.LoadComboRace(cmbManifestation.GiveSelectedModel(Of Evenement), initRacId)
            Dim rac As Groupe = cmbRace.GiveSelectedModel(Of Groupe)
            dBindManifestation.DataSource = cmbManifestation.GiveSelectedModel(Of Evenement)
            dBindRace.DataSource = rac

            ' Cleared before the section load so that cmbSection_ValueChanged runs normally,
            ' binding the section details and loading the bovins.
            _IsLoading = False

            Me.LoadComboSection(rac, initSecId)

        Else
            'S'il n'y a pas de section initiale, on réagit comme si c'était une sélection à la main
            ctlAnnee.SelectFirstItem()
        End If

        'Verrouille ou déverrouille les contrôles en fonction de la présence de données initiales.
        Dim isLocked = (_InitSection Is Nothing)
        ' The lists stay editable only when no initial section was given. Otherwise the user
        ' is held to that section.
        ctlAnnee.ListeEnabled = isLocked
        cmbManifestation.ListeEnabled = isLocked
        cmbRace.ListeEnabled = isLocked
        cmbSection.ListeEnabled = isLocked
    End Sub

    Private Sub LoadComboManifestation(ByVal an As Annee)
        LoadComboManifestation(an, 0)
    End Sub

    ''' <summary>
    ''' An initManif of 0 means no preselection, so an item whose ID is 0 cannot be preselected
    ''' this way. The race and section loaders below follow the same rule.
    ''' </summary>
    Private Sub LoadComboManifestation(ByVal an As Annee, ByVal initManif As Integer)
        If an Is Nothing Then
            cmbManifestation.Clear()
        Else
            Dim col As New IntegerComboItemCollection

            For Each eve In EvenementCollection.Load(an)
                col.Add(eve.IdEvenement, eve.Titre, eve)
            Next

            If initManif = 0 Then
                cmbManifestation.Initialize(col)
            Else
                cmbManifestation.Initialize(col, initManif)
            End If
        End If
    End Sub

    Private Sub LoadComboRace(ByVal evt As Evenement)
        LoadComboRace(evt, 0)
    End Sub

    Private Sub LoadComboRace(ByVal evt As Evenement, ByVal initRace As Integer)
        If evt Is Nothing Then
            cmbRace.Clear()
        Else
            Dim col As New IntegerComboItemCollection

            For Each grp In GroupeCollection.Load(evt)
                col.Add(grp.IdGroupe, grp.Titre, grp)
            Next

            If initRace = 0 Then
                cmbRace.Initialize(col)
            Else
                cmbRace.Initialize(col, initRace)
            End If
        End If
    End Sub

    Private Sub LoadComboSection(ByVal rac As Groupe)
        LoadComboSection(rac, 0)
    End Sub

    Private Sub LoadComboSection(ByVal rac As Groupe, ByVal initSection As Integer)
        If rac Is Nothing Then
            cmbSection.Clear()
        Else
            Dim col As New IntegerComboItemCollection

            For Each sec In SectionCollection.Load(rac, False)
                col.Add(sec.IdSection, sec.Description, sec)
            Next

            If initSection = 0 Then
                cmbSection.Initialize(col)
            Else
                cmbSection.Initialize(col, initSection)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The counts come from the binding sources, so they match the rows shown.
    ''' </summary>
    Protected Overrides Sub OnCompteElements(ByVal e As EventArgs)
        Me.StatusSetInfo(FormIcons.Information, "Nb de bovins non affectés : {0} - Nb de bovins affectés : {1}", Me.dBindBovinsDispos.Count, Me.dBindBovinsAffectes.Count)

        MyBase.OnCompteElements(e)
    End Sub

    ''' <summary>
    ''' Recharge les colletions "Dispos" et "Affectés" en fonction des sélections courantes dans les combos
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadBovins()
        Dim evt As Evenement = cmbManifestation.GiveSelectedModel(Of Evenement)
        Dim rac As Groupe = cmbRace.GiveSelectedModel(Of Groupe)
        Dim sec As Section = cmbSection.GiveSelectedModel(Of Section)

        ' Or evaluates both operands. If either selection is missing, both grids are left
        ' empty with typed data sources so the columns still bind, and the collections from
        ' the previous load are kept.
        If rac Is Nothing Or sec Is Nothing Then
            dBindBovinsDispos.DataSource = GetType(BovinPresente)
            dBindBovinsAffectes.DataSource = GetType(BovinPresente)
        Else
            ' The available list depends only on the event and the race, not on the selected
            ' section. It holds every present animal of the race whose section is wrong or
            ' missing.
            _ColDispo = BovinPresenteCollection.Load(evt, rac, TypeSelectionBovinPresente.AvecSectionFausse, Nothing)
            _ColAffecte = BovinPresenteCollection.Load(sec)

            dBindBovinsDispos.DataSource = _ColDispo
            dBindBovinsAffectes.DataSource = _ColAffecte

            'L'affichage est mis à jour lors du changement de données
            Me.MajAffiche()
        End If
    End Sub

#Region "Gère l'utilisabilité de certains contrôles"
    Private Sub MajAffiche()
        Me.MajAfficheRaces()
        Me.MajAfficheSection()

        'Si le compte est visible : MAJ
        Me.CompteElements()
    End Sub

    Private Sub MajAfficheRaces()
        Dim rac As Groupe = cmbRace.GiveSelectedModel(Of Groupe)
        If rac Is Nothing Then
            btnEnvoyerCatalogue.Visible = False
            btnAnnulerEnvoiCatalogue.Visible = False
            dtPickDtEnvoiCatalogue.Visible = False
            btnRenumeroter.Enabled = False
            btnAffectationAuto.Enabled = False
            btnRemoveAllSections.Enabled = False
        Else
            ' Once the catalogue is sent, only cancelling stays available. Renumbering,
            ' automatic placement and removal from all sections are disabled.
            btnEnvoyerCatalogue.Visible = Not rac.CatalogueEnvoye
            btnAnnulerEnvoiCatalogue.Visible = rac.CatalogueEnvoye
            dtPickDtEnvoiCatalogue.Visible = rac.CatalogueEnvoye
            btnRenumeroter.Enabled = Not rac.CatalogueEnvoye
            btnAffectationAuto.Enabled = Not rac.CatalogueEnvoye
            btnRemoveAllSections.Enabled = Not rac.CatalogueEnvoye
        End If
    End Sub

    Private Sub MajAfficheSection()
        If cmbSection.SelectedModel Is Nothing Then
            btnAddSection.Enabled = False
            btnAddAllSection.Enabled = False
            btnRemoveSection.Enabled = False
            btnRemoveAllSection.Enabled = False
        Else
            ' Each move button is enabled only when its source list has rows.
            btnAddSection.Enabled = dBindBovinsDispos.Count > 0
            btnAddAllSection.Enabled = dBindBovinsDispos.Count > 0
            btnRemoveSection.Enabled = dBindBovinsAffectes.Count > 0
            btnRemoveAllSection.Enabled = dBindBovinsAffectes.Count > 0
        End If
    End Sub
#End Region

#Region "Affectation automatique des bovins"
    ''' <summary>
    ''' Lance l'affectation automatique, suivant le type demandé par paramètre
    ''' </summary>
    ''' <param name="onlyRemove">Contrairement à son nom, une valeur à False n'enlève que les bovins qui ne sont pas éligibles à une section
    ''' tandis qu'une valeur à True enlève tous les bovins de toutes les sections</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function AffectationAuto(ByVal onlyRemove As Boolean) As Boolean
        'Renvoyer un message à l'utilisateur avant de lancer ce processus automatique qui écrase les données saisies précédemment
        If onlyRemove Then
            ' The confirmation comes first. Declining returns False without touching the
            ' database or reloading the grids.
            If UserMessage.MessageQuestion(MessageQuestionType.Warning, "Attention !", "Cette action va supprimer les bovins de toutes les sections de la race sélectionnée." & Environment.NewLine & "Voulez-vous continuer ?") = UserMessageResponse.No Then
                Return False
            End If
        Else
            If UserMessage.MessageQuestion(MessageQuestionType.Warning, "Attention !", "L'affectation automatique va répartir automatiquement les bovins dans les sections qui conviennent et procéder à la renumérotation. Votre ancienne répartition sera par conséquent modifiée, tout comme la numérotation actuelle des bovins." & Environment.NewLine & "Voulez-vous continuer ?") = UserMessageResponse.No Then
                Return False
            End If
        End If

        'Le traitement suppose que l'utilisateur a préalablement sélectionné une race, une section, et que tous les autres éléments ont été chargés.
        Dim hasSucceded As Boolean = False
        ' A manifestation and a race are both required. Without either, the function returns
        ' False before opening a transaction and without reloading.
        Dim evt As Evenement = Me.cmbManifestation.GiveSelectedModel(Of Evenement)
        If evt Is Nothing Then
            Return hasSucceded
        End If

        Dim race As Groupe = Me.cmbRace.GiveSelectedModel(Of Groupe)
        If race Is Nothing Then
            Return hasSucceded
        End If

        ' Every save below runs in this one transaction, so a failure at any step undoes
        ' removals, placements and renumbering together.
        Using db As NewLordarenDataWorker = NewEdeDataWorker.NewInstance()
            Dim myTransaction As Guid = db.BeginTransaction()
            'Récupérer les sections pour la race en cours
            Dim colSections As SectionCollection = SectionCollection.Load(race, False)

            ' If no section collection is returned, control falls through to
            ' MyExceptionHandler and the whole operation is rolled back as a failure.
            If colSections IsNot Nothing Then
                'Convertir les sections en dictionnaire pour accéder rapidement à ses propriétés
                Dim realDictSection As Dictionary(Of Integer, Section) = colSections.ToDictionary(Function(s) s.IdSection)

                'Récupérer tous les bovins présents pour la race en cours
                Dim colPresents As BovinPresenteCollection = BovinPresenteCollection.Load(race)
                If colPresents IsNot Nothing AndAlso colPresents.Count > 0 Then
                    'Vérifier si chaque bovin est éligible à la section qui l'accueille actuellement. Sinon, lui retirer
                    For Each bov In colPresents
                        ' With onlyRemove True every animal of the race loses its section.
                        ' With False only those that fail EstValideSection for their current
                        ' section do.
                        If onlyRemove Then
                            'Si on retire tout : retirer tout de suite
                            bov.RetirerSection(True)
                            If Not bov.SaveToDatabase() Then
                                GoTo MyExceptionHandler
                            End If
                        Else
                            'Sinon, retirer les animaux qui ne correspondent pas à leur section
                            If Not bov.EstValideSection(realDictSection(bov.CodeSection)) Then
                                bov.RetirerSection(True)
                                If Not bov.SaveToDatabase() Then
                                    GoTo MyExceptionHandler
                                End If
                            End If
                        End If
                    Next
                End If

                'Si on n'a fait qu'enlever : fini
                If Not onlyRemove Then
                    'Récupérer tous les bovins présents pour la race en cours, mais qui ne sont pas valides car section fausse (absent ou pas encore affecté)
                    Dim colPresentsValides As BovinPresenteCollection = BovinPresenteCollection.Load(evt, race, TypeSelectionBovinPresente.AvecSectionFausse, Nothing)
                    ' This second load runs after the removals, so it includes the animals
                    ' just taken out as well as those never placed.
                    If colPresentsValides Is Nothing Then
                        GoTo MyExceptionHandler
                    End If

                    'Puis, relancer la boucle sur tous les sections, et affecter l'animal à la première section possible
                    Me.ProgressBarInitialize(colPresentsValides.Count)
                    ' The counter advances per animal, not per section tried, so the bar ends
                    ' at the number of animals examined.
                    Dim count As Integer = 1
                    ' First fit: each animal goes to the first section, in collection order,
                    ' that it is valid for. An animal that fits none stays unplaced, and
                    ' reordering the sections changes the result.
                    For Each bov In colPresentsValides
                        For Each sec In colSections
                            Me.StatusSetInfo(FormIcons.Processing, "Affectation du bovin {0} à une section en cours ...", bov.NumeroBovinComplet)
                            Me.ProgressBarSetValue(count)

                            If bov.EstValideSection(sec) Then
                                bov.IntegrerSection(sec)
                                If Not bov.SaveToDatabase() Then
                                    GoTo MyExceptionHandler
                                End If
                                Exit For
                            End If
                        Next

                        'On incrémente le compteur
                        count += 1
                    Next

                    ' The renumbering that follows reuses db, so its writes join this
                    ' transaction and are committed or rolled back together with the
                    ' placements.
                    Me.ResetAllStatusInfo()

                    'En dernier lieu, renumérotation des bovins
                    If Not RenumeroterGroupe(False, db) Then
                        GoTo MyExceptionHandler
                    End If
                End If

                db.CommitTransaction(myTransaction)

                If onlyRemove Then
                    UserMessage.MessageInformation("Action terminée", "Le retrait des bovins de toutes les sections relatives à la race sélectionnée s'est terminée avec succès.")
                Else
                    UserMessage.MessageInformation("Affectation automatique terminée", "L'affectation automatique des bovins correspondant à la race sélectionnée s'est terminée avec succès.")
                End If
                hasSucceded = True

                ' Leaving the Using block by GoTo still disposes db. The error block is
                ' skipped, so no rollback follows the commit.
                GoTo MyExiting
            End If

' Reached on any failed save, failed load or missing section collection. The message matches the
' mode, then the transaction is rolled back.
MyExceptionHandler:
            If onlyRemove Then
                UserMessage.MessageCritical("Traitement en erreur", "Le retrait des bovins de toutes les sections relatives à la race sélectionnée ne s'est pas déroulée correctement.")
            Else
                UserMessage.MessageCritical("Affectation automatique en erreur", "L'affectation automatique ne s'est pas déroulée correctement.")
            End If
            Me.ResetAllStatusInfo()
            db.RollbackTransaction(myTransaction)
        End Using

' Reached after success and after failure alike, but not after the early returns. Reloading here
' makes the grids show the database state after the commit or the rollback.
MyExiting:
        'Relancer le chargement des sections suivant les options par défaut
        Me.LoadBovins()
        Return hasSucceded
    End Function
#End Region

#Region "Renumérotatation des bovins du groupe"
    ''' <summary>
    ''' Renumérote les bovins de la RACE sélectionnée suivant un ordre croissant de n° IPG. De 1 à X, sans prise en compte de la section concernée.<br/>
    ''' A faire avant l'envoi du catalogue. Sinon la renumérotation n'est pas permise par le système.
    ''' </summary>
    ''' <param name="showMessages">Si True, affiche un message lors du lancement du traitement par l'utilisateur ; Sinon, ne retourne aucun message utilisateur</param>
    ''' <param name="parentDb">DBWorker solicité dans le cadre de l'affectation automatique</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RenumeroterGroupe(ByVal showMessages As Boolean, ByVal parentDb As NewLordarenDataWorker) As Boolean
        If showMessages Then
            If UserMessage.MessageQuestion(MessageQuestionType.Warning, "Attention !", "La renumérotation des bovins va être réalisée. La numérotation actuelle des bovins sera par conséquent modifiée." & Environment.NewLine & "Voulez-vous continuer ?") = UserMessageResponse.No Then
                Return False
            End If
        End If

        'Le traitement suppose que l'utilisateur a préalablement sélectionné une race, une section, et que tous les autres éléments ont été chargés.
        Dim hasSucceded As Boolean = False
        Dim race As Groupe = Me.cmbRace.GiveSelectedModel(Of Groupe)
        If race Is Nothing Then
            Return hasSucceded
        End If

        Dim db As NewLordarenDataWorker
        Dim myTransaction As Guid
        Dim dbInitialized As Boolean
        ' When a caller passes its worker, this method joins the caller's transaction. It
        ' never begins, commits, rolls back or disposes it, and leaves all of that to the
        ' caller.
        If parentDb Is Nothing Then
            db = NewEdeDataWorker.NewInstance()
            dbInitialized = False
        Else
            db = parentDb
            dbInitialized = True
        End If

        ' myTransaction is assigned only on this path and is used only under the same
        ' condition further down.
        If Not dbInitialized Then
            myTransaction = db.BeginTransaction()
        End If

        Dim colSections As SectionCollection = SectionCollection.Load(race, False)
        ' If no section collection comes back, control falls through to MyExceptionHandler and
        ' the work counts as failed.
        If colSections IsNot Nothing Then
            Dim nbMaxBovins As Integer = race.NombreBovins
            Dim formatString As String
            ' The width grows with the race's animal count. 50 animals give "00", so the 7th
            ' becomes "07"; 150 give "000" ("007"); 1500 give "0000" ("0007").
            If nbMaxBovins > 999 Then
                formatString = "0000"
            ElseIf nbMaxBovins > 99 Then
                formatString = "000"
            Else
                formatString = "00"
            End If

            ' The bar's maximum is race.NombreBovins, but the loop advances once per animal
            ' actually found in a section. The closing message also reports NombreBovins.
            Me.ProgressBarInitialize(nbMaxBovins)
            ' The counter runs across all sections in the order the collection returns them.
            ' Numbers are therefore continuous for the whole race and start again at 1 only on
            ' each call.
            Dim count As Integer = 1
            For Each sec In colSections
                Dim colBovinsSection As BovinPresenteCollection = BovinPresenteCollection.Load(sec)
                ' One section failing to load aborts the whole renumbering. With its own
                ' transaction, every number already written is rolled back.
                If colBovinsSection Is Nothing Then
                    'Annuler les effets si la récupération des bovins ne peut pas se faire
                    GoTo MyExceptionHandler
                End If

                For Each bov In colBovinsSection
                    Me.StatusSetInfo(FormIcons.Processing, "Renumérotation du bovin {0} en cours ...", bov.NumeroBovinComplet)
                    Me.ProgressBarSetValue(count)

                    'Nous allons simplement mettre à jour le n° d'ordre, sans trop réfléchir car nous sommes censés être avant l'envoi du catalogue
                    'L'enregistrement individuel permet de gérer les traitements sur les messages d'erreur
                    bov.NumeroOrdre = count.ToString(formatString, System.Globalization.CultureInfo.InvariantCulture)
                    If Not bov.SaveToDatabase() Then
                        'Annuler les effets si la mise à jour d'un bovin ne passe pas
                        GoTo MyExceptionHandler
                    End If

                    'On incrémente le compteur
                    count += 1
                Next
            Next

            If Not dbInitialized Then
                db.CommitTransaction(myTransaction)
            End If
            Me.ResetAllStatusInfo()
            If showMessages Then
                UserMessage.MessageInformation("Renumérotation terminée", "La renumérotation de {0} bovin(s) s'est terminée avec succès.", nbMaxBovins)
            End If
            hasSucceded = True

            'Default Exit
            GoTo MyExiting
        End If

MyExceptionHandler:
        If showMessages Then
            UserMessage.MessageCritical("Renumérotation en erreur", "La renumérotation ne s'est pas déroulée correctement.")
        End If

        Me.ResetAllStatusInfo()
        If Not dbInitialized Then
            db.RollbackTransaction(myTransaction)
        End If

MyExiting:
        ' Only a worker created here is disposed. A caller's worker stays open so the caller
        ' can commit it.
        If Not dbInitialized Then
            db.Dispose()
        End If

        'Relancer le chargement des sections suivant les options par défaut
        Me.LoadBovins()
        Return hasSucceded
    End Function
#End Region

#Region "Affectation manuelle des bovins au groupe"
    ''' <summary>
    ''' Affecte un bovin de la liste des disponibles vers la ou les section(s) sélectionnées
    ''' </summary>
    ''' <remarks>Pas de traitement manuel quelconque. Juste sélection ou pas</remarks>
    Private Sub AjouterBovinSection()
        Dim bov As BovinPresente = CType(dBindBovinsDispos.Current, BovinPresente)
        If bov Is Nothing Then
            Return
        End If

        Dim sec As Section = cmbSection.GiveSelectedModel(Of Section)
        If sec Is Nothing Then
            Return
        End If

        ' The index is taken before saving so the animal can be moved between collections by
        ' position once the save succeeds.
        Dim index = Me._ColDispo.FindObjectIndexByGuid(bov.ObjectId)
        If index = -1 Then
            Return
        End If

        bov.IntegrerSection(sec)
        ' On a failed save the animal is reloaded from the database and both lists stay
        ' unchanged.
        If Not bov.SaveToDatabase() Then
            'Annuler les effets si la mise à jour d'un bovin ne passe pas
            bov.Reload()
            Return
        End If

        'Transfère le bovin dans la collection des bovins affectés
        _ColDispo.RemoveAt(index)
        ' The collections are changed directly, so both binding sources are reset afterwards
        ' to make the grids show the move.
        _ColAffecte.Add(bov)

        'Remet à jour l'affichage
        dBindBovinsDispos.ResetBindings(False)
        dBindBovinsAffectes.ResetBindings(False)

        Me.MajAffiche()
    End Sub
    ''' <summary>
    ''' Retire le bovin sélectionné de la liste des affectés vers les disponibles
    ''' </summary>
    ''' <remarks>Désaffecte les lactations du groupe si la race sélectionnée n'est pas encore envoyée</remarks>
    Private Sub RetirerBovinSection()
        Dim rac As Groupe = cmbRace.GiveSelectedModel(Of Groupe)
        If rac Is Nothing Then
            Return
        End If

        Dim bov As BovinPresente = CType(dBindBovinsAffectes.Current, BovinPresente)
        If bov Is Nothing Then
            Return
        End If

        Dim index = _ColAffecte.FindObjectIndexByGuid(bov.ObjectId)
        If index = -1 Then
            Return
        End If

        ' The flag is True only while the catalogue has not been sent. Per the method's
        ' remark, the lactations are then unassigned as well.
        bov.RetirerSection(Not rac.CatalogueEnvoye)
        If Not bov.SaveToDatabase() Then
            'Annuler les effets si la mise à jour de la lactation ne passe pas
            bov.Reload()
            Return
        End If

        'Transfère le bovin dans la collection des bovins non affectés
        _ColAffecte.RemoveAt(index)
        _ColDispo.Add(bov)

        'Remet à jour l'affichage
        dBindBovinsDispos.ResetBindings(False)
        dBindBovinsAffectes.ResetBindings(False)

        Me.MajAffiche()
    End Sub
#End Region

#Region "Actions déclenchées depuis les contrôles"
    Private Sub Btn_Fermer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Fermer.Click
        Me.Close()
    End Sub

#Region "Envoi du catalogue à l'imprimeur"
    ''' <summary>
    ''' Déclenche l'envoi du catalogue à l'imprimeur, via l'objet bindable Groupe
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnEnvoyerCatalogue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEnvoyerCatalogue.Click
        Dim rac As Groupe = cmbRace.GiveSelectedModel(Of Groupe)
        If rac Is Nothing Then
            Return
        End If

        'Renvoyer un message à l'utilisateur avant de lancer ce processus automatique qui écrase les données saisies précédemment
        UserMessage.MessageInformation("Information", "Avant de valider l'envoi du catalogue, une dernière renumérotation va être réalisée automatiquement pour tous les animaux mis en section dans cette race.")
        ' The catalogue is marked as sent only if this renumbering, run in its own
        ' transaction, succeeds.
        If Me.RenumeroterGroupe(False, Nothing) Then
            'Déclenche l'envoi du catalogue chez le catalogueur
            Call rac.EnvoyerCatalogue()

            'Sauvegarder les propriétés du groupe une fois modifiées
            rac.SaveToDatabase()
            ' Reloading makes CatalogueEnvoye reflect what was stored before the buttons are
            ' updated.
            rac.Reload()

            Me.MajAfficheRaces()
        End If
    End Sub

    ''' <summary>
    ''' Déclenche l'annulation de l'envoi du catalogue à l'imprimeur, via l'objet bindable Groupe
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnAnnulerEnvoiCatalogue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnnulerEnvoiCatalogue.Click
        Dim rac As Groupe = cmbRace.GiveSelectedModel(Of Groupe)
        If rac Is Nothing Then
            Return
        End If

        'Annule l'envoi du catalogue chez le catalogueur
        Call rac.AnnulerEnvoiCatalogue()

        'Sauvegarder les propriétés du groupe une fois modifiées
        rac.SaveToDatabase()
        rac.Reload()

        Me.MajAfficheRaces()
    End Sub
#End Region

#Region "Affectation automatique avec renumérotation"
    ''' <summary>
    ''' Déclenche l'affectation automatique des bovins présents dans les sections concernées, puis la renumérotation des bovins
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnAffectationAuto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAffectationAuto.Click
        ' The return value is ignored because AffectationAuto shows its own outcome messages.
        Me.AffectationAuto(False)
    End Sub

    ''' <summary>
    ''' Déclenche la renumérotation des bovins de la race sélectionnée
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnRenumeroter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRenumeroter.Click
        Me.RenumeroterGroupe(True, Nothing)
    End Sub
#End Region

#Region "Ajouter/Retirer de ou à une section"
    Private Sub btnAddSection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddSection.Click
        Me.AjouterBovinSection()
    End Sub

    Private Sub btnAddAllSection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddAllSection.Click
        Dim sec As Section = cmbSection.GiveSelectedModel(Of Section)
        If sec Is Nothing Then
            Return
        End If

        'Affecte toute la liste à la section
        For Each bov In Me._ColDispo
            ' There is no eligibility check here: every available animal goes to the section,
            ' and any mismatch then shows as red cells.
            bov.IntegrerSection(sec)
            ' Save failures are ignored. The reload below makes the grids show only what was
            ' actually stored.
            bov.SaveToDatabase()
        Next

        'Relancer le chargement des sections suivant les options par défaut
        Me.LoadBovins()
    End Sub

    Private Sub btnRemoveSection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveSection.Click
        Me.RetirerBovinSection()
    End Sub

    Private Sub btnRemoveAllSection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveAllSection.Click
        Dim rac As Groupe = cmbRace.GiveSelectedModel(Of Groupe)
        If rac Is Nothing Then
            Return
        End If

        'Retire toute la liste de la section
        For Each bov In Me._ColAffecte
            ' The loop changes the objects but not the collection, so enumerating _ColAffecte
            ' stays valid. The flag follows the same catalogue rule as a single removal.
            bov.RetirerSection(Not rac.CatalogueEnvoye)
            ' Save failures are ignored. The reload below shows what was actually stored.
            bov.SaveToDatabase()
        Next

        'Relancer le chargement des sections suivant les options par défaut
        Me.LoadBovins()
    End Sub

    Private Sub btnRemoveAllSections_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveAllSections.Click
        ' The True flag removes every animal of the race from all sections, without placing or
        ' renumbering them.
        Me.AffectationAuto(True)
    End Sub
#End Region

#Region "Chargement des combos"
    Private Sub ctlAnnee_AnneeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ctlAnnee.AnneeChanged
        ' Set while LoadCombos preselects an initial section, so this cascade does not
        ' overwrite it.
        If _IsLoading Then
            Return
        End If

        'Si aucune valeur n'est sélectionnée : on clear
        If ctlAnnee.Annee Is Nothing Then
            cmbManifestation.Clear()
        Else
            'Sinon, remplir la manifestation avec la nouvelle année
            Me.LoadComboManifestation(ctlAnnee.Annee.ToOldAnnee())
        End If

        'Met à jour l'affichage
        Me.MajAffiche()
    End Sub

    Private Sub cmbManifestation_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbManifestation.ValueChanged
        If _IsLoading Then
            Return
        End If

        Dim eve As Evenement = cmbManifestation.GiveSelectedModel(Of Evenement)
        If eve Is Nothing Then
            cmbRace.Clear()
            ' Setting the binding source to the type leaves the bound date control empty
            ' instead of showing the last event.
            dBindManifestation.DataSource = GetType(Evenement)
        Else
            'Remplit le CurrentItem suite au changement de sélection
            dBindManifestation.DataSource = eve

            'Sinon, remplir la race avec la nouvelle année et le nouveau groupe
            Me.LoadComboRace(eve)
        End If

        'Met à jour l'affichage
        Me.MajAffiche()
    End Sub

    Private Sub cmbRace_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbRace.ValueChanged
        If _IsLoading Then
            Return
        End If

        Dim race As Groupe = cmbRace.GiveSelectedModel(Of Groupe)
        If race Is Nothing Then
            cmbSection.Clear()
            dBindRace.DataSource = GetType(Groupe)
        Else
            'Remplir la Section avec le nouveau groupe, et charger la liste des bovins correspondant à l'âge et au sexe de la section
            Me.LoadComboSection(race)

            'Remplit le CurrentItem suite au changement de sélection
            dBindRace.DataSource = race
        End If

        'Met à jour l'affichage
        Me.MajAffiche()
    End Sub

    Private Sub cmbSection_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSection.ValueChanged
        If _IsLoading Then
            Return
        End If

        Dim sect As Section = cmbSection.GiveSelectedModel(Of Section)
        If sect Is Nothing Then
            dBindSection.DataSource = GetType(Section)
        Else
            'Remplit le CurrentItem suite au changement de sélection
            dBindSection.DataSource = sect
        End If

        'Remplir le grid avec le nouveau sexe et la nouvelle section
        Me.LoadBovins()
    End Sub
#End Region

#Region "Coloriage des grilles"
    Private Sub dGrids_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles dGridAffecte.CellFormatting, dGridDispo.CellFormatting
        Dim sect As Section = cmbSection.GiveSelectedModel(Of Section)
        ' With no section selected nothing is checked, so no cell is coloured, nor a header cell (row -1).
        If sect Is Nothing OrElse e.RowIndex < 0 Then
            Return
        End If

        Dim bov As BovinPresente
        Dim colIndex As Integer
        If sender Is dGridAffecte Then
            ' The assigned grid has an extra leading N° column, so shifting by one gives both
            ' grids the same indices: 1 is age, 2 is category and 3 is sex.
            colIndex = e.ColumnIndex - 1
            ' Rows are read from the collections by position. This only matches while each
            ' grid shows its collection in the same order, with no sorting or filtering.
            bov = Me._ColAffecte.Item(e.RowIndex)
        Else
            colIndex = e.ColumnIndex
            bov = Me._ColDispo.Item(e.RowIndex)
        End If
        If bov Is Nothing Then
            Return
        End If

        ' Pure red marks an invalid cell while its row is selected, and the muted red marks it
        ' otherwise. Cells that pass keep the grid's default style.
        Dim selBack As Color = Color.FromArgb(255, 0, 0)
        Dim errBack As Color = Color.FromArgb(200, 100, 100)

        Select Case colIndex
            Case 1
                If bov.EstValideSectionAge(sect) = False Then
                    e.CellStyle.SelectionBackColor = selBack
                    e.CellStyle.BackColor = errBack
                End If
            Case 2
                If bov.EstValideSectionCategorie(sect) = False Then
                    e.CellStyle.SelectionBackColor = selBack
                    e.CellStyle.BackColor = errBack
                End If
            Case 3
                If bov.EstValideSectionSexe(sect) = False Then
                    e.CellStyle.SelectionBackColor = selBack
                    e.CellStyle.BackColor = errBack
                End If
        End Select
    End Sub
#End Region

#Region "Double Clic sur un bovin dans la section"
    ''' <summary>
    ''' Double-click does not check the button's Enabled state. The method's own checks are the
    ''' only guard.
    ''' </summary>
    Private Sub dGridDispo_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dGridDispo.DoubleClick
        Me.AjouterBovinSection()
    End Sub
    Private Sub dGridAffecte_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dGridAffecte.DoubleClick
        Me.RetirerBovinSection()
    End Sub
#End Region
#End Region
End Class
