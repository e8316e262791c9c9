' Windows form that maintains, for a chosen year and event, an ordered list of groups (Groupe)
' and, for the selected group, its ordered sections, and opens a cattle assignment dialog for a
' section. Control flows down a chain: the year picker fills the event combo, an event change
' loads _ColRaces into dBindListeRaces, and that binding's current-item change loads _ColSections
' into dBindListeSections. Each list has its own edit binding (dBindRaceMaj, dBindSectionMaj) and
' mode field. A new object or a Copy of the selected one is bound there, and only after Validate
' and SaveToDatabase is it reloaded and placed in the list. MajAffiche recomputes button and field
' states from the list positions and both modes, and most handlers end by calling it directly or
' through a Reset method.
Imports GallaTor.Objets.Core
Imports GallaTor.Objets.References
Imports GallaTor.UI.Core
Imports GallaTor.UI.Specialized
Imports Lordaren.Elevage.Objets.Belterex
Imports Lordaren.Elevage.Objets.ManifElevage
Imports Lordaren.Elevage.UI
Imports GallaTor.Winforms.KryptonToolkit.Forms
Imports GallaTor.Winforms.Core
Imports System.Windows.Forms

Imports Microsoft.Extensions.DependencyInjection

Public NotInheritable Class GestSectionManif

    Inherits BaseForm


#Region "Champs privés"
    ''' <summary>
    ''' Groups of the selected event, bound to dBindListeRaces. The field is replaced on every event
    ''' change and rebuilt in sorted order after every move, so code must always read it through
    ''' this field rather than keep an older reference.
    ''' </summary>
    Private _ColRaces As GroupeCollection
    ''' <summary>
    ''' Edit state of the group panel. Aucune means nothing is being edited, Ajout means a new
    ''' unsaved group is bound to dBindRaceMaj, and Modification means a copy of a listed group is
    ''' bound there.
    ''' </summary>
    Private _ModeMajRace As ModeMajObjet
    ''' <summary>
    ''' Sections of the currently selected group, bound to dBindListeSections. It is reloaded
    ''' whenever the current group changes and rebuilt after each move.
    ''' </summary>
    Private _ColSections As SectionCollection
    ''' <summary>
    ''' Edit state of the section panel, with the same three values as _ModeMajRace but driving
    ''' dBindSectionMaj.
    ''' </summary>
    Private _ModeMajSection As ModeMajObjet
#End Region


    Public Sub New(services As IServiceProvider)
        MyBase.New(services)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Fills the reference combos once, then puts both edit panels in Aucune mode so the form opens
    ''' with no editable fields shown.
    ''' </summary>
    Private Sub For_Load(sender As Object, e As EventArgs) Handles Me.Load

        ctlAnnee.FillAnnees(2006)

        Dim colCategories As New StringComboItemCollection

        ' Each combo item carries the code, the label and the model object itself, so the bound
        ' Section or Groupe can be matched on the code.
        For Each cat As CategorieBovinPresente In CategorieBovinPresenteCollection.Load(True)
            colCategories.Add(cat.Code, cat.Libelle, cat)
        Next
        cmbCategorie.Initialize(colCategories)

        Dim colRefRaces As New StringComboItemCollection

        For Each refRace As Race In RaceCollection.Load(True)
            colRefRaces.Add(refRace.CodeRace, refRace.LibelleDetaille, refRace)
        Next
        cmbRefRace.Initialize(colRefRaces)

        ' Tous is offered as a real choice next to male and female, matching the default given to
        ' new sections.
        Dim colSexes As New SexeComboItemCollection From {
                {Sexe.Tous, "[Tous]"},
                {Sexe.Male, "M�le"},
                {Sexe.Femelle, "Femelle"}
                }
        cmbSexe.Initialize(colSexes)

        ResetMajRace()
        ResetMajSection()

        MajAffiche()
    End Sub


    ''' <summary>
    ''' Binding a Type instead of an object leaves the binding source with an empty list of that
    ''' type. Bound controls keep their bindings but get no current item, so a pending edit is
    ''' abandoned without touching _ColRaces.
    ''' </summary>
    Private Sub ResetMajRace()
        dBindRaceMaj.DataSource = GetType(Groupe)
        _ModeMajRace = ModeMajObjet.Aucune
        MajAffiche()
    End Sub
    ''' <summary>
    ''' In Aucune mode the input fields are hidden and only New can be enabled, and only once an
    ''' event is selected. In an edit mode, up/down and New are disabled so the list cannot change
    ''' under the pending edit.
    ''' </summary>
    Private Sub MajAfficheRace()
        Dim man As Evenement = TryCast(cmbManifestation.SelectedModel, Evenement)
        dBindRaceMaj.ResetBindings(False)
        If _ModeMajRace = ModeMajObjet.Aucune Then
            cmbRefRace.Visible = False
            Txt_RaceLibelle.Visible = False
            Btn_Ajouter_Race.Enabled = False
            Btn_Modifier_Race.Enabled = False
            Btn_Supprimer_Race.Enabled = False
            Btn_Effacer_Race.Enabled = False
            If man Is Nothing Then
                Btn_New_Race.Enabled = False
            Else
                Btn_New_Race.Enabled = True
                Btn_New_Race.Focus()
            End If
        Else
            Btn_Up_Race.Enabled = False
            Btn_Down_Race.Enabled = False
            Btn_New_Race.Enabled = False
            Btn_Effacer_Race.Enabled = True
            If _ModeMajRace = ModeMajObjet.Ajout Then
                Btn_Ajouter_Race.Enabled = True
                Btn_Modifier_Race.Enabled = False
                Btn_Supprimer_Race.Enabled = False
                ' In Ajout the reference race can still be picked. In Modification the combo is
                ' locked, so an existing group keeps its race and only its label is editable.
                cmbRefRace.ListeEnabled = True
            Else
                Dim rac As Groupe = TryCast(dBindRaceMaj.Current, Groupe)
                Btn_Ajouter_Race.Enabled = False
                Btn_Modifier_Race.Enabled = True
                ' Delete is offered only for a bound group whose EstUtilise is false.
                Btn_Supprimer_Race.Enabled = rac IsNot Nothing AndAlso Not rac.EstUtilise
                cmbRefRace.ListeEnabled = False
            End If
            cmbRefRace.Visible = True
            Txt_RaceLibelle.Visible = True
            If _ModeMajRace = ModeMajObjet.Ajout Then
                cmbRefRace.Focus()
            Else
                Txt_RaceLibelle.Focus()
            End If
        End If
    End Sub

    Private Sub ResetMajSection()
        dBindSectionMaj.DataSource = GetType(Section)
        _ModeMajSection = ModeMajObjet.Aucune
        MajAffiche()
    End Sub
    ''' <summary>
    ''' Same pattern as MajAfficheRace, but gated on a selected group rather than an event. When
    ''' noFocus is true the description box does not take focus.
    ''' </summary>
    Private Sub MajAfficheSection(noFocus As Boolean)
        Dim rac As Groupe = TryCast(dBindListeRaces.Current, Groupe)
        dBindSectionMaj.ResetBindings(False)
        If _ModeMajSection = ModeMajObjet.Aucune Then
            Txt_Description.Visible = False
            cmbCategorie.Visible = False
            cmbSexe.Visible = False
            txtNum_LactationMin.Visible = False
            txtNum_LactationMax.Visible = False
            txtNum_AgeMinimum.Visible = False
            txtNum_AgeMaximum.Visible = False
            Btn_Ajouter_Section.Enabled = False
            Btn_Modifier_Section.Enabled = False
            Btn_Supprimer_Section.Enabled = False
            Btn_Effacer_Section.Enabled = False
            If rac Is Nothing Then
                Btn_New_Section.Enabled = False
            Else
                Btn_New_Section.Enabled = True
                Btn_New_Section.Focus()
            End If
        Else
            Txt_Description.Visible = True
            cmbCategorie.Visible = True
            cmbSexe.Visible = True
            txtNum_LactationMin.Visible = True
            txtNum_LactationMax.Visible = True
            txtNum_AgeMinimum.Visible = True
            txtNum_AgeMaximum.Visible = True

            Dim sec As Section = TryCast(dBindSectionMaj.Current, Section)
            Btn_Up_Section.Enabled = False
            Btn_Down_Section.Enabled = False
            Btn_New_Section.Enabled = False
            Btn_Effacer_Section.Enabled = True
            If _ModeMajSection = ModeMajObjet.Ajout Then
                Btn_Ajouter_Section.Enabled = True
                Btn_Modifier_Section.Enabled = False
                Btn_Supprimer_Section.Enabled = False
            Else
                Btn_Ajouter_Section.Enabled = False
                Btn_Modifier_Section.Enabled = True
                ' As with groups, a section flagged EstUtilise cannot be deleted.
                Btn_Supprimer_Section.Enabled = sec IsNot Nothing AndAlso Not sec.EstUtilise
            End If
            cmbSexe.ListeEnabled = True
            cmbCategorie.ListeEnabled = True
            txtNum_LactationMin.TextEnabled = True
            txtNum_LactationMax.TextEnabled = True
            txtNum_AgeMinimum.TextEnabled = True
            txtNum_AgeMaximum.TextEnabled = True
            If Not noFocus Then
                Txt_Description.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Up/down enabling follows the list position. For example, with 3 groups at position 2, Up is
    ''' enabled and Down disabled; with 1 or 0 rows both are off. The panel methods run last, so in
    ''' an edit mode they override these settings.
    ''' </summary>
    Private Sub MajAffiche()
        If dBindListeRaces.Count <= 1 Then
            Btn_Up_Race.Enabled = False
            Btn_Down_Race.Enabled = False
        ElseIf dBindListeRaces.Position = 0 Then
            Btn_Up_Race.Enabled = False
            Btn_Down_Race.Enabled = True
        ElseIf dBindListeRaces.Position = dBindListeRaces.Count - 1 Then
            Btn_Up_Race.Enabled = True
            Btn_Down_Race.Enabled = False
        Else
            Btn_Up_Race.Enabled = True
            Btn_Down_Race.Enabled = True
        End If

        If dBindListeSections.Count <= 1 Then
            Btn_Up_Section.Enabled = False
            Btn_Down_Section.Enabled = False
        ElseIf dBindListeSections.Position = 0 Then
            Btn_Up_Section.Enabled = False
            Btn_Down_Section.Enabled = True
        ElseIf dBindListeSections.Position = dBindListeSections.Count - 1 Then
            Btn_Up_Section.Enabled = True
            Btn_Down_Section.Enabled = False
        Else
            Btn_Up_Section.Enabled = True
            Btn_Down_Section.Enabled = True
        End If
        ' Cattle assignment needs a section selected in the list, independent of the edit panel.
        btnAffecterBovins.Enabled = dBindListeSections.Current IsNot Nothing

        MajAfficheRace()
        MajAfficheSection(False)
    End Sub

    ''' <summary>
    ''' Saves the object bound to dBindSectionMaj and puts the reloaded object back at the index
    ''' whose ObjectId matches, so the list item is replaced rather than edited in place. If
    ''' Validate fails or no index matches, the edit panel stays open. If the save fails, the panel
    ''' still resets and the list keeps its old item.
    ''' </summary>
    Private Sub ModifierSection()
        Dim sec As Section = TryCast(dBindSectionMaj.Current, Section)
        If sec IsNot Nothing AndAlso sec.Validate Then
            Dim i As Integer = _ColSections.FindObjectIndexByGuid(sec.ObjectId)
            If i <> -1 Then
                If sec.SaveToDatabase Then
                    sec.Reload()
                    _ColSections(i) = sec
                End If
                ResetMajSection()
            End If
        End If
    End Sub


#Region "Bouton Fermer"
    Private Sub Btn_Fermer_Click(sender As Object, e As EventArgs) Handles Btn_Fermer.Click
        Me.Close()
    End Sub
#End Region

#Region "Section Manifestations - Boutons des races"
    Private Sub Btn_New_Race_Click(sender As Object, e As EventArgs) Handles Btn_New_Race.Click
        Dim man As Evenement = TryCast(cmbManifestation.SelectedModel, Evenement)
        If man IsNot Nothing Then
            ' Ordre is count + 1 so the new group sorts after the existing ones; with 3 groups it
            ' gets 4. The race defaults to the all-races entry.
            Dim rac As New Groupe With {
                .CodeEvenement = man.IdEvenement,
                .Ordre = _ColRaces.Count + 1,
                .CodeRace = Race.ToutesRaces.CodeRace
            }
            dBindRaceMaj.DataSource = rac
            _ModeMajRace = ModeMajObjet.Ajout
            MajAfficheRace()
        End If
    End Sub

    Private Sub Btn_Effacer_Race_Click(sender As Object, e As EventArgs) Handles Btn_Effacer_Race.Click
        ResetMajRace()
    End Sub
    ''' <summary>
    ''' The list gains the group only when the save succeeds; after a valid entry the panel resets
    ''' either way, dropping an unsaved group.
    ''' </summary>
    Private Sub Btn_Ajouter_Race_Click(sender As Object, e As EventArgs) Handles Btn_Ajouter_Race.Click
        Dim rac As Groupe = TryCast(dBindRaceMaj.Current, Groupe)
        If rac IsNot Nothing AndAlso rac.Validate Then
            If rac.SaveToDatabase Then
                rac.Reload()
                _ColRaces.Add(rac)
            End If
            ResetMajRace()
        End If
    End Sub

    Private Sub Btn_Modifier_Race_Click(sender As Object, e As EventArgs) Handles Btn_Modifier_Race.Click
        Dim rac As Groupe = TryCast(dBindRaceMaj.Current, Groupe)
        If rac IsNot Nothing AndAlso rac.Validate Then
            Dim i As Integer = _ColRaces.FindObjectIndexByGuid(rac.ObjectId)
            If i <> -1 Then
                If rac.SaveToDatabase Then
                    rac.Reload()
                    _ColRaces(i) = rac
                End If
                ResetMajRace()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Delete only marks the object, and nothing proceeds unless DataState then reads Deleted.
    ''' Otherwise the panel stays open. The list loses the item only if the save succeeds, and
    ''' Renumeroter runs on the list after the save attempt.
    ''' </summary>
    Private Sub Btn_Supprimer_Race_Click(sender As Object, e As EventArgs) Handles Btn_Supprimer_Race.Click
        Dim rac As Groupe = TryCast(dBindRaceMaj.Current, Groupe)
        If rac IsNot Nothing Then
            Dim i As Integer = _ColRaces.FindObjectIndexByGuid(rac.ObjectId)
            If i <> -1 Then
                rac.Delete()
                If rac.DataState = DataState.Deleted Then
                    If rac.SaveToDatabase Then
                        _ColRaces.RemoveAt(i)
                    End If
                    _ColRaces.Renumeroter()
                    ResetMajRace()
                End If
            End If
        End If
    End Sub
#End Region

#Region "Section Manifestations - boutons de r�arangement des races"
    ''' <summary>
    ''' Any pending group edit is cancelled first. After MoveItem, the collection is rebuilt sorted
    ''' by Ordre and rebound so the grid shows the new order. Position pos - 1 keeps the moved group
    ''' selected; for example, the row at 2 ends at 1.
    ''' </summary>
    Private Sub Btn_Up_Race_Click(sender As Object, e As EventArgs) Handles Btn_Up_Race.Click
        ResetMajRace()
        Dim pos As Integer = dBindListeRaces.Position
        Dim rac As Groupe = TryCast(dBindListeRaces.Current, Groupe)
        If rac IsNot Nothing Then
            _ColRaces.MoveItem(rac, CollectionItemMovingDirection.Up)
            _ColRaces = GroupeCollection.NewInstance(_ColRaces.OrderBy(Function(ra) ra.Ordre))
            dBindListeRaces.DataSource = _ColRaces
            dBindListeRaces.ResetBindings(False)
            dBindListeRaces.Position = pos - 1
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the Up handler: the moved group is reselected at pos + 1.
    ''' </summary>
    Private Sub Btn_Down_Race_Click(sender As Object, e As EventArgs) Handles Btn_Down_Race.Click
        ResetMajRace()
        Dim pos As Integer = dBindListeRaces.Position
        Dim rac As Groupe = TryCast(dBindListeRaces.Current, Groupe)
        If rac IsNot Nothing Then
            _ColRaces.MoveItem(rac, CollectionItemMovingDirection.Down)
            _ColRaces = GroupeCollection.NewInstance(_ColRaces.OrderBy(Function(ra) ra.Ordre))
            dBindListeRaces.DataSource = _ColRaces
            dBindListeRaces.ResetBindings(False)
            dBindListeRaces.Position = pos + 1
        End If
    End Sub
#End Region

#Region "Section Manifestations - Boutons des sections"
    ''' <summary>
    ''' A new section for the current group is numbered count + 1, placing it last, and defaults to
    ''' all categories.
    ''' </summary>
    Private Sub Btn_New_Section_Click(sender As Object, e As EventArgs) Handles Btn_New_Section.Click
        Dim rac As Groupe = TryCast(dBindListeRaces.Current, Groupe)
        If rac IsNot Nothing Then
            Dim sec As New Section With {
                .NumOrdre = _ColSections.Count + 1,
                .CodeGroupe = rac.IdGroupe,
                .Sexe = 0, 'Tous
                .CodeCategorie = CategorieBovinPresente.ToutesCategories.Code
            }
            dBindSectionMaj.DataSource = sec
            _ModeMajSection = ModeMajObjet.Ajout
            MajAfficheSection(False)
        End If
    End Sub
    Private Sub Btn_Effacer_Section_Click(sender As Object, e As EventArgs) Handles Btn_Effacer_Section.Click
        ResetMajSection()
    End Sub
    ''' <summary>
    ''' The section joins _ColSections only after a successful save; after a valid entry the panel
    ''' resets either way.
    ''' </summary>
    Private Sub Btn_Ajouter_Section_Click(sender As Object, e As EventArgs) Handles Btn_Ajouter_Section.Click
        Dim sec As Section = TryCast(dBindSectionMaj.Current, Section)
        If sec IsNot Nothing AndAlso sec.Validate Then
            If sec.SaveToDatabase Then
                sec.Reload()
                _ColSections.Add(sec)
            End If
            ResetMajSection()
        End If
    End Sub
    Private Sub Btn_Modifier_Section_Click(sender As Object, e As EventArgs) Handles Btn_Modifier_Section.Click
        ModifierSection()
    End Sub
    ''' <summary>
    ''' Same mark, save, remove and Renumeroter sequence as group deletion, applied to _ColSections.
    ''' </summary>
    Private Sub Btn_Supprimer_Section_Click(sender As Object, e As EventArgs) Handles Btn_Supprimer_Section.Click
        Dim sec As Section = TryCast(dBindSectionMaj.Current, Section)
        If sec IsNot Nothing Then
            Dim i As Integer = _ColSections.FindObjectIndexByGuid(sec.ObjectId)
            If i <> -1 Then
                sec.Delete()
                If sec.DataState = DataState.Deleted Then
                    If sec.SaveToDatabase Then
                        _ColSections.RemoveAt(i)
                    End If
                    _ColSections.Renumeroter()
                    ResetMajSection()
                End If
            End If
        End If
    End Sub
#End Region

#Region "Section Manifestations - boutons de r�arangement des sections"
    ''' <summary>
    ''' Cancels any section edit, reorders by NumOrdre after the move, and reselects the moved
    ''' section one row up.
    ''' </summary>
    Private Sub Btn_Up_Section_Click(sender As Object, e As EventArgs) Handles Btn_Up_Section.Click
        ResetMajSection()
        Dim pos As Integer = dBindListeSections.Position
        Dim sec As Section = TryCast(dBindListeSections.Current, Section)
        If sec IsNot Nothing Then
            _ColSections.MoveItem(sec, CollectionItemMovingDirection.Up)
            _ColSections = SectionCollection.NewInstance(_ColSections.OrderBy(Function(se) se.NumOrdre))
            dBindListeSections.DataSource = _ColSections
            dBindListeSections.ResetBindings(False)
            dBindListeSections.Position = pos - 1
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the Up handler, reselecting at pos + 1.
    ''' </summary>
    Private Sub Btn_Down_Section_Click(sender As Object, e As EventArgs) Handles Btn_Down_Section.Click
        ResetMajSection()
        Dim pos As Integer = dBindListeSections.Position
        Dim sec As Section = TryCast(dBindListeSections.Current, Section)
        If sec IsNot Nothing Then
            _ColSections.MoveItem(sec, CollectionItemMovingDirection.Down)
            _ColSections = SectionCollection.NewInstance(_ColSections.OrderBy(Function(se) se.NumOrdre))
            dBindListeSections.DataSource = _ColSections
            dBindListeSections.ResetBindings(False)
            dBindListeSections.Position = pos + 1
        End If
    End Sub
#End Region

#Region "Section Manifestations - Affectation des bovins"
    Private Sub btnAffecterBovins_Click(sender As Object, e As EventArgs) Handles btnAffecterBovins.Click
        ' R�cup�rer la section en cours
        Dim sec As Section = TryCast(dBindListeSections.Current, Section)
        ' If a section edit is open it is saved first, so the dialog works on stored values.
        ' ModifierSection replaces the list item with a reloaded object, so the current item is
        ' read again.
        If sec IsNot Nothing Then
            Me.Cursor = Cursors.WaitCursor
            If _ModeMajSection = ModeMajObjet.Modification Then
                ModifierSection()
                sec = TryCast(dBindListeSections.Current, Section)
            End If
            ' Instancier la fen�tre d'affectation des bovins pour cette section
            Using fen = Services.GetRequiredService(Of AffectationSection)
                fen.SectionInitiale = sec
                Me.Cursor = Cursors.Default
                fen.ShowDialog(InitialFormPosition.Centre, Me)
            End Using

            ' Mettre � jour le grid des sections pour mettre � jour le nombre de bovins affect�s
            Dim rac As Groupe = CType(dBindListeRaces.Current, Groupe)
            If rac IsNot Nothing Then
                rac.Reload()
                dBindListeRaces.ResetBindings(False)
            End If
            If sec IsNot Nothing Then
                sec.Reload()
                dBindListeSections.ResetBindings(False)
            End If
        End If
    End Sub
#End Region

#Region "Changement de manifestation"
    ''' <summary>
    ''' With no event, both bindings get type-bound empty lists. Otherwise groups are loaded, and a
    ''' Nothing result is replaced by an empty instance so later Count, Add and move calls on
    ''' _ColRaces work.
    ''' </summary>
    Private Sub cmbManifestation_ValueChanged(sender As Object, e As EventArgs) Handles cmbManifestation.ValueChanged
        Dim man As Evenement = TryCast(cmbManifestation.SelectedModel, Evenement)
        If man Is Nothing Then
            dBindManifestation.DataSource = GetType(Evenement)
            dBindListeRaces.DataSource = GetType(Groupe)
        Else
            dBindManifestation.DataSource = man
            _ColRaces = GroupeCollection.Load(man)
            If _ColRaces Is Nothing Then
                _ColRaces = GroupeCollection.NewInstance
            End If
            dBindListeRaces.DataSource = _ColRaces
        End If
        MajAffiche()
    End Sub
#End Region

#Region "Changement de race en cours"
    ''' <summary>
    ''' Changing the group cancels any group edit and swaps in that group's sections, or an empty
    ''' typed list when there is no group. The section title is rebuilt from the group title.
    ''' </summary>
    Private Sub dBindListeRaces_CurrentChanged(sender As Object, e As EventArgs) Handles dBindListeRaces.CurrentChanged

        Dim rac As Groupe = TryCast(dBindListeRaces.Current, Groupe)
        ResetMajRace()
        If rac Is Nothing Then
            dBindListeSections.DataSource = GetType(Section)
            Lbl_Tit_Sections.Text = "Liste des sections"
        Else
            'd�finir la liste des sections � partir de cette race
            _ColSections = SectionCollection.Load(rac, False)
            If _ColSections Is Nothing Then
                _ColSections = SectionCollection.NewInstance
            End If
            dBindListeSections.DataSource = _ColSections
            Lbl_Tit_Sections.Text = rac.Titre & " - Liste des sections"
        End If
        MajAffiche()
    End Sub
    ' Mono raises no CurrentChanged when the list becomes empty or gets its first item; .NET does.
    Private Sub dBindListeRaces_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles dBindListeRaces.ListChanged
        ' AndAlso binds tighter than OrElse, so this fires on a reset leaving 0 rows, or on an add
        ' leaving exactly 1 row.
        If e.ListChangedType = System.ComponentModel.ListChangedType.Reset AndAlso dBindListeRaces.Count = 0 OrElse e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso dBindListeRaces.Count = 1 Then dBindListeRaces_CurrentChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Moving in the section list cancels a pending section edit and refreshes the button states.
    ''' </summary>
    Private Sub dBindListeSections_CurrentChanged(sender As Object, e As EventArgs) Handles dBindListeSections.CurrentChanged
        ResetMajSection()
        MajAffiche()
    End Sub
#End Region

#Region "DoubleClick des grilles des races et des sections"
    ''' <summary>
    ''' Both panels are reset so only one edit is ever open. A Copy is bound so the grid row stays
    ''' unchanged until Modifier saves and replaces it.
    ''' </summary>
    Private Sub dGridRaces_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dGridRaces.CellDoubleClick
        'modification si double-clic sur enregistrement
        If _ModeMajRace <> ModeMajObjet.Aucune Then
            ResetMajRace()
        End If
        If _ModeMajSection <> ModeMajObjet.Aucune Then
            ResetMajSection()
        End If

        Dim rac As Groupe = TryCast(dBindListeRaces.Current, Groupe)
        If rac IsNot Nothing Then
            _ModeMajRace = ModeMajObjet.Modification
            dBindRaceMaj.DataSource = rac.Copy
            MajAfficheRace()
        End If
    End Sub

    ''' <summary>
    ''' Same as the group double-click: both panels reset, then a copy of the current section is
    ''' bound in Modification mode.
    ''' </summary>
    Private Sub dGridSections_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dGridSections.CellDoubleClick
        'modification si double-clic sur enregistrement
        If _ModeMajRace <> ModeMajObjet.Aucune Then
            ResetMajRace()
        End If
        If _ModeMajSection <> ModeMajObjet.Aucune Then
            ResetMajSection()
        End If

        Dim sec As Section = TryCast(dBindListeSections.Current, Section)
        If sec IsNot Nothing Then
            _ModeMajSection = ModeMajObjet.Modification
            dBindSectionMaj.DataSource = sec.Copy
            MajAfficheSection(False)
        End If
    End Sub
#End Region

#Region "Txt - Goto Next"
    ''' <summary>
    ''' Selecting all text on entry lets typing replace the previous value.
    ''' </summary>
    Private Sub Txt_Enter(sender As Object, e As EventArgs) Handles Txt_RaceLibelle.Enter, Txt_Description.Enter
        Dim txt As Krypton.Toolkit.KryptonTextBox = TryCast(sender, Krypton.Toolkit.KryptonTextBox)
        If txt IsNot Nothing Then
            txt.SelectAll()
        End If
    End Sub

    Private Sub Txt_TextChanged(sender As Object, e As EventArgs) Handles Txt_Description.TextChanged, Txt_RaceLibelle.TextChanged
        Dim txt As Krypton.Toolkit.KryptonTextBox = TryCast(sender, Krypton.Toolkit.KryptonTextBox)
        If txt IsNot Nothing Then
            ' Moves to the next control once the text reaches MaxLength. The Focused check
            ' restricts this to the box being typed in, so text pushed by binding into an
            ' unfocused box does not move focus.
            If ((txt.Text.Length >= txt.MaxLength) And txt.Focused) Then
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub
#End Region

#Region "Changement d'ann�e"
    ''' <summary>
    ''' No year clears the event combo. Otherwise the year's events are listed with their id, title
    ''' and object, and MajAffiche then refreshes every button.
    ''' </summary>
    Private Sub ctlAnnee_AnneeChanged(sender As Object, e As EventArgs) Handles ctlAnnee.AnneeChanged

        If ctlAnnee.Annee Is Nothing Then
            cmbManifestation.Clear()
        Else
            Dim colMan As New IntegerComboItemCollection
            For Each man As Evenement In EvenementCollection.Load(ctlAnnee.Annee.ToOldAnnee)
                colMan.Add(man.IdEvenement, man.Titre, man)
            Next
            cmbManifestation.Initialize(colMan)
        End If

        MajAffiche()
    End Sub
#End Region


End Class
